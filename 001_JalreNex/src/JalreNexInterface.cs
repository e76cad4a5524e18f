/*
 * Declares the COM-visible contract, under a fixed interface GUID, for XSLT transformation, XSD
 * validation and reading the last validation message.
 */
using System;
using System.Runtime.InteropServices;

namespace JalreNex
{
    [Guid("B7E62B89-7482-4ab1-A1FF-DE13D75A7497")]
    public interface JalreNexInterface
    {
        string GetLastError();

        bool ValidateXML(string basePath, string relativeXMLPath, string relativeXSDsInfo);

        string Transform(string basePath, string relativeXMLPath, string relativeXSLTPath);
    }
}
