using System;

namespace QuaviNex
{
    /// <summary>
    /// Gives the SAT codes of a receipt with their names, from the name tables of ClsCFDI. A code
    /// with no name in the table is given alone.
    /// </summary>
    public static class CFDIUtil
    {
        public static string GetNominaReceptorTipoRegimen(ClsCFDI cfdi)
        {
            return GetCodeAndName(cfdi.Nomina.Receptor.TipoRegimen, cfdi.GetRegimenName);
        }

        public static string GetNominaReceptorTipoContrato(ClsCFDI cfdi)
        {
            return GetCodeAndName(cfdi.Nomina.Receptor.TipoContrato, cfdi.GetTipoContratoName);
        }

        public static string GetEmisorRegimenFiscalString(ClsCFDI cfdi)
        {
            return GetCodeAndName(cfdi.Comprobante.Emisor.RegimenFiscal, cfdi.GetEmisorRegimenName);
        }

        private static string GetCodeAndName(string code, Func<int, string> getName)
        {
            int value;
            int.TryParse(code, out value);
            string name = getName(value);
            return string.IsNullOrEmpty(name) ? code : code + " - " + name;
        }
    }
}
