/*
 * Runs payroll receipts built by Receipts through ClsCFDI and checks what it loads and the HTML
 * page it writes. Each test writes recibo.xml into its own temporary folder. A test then asserts
 * either the parsed fields or the page that SaveHTML leaves beside the XML. SavePage compares the
 * page to PrintTemplate.html with the expected value put in for each placeholder. The concept
 * tables and the QR image are captured for the tests that inspect them.
 */
using System;
using System.Collections.Generic;
using System.Drawing.Imaging;
using System.Globalization;
using System.IO;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;
using ThoughtWorks.QRCode.Codec;
using Xunit;

namespace QuaviNex.Tests
{
    public class ReceiptTests : IDisposable
    {
        /// <summary>
        /// xUnit builds a new instance for each test, so every test gets a fresh folder, and
        /// Dispose removes it with all its files.
        /// </summary>
        readonly string folder = Path.Combine(Path.GetTempPath(), "quavinex-" + Guid.NewGuid().ToString("N"));

        public ReceiptTests() { Directory.CreateDirectory(folder); }

        public void Dispose() { Directory.Delete(folder, true); }

        [Fact]
        public void LoadsAStampedReceipt()
        {
            // The default receipt has every part: the comment, perceptions, deductions, other
            // payments and the stamp.
            ClsCFDI cfdi = new ClsCFDI(Receipts.Make(folder));

            Assert.False(cfdi.LoadError);
            Assert.Null(cfdi.LoadErrorText);
            Assert.Equal("Empresa & Hijos", cfdi.Comprobante.Emisor.Nombre);
            Assert.Equal("XOJI740919U48", cfdi.Comprobante.Receptor.Rfc);
            Assert.Equal(new DateTime(2024, 1, 15), cfdi.Nomina.FechaFinalPago);
            // The other payment's TipoOtroPago "002" is expected to load as the enum member
            // Item002.
            Assert.Equal(c_TipoOtroPago.Item002, cfdi.Nomina.OtrosPagos[0].TipoOtroPago);
            Assert.Equal(350m, cfdi.Nomina.OtrosPagos[0].SubsidioAlEmpleo.SubsidioCausado);
            // The comment's data, with runs of spaces collapsed.
            Assert.Equal("Av. Juárez 10\\nCentro", cfdi.DomicilioFiscal);
            Assert.Equal("Transferencia", cfdi.MetodoDePago);
            Assert.Equal("Monterrey", cfdi.LugarExpedicion);
            // The regime, contract and fiscal regime fields pair the code from the XML with its
            // catalog description, as "02 - Sueldos".
            Assert.Equal("02 - Sueldos", cfdi.EmpleadoRegimen);
            Assert.Equal("01 - Contrato de trabajo por tiempo indeterminado", cfdi.EmpleadoContrato);
            Assert.Equal("601 - General de Ley Personas Morales", cfdi.RegimenFiscalEmisor);
            // 5350 is the 4900 taxed plus 100 exempt salary plus the 350 subsidy; 400 is the
            // deductions' TotalImpuestosRetenidos.
            Assert.Equal(5350m, cfdi.PayrollAmount);
            Assert.Equal(400m, cfdi.TaxAmount);
            Assert.True(cfdi.Stamped);
            Assert.Equal("6F1E2D3C-4B5A-4968-8776-655443322110", cfdi.TimbreFiscalDigital.Attributes["UUID"].Value);
        }

        [Fact]
        public void UnstampedReceiptWithoutCommentHasNoStampAndNoPage()
        {
            // An empty string drops both the comment and the TimbreFiscalDigital element from the
            // file.
            ClsCFDI cfdi = new ClsCFDI(Receipts.Make(folder, comment: "", stamp: ""));

            Assert.False(cfdi.LoadError);
            Assert.False(cfdi.Stamped);
            Assert.Null(cfdi.TimbreFiscalDigital);
            Assert.Equal("", cfdi.DomicilioFiscal);
            // With no comment, the place of issue is expected to come from the Comprobante's
            // LugarExpedicion attribute, "64000".
            Assert.Equal("64000", cfdi.LugarExpedicion);
            // Without a stamp, SaveHTML is expected to throw and to leave no page behind, which
            // the next assertion checks.
            Assert.Throws<NullReferenceException>(() => cfdi.SaveHTML());
            Assert.False(File.Exists(Path.Combine(folder, "recibo.html")));
        }

        [Fact]
        public void ReceiptWithoutDeductionsHasNoTaxAndAnEmptyDeductionsTable()
        {
            ClsCFDI cfdi = new ClsCFDI(Receipts.Make(folder, deductions: ""));

            Assert.False(cfdi.LoadError);
            Assert.Equal(0m, cfdi.TaxAmount);
            // With the Deducciones element gone, the deductions table placeholder is expected to
            // be filled with nothing.
            Assert.Equal("", SavePage(cfdi).Groups["Deducciones"].Value);
        }

