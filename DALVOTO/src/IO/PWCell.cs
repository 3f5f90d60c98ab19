/*
 * Holds the cell record and two abstract base classes for a line-per-value configuration format.
 * Reading goes through LoadConfig: it checks that the file exists and passes it to the subclass's
 * ReadConfig along with the global PWConfig.currentConfig, then closes the reader. ReadConfig
 * opens the file with OpenFile and then uses ReadText, ReadInt, ReadColor, IsOpionFromString and
 * CheckMarker, each of which uses one line and advances Line. Writing works the same way: a
 * subclass calls OpenFile and then the Write helpers, each of which writes and flushes one line.
 */
using System;
using System.Drawing;
using System.IO;
using System.Windows.Forms;

namespace DALVOTO.IO
{
    public class PWCell
    {
        public string position;
        public string type;
        public string unknown2;
        public string unknown3;
    }
    public abstract class PWV5AbstractReader
    {
        /// <summary>
        /// Set by OpenFile and shared by every read helper; LoadConfig closes it once ReadConfig
        /// returns or throws.
        /// </summary>
        private TextReader _reader;
        // A line that a failed marker check read and handed back, returned by the next read.
        private string _unreadLine;
        public abstract void ReadConfig(string s, PWConfig currentConfig);
        /// <summary>
        /// Count of lines consumed so far, so after the first read it is 1; it only appears in
        /// trace and error text.
        /// </summary>
        protected int Line{get;set;}

        /// <summary>
        /// A file that does not exist is skipped without any message. An exception from ReadConfig
        /// goes to the console and a message box and is not rethrown, so anything read before the
        /// failure stays in the configuration.
        /// </summary>
        public void LoadConfig(string dataFile)
        {
             try
             {
                 if (File.Exists(dataFile))
                 {
                     Console.WriteLine(string.Format("Reading {0}", dataFile));
                     ReadConfig(dataFile, PWConfig.currentConfig);
                     _reader.Close();
                 }
             }
             catch (Exception ex)
             {
                 // The reader is still null if the failure happened before OpenFile ran.
                 if (_reader != null) _reader.Close();
                 Console.WriteLine(ex.Message);
                 Console.WriteLine(ex.StackTrace);
                 MessageBox.Show(String.Format("Failed to load  {0}   [  {1}  ]  in current configuration. \r\n ", dataFile, ex.Message));
             }
        }

        protected void OpenFile(string fileName)
        {
            if (!File.Exists(fileName))
            {
                throw new Exception(fileName + " could not be opened");
            }
            _reader = new StreamReader(fileName);
        }


        /// <summary>
        /// Only an exact match with trueValue gives true; any other line, including null at end of
        /// file, gives false.
        /// </summary>
        protected bool IsOpionFromString(string trueValue, string falseValue)
        {
            string value = ReadText();

            if (trueValue.Equals(value)) return true;
            return false;
        }


        protected Color ReadColor()
        {
            // A name that matches no known colour does not throw; it produces a Color that is not
            // a known colour.
            return System.Drawing.Color.FromName(ReadText());
        }

        protected string ReadText()
        {
            Line++;
            // A line handed back by a failed CheckMarker is returned before reading anything new;
            // at end of stream this is null.
            string line = _unreadLine ?? _reader.ReadLine();
            _unreadLine = null;
            if (PWConfig.trace) Console.WriteLine("Line:   {0} [{1}]", Line, line);
            return line;
        }

        protected int ReadInt()
        {
            // Throws if the line is not an integer, or if it is null at end of file.
            return Int32.Parse(ReadText());
        }
        protected void CheckMarker(string s)
        {
            Line++;
            string line = _unreadLine ?? _reader.ReadLine();
            _unreadLine = null;
            // A marker must match the whole line exactly, with no surrounding whitespace. A line
            // that does not match is left unread, so an optional section that is missing takes
            // no line from what follows.
            if (!s.Equals(line))
            {
                _unreadLine = line;
                Line--;
                throw new Exception(string.Format("Expected marker[{0}] at line {1} but found [{2}]", s, Line + 1, line));
            }
            if (PWConfig.debug) Console.WriteLine("Line:   {0} starts {1}", Line, s);
        }
    }

    public abstract class PWV5AbstractWriter
    {
        /// <summary>
        /// Protected so that subclasses can pass the stream directly to other writers, as the XML
        /// writer does.
        /// </summary>
        protected TextWriter _writer;
        public abstract void WriteConfig(string s, PWConfig currentConfig);

        protected int Line { get; set; }

        protected void OpenFile(string fileName)
        {
            try
            {
                if (!File.Exists(fileName))
                {
                    // Closing the handle that File.Create returns frees the file so the
                    // StreamWriter below can open it.
                    File.Create(fileName).Close();
                }

                _writer = new StreamWriter(fileName);
            }
            catch (Exception e)
            {
                // If opening fails, only a message box appears; _writer is unchanged, and later
                // writes rely on its previous value.
                MessageBox.Show("Failed to open " + fileName + " [" + e.Message + "] into current configuration");
            }
        }

        protected void WriteOptionFromString(bool value, string trueValue, string falseValue)
        {
            WriteText(value ? trueValue : falseValue);
        }


        protected void WriteColor(Color color)
        {
            WriteText(color.Name);
        }

        protected void WriteFont(Font font)
        {
            // Only the point size is written, using the current culture's number format.
            WriteText(font.Size.ToString());
        }

        protected void WriteText(string txt)
        {
            Line++;
            _writer.WriteLine(txt);
            // Flushing after every line means the file holds everything written so far even if the
            // writer is never closed.
            _writer.Flush();
            Console.WriteLine(Line + " [" + txt + "]");
        }

        protected void WriteInt(int i)
        {
            WriteText(i.ToString());
        }
        protected void WriteMarker(string s)
        {
            WriteText(s);
        }
    }
}
