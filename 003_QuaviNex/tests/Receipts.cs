/*
 * Writes a CFDI 4.0 payroll receipt to recibo.xml in the given folder and returns its path. Each
 * call overwrites the same file. Every part has a default constant, and passing an empty string
 * leaves that part out. Perceptions only fill the fixed Percepciones element, while the
 * deductions, other payments and stamp constants carry their whole element, so "" removes the
 * node.
 */
using System.IO;

namespace QuaviNex.Tests
{
    // Builds small CFDI 4.0 payroll receipts in a folder; each part can be swapped for a variation.
    static class Receipts
    {
        /// <summary>
        /// Sits before the root element; the double spaces and the literal backslash-n stay as
        /// written for the loader to handle.
        /// </summary>
        public const string Comment = "<!--  <TWN><EmpresaDomicilioFiscal>Av.  Juárez 10\\nCentro</EmpresaDomicilioFiscal><EmpleadoMetodoPago>Transferencia</EmpleadoMetodoPago><EmpresaLugarExpedicion>Monterrey</EmpresaLugarExpedicion></TWN>  -->";
        public const string Perceptions = "<nomina12:Percepcion TipoPercepcion=\"001\" Clave=\"001\" Concepto=\"Sueldo\" ImporteGravado=\"4900.00\" ImporteExento=\"100.00\"/>";
        public const string OtherPayments = "<nomina12:OtrosPagos><nomina12:OtroPago TipoOtroPago=\"002\" Clave=\"002\" Concepto=\"Subsidio\" Importe=\"350.00\"><nomina12:SubsidioAlEmpleo SubsidioCausado=\"350.00\"/></nomina12:OtroPago></nomina12:OtrosPagos>";
        /// <summary>
        /// The totals agree with the rows: 200 for IMSS and 400 withheld for ISR.
        /// </summary>
        public const string Deductions = "<nomina12:Deducciones TotalOtrasDeducciones=\"200.00\" TotalImpuestosRetenidos=\"400.00\"><nomina12:Deduccion TipoDeduccion=\"002\" Clave=\"002\" Concepto=\"ISR\" Importe=\"400.00\"/><nomina12:Deduccion TipoDeduccion=\"001\" Clave=\"001\" Concepto=\"IMSS\" Importe=\"200.00\"/></nomina12:Deducciones>";
        public const string Stamp = "<tfd:TimbreFiscalDigital Version=\"1.1\" UUID=\"6F1E2D3C-4B5A-4968-8776-655443322110\" FechaTimbrado=\"2024-01-15T10:31:00\" RfcProvCertif=\"SPR190613I52\" SelloCFD=\"SELLOCFDabcd\" NoCertificadoSAT=\"00001000000509846663\" SelloSAT=\"SELLOSAT999\"/>";

        public static string Make(string folder, string comment = Comment, string perceptions = Perceptions, string otherPayments = OtherPayments, string deductions = Deductions, string stamp = Stamp)
        {
            string path = Path.Combine(folder, "recibo.xml");
            // SubTotal 5350 is the 5000 salary plus the 350 subsidy; Descuento 600 is the
            // deductions, and Total is 5350 - 600 = 4750. The stamp is placed inside Complemento
            // after the Nomina element.
            File.WriteAllText(path, "<?xml version=\"1.0\" encoding=\"utf-8\"?>\n" + comment + "\n"
                + "<cfdi:Comprobante xmlns:cfdi=\"http://www.sat.gob.mx/cfd/4\" xmlns:nomina12=\"http://www.sat.gob.mx/nomina12\" xmlns:tfd=\"http://www.sat.gob.mx/TimbreFiscalDigital\" Version=\"4.0\" Fecha=\"2024-01-15T10:30:00\" Sello=\"SELLOCFDIabcdefgh12345678\" NoCertificado=\"00001000000500000001\" SubTotal=\"5350.00\" Descuento=\"600.00\" Total=\"4750.00\" TipoDeComprobante=\"N\" LugarExpedicion=\"64000\">"
                + "<cfdi:Emisor Rfc=\"EKU9003173C9\" Nombre=\"Empresa &amp; Hijos\" RegimenFiscal=\"601\"/>"
                + "<cfdi:Receptor Rfc=\"XOJI740919U48\" Nombre=\"Ana López\" DomicilioFiscalReceptor=\"64010\" UsoCFDI=\"CN01\"/>"
                + "<cfdi:Complemento><nomina12:Nomina Version=\"1.2\" FechaInicialPago=\"2024-01-01\" FechaFinalPago=\"2024-01-15\" NumDiasPagados=\"15\">"
                + "<nomina12:Emisor RegistroPatronal=\"B5510768108\"/>"
                + "<nomina12:Receptor Curp=\"XOJI740919MDFXXX01\" NumSeguridadSocial=\"12345678901\" TipoContrato=\"01\" TipoRegimen=\"02\" NumEmpleado=\"007\"/>"
                + "<nomina12:Percepciones>" + perceptions + "</nomina12:Percepciones>" + deductions + otherPayments
                + "</nomina12:Nomina>" + stamp + "</cfdi:Complemento></cfdi:Comprobante>");
            return path;
        }
    }
}
