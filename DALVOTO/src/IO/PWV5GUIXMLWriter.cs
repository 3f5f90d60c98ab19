/*
 * Serializes the global PWConfig.currentConfig as XML into the stream that the base class OpenFile
 * prepares, choosing the serializer from that object's runtime type.
 */
using System.Xml.Serialization;

namespace DALVOTO.IO
{
    class PWV5GUIXMLWriter : PWV5AbstractWriter
    {
        public override void WriteConfig(string fileName, PWConfig currentConfig)
        {
            OpenFile(fileName);
            XmlSerializer xmlWriter = new XmlSerializer(PWConfig.currentConfig.GetType());
            xmlWriter.Serialize(_writer, PWConfig.currentConfig);
        }
    }
    
}
