/*
 * Extension helpers: a deep copy made by a binary serialization round trip, and parsing of a color
 * from either a known color name or an A, R, G, B text form.
 */
using System;
using System.Drawing;
using System.IO;
using System.Runtime.Serialization;
using System.Runtime.Serialization.Formatters.Binary;
using System.Windows.Forms;
using System.Text.RegularExpressions;
using System.Windows;
using DALVOTO.UI;

namespace DALVOTO.UI
{
    public static class Extensions {
        /// <summary>
        /// This is a deep copy of objects
        /// </summary>
        /// <typeparam name="T"></typeparam>
        /// <param name="source"></param>
        /// <returns></returns>
        public static T Clone<T>(this T source)
        {
            // The check uses the static type T, so it throws even when source is null.
            if (!typeof(T).IsSerializable)
            {
                throw new ArgumentException("The type must be serializable.", "source");
            }

            // Don't serialize a null object, simply return the default for that object
            if (Object.ReferenceEquals(source, null))
            {
                return default(T);
            }

            IFormatter formatter = new BinaryFormatter();
            Stream stream = new MemoryStream();
            using (stream)
            {
                formatter.Serialize(stream, source);
                // The stream is rewound to the start so deserialization reads the bytes just
                // written.
                stream.Seek(0, SeekOrigin.Begin);

                return (T)formatter.Deserialize(stream);
            }
        }

        public static Color GetColorFromString(this string sColor)
        {
            // Color.FromName yields all-zero components for an unrecognized name, which is what
            // the test below detects.
            Color color = Color.FromName(sColor);

            // strings using the "A,R,G,B" format will be converted to Black
            if (!sColor.Equals("Black", StringComparison.CurrentCultureIgnoreCase))
            {
                if (color.R == 0 && color.G == 0 && color.B == 0)
                {
                    // The pattern may match anywhere in the string. For example, the text
                    // Color.ToString gives for a non-named color, Color [A=255, R=10, G=20, B=30],
                    // yields FromArgb(255, 10, 20, 30). A component above 255 makes FromArgb
                    // throw, and text with no match keeps the FromName result.
                    Match compositeColor = Regex.Match(sColor, @"A=(?<Alpha>\d+),\s*R=(?<Red>\d+),\s*G=(?<Green>\d+),\s*B=(?<Blue>\d+)");
                    if (compositeColor.Success)
                    {
                        var alpha = int.Parse(compositeColor.Groups["Alpha"].Value);
                        var red = int.Parse(compositeColor.Groups["Red"].Value);
                        var green = int.Parse(compositeColor.Groups["Green"].Value);
                        var blue = int.Parse(compositeColor.Groups["Blue"].Value);
                        color = Color.FromArgb(alpha, red, green, blue);
                    }
                }
            }

            return color;
        }
    }
}
