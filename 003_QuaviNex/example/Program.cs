using System;
using QuaviNex;

// Loads a payroll receipt (CFDI 4.0 with nomina12), prints its main fields and stamp state and,
// when it is stamped, writes its HTML page beside it (same name, .html).
class Program
{
    static int Main(string[] args)
    {
        if (args.Length != 1)
        {
            Console.WriteLine("usage: QuaviNexExample.exe <receipt.xml>");
            return 2;
        }
        ClsCFDI cfdi = new ClsCFDI(args[0]);
        if (cfdi.LoadError)
        {
            Console.WriteLine("Load error: " + cfdi.LoadErrorText);
            return 1;
        }
        Console.WriteLine("Issuer:    " + cfdi.Comprobante.Emisor.Rfc + " " + cfdi.Comprobante.Emisor.Nombre);
        Console.WriteLine("Employee:  " + cfdi.Comprobante.Receptor.Rfc + " " + cfdi.Comprobante.Receptor.Nombre);
        Console.WriteLine("Regime:    " + cfdi.EmpleadoRegimen);
        Console.WriteLine("Contract:  " + cfdi.EmpleadoContrato);
        Console.WriteLine("Period:    {0:d} - {1:d}", cfdi.Nomina.FechaInicialPago, cfdi.Nomina.FechaFinalPago);
        Console.WriteLine("Payroll:   " + cfdi.PayrollAmount + "  tax: " + cfdi.TaxAmount + "  net: " + cfdi.Comprobante.Total);
        Console.WriteLine("Stamped:   " + cfdi.Stamped);
        if (cfdi.Stamped)
        {
            Console.WriteLine("UUID:      " + cfdi.TimbreFiscalDigital.Attributes["UUID"].Value);
            cfdi.SaveHTML();
            Console.WriteLine("HTML:      " + System.IO.Path.ChangeExtension(cfdi.Path, ".html"));
        }
        return 0;
    }
}