        /// <summary>
        /// The first input is cut off before its start tag closes; the second is well formed but
        /// has no Emisor, Receptor or Complemento. Each case names a fragment that LoadErrorText
        /// must contain.
        /// </summary>
        [Theory]
        [InlineData("<cfdi:Comprobante xmlns:cfdi=\"http://www.sat.gob.mx/cfd/4\"", "XML document")]
        [InlineData("<cfdi:Comprobante xmlns:cfdi=\"http://www.sat.gob.mx/cfd/4\" SubTotal=\"1\"/>", "Object reference")]
        public void BrokenFileSetsLoadError(string content, string error)
        {
            string path = Path.Combine(folder, "roto.xml");
            File.WriteAllText(path, content);

            ClsCFDI cfdi = new ClsCFDI(path);

            Assert.True(cfdi.LoadError);
            Assert.Contains(error, cfdi.LoadErrorText);
            Assert.False(cfdi.Stamped);
        }

        [Fact]
        public void SaveHtmlWritesEveryPlaceholdersValue()
        {
            Match page = SavePage(new ClsCFDI(Receipts.Make(folder)));

            // The QR code is expected inline as a base64 PNG data URI, not as a link to a file.
            Assert.StartsWith("<img src=\"data:image/png;base64,", page.Groups["CodigoBidimensional"].Value);
        }

        [Fact]
        public void ConceptTablesListEachKeyOnceWithOtherPaymentsBesidePerceptions()
        {
            // Perceptions repeat code 001 with 1.00 taxed, and other payments and deductions each
            // add a row whose code is already listed. The expected rows keep only the first amount
            // per code: Sueldo is 4900 + 100 = 5000, not 5101, and ISR stays 400 instead of 405.
            string perceptions = Receipts.Perceptions + Receipts.Perceptions.Replace("4900.00", "1.00")
                + "<nomina12:Percepcion TipoPercepcion=\"019\" Clave=\"019\" Concepto=\"Horas extra\" ImporteGravado=\"0\" ImporteExento=\"250.00\"/>";
            string otherPayments = Receipts.OtherPayments.Replace("</nomina12:OtrosPagos>",
                "<nomina12:OtroPago TipoOtroPago=\"999\" Clave=\"001\" Concepto=\"Sueldo\" Importe=\"9.00\"/></nomina12:OtrosPagos>");
            string deductions = Receipts.Deductions.Replace("</nomina12:Deducciones>", "<nomina12:Deduccion TipoDeduccion=\"002\" Clave=\"002\" Concepto=\"ISR\" Importe=\"5.00\"/></nomina12:Deducciones>");

            Match page = SavePage(new ClsCFDI(Receipts.Make(folder, perceptions: perceptions, otherPayments: otherPayments, deductions: deductions)));

            // Other payments follow the perceptions in the same table, in document order, and the
            // 9.00 payment keyed 001 does not appear.
            Assert.Equal(new[] { "001 Sueldo=" + Money(5000), "019 Horas extra=" + Money(250), "002 Subsidio=" + Money(350) }, Rows(page.Groups["Percepciones"].Value));
            Assert.Equal(new[] { "002 ISR=" + Money(400), "001 IMSS=" + Money(200) }, Rows(page.Groups["Deducciones"].Value));
        }

        [Fact]
        public void QrCodeLinksToTheSatCheckWithTheReceiptsData()
        {
            CultureInfo culture = Thread.CurrentThread.CurrentCulture;
            // Under German culture the comma is the decimal separator. The link's tt must still
            // read 4750.000000, the Total with six decimals and a point.
            Thread.CurrentThread.CurrentCulture = new CultureInfo("de-DE");
            try
            {
                Match page = SavePage(new ClsCFDI(Receipts.Make(folder)));

                // fe is expected to be the last eight characters of the Comprobante's Sello
                // attribute.
                string link = "https://verificacfdi.facturaelectronica.sat.gob.mx/default.aspx?id=6F1E2D3C-4B5A-4968-8776-655443322110"
                    + "&re=EKU9003173C9&rr=XOJI740919U48&tt=4750.000000&fe=12345678";
                // The expected image is encoded with the same settings. The tags are equal only if
                // the page's QR holds exactly this link.
                QRCodeEncoder encoder = new QRCodeEncoder { QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE, QRCodeScale = 4, QRCodeVersion = 12, QRCodeErrorCorrect = QRCodeEncoder.ERROR_CORRECTION.M };
                string png = Path.Combine(folder, "qr.png");
                encoder.Encode(link).Save(png, ImageFormat.Png);
                Assert.Equal(ClsEmbebedImage.GetImageTag(png), page.Groups["CodigoBidimensional"].Value);
            }
            finally
            {
                // The culture is restored in finally so that a failing assertion does not leave
                // later tests on this thread running in German.
                Thread.CurrentThread.CurrentCulture = culture;
            }
        }

