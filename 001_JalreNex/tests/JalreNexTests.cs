/*
 * Exercises JalreNex validation and transformation against small files written into a fresh
 * temporary folder. xUnit builds a new instance for each test, so the constructor writes the files
 * for every test and Dispose deletes the folder afterwards. The files are two schemas, where the
 * urn:a schema imports urn:b without a location, plus a valid document and an invalid one. Schemas
 * are passed as one pipe-separated string of namespace and file pairs, and file names are taken
 * relative to the folder.
 */
using System;
using System.IO;
using Xunit;

public class JalreNexTests : IDisposable
{
    /// <summary>
    /// The random GUID suffix gives every test instance its own folder, so parallel or repeated
    /// runs do not collide.
    /// </summary>
    private readonly string dir = Path.Combine(Path.GetTempPath(), "jalrenex-" + Guid.NewGuid().ToString("N"));
    private readonly JalreNex.JalreNex jalreNex = new JalreNex.JalreNex();

    public JalreNexTests()
    {
        Directory.CreateDirectory(dir);
        Write("a.xsd", "<xs:schema xmlns:xs='http://www.w3.org/2001/XMLSchema' targetNamespace='urn:a' xmlns:b='urn:b' elementFormDefault='qualified'>" +
            "<xs:import namespace='urn:b'/><xs:element name='root'><xs:complexType><xs:sequence>" +
            "<xs:element name='n' type='xs:int'/><xs:element ref='b:note'/></xs:sequence></xs:complexType></xs:element></xs:schema>");
        Write("b.xsd", "<xs:schema xmlns:xs='http://www.w3.org/2001/XMLSchema' targetNamespace='urn:b'>" +
            "<xs:element name='note' type='xs:string'/></xs:schema>");
        Write("good.xml", "<root xmlns='urn:a' xmlns:b='urn:b'><n>7</n><b:note>hi</b:note></root>");
        // Differs from good.xml only in n, whose text is not an xs:int, so validation has to fail
        // on that value.
        Write("bad.xml", "<root xmlns='urn:a' xmlns:b='urn:b'><n>seven</n><b:note>hi</b:note></root>");
    }

    public void Dispose() { Directory.Delete(dir, true); }

    private void Write(string name, string text) { File.WriteAllText(Path.Combine(dir, name), text); }

    [Fact]
    public void ValidDocumentAgainstTwoSchemasPasses()
    {
        Assert.True(jalreNex.ValidateXML(dir, "good.xml", "urn:a|a.xsd|urn:b|b.xsd"), jalreNex.GetLastError());
        Assert.True(string.IsNullOrEmpty(jalreNex.GetLastError()));
    }

    [Fact]
    public void InvalidDocumentFailsWithTheValidatorsMessageAndSuccessClearsIt()
    {
        Assert.False(jalreNex.ValidateXML(dir, "bad.xml", "urn:a|a.xsd|urn:b|b.xsd"));
        Assert.Contains("seven", jalreNex.GetLastError());
        Assert.True(jalreNex.ValidateXML(dir, "good.xml", "urn:a|a.xsd|urn:b|b.xsd"));
        // A later success resets the stored error to null, not to an empty string.
        Assert.Null(jalreNex.GetLastError());
    }

    /// <summary>
    /// The second case gives the last namespace no schema file, which leaves an odd count of
    /// pipe-separated items.
    /// </summary>
    [Theory]
    [InlineData("missing.xml", "urn:a|a.xsd|urn:b|b.xsd")]
    [InlineData("good.xml", "urn:a|a.xsd|urn:b")]
    public void MissingFileOrOddSchemaListFailsWithAMessage(string xml, string schemas)
    {
        Assert.False(jalreNex.ValidateXML(dir, xml, schemas));
        Assert.False(string.IsNullOrEmpty(jalreNex.GetLastError()));
    }

    [Fact]
    public void TransformReturnsTheTextWithoutByteOrderMark()
    {
        Write("t.xslt", "<xsl:stylesheet version='1.0' xmlns:xsl='http://www.w3.org/1999/XSL/Transform' xmlns:a='urn:a'>" +
            "<xsl:output method='text' encoding='utf-8'/><xsl:template match='/'>n=<xsl:value-of select='a:root/a:n'/></xsl:template></xsl:stylesheet>");
        // Because the output method is text, the result must be exactly "n=7", with no byte order
        // mark in front, even though the encoding is utf-8.
        Assert.Equal("n=7", jalreNex.Transform(dir, "good.xml", "t.xslt"));
    }
}
