/*
 * Wraps one payroll CFDI XML file on disk. The constructor reads the file and Load deserializes it
 * into a Comprobante and then its first complement into a Nomina, recording failures in LoadError
 * instead of throwing. Several getters reopen the file at Path on every access: the stamp node and
 * Stamped re-parse it, and the comment-based fields re-read an XML block embedded in its first XML
 * comment. SaveHTML fills the HTML template from all of these plus a QR image and writes a sibling
 * .html file, which BackupHTML can then move to a user-chosen place. The name lookups turn
 * catalogue codes into text and return an empty string for unlisted codes.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Text;
using System.Text.RegularExpressions;
using System.Xml;
using System.Xml.Serialization;
using ThoughtWorks.QRCode.Codec;
using System.IO;
using System.Drawing;
using System.Windows.Forms;

namespace QuaviNex
{
    /// <summary>
    /// Instances are built from a file path; Load can also be called again with other XML, which
    /// replaces Comprobante and Nomina but leaves Path and XML unchanged.
    /// </summary>
    public class ClsCFDI
    {
        /// <summary>
        /// Set to true by Load when any step throws; LoadErrorText then holds that exception's
        /// message, and both are reset on a successful load.
        /// </summary>
        public bool LoadError { get; private set; }
        public string LoadErrorText { get; private set; }
        /// <summary>
        /// Stored only; nothing in this class reads or writes it.
        /// </summary>
        public string StampStatus { get; set; }
        /// <summary>
        /// Full path of where the original invoice is located
        /// </summary>
        public string Path { get; private set; }
        /// <summary>
        /// Raw file text read once in the constructor; later Load calls with another string do not
        /// update it.
        /// </summary>
        public string XML { get; private set; }
        /// <summary>
        /// Reparses the file at Path on every read, so it reflects the disk, not the XML string
        /// last passed to Load. GetElementsByTagName matches the qualified name, so a stamp written
        /// with a prefix other than tfd is not found and null is returned.
        /// </summary>
        public XmlNode TimbreFiscalDigital
        {
            get
            {
                XmlDocument doc = new XmlDocument();
                doc.Load(Path);
                if (doc.GetElementsByTagName("tfd:TimbreFiscalDigital").Count > 0)
                {
                    return doc.GetElementsByTagName("tfd:TimbreFiscalDigital")[0];
                }
                else
                {
                    return null;
                }
            }
        }

        private string GetComment()
        {
            try
            {
                // Any run of two or more spaces becomes one space. This applies to the whole file,
                // including the values inside the comment, so "A  B" is read back as "A B".
                Regex regex = new Regex("[ ]{2,}", RegexOptions.None);
                string content = regex.Replace(File.ReadAllText(Path), " ");
                // Only the first comment in the file is used; for "<!-- <TWN>..</TWN> -->" begin
                // points at "<!--" and the text between the markers is taken.
                int begin = content.IndexOf("<!--", StringComparison.OrdinalIgnoreCase);
                if (begin >= 0)
                {
                    // The search for the closing marker starts at begin, so a "-->" before the
                    // opening marker is ignored; an unclosed comment falls through to the empty
                    // result.
                    int end = content.IndexOf("-->", begin, StringComparison.Ordinal);
                    if (end >= 0)
                    {
                        return content.Substring(begin + "<!--".Length, end - begin - "<!--".Length).Trim();
                    }
                }
            }
            catch (Exception)
            {
            }

            // Reached when there is no comment, it is unclosed, or reading the file fails.
            return string.Empty;
        }

        private XmlDocument GetCommentDoc()
        {
            try
            {
                XmlDocument doc = new XmlDocument();
                // An empty comment string, or comment text that is not well-formed XML, makes
                // LoadXml throw, and null is returned.
                doc.LoadXml(GetComment());
                return doc;
            }
            catch (Exception)
            {
                return null;
            }
        }

        /// <summary>
        /// Each call re-reads and re-parses the file, so every property built on it costs one full
        /// file read.
        /// </summary>
        private string GetCommentNodeInnerText(string path)
        {
            try
            {
                XmlDocument doc = GetCommentDoc();
                // A null document or a path that matches no node both raise an exception here or
                // on the next line, which the catch turns into an empty string.
                XmlNode node = doc.DocumentElement.SelectSingleNode(path);
                return node.InnerText;
            }
            catch (Exception)
            {
                return string.Empty;
            }
        }

        public string DomicilioFiscal
        {
            get
            {
                // SaveHTML converts literal backslash-n sequences in this text into HTML line
                // breaks.
                return GetCommentNodeInnerText("/TWN/EmpresaDomicilioFiscal");
            }
        }

        public string EmpleadoRegimen
        {
            get
            {
                // The text comes from CFDIUtil, which receives this whole instance, so it depends
                // on a successful Load.
                return CFDIUtil.GetNominaReceptorTipoRegimen(this);
            }
        }

        public string EmpleadoContrato
        {
            get
            {
                return CFDIUtil.GetNominaReceptorTipoContrato(this);
            }
        }

        public string RegimenFiscalEmisor
        {
            get
            {
                return CFDIUtil.GetEmisorRegimenFiscalString(this);
            }
        }

        public string MetodoDePago
        {
            get
            {
                return GetCommentNodeInnerText("/TWN/EmpleadoMetodoPago");
            }
        }

        public string LugarExpedicion
        {
            get
            {
                string value = GetCommentNodeInnerText("/TWN/EmpresaLugarExpedicion");
                // Falls back to the Comprobante attribute when the comment has no value or the
                // element is missing; Comprobante must be loaded or this throws.
                if (string.IsNullOrEmpty(value)) value = Comprobante.LugarExpedicion;
                return value;
            }
        }

        public bool Stamped
        {
            get
            {
                // A failed load reports unstamped without touching the file; otherwise the file is
                // parsed again from Path.
                if (!LoadError)
                {
                    XmlDocument doc = new XmlDocument();
                    doc.Load(Path);
                    return doc.GetElementsByTagName("tfd:TimbreFiscalDigital").Count > 0;
                }
                else
                {
                    return false;
                }
            }
        }

        /// <summary>
        /// Comprobante node if load has been successful
        /// </summary>
        public Comprobante Comprobante { get; private set; }

        public Nomina Nomina { get; private set; }

        public decimal PayrollAmount { get; private set; }

        public decimal TaxAmount { get; private set; }

        /// <summary>
        /// File read errors happen outside Load's try block, so a missing or unreadable file throws
        /// from the constructor instead of setting LoadError.
        /// </summary>
        public ClsCFDI(string path)
        {
            this.Path = path;
            this.XML = File.ReadAllText(path);
            Load(this.XML);
        }

        public void Load(string xml)
        {
            try
            {
                XmlSerializer xs;
                // The string is wrapped in a stream so XmlReader parses it the same way as a file.
                Stream xmlReaderStream = GenerateStreamFromString(xml);
                using (XmlReader xmlReader = XmlReader.Create(xmlReaderStream))
                {
                    xs = new XmlSerializer(typeof(Comprobante));
                    this.Comprobante = xs.Deserialize(xmlReader) as Comprobante;
                }

                // Only the first element of the complement is deserialized as Nomina; if it is
                // another complement, Deserialize throws and the load is marked as failed.
                xmlReaderStream = GenerateStreamFromString(this.Comprobante.Complemento.Any[0].OuterXml);
                using (XmlReader xmlReader = XmlReader.Create(xmlReaderStream))
                {
                    xs = new XmlSerializer(typeof(Nomina));
                    this.Nomina = xs.Deserialize(xmlReader) as Nomina;
                }

                // PayrollAmount is the SubTotal of the whole voucher, not a sum of the Nomina
                // lines.
                this.PayrollAmount = this.Comprobante.SubTotal;
                // A payroll without a Deducciones node gives zero tax instead of throwing.
                this.TaxAmount = this.Nomina.Deducciones?.TotalImpuestosRetenidos ?? decimal.Zero;

                LoadError = false;
                LoadErrorText = null;
            }
            catch (Exception ex)
            {
                // Properties assigned before the failure keep their values, so Comprobante can be
                // set while Nomina is still null or from an earlier load.
                LoadError = true;
                LoadErrorText = ex.Message;
            }
        }

        /// <summary>
        /// The writer is flushed but not disposed, because disposing it would also close the
        /// MemoryStream the caller still reads. Position is reset to 0 so reading starts at the
        /// first byte.
        /// </summary>
        private Stream GenerateStreamFromString(string s)
        {
            MemoryStream stream = new MemoryStream();
            StreamWriter writer = new StreamWriter(stream);
            writer.Write(s);
            writer.Flush();
            stream.Position = 0;
            return stream;
        }

        // Generates the string that contains a embeded base64 image with the corresponding Q-Code
        private string GetQRCode()
        {
            string tagString;
            Bitmap qrCode;

            // GetTempFileName already creates an empty file with that name; the PNG is written
            // over it and deleted after the tag is built.
            string tempFile = System.IO.Path.GetTempFileName();
            QRCodeEncoder encoder = new QRCodeEncoder();
            // Needs a stamped file, because the UUID comes from the stamp node, which is null
            // otherwise. Total is written with six decimals in invariant culture, so 1234.5
            // becomes "1234.500000", and fe takes the last eight characters of Sello, which
            // requires Sello to have at least eight.
            string data = @"https://verificacfdi.facturaelectronica.sat.gob.mx/default.aspx?id=" + TimbreFiscalDigital.Attributes["UUID"].Value + "&re=" + Comprobante.Emisor.Rfc + "&rr=" + Comprobante.Receptor.Rfc + "&tt=" + string.Format(CultureInfo.InvariantCulture, "{0:f6}", Comprobante.Total) + "&fe=" + Comprobante.Sello.Substring(Comprobante.Sello.Length - 8);
            encoder.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE;
            encoder.QRCodeScale = 4;
            // Version 12 is a fixed symbol size, so the URL must fit its byte capacity at
            // error-correction level M.
            encoder.QRCodeVersion = 12;
            encoder.QRCodeErrorCorrect = QRCodeEncoder.ERROR_CORRECTION.M;
            qrCode = encoder.Encode(data);
            qrCode.Save(tempFile, System.Drawing.Imaging.ImageFormat.Png);
            // The bitmap is disposed before ClsEmbebedImage reads the file back, which releases
            // its GDI resources first.
            qrCode.Dispose();
            tagString = ClsEmbebedImage.GetImageTag(tempFile);
            File.Delete(tempFile);
            return tagString;
        }

        private string GetConceptsTable(Dictionary<string, decimal> concepts)
        {
            StringBuilder sb = new StringBuilder();
            // An empty dictionary yields an empty string, so the template placeholder disappears
            // instead of showing an empty table.
            if (concepts.Count > 0)
            {
                sb.AppendLine("<table width='100%'>");
                foreach (KeyValuePair<string, decimal> pair in concepts)
                {
                    sb.AppendLine("<tr>");
                    // Only the key is HTML-encoded; the amount uses the currency format of the
                    // current culture.
                    sb.AppendLine(string.Format("<td style='border:none;'>{0}</td><td style='border:none;' align=\"right\">{1:C}</td>", System.Web.HttpUtility.HtmlEncode(pair.Key), pair.Value));
                    sb.AppendLine("</tr>");
                }
                
                sb.AppendLine("</table>");
            }

            return sb.ToString();
        }

        /// <summary>
        /// Requires a successful Load and a stamped file, since the stamp attributes are read
        /// without null checks. The output goes beside the source with the same base name, so
        /// nomina.xml produces nomina.html, overwriting any earlier page.
        /// </summary>
        public void SaveHTML()
        {
            XmlNode timbreFiscalDigital;
            Dictionary<string, decimal> concepts = new Dictionary<string, decimal>();
            string path = System.IO.Path.Combine(
                System.IO.Path.GetDirectoryName(this.Path),
                System.IO.Path.GetFileNameWithoutExtension(this.Path) + ".html");

            string htmlTemplate = File.ReadAllText(ClsPath.GetFullPathOnAppFolder("PrintTemplate.html"));
            htmlTemplate = htmlTemplate.Replace("[EmpresaNombre]", System.Web.HttpUtility.HtmlEncode(this.Comprobante.Emisor.Nombre));
            // These address placeholders are always blanked; the emitter address appears only
            // through DomicilioFiscal.
            htmlTemplate = htmlTemplate.Replace("[EmpresaCalle]", string.Empty);
            htmlTemplate = htmlTemplate.Replace("[EmpresaNumeroExterior]", string.Empty);
            htmlTemplate = htmlTemplate.Replace("[EmpresaNumeroInterior]", string.Empty);
            htmlTemplate = htmlTemplate.Replace("[EmpresaColonia]", string.Empty);
            htmlTemplate = htmlTemplate.Replace("[EmpresaMunicipioDelegacion]", string.Empty);
            htmlTemplate = htmlTemplate.Replace("[EmpresaCodigoPostal]", string.Empty);
            htmlTemplate = htmlTemplate.Replace("[EmpresaEstado]", string.Empty);
            htmlTemplate = htmlTemplate.Replace("[EmpresaRFC]", System.Web.HttpUtility.HtmlEncode(this.Comprobante.Emisor.Rfc));
            htmlTemplate = htmlTemplate.Replace("[EmpresaRegistroPatronal]", System.Web.HttpUtility.HtmlEncode(this.Nomina.Emisor.RegistroPatronal ?? string.Empty));
            htmlTemplate = htmlTemplate.Replace("[EmpleadoNumero]", System.Web.HttpUtility.HtmlEncode(this.Nomina.Receptor.NumEmpleado));
            htmlTemplate = htmlTemplate.Replace("[EmpleadoRegimen]", System.Web.HttpUtility.HtmlEncode(this.EmpleadoRegimen));
            htmlTemplate = htmlTemplate.Replace("[EmpleadoNombre]", System.Web.HttpUtility.HtmlEncode(this.Comprobante.Receptor.Nombre));
            htmlTemplate = htmlTemplate.Replace("[EmpleadoIMSS]", System.Web.HttpUtility.HtmlEncode(this.Nomina.Receptor.NumSeguridadSocial));
            htmlTemplate = htmlTemplate.Replace("[EmpleadoRFC]", System.Web.HttpUtility.HtmlEncode(this.Comprobante.Receptor.Rfc));
            htmlTemplate = htmlTemplate.Replace("[EmpleadoDiasTrabajados]", this.Nomina.NumDiasPagados.ToString());
            htmlTemplate = htmlTemplate.Replace("[EmpleadoCURP]", System.Web.HttpUtility.HtmlEncode(this.Nomina.Receptor.Curp));
            htmlTemplate = htmlTemplate.Replace("[EmpleadoContrato]", System.Web.HttpUtility.HtmlEncode(this.EmpleadoContrato));
            htmlTemplate = htmlTemplate.Replace("[PeriodoInicio]", string.Format("{0:d}", this.Nomina.FechaInicialPago));
            htmlTemplate = htmlTemplate.Replace("[PeriodoTermino]", string.Format("{0:d}", this.Nomina.FechaFinalPago));
            // The replacement runs after encoding, so the inserted br tags are not escaped.
            htmlTemplate = htmlTemplate.Replace("[Emisor.DomicilioFiscal]", System.Web.HttpUtility.HtmlEncode(this.DomicilioFiscal).Replace(@"\n", "<br>"));
            htmlTemplate = htmlTemplate.Replace("[DomicilioFiscalReceptor]", System.Web.HttpUtility.HtmlEncode(this.Comprobante.Receptor.DomicilioFiscalReceptor));

            #region Percepciones
            concepts.Clear();
            foreach (NominaPercepcionesPercepcion percepcion in Nomina.Percepciones.Percepcion)
            {
                // Lines are keyed by Clave plus a space plus Concepto; a repeated key keeps only
                // the first amount, so two identical lines show once and do not add up.
                if (!concepts.ContainsKey(percepcion.Clave + " " + percepcion.Concepto))
                {
                    // The amount shown is exempt plus taxed; with 300 exempt and 700 taxed, 1000
                    // is printed.
                    concepts.Add(percepcion.Clave + " " + percepcion.Concepto, percepcion.ImporteExento + percepcion.ImporteGravado);
                }
            }

            if (Nomina.OtrosPagos != null)
            {
                foreach (NominaOtroPago otroPago in Nomina.OtrosPagos)
                {
                    // Other payments share the perceptions dictionary, so one whose key matches a
                    // perception is dropped.
                    if (!concepts.ContainsKey(otroPago.Clave + " " + otroPago.Concepto))
                    {
                        concepts.Add(otroPago.Clave + " " + otroPago.Concepto, otroPago.Importe);
                    }
                }
            }
            htmlTemplate = htmlTemplate.Replace("[Percepciones]", this.GetConceptsTable(concepts));
            #endregion

            #region Deducciones
            concepts.Clear();
            // A missing Deducciones node is replaced by an empty array, giving an empty table.
            foreach (NominaDeduccionesDeduccion deduccion in Nomina.Deducciones?.Deduccion ?? new NominaDeduccionesDeduccion[0] )
            {
                if (!concepts.ContainsKey(deduccion.Clave + " " + deduccion.Concepto)) concepts.Add(deduccion.Clave + " " + deduccion.Concepto, deduccion.Importe);
            }

            htmlTemplate = htmlTemplate.Replace("[Deducciones]", this.GetConceptsTable(concepts));
            #endregion

            // Totals come from the voucher's SubTotal, Descuento and Total, not from the tables
            // above, so dropped duplicate lines do not change them.
            htmlTemplate = htmlTemplate.Replace("[PercepcionesTotal]", string.Format("{0:C}", this.Comprobante.SubTotal));
            htmlTemplate = htmlTemplate.Replace("[DeduccionesTotal]", string.Format("{0:C}", this.Comprobante.Descuento));
            htmlTemplate = htmlTemplate.Replace("[NetoPagado]", string.Format("{0:C}", this.Comprobante.Total));

            // Read once here; GetQRCode later reparses the file again for the same node.
            timbreFiscalDigital = this.TimbreFiscalDigital;
            htmlTemplate = htmlTemplate.Replace("[FolioFiscal]", System.Web.HttpUtility.HtmlEncode(timbreFiscalDigital.Attributes["UUID"].Value));
            htmlTemplate = htmlTemplate.Replace("[RegimenFiscalEmisor]", System.Web.HttpUtility.HtmlEncode(this.RegimenFiscalEmisor));
            htmlTemplate = htmlTemplate.Replace("[NumeroSerieCSD]", System.Web.HttpUtility.HtmlEncode(this.Comprobante.NoCertificado));
            htmlTemplate = htmlTemplate.Replace("[FormaDePago]", string.Empty);
            htmlTemplate = htmlTemplate.Replace("[MetodoDePago]", System.Web.HttpUtility.HtmlEncode(MetodoDePago));
            htmlTemplate = htmlTemplate.Replace("[FechaHoraEmision]", string.Format("{0:s}", this.Comprobante.Fecha));
            htmlTemplate = htmlTemplate.Replace("[FechaHoraCertificacion]", System.Web.HttpUtility.HtmlEncode(timbreFiscalDigital.Attributes["FechaTimbrado"].Value));
            htmlTemplate = htmlTemplate.Replace("[LugarExpedicion]", System.Web.HttpUtility.HtmlEncode(LugarExpedicion));
            htmlTemplate = htmlTemplate.Replace("[SelloCFDI]", System.Web.HttpUtility.HtmlEncode(this.Comprobante.Sello));
            htmlTemplate = htmlTemplate.Replace("[SelloSAT]", System.Web.HttpUtility.HtmlEncode(timbreFiscalDigital.Attributes["SelloSAT"].Value));
            // Leyenda is optional and gives an empty field between the pipes when absent; each
            // other attribute is required, and a missing one throws.
            htmlTemplate = htmlTemplate.Replace("[CadenaOriginal]", System.Web.HttpUtility.HtmlEncode("||1.1|"
                + timbreFiscalDigital.Attributes["UUID"].Value + "|"
                + timbreFiscalDigital.Attributes["FechaTimbrado"].Value + "|"
                + timbreFiscalDigital.Attributes["RfcProvCertif"].Value + "|"
                + timbreFiscalDigital.Attributes["Leyenda"]?.Value + "|"
                + timbreFiscalDigital.Attributes["SelloCFD"].Value + "|"
                + timbreFiscalDigital.Attributes["NoCertificadoSAT"].Value
                + "||"));

            // Builds the QR code last, after all text placeholders, and then writes the page.
            htmlTemplate = htmlTemplate.Replace("[CodigoBidimensional]", GetQRCode());

            // The page is always written as UTF-8, whatever the encoding of the template or source
            // file.
            File.WriteAllText(path, htmlTemplate, Encoding.UTF8);
        }

        /// <summary>
        /// Codes without a case yield an empty string.
        /// </summary>
        private string GetMetodoPagoName(c_MetodoPago value)
        {
            switch (value)
            {
                case c_MetodoPago.PIP:
                    return "Pago inicial y parcialidades";
                case c_MetodoPago.PPD:
                    return "Pago en parcialidades o diferido";
                case c_MetodoPago.PUE:
                    return "Pago en una sola exhibición";
                default:
                    return string.Empty;
            }
        }

        /// <summary>
        /// Gaps in the numbering, such as 7 or 9 to 11, are unlisted and give an empty string, as
        /// does any other unknown code.
        /// </summary>
        private string GetFormaPagoName(int value)
        {
            switch (value)
            {
                case 1:
                    return "Efectivo";
                case 2:
                    return "Cheque nominativo";
                case 3:
                    return "Transferencia electrónica de fondos";
                case 4:
                    return "Tarjeta de crédito";
                case 5:
                    return "Monedero electrónico";
                case 6:
                    return "Dinero electrónico";
                case 8:
                    return "Vales de despensa";
                case 12:
                    return "Dación en pago";
                case 13:
                    return "Pago por subrogación";
                case 14:
                    return "Pago por consignación";
                case 15:
                    return "Condonación";
                case 17:
                    return "Compensación";
                case 23:
                    return "Novación";
                case 24:
                    return "Confusión";
                case 25:
                    return "Remisión de deuda";
                case 26:
                    return "Prescripción o caducidad";
                case 27:
                    return "A satisfacción del acreedor";
                case 28:
                    return "Tarjeta de débito";
                case 29:
                    return "Tarjeta de servicios";
                case 99:
                    return "Por definir";
                default:
                    return string.Empty;
            }
        }

        /// <summary>
        /// Case order does not matter in a switch, so codes listed out of order still resolve;
        /// unlisted ones return empty.
        /// </summary>
        internal string GetEmisorRegimenName(int value)
        {
            switch (value)
            {
                case 601:
                    return "General de Ley Personas Morales";
                case 603:
                    return "Personas Morales con Fines no Lucrativos";
                case 605:
                    return "Sueldos y Salarios e Ingresos Asimilados a Salarios";
                case 606:
                    return "Arrendamiento";
                case 608:
                    return "Demás ingresos";
                case 609:
                    return "Consolidación";
                case 610:
                    return "Residentes en el Extranjero sin Establecimiento Permanente en México";
                case 611:
                    return "Ingresos por Dividendos (socios y accionistas)";
                case 612:
                    return "Personas Físicas con Actividades Empresariales y Profesionales";
                case 614:
                    return "Ingresos por intereses";
                case 616:
                    return "Sin obligaciones fiscales";
                case 620:
                    return "Sociedades Cooperativas de Producción que optan por diferir sus ingresos";
                case 621:
                    return "Incorporación Fiscal";
                case 622:
                    return "Actividades Agrícolas, Ganaderas, Silvícolas y Pesqueras";
                case 623:
                    return "Opcional para Grupos de Sociedades";
                case 624:
                    return "Coordinados";
                case 626:
                    return "Régimen Simplificado de Confianza";
                case 628:
                    return "Hidrocarburos";
                case 607:
                    return "Régimen de Enajenación o Adquisición de Bienes";
                case 629:
                    return "De los Regímenes Fiscales Preferentes y de las Empresas Multinacionales";
                case 630:
                    return "Enajenación de acciones en bolsa de valores";
                case 615:
                    return "Régimen de los ingresos por obtención de premios";
                default:
                    return string.Empty;
            }
        }

        /// <summary>
        /// Unlisted contract codes, including 0, return an empty string.
        /// </summary>
        internal string GetTipoContratoName(int value)
        {
            switch (value)
            {
                case 1:
                    return "Contrato de trabajo por tiempo indeterminado";
                case 2:
                    return "Contrato de trabajo para obra determinada";
                case 3:
                    return "Contrato de trabajo por tiempo determinado";
                case 4:
                    return "Contrato de trabajo por temporada";
                case 5:
                    return "Contrato de trabajo sujeto a prueba";
                case 6:
                    return "Contrato de trabajo con capacitación inicial";
                case 7:
                    return "Modalidad de contratación por pago de hora laborada";
                case 8:
                    return "Modalidad de trabajo por comisión laboral";
                case 9:
                    return "Modalidades de contratación donde no existe relación de trabajo";
                case 10:
                    return "Jubilación, pensión, retiro.";
                case 99:
                    return "Otro contrato";
                default:
                    return string.Empty;
            }
        }

        /// <summary>
        /// Code 1 and other unlisted values return an empty string.
        /// </summary>
        internal string GetRegimenName(int value)
        {
            switch (value)
            {
                case 2:
                    return "Sueldos";
                case 3:
                    return "Jubilados";
                case 4:
                    return "Pensionados";
                case 5:
                    return "Asimilados Miembros Sociedades Cooperativas Produccion";
                case 6:
                    return "Asimilados Integrantes Sociedades Asociaciones Civiles";
                case 7:
                    return "Asimilados Miembros consejos";
                case 8:
                    return "Asimilados comisionistas";
                case 9:
                    return "Asimilados Honorarios";
                case 10:
                    return "Asimilados acciones";
                case 11:
                    return "Asimilados otros";
                case 99:
                    return "Otro Regimen";
                default:
                    return string.Empty;
            }
        }

        /// <summary>
        /// Moves the HTML produced by SaveHTML, so SaveHTML must have run first. An existing
        /// destination that is not the page itself is deleted first, as the user confirmed the
        /// overwrite prompt, but only when the page exists. File.Move throws if the source is
        /// missing; the error is shown as an alert and false is returned. The acuse argument is
        /// not read.
        /// </summary>
        public bool BackupHTML(string acuse)
        {
            SaveFileDialog saveFileDialog = new SaveFileDialog();
            string path = System.IO.Path.Combine(
                System.IO.Path.GetDirectoryName(this.Path),
                System.IO.Path.GetFileNameWithoutExtension(this.Path) + ".html");

            try
            {
                // The dialog opens in the user's personal documents folder, not next to the source
                // file.
                saveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal);
                saveFileDialog.FileName = System.IO.Path.GetFileName(path);
                saveFileDialog.Filter = "HTML|*.html";
                saveFileDialog.OverwritePrompt = true;
                // Cancelling the dialog skips the move and returns false.
                if (saveFileDialog.ShowDialog() == DialogResult.OK)
                {
                    // The comparison uses full paths case-insensitively, so picking the page's own
                    // location, even with different casing, does not delete the page before
                    // moving.
                    if (File.Exists(path) && File.Exists(saveFileDialog.FileName) && !string.Equals(System.IO.Path.GetFullPath(path), System.IO.Path.GetFullPath(saveFileDialog.FileName), StringComparison.OrdinalIgnoreCase)) File.Delete(saveFileDialog.FileName);
                    // File.Move does not overwrite, which is why an existing destination is
                    // deleted first.
                    File.Move(path, saveFileDialog.FileName);
                    return true;
                }
            }
            catch (Exception ex)
            {
                ClsMsgBox.Alert(ex.Message);
            }

            return false;
        }

        /// <summary>
        /// Any error from the delete is swallowed, so the caller cannot tell whether the file is
        /// gone.
        /// </summary>
        private void Kill(string path)
        {
            try
            {
                File.Delete(path);
            }
            catch { }
        }
    }
}