        // Runs SaveHTML and matches the page against the template with each placeholder's expected
        // value; the concept tables and the QR image are captured as groups.
        static Match SavePage(ClsCFDI cfdi)
        {
            cfdi.SaveHTML();
            Dictionary<string, string> values = new Dictionary<string, string>
            {
                { "EmpresaNombre", "Empresa &amp; Hijos" }, { "EmpresaCalle", "" }, { "EmpresaNumeroExterior", "" },
                { "EmpresaNumeroInterior", "" }, { "EmpresaColonia", "" }, { "EmpresaMunicipioDelegacion", "" },
                { "EmpresaCodigoPostal", "" }, { "EmpresaEstado", "" }, { "EmpresaRFC", "EKU9003173C9" },
                { "EmpresaRegistroPatronal", "B5510768108" }, { "EmpleadoNumero", "007" }, { "EmpleadoRegimen", "02 - Sueldos" },
                { "EmpleadoNombre", "Ana L&#243;pez" }, { "EmpleadoIMSS", "12345678901" }, { "EmpleadoRFC", "XOJI740919U48" },
                { "EmpleadoDiasTrabajados", "15" }, { "EmpleadoCURP", "XOJI740919MDFXXX01" },
                { "EmpleadoContrato", "01 - Contrato de trabajo por tiempo indeterminado" },
                { "PeriodoInicio", string.Format("{0:d}", new DateTime(2024, 1, 1)) }, { "PeriodoTermino", string.Format("{0:d}", new DateTime(2024, 1, 15)) },
                { "Emisor.DomicilioFiscal", "Av. Ju&#225;rez 10<br>Centro" }, { "DomicilioFiscalReceptor", "64010" },
                { "PercepcionesTotal", Money(5350) }, { "DeduccionesTotal", Money(600) }, { "NetoPagado", Money(4750) },
                { "FolioFiscal", "6F1E2D3C-4B5A-4968-8776-655443322110" }, { "RegimenFiscalEmisor", "601 - General de Ley Personas Morales" },
                { "NumeroSerieCSD", "00001000000500000001" }, { "FormaDePago", "" }, { "MetodoDePago", "Transferencia" },
                { "FechaHoraEmision", "2024-01-15T10:30:00" }, { "FechaHoraCertificacion", "2024-01-15T10:31:00" },
                { "LugarExpedicion", "Monterrey" }, { "SelloCFDI", "SELLOCFDIabcdefgh12345678" }, { "SelloSAT", "SELLOSAT999" },
                { "CadenaOriginal", "||1.1|6F1E2D3C-4B5A-4968-8776-655443322110|2024-01-15T10:31:00|SPR190613I52||SELLOCFDabcd|00001000000509846663||" },
            };
            StringBuilder pattern = new StringBuilder("^");
            // Regex.Split with one capturing group returns literal text and placeholder names in
            // turn: even indexes hold text and odd indexes hold names.
            string[] parts = Regex.Split(File.ReadAllText(ClsPath.GetFullPathOnAppFolder("PrintTemplate.html")), @"\[([A-Za-z.]+)\]");
            for (int i = 0; i < parts.Length; i++)
            {
                string value;
                // A known placeholder must match its value exactly. An unknown one becomes a lazy
                // named group, so the literal text after it decides where the capture ends.
                pattern.Append(i % 2 == 0 ? Regex.Escape(parts[i]) : values.TryGetValue(parts[i], out value) ? Regex.Escape(value) : "(?<" + parts[i] + ">.*?)");
            }
            // 39 placeholders split into 39 names plus 40 text pieces.
            Assert.Equal(39 * 2 + 1, parts.Length);
            // The pattern is anchored at both ends and uses Singleline so that the lazy groups can
            // span the tables' line breaks. The page is the receipt's path with an .html
            // extension.
            Match page = Regex.Match(File.ReadAllText(Path.ChangeExtension(cfdi.Path, ".html")), pattern.Append("$").ToString(), RegexOptions.Singleline);
            Assert.True(page.Success, "the page does not match the template with the receipt's values");
            return page;
        }

        /// <summary>
        /// Uses the current culture's currency format, so under de-DE the expected totals are
        /// German too.
        /// </summary>
        static string Money(decimal value) { return string.Format("{0:C}", value); }

        /// <summary>
        /// Turns each pair of adjacent cells into "code concept=amount", giving the table's rows in
        /// page order.
        /// </summary>
        static string[] Rows(string table)
        {
            List<string> rows = new List<string>();
            foreach (Match row in Regex.Matches(table, "<td[^>]*>(.*?)</td><td[^>]*>(.*?)</td>"))
                rows.Add(row.Groups[1].Value + "=" + row.Groups[2].Value);
            return rows.ToArray();
        }
    }
}
