using System;
using System.IO;

// Example: validates or transforms the files named on the command line through the JalreNex class.
//   JalreNexExample.exe validate <xml> <alias|xsd|alias|xsd>
//   JalreNexExample.exe transform <xml> <xslt>
static class Program
{
    static int Main(string[] args)
    {
        if (args.Length != 3)
        {
            Console.Error.WriteLine("usage: JalreNexExample.exe validate <xml> <alias|xsd|...> | transform <xml> <xslt>");
            return 2;
        }
        var jalreNex = new JalreNex.JalreNex();
        var basePath = Directory.GetCurrentDirectory();
        if (args[0] == "transform")
        {
            Console.WriteLine(jalreNex.Transform(basePath, args[1], args[2]));
            return 0;
        }
        var valid = jalreNex.ValidateXML(basePath, args[1], args[2]);
        Console.WriteLine(valid ? "valid" : "invalid: " + jalreNex.GetLastError());
        return valid ? 0 : 1;
    }
}
