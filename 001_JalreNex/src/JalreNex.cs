/*
 * Exposes XML file operations to COM callers. Transform applies an XSLT stylesheet to an XML file
 * and returns the output as a string, and ValidateXML checks an XML file against XSD schemas. All
 * relative paths are combined with basePath. ValidateXML returns only a boolean and stores the
 * message for GetLastError.
 */
using System;
using System.IO;
using System.Runtime.InteropServices;
using System.Xml;
using System.Xml.Schema;
using System.Xml.Xsl;

namespace JalreNex
{
    [Guid("DBE6DD66-229C-4899-9595-FE8D5A8429E0")]
    [ClassInterface(ClassInterfaceType.None)]
    public class JalreNex : JalreNexInterface
    {
        /// <summary>
        /// ValidateXML clears or sets this and GetLastError reads it; Transform never touches it.
        /// </summary>
        private String lastError = null;

        public string GetLastError()
        {
            return lastError; 
        }

        public string Transform(string basePath, string relativeXMLPath, string relativeXSLTPath)
        {
            string xmlPath = Path.Combine(basePath, relativeXMLPath);
            string xsltPath = Path.Combine(basePath, relativeXSLTPath);

            var xmlText = File.ReadAllText(xmlPath);
            var xsltText = File.ReadAllText(xsltPath);

            using (var resultStream = new TextMemoryStream())
            {
                using (var xsltReader = new StringReader(xsltText))
                {                    
                    using (var xmlReader = new StringReader(xmlText))
                    {
                        var xsltInnerReader = XmlReader.Create(xsltReader);
                        var xmlInnerReader = XmlReader.Create(xmlReader);

                        // Passing true enables stylesheet debugging. Exceptions from loading or
                        // transforming are not caught here, so lastError stays unchanged.
                        XslCompiledTransform myXslTrans = new XslCompiledTransform(true);
                        myXslTrans.Load(xsltInnerReader);                        
                        myXslTrans.Transform(xmlInnerReader, null, resultStream);
                        
                        resultStream.Flush();

                        var resultStr = resultStream.ToString();                        
                        // The decoded output may begin with U+FEFF from an encoded byte-order
                        // mark. It is removed so callers get only the text.
                        if (resultStr.Length > 0 && resultStr[0] == '\uFEFF')
                            resultStr = resultStr.Substring(1); //strip BOM

                        return resultStr;                        
                    }
                }
            }           
        }

        public bool ValidateXML(
            string basePath, 
            string relativeXMLPath, 
            string relativeXSDsInfo /*| separated alias and path pairs*/)
        {
            // This is reset so an earlier message can't leak into this result; success means it is
            // still null at the end.
            lastError = null;

            try
            {
                var settings = new XmlReaderSettings();

                // Load all schemas settings
                var xsdsInfo = relativeXSDsInfo.Split('|');

                // Entries are read in alias/path pairs, so "a|x.xsd|b|y.xsd" adds x.xsd for
                // namespace a and y.xsd for namespace b. An odd count, including an empty string,
                // makes xsdsInfo[i+1] throw, and the catch turns that into false.
                for(int i = 0; i < xsdsInfo.Length; i+=2)
                {
                    var alias = xsdsInfo[i];
                    var xsdPath = Path.Combine(basePath, xsdsInfo[i+1]);

                    settings.Schemas.Add(alias, xsdPath);
                }

                settings.ValidationType = ValidationType.Schema;

                // Create the XmlReader object.
                var xmlPath = Path.Combine(basePath, relativeXMLPath);
                using (var reader = XmlReader.Create(xmlPath, settings))
                {
                    // Parse the file. 
                    var doc = new XmlDocument();
                    doc.Load(reader);

                    // Error events record their message. Any event that carries an exception
                    // rethrows it into the catch below, so warnings without an exception are
                    // ignored.
                    doc.Validate(delegate(object sender, ValidationEventArgs e)
                    {
                        if (e.Severity == XmlSeverityType.Error)
                            lastError = e.Message;

                        if (e.Exception != null)
                            throw e.Exception;
                    });

                    reader.Close();
                }

            }
            catch (Exception exc)
            {
                lastError = exc.Message;                
            }

            return lastError == null;
        }
    }
}
