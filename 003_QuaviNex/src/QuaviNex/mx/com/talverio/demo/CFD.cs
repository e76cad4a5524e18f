namespace QuaviNex.mx.com.talverio.demo {
    using System;
    using System.CodeDom.Compiler;
    using System.Xml.Serialization;
    using System.Web.Services;
    using System.Diagnostics;
    using System.Web.Services.Protocols;
    using System.ComponentModel;
    using QuaviNex.mx.com.talverio.cfd;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="CFDSoap", Namespace="https://cfd.talverio.com.mx")]
    [System.Xml.Serialization.XmlIncludeAttribute(typeof(GeneralesAuxiliares))]
    [System.Xml.Serialization.XmlIncludeAttribute(typeof(GeneralesConta))]
    public class CFD : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        private System.Threading.SendOrPostCallback GeneraCFDOperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraCFDI32OperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraCFDIBPOperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraCFDIBPDOCOperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraCFDINominaOperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraCFDINominaMultipleOperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraCFDXOperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraCFDDetallistaOperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraCFD_1_ConceptoOperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraCFDIComercioExteriorOperationCompleted;
        
        private System.Threading.SendOrPostCallback CambiaStatusFactOperationCompleted;
        
        private System.Threading.SendOrPostCallback EnviaCorreoComprobanteOperationCompleted;
        
        private System.Threading.SendOrPostCallback CambiaStatusMagnaOperationCompleted;
        
        private System.Threading.SendOrPostCallback CancelaCFDIOperationCompleted;
        
        private System.Threading.SendOrPostCallback CancelaCFDIBPDocOperationCompleted;
        
        private System.Threading.SendOrPostCallback AcuseCancelacionOperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraPDFOperationCompleted;
        
        private System.Threading.SendOrPostCallback ObtenerSeriesOperationCompleted;
        
        private System.Threading.SendOrPostCallback ImagenOperationCompleted;
        
        private System.Threading.SendOrPostCallback ObtenerXMLOperationCompleted;
        
        private System.Threading.SendOrPostCallback IntroduceDatosTicketOperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraPDFTicketOperationCompleted;
        
        private System.Threading.SendOrPostCallback ValidaComprobanteOperationCompleted;
        
        private System.Threading.SendOrPostCallback ObtenTimbresDisponiblesOperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraTFDOperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraPDFTimbradoOperationCompleted;
        
        private System.Threading.SendOrPostCallback AgregaRFCPermitidoOperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraTFDv2OperationCompleted;
        
        private System.Threading.SendOrPostCallback CancelaTFDOperationCompleted;
        
        private System.Threading.SendOrPostCallback RevisaTimbrePrevioOperationCompleted;
        
        private System.Threading.SendOrPostCallback TimbraCFDOperationCompleted;
        
        private System.Threading.SendOrPostCallback TimbraCFDINominaOperationCompleted;
        
        private System.Threading.SendOrPostCallback TimbraCFDINominaMultipleOperationCompleted;
        
        private System.Threading.SendOrPostCallback TimbraCFDIComercioExteriorOperationCompleted;
        
        private System.Threading.SendOrPostCallback TimbraSectorPrimarioOperationCompleted;
        
        private System.Threading.SendOrPostCallback CancelaTFDSectorPrimarioOperationCompleted;
        
        private System.Threading.SendOrPostCallback TimbraSectorPrimarioPlusOperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraCatalogoConBalanzaOperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraAuxiliarCuentasOperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraAuxiliarFoliosOperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraBalanzaComprobacionOperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraCatalogoCuentasOperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraPolizasOperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraRetencionOperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraPDFConstanciaRetencionOperationCompleted;
        
        private System.Threading.SendOrPostCallback CancelaConstanciaOperationCompleted;
        
        private System.Threading.SendOrPostCallback TimbraRetencionOperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraRTFDOperationCompleted;
        
        private System.Threading.SendOrPostCallback GeneraPDFRetencionTimbradoOperationCompleted;
        
        private System.Threading.SendOrPostCallback CancelaRTFDOperationCompleted;
        
        private System.Threading.SendOrPostCallback DescargaPDFMOperationCompleted;
        
        private System.Threading.SendOrPostCallback PingOperationCompleted;
        
        private System.Threading.SendOrPostCallback TestConexionOperationCompleted;
        
        private bool useDefaultCredentialsSetExplicitly;
        
        public CFD() {
            this.Url = global::QuaviNex.Properties.Settings.Default.QuaviNex_mx_com_talverio_demo_CFD;
            if ((this.IsLocalFileSystemWebService(this.Url) == true)) {
                this.UseDefaultCredentials = true;
                this.useDefaultCredentialsSetExplicitly = false;
            }
            else {
                this.useDefaultCredentialsSetExplicitly = true;
            }
        }
        
        public new string Url {
            get {
                return base.Url;
            }
            set {
                if ((((this.IsLocalFileSystemWebService(base.Url) == true) 
                            && (this.useDefaultCredentialsSetExplicitly == false)) 
                            && (this.IsLocalFileSystemWebService(value) == false))) {
                    base.UseDefaultCredentials = false;
                }
                base.Url = value;
            }
        }
        
        public new bool UseDefaultCredentials {
            get {
                return base.UseDefaultCredentials;
            }
            set {
                base.UseDefaultCredentials = value;
                this.useDefaultCredentialsSetExplicitly = true;
            }
        }
        
        public event GeneraCFDCompletedEventHandler GeneraCFDCompleted;
        
        public event GeneraCFDI32CompletedEventHandler GeneraCFDI32Completed;
        
        public event GeneraCFDIBPCompletedEventHandler GeneraCFDIBPCompleted;
        
        public event GeneraCFDIBPDOCCompletedEventHandler GeneraCFDIBPDOCCompleted;
        
        public event GeneraCFDINominaCompletedEventHandler GeneraCFDINominaCompleted;
        
        public event GeneraCFDINominaMultipleCompletedEventHandler GeneraCFDINominaMultipleCompleted;
        
        public event GeneraCFDXCompletedEventHandler GeneraCFDXCompleted;
        
        public event GeneraCFDDetallistaCompletedEventHandler GeneraCFDDetallistaCompleted;
        
        public event GeneraCFD_1_ConceptoCompletedEventHandler GeneraCFD_1_ConceptoCompleted;
        
        public event GeneraCFDIComercioExteriorCompletedEventHandler GeneraCFDIComercioExteriorCompleted;
        
        public event CambiaStatusFactCompletedEventHandler CambiaStatusFactCompleted;
        
        public event EnviaCorreoComprobanteCompletedEventHandler EnviaCorreoComprobanteCompleted;
        
        public event CambiaStatusMagnaCompletedEventHandler CambiaStatusMagnaCompleted;
        
        public event CancelaCFDICompletedEventHandler CancelaCFDICompleted;
        
        public event CancelaCFDIBPDocCompletedEventHandler CancelaCFDIBPDocCompleted;
        
        public event AcuseCancelacionCompletedEventHandler AcuseCancelacionCompleted;
        
        public event GeneraPDFCompletedEventHandler GeneraPDFCompleted;
        
        public event ObtenerSeriesCompletedEventHandler ObtenerSeriesCompleted;
        
        public event ImagenCompletedEventHandler ImagenCompleted;
        
        public event ObtenerXMLCompletedEventHandler ObtenerXMLCompleted;
        
        public event IntroduceDatosTicketCompletedEventHandler IntroduceDatosTicketCompleted;
        
        public event GeneraPDFTicketCompletedEventHandler GeneraPDFTicketCompleted;
        
        public event ValidaComprobanteCompletedEventHandler ValidaComprobanteCompleted;
        
        public event ObtenTimbresDisponiblesCompletedEventHandler ObtenTimbresDisponiblesCompleted;
        
        public event GeneraTFDCompletedEventHandler GeneraTFDCompleted;
        
        public event GeneraPDFTimbradoCompletedEventHandler GeneraPDFTimbradoCompleted;
        
        public event AgregaRFCPermitidoCompletedEventHandler AgregaRFCPermitidoCompleted;
        
        public event GeneraTFDv2CompletedEventHandler GeneraTFDv2Completed;
        
        public event CancelaTFDCompletedEventHandler CancelaTFDCompleted;
        
        public event RevisaTimbrePrevioCompletedEventHandler RevisaTimbrePrevioCompleted;
        
        public event TimbraCFDCompletedEventHandler TimbraCFDCompleted;
        
        public event TimbraCFDINominaCompletedEventHandler TimbraCFDINominaCompleted;
        
        public event TimbraCFDINominaMultipleCompletedEventHandler TimbraCFDINominaMultipleCompleted;
        
        public event TimbraCFDIComercioExteriorCompletedEventHandler TimbraCFDIComercioExteriorCompleted;
        
        public event TimbraSectorPrimarioCompletedEventHandler TimbraSectorPrimarioCompleted;
        
        public event CancelaTFDSectorPrimarioCompletedEventHandler CancelaTFDSectorPrimarioCompleted;
        
        public event TimbraSectorPrimarioPlusCompletedEventHandler TimbraSectorPrimarioPlusCompleted;
        
        public event GeneraCatalogoConBalanzaCompletedEventHandler GeneraCatalogoConBalanzaCompleted;
        
        public event GeneraAuxiliarCuentasCompletedEventHandler GeneraAuxiliarCuentasCompleted;
        
        public event GeneraAuxiliarFoliosCompletedEventHandler GeneraAuxiliarFoliosCompleted;
        
        public event GeneraBalanzaComprobacionCompletedEventHandler GeneraBalanzaComprobacionCompleted;
        
        public event GeneraCatalogoCuentasCompletedEventHandler GeneraCatalogoCuentasCompleted;
        
        public event GeneraPolizasCompletedEventHandler GeneraPolizasCompleted;
        
        public event GeneraRetencionCompletedEventHandler GeneraRetencionCompleted;
        
        public event GeneraPDFConstanciaRetencionCompletedEventHandler GeneraPDFConstanciaRetencionCompleted;
        
        public event CancelaConstanciaCompletedEventHandler CancelaConstanciaCompleted;
        
        public event TimbraRetencionCompletedEventHandler TimbraRetencionCompleted;
        
        public event GeneraRTFDCompletedEventHandler GeneraRTFDCompleted;
        
        public event GeneraPDFRetencionTimbradoCompletedEventHandler GeneraPDFRetencionTimbradoCompleted;
        
        public event CancelaRTFDCompletedEventHandler CancelaRTFDCompleted;
        
        public event DescargaPDFMCompletedEventHandler DescargaPDFMCompleted;
        
        public event PingCompletedEventHandler PingCompleted;
        
        public event TestConexionCompletedEventHandler TestConexionCompleted;
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraCFD", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string GeneraCFD(string Usuario, string Contrasena, DatosCFD DatosCFD, Receptor Receptor, object[] Conceptos, object[] Impuestos, string XMLAddenda) {
            object[] results = this.Invoke("GeneraCFD", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        XMLAddenda});
            return ((string)(results[0]));
        }
        
        public void GeneraCFDAsync(string Usuario, string Contrasena, DatosCFD DatosCFD, Receptor Receptor, object[] Conceptos, object[] Impuestos, string XMLAddenda) {
            this.GeneraCFDAsync(Usuario, Contrasena, DatosCFD, Receptor, Conceptos, Impuestos, XMLAddenda, null);
        }
        
        public void GeneraCFDAsync(string Usuario, string Contrasena, DatosCFD DatosCFD, Receptor Receptor, object[] Conceptos, object[] Impuestos, string XMLAddenda, object userState) {
            if ((this.GeneraCFDOperationCompleted == null)) {
                this.GeneraCFDOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraCFDOperationCompleted);
            }
            this.InvokeAsync("GeneraCFD", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        XMLAddenda}, this.GeneraCFDOperationCompleted, userState);
        }
        
        private void OnGeneraCFDOperationCompleted(object arg) {
            if ((this.GeneraCFDCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraCFDCompleted(this, new GeneraCFDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraCFDI32", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public RespuestaCFDI GeneraCFDI32(string Usuario, string Contrasena, DatosCFD DatosCFD, Receptor Receptor, object[] Conceptos, object[] Impuestos, string XMLAddenda) {
            object[] results = this.Invoke("GeneraCFDI32", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        XMLAddenda});
            return ((RespuestaCFDI)(results[0]));
        }
        
        public void GeneraCFDI32Async(string Usuario, string Contrasena, DatosCFD DatosCFD, Receptor Receptor, object[] Conceptos, object[] Impuestos, string XMLAddenda) {
            this.GeneraCFDI32Async(Usuario, Contrasena, DatosCFD, Receptor, Conceptos, Impuestos, XMLAddenda, null);
        }
        
        public void GeneraCFDI32Async(string Usuario, string Contrasena, DatosCFD DatosCFD, Receptor Receptor, object[] Conceptos, object[] Impuestos, string XMLAddenda, object userState) {
            if ((this.GeneraCFDI32OperationCompleted == null)) {
                this.GeneraCFDI32OperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraCFDI32OperationCompleted);
            }
            this.InvokeAsync("GeneraCFDI32", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        XMLAddenda}, this.GeneraCFDI32OperationCompleted, userState);
        }
        
        private void OnGeneraCFDI32OperationCompleted(object arg) {
            if ((this.GeneraCFDI32Completed != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraCFDI32Completed(this, new GeneraCFDI32CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraCFDIBP", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string GeneraCFDIBP(string Usuario, string Contrasena, DatosCFD DatosCFD, Receptor Receptor, Concepto[] Conceptos, Impuesto[] Impuestos, string XMLAddenda) {
            object[] results = this.Invoke("GeneraCFDIBP", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        XMLAddenda});
            return ((string)(results[0]));
        }
        
        public void GeneraCFDIBPAsync(string Usuario, string Contrasena, DatosCFD DatosCFD, Receptor Receptor, Concepto[] Conceptos, Impuesto[] Impuestos, string XMLAddenda) {
            this.GeneraCFDIBPAsync(Usuario, Contrasena, DatosCFD, Receptor, Conceptos, Impuestos, XMLAddenda, null);
        }
        
        public void GeneraCFDIBPAsync(string Usuario, string Contrasena, DatosCFD DatosCFD, Receptor Receptor, Concepto[] Conceptos, Impuesto[] Impuestos, string XMLAddenda, object userState) {
            if ((this.GeneraCFDIBPOperationCompleted == null)) {
                this.GeneraCFDIBPOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraCFDIBPOperationCompleted);
            }
            this.InvokeAsync("GeneraCFDIBP", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        XMLAddenda}, this.GeneraCFDIBPOperationCompleted, userState);
        }
        
        private void OnGeneraCFDIBPOperationCompleted(object arg) {
            if ((this.GeneraCFDIBPCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraCFDIBPCompleted(this, new GeneraCFDIBPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraCFDIBPDOC", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public CFDIBPResponse GeneraCFDIBPDOC(string Usuario, string Contrasena, DatosCFD DatosCFD, Receptor Receptor, Concepto[] Conceptos, Impuesto[] Impuestos, string XMLAddenda) {
            object[] results = this.Invoke("GeneraCFDIBPDOC", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        XMLAddenda});
            return ((CFDIBPResponse)(results[0]));
        }
        
        public void GeneraCFDIBPDOCAsync(string Usuario, string Contrasena, DatosCFD DatosCFD, Receptor Receptor, Concepto[] Conceptos, Impuesto[] Impuestos, string XMLAddenda) {
            this.GeneraCFDIBPDOCAsync(Usuario, Contrasena, DatosCFD, Receptor, Conceptos, Impuestos, XMLAddenda, null);
        }
        
        public void GeneraCFDIBPDOCAsync(string Usuario, string Contrasena, DatosCFD DatosCFD, Receptor Receptor, Concepto[] Conceptos, Impuesto[] Impuestos, string XMLAddenda, object userState) {
            if ((this.GeneraCFDIBPDOCOperationCompleted == null)) {
                this.GeneraCFDIBPDOCOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraCFDIBPDOCOperationCompleted);
            }
            this.InvokeAsync("GeneraCFDIBPDOC", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        XMLAddenda}, this.GeneraCFDIBPDOCOperationCompleted, userState);
        }
        
        private void OnGeneraCFDIBPDOCOperationCompleted(object arg) {
            if ((this.GeneraCFDIBPDOCCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraCFDIBPDOCCompleted(this, new GeneraCFDIBPDOCCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraCFDINomina", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string GeneraCFDINomina(string Usuario, string Contrasena, DatosNomina DatosCFD, Empleado Receptor, object[] Conceptos, object[] Impuestos, object[] Percepciones, object[] Deducciones, object[] Incapacidades, object[] HorasExtras, string XMLAddenda) {
            object[] results = this.Invoke("GeneraCFDINomina", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        Percepciones,
                        Deducciones,
                        Incapacidades,
                        HorasExtras,
                        XMLAddenda});
            return ((string)(results[0]));
        }
        
        public void GeneraCFDINominaAsync(string Usuario, string Contrasena, DatosNomina DatosCFD, Empleado Receptor, object[] Conceptos, object[] Impuestos, object[] Percepciones, object[] Deducciones, object[] Incapacidades, object[] HorasExtras, string XMLAddenda) {
            this.GeneraCFDINominaAsync(Usuario, Contrasena, DatosCFD, Receptor, Conceptos, Impuestos, Percepciones, Deducciones, Incapacidades, HorasExtras, XMLAddenda, null);
        }
        
        public void GeneraCFDINominaAsync(string Usuario, string Contrasena, DatosNomina DatosCFD, Empleado Receptor, object[] Conceptos, object[] Impuestos, object[] Percepciones, object[] Deducciones, object[] Incapacidades, object[] HorasExtras, string XMLAddenda, object userState) {
            if ((this.GeneraCFDINominaOperationCompleted == null)) {
                this.GeneraCFDINominaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraCFDINominaOperationCompleted);
            }
            this.InvokeAsync("GeneraCFDINomina", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        Percepciones,
                        Deducciones,
                        Incapacidades,
                        HorasExtras,
                        XMLAddenda}, this.GeneraCFDINominaOperationCompleted, userState);
        }
        
        private void OnGeneraCFDINominaOperationCompleted(object arg) {
            if ((this.GeneraCFDINominaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraCFDINominaCompleted(this, new GeneraCFDINominaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraCFDINominaMultiple", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string GeneraCFDINominaMultiple(string Usuario, string Contrasena, DatosNomina DatosCFD, Empleado Receptor, object[] Conceptos, object[] MultipleInfo, object[] Impuestos, string XMLAddenda) {
            object[] results = this.Invoke("GeneraCFDINominaMultiple", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        MultipleInfo,
                        Impuestos,
                        XMLAddenda});
            return ((string)(results[0]));
        }
        
        public void GeneraCFDINominaMultipleAsync(string Usuario, string Contrasena, DatosNomina DatosCFD, Empleado Receptor, object[] Conceptos, object[] MultipleInfo, object[] Impuestos, string XMLAddenda) {
            this.GeneraCFDINominaMultipleAsync(Usuario, Contrasena, DatosCFD, Receptor, Conceptos, MultipleInfo, Impuestos, XMLAddenda, null);
        }
        
        public void GeneraCFDINominaMultipleAsync(string Usuario, string Contrasena, DatosNomina DatosCFD, Empleado Receptor, object[] Conceptos, object[] MultipleInfo, object[] Impuestos, string XMLAddenda, object userState) {
            if ((this.GeneraCFDINominaMultipleOperationCompleted == null)) {
                this.GeneraCFDINominaMultipleOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraCFDINominaMultipleOperationCompleted);
            }
            this.InvokeAsync("GeneraCFDINominaMultiple", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        MultipleInfo,
                        Impuestos,
                        XMLAddenda}, this.GeneraCFDINominaMultipleOperationCompleted, userState);
        }
        
        private void OnGeneraCFDINominaMultipleOperationCompleted(object arg) {
            if ((this.GeneraCFDINominaMultipleCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraCFDINominaMultipleCompleted(this, new GeneraCFDINominaMultipleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraCFDX", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string GeneraCFDX(string Usuario, string Contrasena, ObjetoX DatosCFD, ObjetoX Receptor, object[] Conceptos, object[] Impuestos, string XMLAddenda) {
            object[] results = this.Invoke("GeneraCFDX", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        XMLAddenda});
            return ((string)(results[0]));
        }
        
        public void GeneraCFDXAsync(string Usuario, string Contrasena, ObjetoX DatosCFD, ObjetoX Receptor, object[] Conceptos, object[] Impuestos, string XMLAddenda) {
            this.GeneraCFDXAsync(Usuario, Contrasena, DatosCFD, Receptor, Conceptos, Impuestos, XMLAddenda, null);
        }
        
        public void GeneraCFDXAsync(string Usuario, string Contrasena, ObjetoX DatosCFD, ObjetoX Receptor, object[] Conceptos, object[] Impuestos, string XMLAddenda, object userState) {
            if ((this.GeneraCFDXOperationCompleted == null)) {
                this.GeneraCFDXOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraCFDXOperationCompleted);
            }
            this.InvokeAsync("GeneraCFDX", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        XMLAddenda}, this.GeneraCFDXOperationCompleted, userState);
        }
        
        private void OnGeneraCFDXOperationCompleted(object arg) {
            if ((this.GeneraCFDXCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraCFDXCompleted(this, new GeneraCFDXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraCFDDetallista", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string GeneraCFDDetallista(string Usuario, string Contrasena, DatosCFD DatosCFD, Receptor Receptor, object[] Conceptos, object[] Impuestos, string XMLAddenda, string Complemento, string COComplemento) {
            object[] results = this.Invoke("GeneraCFDDetallista", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        XMLAddenda,
                        Complemento,
                        COComplemento});
            return ((string)(results[0]));
        }
        
        public void GeneraCFDDetallistaAsync(string Usuario, string Contrasena, DatosCFD DatosCFD, Receptor Receptor, object[] Conceptos, object[] Impuestos, string XMLAddenda, string Complemento, string COComplemento) {
            this.GeneraCFDDetallistaAsync(Usuario, Contrasena, DatosCFD, Receptor, Conceptos, Impuestos, XMLAddenda, Complemento, COComplemento, null);
        }
        
        public void GeneraCFDDetallistaAsync(string Usuario, string Contrasena, DatosCFD DatosCFD, Receptor Receptor, object[] Conceptos, object[] Impuestos, string XMLAddenda, string Complemento, string COComplemento, object userState) {
            if ((this.GeneraCFDDetallistaOperationCompleted == null)) {
                this.GeneraCFDDetallistaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraCFDDetallistaOperationCompleted);
            }
            this.InvokeAsync("GeneraCFDDetallista", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        XMLAddenda,
                        Complemento,
                        COComplemento}, this.GeneraCFDDetallistaOperationCompleted, userState);
        }
        
        private void OnGeneraCFDDetallistaOperationCompleted(object arg) {
            if ((this.GeneraCFDDetallistaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraCFDDetallistaCompleted(this, new GeneraCFDDetallistaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraCFD_1_Concepto", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string GeneraCFD_1_Concepto(string Usuario, string Contrasena, DatosCFD DatosCFD, Receptor Receptor, Concepto Concepto, Impuesto Impuesto, string XMLAddenda) {
            object[] results = this.Invoke("GeneraCFD_1_Concepto", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        Receptor,
                        Concepto,
                        Impuesto,
                        XMLAddenda});
            return ((string)(results[0]));
        }
        
        public void GeneraCFD_1_ConceptoAsync(string Usuario, string Contrasena, DatosCFD DatosCFD, Receptor Receptor, Concepto Concepto, Impuesto Impuesto, string XMLAddenda) {
            this.GeneraCFD_1_ConceptoAsync(Usuario, Contrasena, DatosCFD, Receptor, Concepto, Impuesto, XMLAddenda, null);
        }
        
        public void GeneraCFD_1_ConceptoAsync(string Usuario, string Contrasena, DatosCFD DatosCFD, Receptor Receptor, Concepto Concepto, Impuesto Impuesto, string XMLAddenda, object userState) {
            if ((this.GeneraCFD_1_ConceptoOperationCompleted == null)) {
                this.GeneraCFD_1_ConceptoOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraCFD_1_ConceptoOperationCompleted);
            }
            this.InvokeAsync("GeneraCFD_1_Concepto", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        Receptor,
                        Concepto,
                        Impuesto,
                        XMLAddenda}, this.GeneraCFD_1_ConceptoOperationCompleted, userState);
        }
        
        private void OnGeneraCFD_1_ConceptoOperationCompleted(object arg) {
            if ((this.GeneraCFD_1_ConceptoCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraCFD_1_ConceptoCompleted(this, new GeneraCFD_1_ConceptoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraCFDIComercioExterior", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string GeneraCFDIComercioExterior(string Usuario, string Contrasena, DatosCFD DatosCFD, Receptor Receptor, object[] Conceptos, object[] Impuestos, DatosComercioExterior DatosComercio, EmisorComercioExterior Emcomercio, ReceptorComercioExterior ReceptorComercio, DestinatarioComercioExterior DestinatarioComercio, object[] Mercancias, string XMLAddenda) {
            object[] results = this.Invoke("GeneraCFDIComercioExterior", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        DatosComercio,
                        Emcomercio,
                        ReceptorComercio,
                        DestinatarioComercio,
                        Mercancias,
                        XMLAddenda});
            return ((string)(results[0]));
        }
        
        public void GeneraCFDIComercioExteriorAsync(string Usuario, string Contrasena, DatosCFD DatosCFD, Receptor Receptor, object[] Conceptos, object[] Impuestos, DatosComercioExterior DatosComercio, EmisorComercioExterior Emcomercio, ReceptorComercioExterior ReceptorComercio, DestinatarioComercioExterior DestinatarioComercio, object[] Mercancias, string XMLAddenda) {
            this.GeneraCFDIComercioExteriorAsync(Usuario, Contrasena, DatosCFD, Receptor, Conceptos, Impuestos, DatosComercio, Emcomercio, ReceptorComercio, DestinatarioComercio, Mercancias, XMLAddenda, null);
        }
        
        public void GeneraCFDIComercioExteriorAsync(string Usuario, string Contrasena, DatosCFD DatosCFD, Receptor Receptor, object[] Conceptos, object[] Impuestos, DatosComercioExterior DatosComercio, EmisorComercioExterior Emcomercio, ReceptorComercioExterior ReceptorComercio, DestinatarioComercioExterior DestinatarioComercio, object[] Mercancias, string XMLAddenda, object userState) {
            if ((this.GeneraCFDIComercioExteriorOperationCompleted == null)) {
                this.GeneraCFDIComercioExteriorOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraCFDIComercioExteriorOperationCompleted);
            }
            this.InvokeAsync("GeneraCFDIComercioExterior", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        DatosComercio,
                        Emcomercio,
                        ReceptorComercio,
                        DestinatarioComercio,
                        Mercancias,
                        XMLAddenda}, this.GeneraCFDIComercioExteriorOperationCompleted, userState);
        }
        
        private void OnGeneraCFDIComercioExteriorOperationCompleted(object arg) {
            if ((this.GeneraCFDIComercioExteriorCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraCFDIComercioExteriorCompleted(this, new GeneraCFDIComercioExteriorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/CambiaStatusFact", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string CambiaStatusFact(string Usuario, string Contrasena, string Serie, double Folio, double statusfact) {
            object[] results = this.Invoke("CambiaStatusFact", new object[] {
                        Usuario,
                        Contrasena,
                        Serie,
                        Folio,
                        statusfact});
            return ((string)(results[0]));
        }
        
        public void CambiaStatusFactAsync(string Usuario, string Contrasena, string Serie, double Folio, double statusfact) {
            this.CambiaStatusFactAsync(Usuario, Contrasena, Serie, Folio, statusfact, null);
        }
        
        public void CambiaStatusFactAsync(string Usuario, string Contrasena, string Serie, double Folio, double statusfact, object userState) {
            if ((this.CambiaStatusFactOperationCompleted == null)) {
                this.CambiaStatusFactOperationCompleted = new System.Threading.SendOrPostCallback(this.OnCambiaStatusFactOperationCompleted);
            }
            this.InvokeAsync("CambiaStatusFact", new object[] {
                        Usuario,
                        Contrasena,
                        Serie,
                        Folio,
                        statusfact}, this.CambiaStatusFactOperationCompleted, userState);
        }
        
        private void OnCambiaStatusFactOperationCompleted(object arg) {
            if ((this.CambiaStatusFactCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.CambiaStatusFactCompleted(this, new CambiaStatusFactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/EnviaCorreoComprobante", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string EnviaCorreoComprobante(string Usuario, string Contrasena, string Serie, double Folio) {
            object[] results = this.Invoke("EnviaCorreoComprobante", new object[] {
                        Usuario,
                        Contrasena,
                        Serie,
                        Folio});
            return ((string)(results[0]));
        }
        
        public void EnviaCorreoComprobanteAsync(string Usuario, string Contrasena, string Serie, double Folio) {
            this.EnviaCorreoComprobanteAsync(Usuario, Contrasena, Serie, Folio, null);
        }
        
        public void EnviaCorreoComprobanteAsync(string Usuario, string Contrasena, string Serie, double Folio, object userState) {
            if ((this.EnviaCorreoComprobanteOperationCompleted == null)) {
                this.EnviaCorreoComprobanteOperationCompleted = new System.Threading.SendOrPostCallback(this.OnEnviaCorreoComprobanteOperationCompleted);
            }
            this.InvokeAsync("EnviaCorreoComprobante", new object[] {
                        Usuario,
                        Contrasena,
                        Serie,
                        Folio}, this.EnviaCorreoComprobanteOperationCompleted, userState);
        }
        
        private void OnEnviaCorreoComprobanteOperationCompleted(object arg) {
            if ((this.EnviaCorreoComprobanteCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.EnviaCorreoComprobanteCompleted(this, new EnviaCorreoComprobanteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/CambiaStatusMagna", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string CambiaStatusMagna(string Usuario, string Contrasena, string Serie, double Folio, string statusfact, string datos) {
            object[] results = this.Invoke("CambiaStatusMagna", new object[] {
                        Usuario,
                        Contrasena,
                        Serie,
                        Folio,
                        statusfact,
                        datos});
            return ((string)(results[0]));
        }
        
        public void CambiaStatusMagnaAsync(string Usuario, string Contrasena, string Serie, double Folio, string statusfact, string datos) {
            this.CambiaStatusMagnaAsync(Usuario, Contrasena, Serie, Folio, statusfact, datos, null);
        }
        
        public void CambiaStatusMagnaAsync(string Usuario, string Contrasena, string Serie, double Folio, string statusfact, string datos, object userState) {
            if ((this.CambiaStatusMagnaOperationCompleted == null)) {
                this.CambiaStatusMagnaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnCambiaStatusMagnaOperationCompleted);
            }
            this.InvokeAsync("CambiaStatusMagna", new object[] {
                        Usuario,
                        Contrasena,
                        Serie,
                        Folio,
                        statusfact,
                        datos}, this.CambiaStatusMagnaOperationCompleted, userState);
        }
        
        private void OnCambiaStatusMagnaOperationCompleted(object arg) {
            if ((this.CambiaStatusMagnaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.CambiaStatusMagnaCompleted(this, new CambiaStatusMagnaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/CancelaCFDI", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string CancelaCFDI(string Usuario, string Contrasena, string uuid) {
            object[] results = this.Invoke("CancelaCFDI", new object[] {
                        Usuario,
                        Contrasena,
                        uuid});
            return ((string)(results[0]));
        }
        
        public void CancelaCFDIAsync(string Usuario, string Contrasena, string uuid) {
            this.CancelaCFDIAsync(Usuario, Contrasena, uuid, null);
        }
        
        public void CancelaCFDIAsync(string Usuario, string Contrasena, string uuid, object userState) {
            if ((this.CancelaCFDIOperationCompleted == null)) {
                this.CancelaCFDIOperationCompleted = new System.Threading.SendOrPostCallback(this.OnCancelaCFDIOperationCompleted);
            }
            this.InvokeAsync("CancelaCFDI", new object[] {
                        Usuario,
                        Contrasena,
                        uuid}, this.CancelaCFDIOperationCompleted, userState);
        }
        
        private void OnCancelaCFDIOperationCompleted(object arg) {
            if ((this.CancelaCFDICompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.CancelaCFDICompleted(this, new CancelaCFDICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/CancelaCFDIBPDoc", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public CFDICancelationBPResponse CancelaCFDIBPDoc(string Usuario, string Contrasena, string uuid, string RFC, System.DateTime date, string ExtraData) {
            object[] results = this.Invoke("CancelaCFDIBPDoc", new object[] {
                        Usuario,
                        Contrasena,
                        uuid,
                        RFC,
                        date,
                        ExtraData});
            return ((CFDICancelationBPResponse)(results[0]));
        }
        
        public void CancelaCFDIBPDocAsync(string Usuario, string Contrasena, string uuid, string RFC, System.DateTime date, string ExtraData) {
            this.CancelaCFDIBPDocAsync(Usuario, Contrasena, uuid, RFC, date, ExtraData, null);
        }
        
        public void CancelaCFDIBPDocAsync(string Usuario, string Contrasena, string uuid, string RFC, System.DateTime date, string ExtraData, object userState) {
            if ((this.CancelaCFDIBPDocOperationCompleted == null)) {
                this.CancelaCFDIBPDocOperationCompleted = new System.Threading.SendOrPostCallback(this.OnCancelaCFDIBPDocOperationCompleted);
            }
            this.InvokeAsync("CancelaCFDIBPDoc", new object[] {
                        Usuario,
                        Contrasena,
                        uuid,
                        RFC,
                        date,
                        ExtraData}, this.CancelaCFDIBPDocOperationCompleted, userState);
        }
        
        private void OnCancelaCFDIBPDocOperationCompleted(object arg) {
            if ((this.CancelaCFDIBPDocCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.CancelaCFDIBPDocCompleted(this, new CancelaCFDIBPDocCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/AcuseCancelacion", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string AcuseCancelacion(string Usuario, string Contrasena, string uuid) {
            object[] results = this.Invoke("AcuseCancelacion", new object[] {
                        Usuario,
                        Contrasena,
                        uuid});
            return ((string)(results[0]));
        }
        
        public void AcuseCancelacionAsync(string Usuario, string Contrasena, string uuid) {
            this.AcuseCancelacionAsync(Usuario, Contrasena, uuid, null);
        }
        
        public void AcuseCancelacionAsync(string Usuario, string Contrasena, string uuid, object userState) {
            if ((this.AcuseCancelacionOperationCompleted == null)) {
                this.AcuseCancelacionOperationCompleted = new System.Threading.SendOrPostCallback(this.OnAcuseCancelacionOperationCompleted);
            }
            this.InvokeAsync("AcuseCancelacion", new object[] {
                        Usuario,
                        Contrasena,
                        uuid}, this.AcuseCancelacionOperationCompleted, userState);
        }
        
        private void OnAcuseCancelacionOperationCompleted(object arg) {
            if ((this.AcuseCancelacionCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.AcuseCancelacionCompleted(this, new AcuseCancelacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraPDF", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(DataType="base64Binary")]
        public byte[] GeneraPDF(string Usuario, string Contrasena, string Serie, double Folio) {
            object[] results = this.Invoke("GeneraPDF", new object[] {
                        Usuario,
                        Contrasena,
                        Serie,
                        Folio});
            return ((byte[])(results[0]));
        }
        
        public void GeneraPDFAsync(string Usuario, string Contrasena, string Serie, double Folio) {
            this.GeneraPDFAsync(Usuario, Contrasena, Serie, Folio, null);
        }
        
        public void GeneraPDFAsync(string Usuario, string Contrasena, string Serie, double Folio, object userState) {
            if ((this.GeneraPDFOperationCompleted == null)) {
                this.GeneraPDFOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraPDFOperationCompleted);
            }
            this.InvokeAsync("GeneraPDF", new object[] {
                        Usuario,
                        Contrasena,
                        Serie,
                        Folio}, this.GeneraPDFOperationCompleted, userState);
        }
        
        private void OnGeneraPDFOperationCompleted(object arg) {
            if ((this.GeneraPDFCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraPDFCompleted(this, new GeneraPDFCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/ObtenerSeries", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string ObtenerSeries(string Usuario, string Password) {
            object[] results = this.Invoke("ObtenerSeries", new object[] {
                        Usuario,
                        Password});
            return ((string)(results[0]));
        }
        
        public void ObtenerSeriesAsync(string Usuario, string Password) {
            this.ObtenerSeriesAsync(Usuario, Password, null);
        }
        
        public void ObtenerSeriesAsync(string Usuario, string Password, object userState) {
            if ((this.ObtenerSeriesOperationCompleted == null)) {
                this.ObtenerSeriesOperationCompleted = new System.Threading.SendOrPostCallback(this.OnObtenerSeriesOperationCompleted);
            }
            this.InvokeAsync("ObtenerSeries", new object[] {
                        Usuario,
                        Password}, this.ObtenerSeriesOperationCompleted, userState);
        }
        
        private void OnObtenerSeriesOperationCompleted(object arg) {
            if ((this.ObtenerSeriesCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ObtenerSeriesCompleted(this, new ObtenerSeriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/Imagen", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(DataType="base64Binary")]
        public byte[] Imagen(string Usuario, string Contrasena) {
            object[] results = this.Invoke("Imagen", new object[] {
                        Usuario,
                        Contrasena});
            return ((byte[])(results[0]));
        }
        
        public void ImagenAsync(string Usuario, string Contrasena) {
            this.ImagenAsync(Usuario, Contrasena, null);
        }
        
        public void ImagenAsync(string Usuario, string Contrasena, object userState) {
            if ((this.ImagenOperationCompleted == null)) {
                this.ImagenOperationCompleted = new System.Threading.SendOrPostCallback(this.OnImagenOperationCompleted);
            }
            this.InvokeAsync("Imagen", new object[] {
                        Usuario,
                        Contrasena}, this.ImagenOperationCompleted, userState);
        }
        
        private void OnImagenOperationCompleted(object arg) {
            if ((this.ImagenCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ImagenCompleted(this, new ImagenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/ObtenerXML", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string ObtenerXML(string Usuario, string Contrasena, string Serie, double Folio) {
            object[] results = this.Invoke("ObtenerXML", new object[] {
                        Usuario,
                        Contrasena,
                        Serie,
                        Folio});
            return ((string)(results[0]));
        }
        
        public void ObtenerXMLAsync(string Usuario, string Contrasena, string Serie, double Folio) {
            this.ObtenerXMLAsync(Usuario, Contrasena, Serie, Folio, null);
        }
        
        public void ObtenerXMLAsync(string Usuario, string Contrasena, string Serie, double Folio, object userState) {
            if ((this.ObtenerXMLOperationCompleted == null)) {
                this.ObtenerXMLOperationCompleted = new System.Threading.SendOrPostCallback(this.OnObtenerXMLOperationCompleted);
            }
            this.InvokeAsync("ObtenerXML", new object[] {
                        Usuario,
                        Contrasena,
                        Serie,
                        Folio}, this.ObtenerXMLOperationCompleted, userState);
        }
        
        private void OnObtenerXMLOperationCompleted(object arg) {
            if ((this.ObtenerXMLCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ObtenerXMLCompleted(this, new ObtenerXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/IntroduceDatosTicket", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string IntroduceDatosTicket(string Usuario, string Contrasena, DatosCFD DatosCFD, object[] Conceptos, object[] Impuestos, string NumeroTicket, string FechaCreacion, string XMLAddenda) {
            object[] results = this.Invoke("IntroduceDatosTicket", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        Conceptos,
                        Impuestos,
                        NumeroTicket,
                        FechaCreacion,
                        XMLAddenda});
            return ((string)(results[0]));
        }
        
        public void IntroduceDatosTicketAsync(string Usuario, string Contrasena, DatosCFD DatosCFD, object[] Conceptos, object[] Impuestos, string NumeroTicket, string FechaCreacion, string XMLAddenda) {
            this.IntroduceDatosTicketAsync(Usuario, Contrasena, DatosCFD, Conceptos, Impuestos, NumeroTicket, FechaCreacion, XMLAddenda, null);
        }
        
        public void IntroduceDatosTicketAsync(string Usuario, string Contrasena, DatosCFD DatosCFD, object[] Conceptos, object[] Impuestos, string NumeroTicket, string FechaCreacion, string XMLAddenda, object userState) {
            if ((this.IntroduceDatosTicketOperationCompleted == null)) {
                this.IntroduceDatosTicketOperationCompleted = new System.Threading.SendOrPostCallback(this.OnIntroduceDatosTicketOperationCompleted);
            }
            this.InvokeAsync("IntroduceDatosTicket", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        Conceptos,
                        Impuestos,
                        NumeroTicket,
                        FechaCreacion,
                        XMLAddenda}, this.IntroduceDatosTicketOperationCompleted, userState);
        }
        
        private void OnIntroduceDatosTicketOperationCompleted(object arg) {
            if ((this.IntroduceDatosTicketCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.IntroduceDatosTicketCompleted(this, new IntroduceDatosTicketCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraPDFTicket", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(DataType="base64Binary")]
        public byte[] GeneraPDFTicket(string Usuario, string Contrasena, string NumeroTicket) {
            object[] results = this.Invoke("GeneraPDFTicket", new object[] {
                        Usuario,
                        Contrasena,
                        NumeroTicket});
            return ((byte[])(results[0]));
        }
        
        public void GeneraPDFTicketAsync(string Usuario, string Contrasena, string NumeroTicket) {
            this.GeneraPDFTicketAsync(Usuario, Contrasena, NumeroTicket, null);
        }
        
        public void GeneraPDFTicketAsync(string Usuario, string Contrasena, string NumeroTicket, object userState) {
            if ((this.GeneraPDFTicketOperationCompleted == null)) {
                this.GeneraPDFTicketOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraPDFTicketOperationCompleted);
            }
            this.InvokeAsync("GeneraPDFTicket", new object[] {
                        Usuario,
                        Contrasena,
                        NumeroTicket}, this.GeneraPDFTicketOperationCompleted, userState);
        }
        
        private void OnGeneraPDFTicketOperationCompleted(object arg) {
            if ((this.GeneraPDFTicketCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraPDFTicketCompleted(this, new GeneraPDFTicketCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/ValidaComprobante", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string ValidaComprobante(string Usuario, string Contrasena, string xml) {
            object[] results = this.Invoke("ValidaComprobante", new object[] {
                        Usuario,
                        Contrasena,
                        xml});
            return ((string)(results[0]));
        }
        
        public void ValidaComprobanteAsync(string Usuario, string Contrasena, string xml) {
            this.ValidaComprobanteAsync(Usuario, Contrasena, xml, null);
        }
        
        public void ValidaComprobanteAsync(string Usuario, string Contrasena, string xml, object userState) {
            if ((this.ValidaComprobanteOperationCompleted == null)) {
                this.ValidaComprobanteOperationCompleted = new System.Threading.SendOrPostCallback(this.OnValidaComprobanteOperationCompleted);
            }
            this.InvokeAsync("ValidaComprobante", new object[] {
                        Usuario,
                        Contrasena,
                        xml}, this.ValidaComprobanteOperationCompleted, userState);
        }
        
        private void OnValidaComprobanteOperationCompleted(object arg) {
            if ((this.ValidaComprobanteCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ValidaComprobanteCompleted(this, new ValidaComprobanteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/ObtenTimbresDisponibles", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string ObtenTimbresDisponibles(string Usuario, string Contrasena) {
            object[] results = this.Invoke("ObtenTimbresDisponibles", new object[] {
                        Usuario,
                        Contrasena});
            return ((string)(results[0]));
        }
        
        public void ObtenTimbresDisponiblesAsync(string Usuario, string Contrasena) {
            this.ObtenTimbresDisponiblesAsync(Usuario, Contrasena, null);
        }
        
        public void ObtenTimbresDisponiblesAsync(string Usuario, string Contrasena, object userState) {
            if ((this.ObtenTimbresDisponiblesOperationCompleted == null)) {
                this.ObtenTimbresDisponiblesOperationCompleted = new System.Threading.SendOrPostCallback(this.OnObtenTimbresDisponiblesOperationCompleted);
            }
            this.InvokeAsync("ObtenTimbresDisponibles", new object[] {
                        Usuario,
                        Contrasena}, this.ObtenTimbresDisponiblesOperationCompleted, userState);
        }
        
        private void OnObtenTimbresDisponiblesOperationCompleted(object arg) {
            if ((this.ObtenTimbresDisponiblesCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ObtenTimbresDisponiblesCompleted(this, new ObtenTimbresDisponiblesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraTFD", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string GeneraTFD(string Usuario, string Contrasena, string xml) {
            object[] results = this.Invoke("GeneraTFD", new object[] {
                        Usuario,
                        Contrasena,
                        xml});
            return ((string)(results[0]));
        }
        
        public void GeneraTFDAsync(string Usuario, string Contrasena, string xml) {
            this.GeneraTFDAsync(Usuario, Contrasena, xml, null);
        }
        
        public void GeneraTFDAsync(string Usuario, string Contrasena, string xml, object userState) {
            if ((this.GeneraTFDOperationCompleted == null)) {
                this.GeneraTFDOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraTFDOperationCompleted);
            }
            this.InvokeAsync("GeneraTFD", new object[] {
                        Usuario,
                        Contrasena,
                        xml}, this.GeneraTFDOperationCompleted, userState);
        }
        
        private void OnGeneraTFDOperationCompleted(object arg) {
            if ((this.GeneraTFDCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraTFDCompleted(this, new GeneraTFDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraPDFTimbrado", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(DataType="base64Binary")]
        public byte[] GeneraPDFTimbrado(string Usuario, string Contrasena, string UUID) {
            object[] results = this.Invoke("GeneraPDFTimbrado", new object[] {
                        Usuario,
                        Contrasena,
                        UUID});
            return ((byte[])(results[0]));
        }
        
        public void GeneraPDFTimbradoAsync(string Usuario, string Contrasena, string UUID) {
            this.GeneraPDFTimbradoAsync(Usuario, Contrasena, UUID, null);
        }
        
        public void GeneraPDFTimbradoAsync(string Usuario, string Contrasena, string UUID, object userState) {
            if ((this.GeneraPDFTimbradoOperationCompleted == null)) {
                this.GeneraPDFTimbradoOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraPDFTimbradoOperationCompleted);
            }
            this.InvokeAsync("GeneraPDFTimbrado", new object[] {
                        Usuario,
                        Contrasena,
                        UUID}, this.GeneraPDFTimbradoOperationCompleted, userState);
        }
        
        private void OnGeneraPDFTimbradoOperationCompleted(object arg) {
            if ((this.GeneraPDFTimbradoCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraPDFTimbradoCompleted(this, new GeneraPDFTimbradoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/AgregaRFCPermitido", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void AgregaRFCPermitido(string Usuario, string Contrasena, string RFC) {
            this.Invoke("AgregaRFCPermitido", new object[] {
                        Usuario,
                        Contrasena,
                        RFC});
        }
        
        public void AgregaRFCPermitidoAsync(string Usuario, string Contrasena, string RFC) {
            this.AgregaRFCPermitidoAsync(Usuario, Contrasena, RFC, null);
        }
        
        public void AgregaRFCPermitidoAsync(string Usuario, string Contrasena, string RFC, object userState) {
            if ((this.AgregaRFCPermitidoOperationCompleted == null)) {
                this.AgregaRFCPermitidoOperationCompleted = new System.Threading.SendOrPostCallback(this.OnAgregaRFCPermitidoOperationCompleted);
            }
            this.InvokeAsync("AgregaRFCPermitido", new object[] {
                        Usuario,
                        Contrasena,
                        RFC}, this.AgregaRFCPermitidoOperationCompleted, userState);
        }
        
        private void OnAgregaRFCPermitidoOperationCompleted(object arg) {
            if ((this.AgregaRFCPermitidoCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.AgregaRFCPermitidoCompleted(this, new System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraTFDv2", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string GeneraTFDv2(string Usuario, string Contrasena, string xml) {
            object[] results = this.Invoke("GeneraTFDv2", new object[] {
                        Usuario,
                        Contrasena,
                        xml});
            return ((string)(results[0]));
        }
        
        public void GeneraTFDv2Async(string Usuario, string Contrasena, string xml) {
            this.GeneraTFDv2Async(Usuario, Contrasena, xml, null);
        }
        
        public void GeneraTFDv2Async(string Usuario, string Contrasena, string xml, object userState) {
            if ((this.GeneraTFDv2OperationCompleted == null)) {
                this.GeneraTFDv2OperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraTFDv2OperationCompleted);
            }
            this.InvokeAsync("GeneraTFDv2", new object[] {
                        Usuario,
                        Contrasena,
                        xml}, this.GeneraTFDv2OperationCompleted, userState);
        }
        
        private void OnGeneraTFDv2OperationCompleted(object arg) {
            if ((this.GeneraTFDv2Completed != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraTFDv2Completed(this, new GeneraTFDv2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/CancelaTFD", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string CancelaTFD(string Usuario, string Contrasena, string uuid) {
            object[] results = this.Invoke("CancelaTFD", new object[] {
                        Usuario,
                        Contrasena,
                        uuid});
            return ((string)(results[0]));
        }
        
        public void CancelaTFDAsync(string Usuario, string Contrasena, string uuid) {
            this.CancelaTFDAsync(Usuario, Contrasena, uuid, null);
        }
        
        public void CancelaTFDAsync(string Usuario, string Contrasena, string uuid, object userState) {
            if ((this.CancelaTFDOperationCompleted == null)) {
                this.CancelaTFDOperationCompleted = new System.Threading.SendOrPostCallback(this.OnCancelaTFDOperationCompleted);
            }
            this.InvokeAsync("CancelaTFD", new object[] {
                        Usuario,
                        Contrasena,
                        uuid}, this.CancelaTFDOperationCompleted, userState);
        }
        
        private void OnCancelaTFDOperationCompleted(object arg) {
            if ((this.CancelaTFDCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.CancelaTFDCompleted(this, new CancelaTFDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/RevisaTimbrePrevio", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string RevisaTimbrePrevio(string Usuario, string Password, string Serie, int Folio, string Sello) {
            object[] results = this.Invoke("RevisaTimbrePrevio", new object[] {
                        Usuario,
                        Password,
                        Serie,
                        Folio,
                        Sello});
            return ((string)(results[0]));
        }
        
        public void RevisaTimbrePrevioAsync(string Usuario, string Password, string Serie, int Folio, string Sello) {
            this.RevisaTimbrePrevioAsync(Usuario, Password, Serie, Folio, Sello, null);
        }
        
        public void RevisaTimbrePrevioAsync(string Usuario, string Password, string Serie, int Folio, string Sello, object userState) {
            if ((this.RevisaTimbrePrevioOperationCompleted == null)) {
                this.RevisaTimbrePrevioOperationCompleted = new System.Threading.SendOrPostCallback(this.OnRevisaTimbrePrevioOperationCompleted);
            }
            this.InvokeAsync("RevisaTimbrePrevio", new object[] {
                        Usuario,
                        Password,
                        Serie,
                        Folio,
                        Sello}, this.RevisaTimbrePrevioOperationCompleted, userState);
        }
        
        private void OnRevisaTimbrePrevioOperationCompleted(object arg) {
            if ((this.RevisaTimbrePrevioCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.RevisaTimbrePrevioCompleted(this, new RevisaTimbrePrevioCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/TimbraCFD", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string TimbraCFD(string Usuario, string Contrasena, DatosCFD DatosCFD, EmisorTimbrado EmisorTimbre, Receptor Receptor, object[] Conceptos, object[] Impuestos, string Addenda) {
            object[] results = this.Invoke("TimbraCFD", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        EmisorTimbre,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        Addenda});
            return ((string)(results[0]));
        }
        
        public void TimbraCFDAsync(string Usuario, string Contrasena, DatosCFD DatosCFD, EmisorTimbrado EmisorTimbre, Receptor Receptor, object[] Conceptos, object[] Impuestos, string Addenda) {
            this.TimbraCFDAsync(Usuario, Contrasena, DatosCFD, EmisorTimbre, Receptor, Conceptos, Impuestos, Addenda, null);
        }
        
        public void TimbraCFDAsync(string Usuario, string Contrasena, DatosCFD DatosCFD, EmisorTimbrado EmisorTimbre, Receptor Receptor, object[] Conceptos, object[] Impuestos, string Addenda, object userState) {
            if ((this.TimbraCFDOperationCompleted == null)) {
                this.TimbraCFDOperationCompleted = new System.Threading.SendOrPostCallback(this.OnTimbraCFDOperationCompleted);
            }
            this.InvokeAsync("TimbraCFD", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        EmisorTimbre,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        Addenda}, this.TimbraCFDOperationCompleted, userState);
        }
        
        private void OnTimbraCFDOperationCompleted(object arg) {
            if ((this.TimbraCFDCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.TimbraCFDCompleted(this, new TimbraCFDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/TimbraCFDINomina", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string TimbraCFDINomina(string Usuario, string Contrasena, EmisorTimbrado EmisorTimbre, DatosNomina DatosCFD, Empleado Receptor, object[] Conceptos, object[] Impuestos, object[] Percepciones, object[] Deducciones, object[] Incapacidades, object[] HorasExtras, string Addenda) {
            object[] results = this.Invoke("TimbraCFDINomina", new object[] {
                        Usuario,
                        Contrasena,
                        EmisorTimbre,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        Percepciones,
                        Deducciones,
                        Incapacidades,
                        HorasExtras,
                        Addenda});
            return ((string)(results[0]));
        }
        
        public void TimbraCFDINominaAsync(string Usuario, string Contrasena, EmisorTimbrado EmisorTimbre, DatosNomina DatosCFD, Empleado Receptor, object[] Conceptos, object[] Impuestos, object[] Percepciones, object[] Deducciones, object[] Incapacidades, object[] HorasExtras, string Addenda) {
            this.TimbraCFDINominaAsync(Usuario, Contrasena, EmisorTimbre, DatosCFD, Receptor, Conceptos, Impuestos, Percepciones, Deducciones, Incapacidades, HorasExtras, Addenda, null);
        }
        
        public void TimbraCFDINominaAsync(string Usuario, string Contrasena, EmisorTimbrado EmisorTimbre, DatosNomina DatosCFD, Empleado Receptor, object[] Conceptos, object[] Impuestos, object[] Percepciones, object[] Deducciones, object[] Incapacidades, object[] HorasExtras, string Addenda, object userState) {
            if ((this.TimbraCFDINominaOperationCompleted == null)) {
                this.TimbraCFDINominaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnTimbraCFDINominaOperationCompleted);
            }
            this.InvokeAsync("TimbraCFDINomina", new object[] {
                        Usuario,
                        Contrasena,
                        EmisorTimbre,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        Percepciones,
                        Deducciones,
                        Incapacidades,
                        HorasExtras,
                        Addenda}, this.TimbraCFDINominaOperationCompleted, userState);
        }
        
        private void OnTimbraCFDINominaOperationCompleted(object arg) {
            if ((this.TimbraCFDINominaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.TimbraCFDINominaCompleted(this, new TimbraCFDINominaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/TimbraCFDINominaMultiple", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string TimbraCFDINominaMultiple(string Usuario, string Contrasena, EmisorTimbrado EmisorTimbre, DatosNomina DatosCFD, Empleado Receptor, object[] Conceptos, object[] Impuestos, object[] MultipleInf, string Addenda) {
            object[] results = this.Invoke("TimbraCFDINominaMultiple", new object[] {
                        Usuario,
                        Contrasena,
                        EmisorTimbre,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        MultipleInf,
                        Addenda});
            return ((string)(results[0]));
        }
        
        public void TimbraCFDINominaMultipleAsync(string Usuario, string Contrasena, EmisorTimbrado EmisorTimbre, DatosNomina DatosCFD, Empleado Receptor, object[] Conceptos, object[] Impuestos, object[] MultipleInf, string Addenda) {
            this.TimbraCFDINominaMultipleAsync(Usuario, Contrasena, EmisorTimbre, DatosCFD, Receptor, Conceptos, Impuestos, MultipleInf, Addenda, null);
        }
        
        public void TimbraCFDINominaMultipleAsync(string Usuario, string Contrasena, EmisorTimbrado EmisorTimbre, DatosNomina DatosCFD, Empleado Receptor, object[] Conceptos, object[] Impuestos, object[] MultipleInf, string Addenda, object userState) {
            if ((this.TimbraCFDINominaMultipleOperationCompleted == null)) {
                this.TimbraCFDINominaMultipleOperationCompleted = new System.Threading.SendOrPostCallback(this.OnTimbraCFDINominaMultipleOperationCompleted);
            }
            this.InvokeAsync("TimbraCFDINominaMultiple", new object[] {
                        Usuario,
                        Contrasena,
                        EmisorTimbre,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        MultipleInf,
                        Addenda}, this.TimbraCFDINominaMultipleOperationCompleted, userState);
        }
        
        private void OnTimbraCFDINominaMultipleOperationCompleted(object arg) {
            if ((this.TimbraCFDINominaMultipleCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.TimbraCFDINominaMultipleCompleted(this, new TimbraCFDINominaMultipleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/TimbraCFDIComercioExterior", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string TimbraCFDIComercioExterior(string Usuario, string Contrasena, EmisorTimbrado EmisorTimbre, DatosCFD DatosCFD, Receptor Receptor, object[] Conceptos, object[] Impuestos, DatosComercioExterior DatosComercio, EmisorComercioExterior EmisorComercio, ReceptorComercioExterior ReceptorComercio, DestinatarioComercioExterior DestinatarioComercio, object[] Mercancias, string Addenda) {
            object[] results = this.Invoke("TimbraCFDIComercioExterior", new object[] {
                        Usuario,
                        Contrasena,
                        EmisorTimbre,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        DatosComercio,
                        EmisorComercio,
                        ReceptorComercio,
                        DestinatarioComercio,
                        Mercancias,
                        Addenda});
            return ((string)(results[0]));
        }
        
        public void TimbraCFDIComercioExteriorAsync(string Usuario, string Contrasena, EmisorTimbrado EmisorTimbre, DatosCFD DatosCFD, Receptor Receptor, object[] Conceptos, object[] Impuestos, DatosComercioExterior DatosComercio, EmisorComercioExterior EmisorComercio, ReceptorComercioExterior ReceptorComercio, DestinatarioComercioExterior DestinatarioComercio, object[] Mercancias, string Addenda) {
            this.TimbraCFDIComercioExteriorAsync(Usuario, Contrasena, EmisorTimbre, DatosCFD, Receptor, Conceptos, Impuestos, DatosComercio, EmisorComercio, ReceptorComercio, DestinatarioComercio, Mercancias, Addenda, null);
        }
        
        public void TimbraCFDIComercioExteriorAsync(string Usuario, string Contrasena, EmisorTimbrado EmisorTimbre, DatosCFD DatosCFD, Receptor Receptor, object[] Conceptos, object[] Impuestos, DatosComercioExterior DatosComercio, EmisorComercioExterior EmisorComercio, ReceptorComercioExterior ReceptorComercio, DestinatarioComercioExterior DestinatarioComercio, object[] Mercancias, string Addenda, object userState) {
            if ((this.TimbraCFDIComercioExteriorOperationCompleted == null)) {
                this.TimbraCFDIComercioExteriorOperationCompleted = new System.Threading.SendOrPostCallback(this.OnTimbraCFDIComercioExteriorOperationCompleted);
            }
            this.InvokeAsync("TimbraCFDIComercioExterior", new object[] {
                        Usuario,
                        Contrasena,
                        EmisorTimbre,
                        DatosCFD,
                        Receptor,
                        Conceptos,
                        Impuestos,
                        DatosComercio,
                        EmisorComercio,
                        ReceptorComercio,
                        DestinatarioComercio,
                        Mercancias,
                        Addenda}, this.TimbraCFDIComercioExteriorOperationCompleted, userState);
        }
        
        private void OnTimbraCFDIComercioExteriorOperationCompleted(object arg) {
            if ((this.TimbraCFDIComercioExteriorCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.TimbraCFDIComercioExteriorCompleted(this, new TimbraCFDIComercioExteriorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/TimbraSectorPrimario", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string TimbraSectorPrimario(string Usuario, string Password, string XML) {
            object[] results = this.Invoke("TimbraSectorPrimario", new object[] {
                        Usuario,
                        Password,
                        XML});
            return ((string)(results[0]));
        }
        
        public void TimbraSectorPrimarioAsync(string Usuario, string Password, string XML) {
            this.TimbraSectorPrimarioAsync(Usuario, Password, XML, null);
        }
        
        public void TimbraSectorPrimarioAsync(string Usuario, string Password, string XML, object userState) {
            if ((this.TimbraSectorPrimarioOperationCompleted == null)) {
                this.TimbraSectorPrimarioOperationCompleted = new System.Threading.SendOrPostCallback(this.OnTimbraSectorPrimarioOperationCompleted);
            }
            this.InvokeAsync("TimbraSectorPrimario", new object[] {
                        Usuario,
                        Password,
                        XML}, this.TimbraSectorPrimarioOperationCompleted, userState);
        }
        
        private void OnTimbraSectorPrimarioOperationCompleted(object arg) {
            if ((this.TimbraSectorPrimarioCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.TimbraSectorPrimarioCompleted(this, new TimbraSectorPrimarioCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/CancelaTFDSectorPrimario", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string CancelaTFDSectorPrimario(string Usuario, string Contrasena, string uuid, bool Anterior) {
            object[] results = this.Invoke("CancelaTFDSectorPrimario", new object[] {
                        Usuario,
                        Contrasena,
                        uuid,
                        Anterior});
            return ((string)(results[0]));
        }
        
        public void CancelaTFDSectorPrimarioAsync(string Usuario, string Contrasena, string uuid, bool Anterior) {
            this.CancelaTFDSectorPrimarioAsync(Usuario, Contrasena, uuid, Anterior, null);
        }
        
        public void CancelaTFDSectorPrimarioAsync(string Usuario, string Contrasena, string uuid, bool Anterior, object userState) {
            if ((this.CancelaTFDSectorPrimarioOperationCompleted == null)) {
                this.CancelaTFDSectorPrimarioOperationCompleted = new System.Threading.SendOrPostCallback(this.OnCancelaTFDSectorPrimarioOperationCompleted);
            }
            this.InvokeAsync("CancelaTFDSectorPrimario", new object[] {
                        Usuario,
                        Contrasena,
                        uuid,
                        Anterior}, this.CancelaTFDSectorPrimarioOperationCompleted, userState);
        }
        
        private void OnCancelaTFDSectorPrimarioOperationCompleted(object arg) {
            if ((this.CancelaTFDSectorPrimarioCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.CancelaTFDSectorPrimarioCompleted(this, new CancelaTFDSectorPrimarioCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/TimbraSectorPrimarioPlus", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string TimbraSectorPrimarioPlus(string Usuario, string Contrasena, DatosCFD DatosCFD, EmisorTimbrado EmisorTimbre, Receptor Receptor, object[] Conceptos, object[] Impuestos) {
            object[] results = this.Invoke("TimbraSectorPrimarioPlus", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        EmisorTimbre,
                        Receptor,
                        Conceptos,
                        Impuestos});
            return ((string)(results[0]));
        }
        
        public void TimbraSectorPrimarioPlusAsync(string Usuario, string Contrasena, DatosCFD DatosCFD, EmisorTimbrado EmisorTimbre, Receptor Receptor, object[] Conceptos, object[] Impuestos) {
            this.TimbraSectorPrimarioPlusAsync(Usuario, Contrasena, DatosCFD, EmisorTimbre, Receptor, Conceptos, Impuestos, null);
        }
        
        public void TimbraSectorPrimarioPlusAsync(string Usuario, string Contrasena, DatosCFD DatosCFD, EmisorTimbrado EmisorTimbre, Receptor Receptor, object[] Conceptos, object[] Impuestos, object userState) {
            if ((this.TimbraSectorPrimarioPlusOperationCompleted == null)) {
                this.TimbraSectorPrimarioPlusOperationCompleted = new System.Threading.SendOrPostCallback(this.OnTimbraSectorPrimarioPlusOperationCompleted);
            }
            this.InvokeAsync("TimbraSectorPrimarioPlus", new object[] {
                        Usuario,
                        Contrasena,
                        DatosCFD,
                        EmisorTimbre,
                        Receptor,
                        Conceptos,
                        Impuestos}, this.TimbraSectorPrimarioPlusOperationCompleted, userState);
        }
        
        private void OnTimbraSectorPrimarioPlusOperationCompleted(object arg) {
            if ((this.TimbraSectorPrimarioPlusCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.TimbraSectorPrimarioPlusCompleted(this, new TimbraSectorPrimarioPlusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraCatalogoConBalanza", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public CatalogoBalanzaResponse GeneraCatalogoConBalanza(string Usuario, string Contrasena, CatalogoDeCuentas catalogoDeCuentas, BalanzaComprobacion balanzaComprobacion) {
            object[] results = this.Invoke("GeneraCatalogoConBalanza", new object[] {
                        Usuario,
                        Contrasena,
                        catalogoDeCuentas,
                        balanzaComprobacion});
            return ((CatalogoBalanzaResponse)(results[0]));
        }
        
        public void GeneraCatalogoConBalanzaAsync(string Usuario, string Contrasena, CatalogoDeCuentas catalogoDeCuentas, BalanzaComprobacion balanzaComprobacion) {
            this.GeneraCatalogoConBalanzaAsync(Usuario, Contrasena, catalogoDeCuentas, balanzaComprobacion, null);
        }
        
        public void GeneraCatalogoConBalanzaAsync(string Usuario, string Contrasena, CatalogoDeCuentas catalogoDeCuentas, BalanzaComprobacion balanzaComprobacion, object userState) {
            if ((this.GeneraCatalogoConBalanzaOperationCompleted == null)) {
                this.GeneraCatalogoConBalanzaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraCatalogoConBalanzaOperationCompleted);
            }
            this.InvokeAsync("GeneraCatalogoConBalanza", new object[] {
                        Usuario,
                        Contrasena,
                        catalogoDeCuentas,
                        balanzaComprobacion}, this.GeneraCatalogoConBalanzaOperationCompleted, userState);
        }
        
        private void OnGeneraCatalogoConBalanzaOperationCompleted(object arg) {
            if ((this.GeneraCatalogoConBalanzaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraCatalogoConBalanzaCompleted(this, new GeneraCatalogoConBalanzaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraAuxiliarCuentas", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string GeneraAuxiliarCuentas(string Usuario, string Contrasena, AuxiliarCuentas auxiliarCuentas) {
            object[] results = this.Invoke("GeneraAuxiliarCuentas", new object[] {
                        Usuario,
                        Contrasena,
                        auxiliarCuentas});
            return ((string)(results[0]));
        }
        
        public void GeneraAuxiliarCuentasAsync(string Usuario, string Contrasena, AuxiliarCuentas auxiliarCuentas) {
            this.GeneraAuxiliarCuentasAsync(Usuario, Contrasena, auxiliarCuentas, null);
        }
        
        public void GeneraAuxiliarCuentasAsync(string Usuario, string Contrasena, AuxiliarCuentas auxiliarCuentas, object userState) {
            if ((this.GeneraAuxiliarCuentasOperationCompleted == null)) {
                this.GeneraAuxiliarCuentasOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraAuxiliarCuentasOperationCompleted);
            }
            this.InvokeAsync("GeneraAuxiliarCuentas", new object[] {
                        Usuario,
                        Contrasena,
                        auxiliarCuentas}, this.GeneraAuxiliarCuentasOperationCompleted, userState);
        }
        
        private void OnGeneraAuxiliarCuentasOperationCompleted(object arg) {
            if ((this.GeneraAuxiliarCuentasCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraAuxiliarCuentasCompleted(this, new GeneraAuxiliarCuentasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraAuxiliarFolios", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string GeneraAuxiliarFolios(string Usuario, string Contrasena, AuxiliarFolios auxiliarFolios) {
            object[] results = this.Invoke("GeneraAuxiliarFolios", new object[] {
                        Usuario,
                        Contrasena,
                        auxiliarFolios});
            return ((string)(results[0]));
        }
        
        public void GeneraAuxiliarFoliosAsync(string Usuario, string Contrasena, AuxiliarFolios auxiliarFolios) {
            this.GeneraAuxiliarFoliosAsync(Usuario, Contrasena, auxiliarFolios, null);
        }
        
        public void GeneraAuxiliarFoliosAsync(string Usuario, string Contrasena, AuxiliarFolios auxiliarFolios, object userState) {
            if ((this.GeneraAuxiliarFoliosOperationCompleted == null)) {
                this.GeneraAuxiliarFoliosOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraAuxiliarFoliosOperationCompleted);
            }
            this.InvokeAsync("GeneraAuxiliarFolios", new object[] {
                        Usuario,
                        Contrasena,
                        auxiliarFolios}, this.GeneraAuxiliarFoliosOperationCompleted, userState);
        }
        
        private void OnGeneraAuxiliarFoliosOperationCompleted(object arg) {
            if ((this.GeneraAuxiliarFoliosCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraAuxiliarFoliosCompleted(this, new GeneraAuxiliarFoliosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraBalanzaComprobacion", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string GeneraBalanzaComprobacion(string Usuario, string Contrasena, BalanzaComprobacion balanzaComprobacion) {
            object[] results = this.Invoke("GeneraBalanzaComprobacion", new object[] {
                        Usuario,
                        Contrasena,
                        balanzaComprobacion});
            return ((string)(results[0]));
        }
        
        public void GeneraBalanzaComprobacionAsync(string Usuario, string Contrasena, BalanzaComprobacion balanzaComprobacion) {
            this.GeneraBalanzaComprobacionAsync(Usuario, Contrasena, balanzaComprobacion, null);
        }
        
        public void GeneraBalanzaComprobacionAsync(string Usuario, string Contrasena, BalanzaComprobacion balanzaComprobacion, object userState) {
            if ((this.GeneraBalanzaComprobacionOperationCompleted == null)) {
                this.GeneraBalanzaComprobacionOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraBalanzaComprobacionOperationCompleted);
            }
            this.InvokeAsync("GeneraBalanzaComprobacion", new object[] {
                        Usuario,
                        Contrasena,
                        balanzaComprobacion}, this.GeneraBalanzaComprobacionOperationCompleted, userState);
        }
        
        private void OnGeneraBalanzaComprobacionOperationCompleted(object arg) {
            if ((this.GeneraBalanzaComprobacionCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraBalanzaComprobacionCompleted(this, new GeneraBalanzaComprobacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraCatalogoCuentas", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string GeneraCatalogoCuentas(string Usuario, string Contrasena, CatalogoDeCuentas catalagoDeCuentas) {
            object[] results = this.Invoke("GeneraCatalogoCuentas", new object[] {
                        Usuario,
                        Contrasena,
                        catalagoDeCuentas});
            return ((string)(results[0]));
        }
        
        public void GeneraCatalogoCuentasAsync(string Usuario, string Contrasena, CatalogoDeCuentas catalagoDeCuentas) {
            this.GeneraCatalogoCuentasAsync(Usuario, Contrasena, catalagoDeCuentas, null);
        }
        
        public void GeneraCatalogoCuentasAsync(string Usuario, string Contrasena, CatalogoDeCuentas catalagoDeCuentas, object userState) {
            if ((this.GeneraCatalogoCuentasOperationCompleted == null)) {
                this.GeneraCatalogoCuentasOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraCatalogoCuentasOperationCompleted);
            }
            this.InvokeAsync("GeneraCatalogoCuentas", new object[] {
                        Usuario,
                        Contrasena,
                        catalagoDeCuentas}, this.GeneraCatalogoCuentasOperationCompleted, userState);
        }
        
        private void OnGeneraCatalogoCuentasOperationCompleted(object arg) {
            if ((this.GeneraCatalogoCuentasCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraCatalogoCuentasCompleted(this, new GeneraCatalogoCuentasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraPolizas", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string GeneraPolizas(string Usuario, string Contrasena, PolizasPeriodo polizas) {
            object[] results = this.Invoke("GeneraPolizas", new object[] {
                        Usuario,
                        Contrasena,
                        polizas});
            return ((string)(results[0]));
        }
        
        public void GeneraPolizasAsync(string Usuario, string Contrasena, PolizasPeriodo polizas) {
            this.GeneraPolizasAsync(Usuario, Contrasena, polizas, null);
        }
        
        public void GeneraPolizasAsync(string Usuario, string Contrasena, PolizasPeriodo polizas, object userState) {
            if ((this.GeneraPolizasOperationCompleted == null)) {
                this.GeneraPolizasOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraPolizasOperationCompleted);
            }
            this.InvokeAsync("GeneraPolizas", new object[] {
                        Usuario,
                        Contrasena,
                        polizas}, this.GeneraPolizasOperationCompleted, userState);
        }
        
        private void OnGeneraPolizasOperationCompleted(object arg) {
            if ((this.GeneraPolizasCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraPolizasCompleted(this, new GeneraPolizasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraRetencion", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string GeneraRetencion(string Usuario, string Contrasena, DatosConstanciaRetencion Datos, ReceptorConstanciaRetencion Receptor, ImpuestoRetencion[] impuestosRetencion, ComplementosRetenciones complementosRetencion, string XMLAddenda) {
            object[] results = this.Invoke("GeneraRetencion", new object[] {
                        Usuario,
                        Contrasena,
                        Datos,
                        Receptor,
                        impuestosRetencion,
                        complementosRetencion,
                        XMLAddenda});
            return ((string)(results[0]));
        }
        
        public void GeneraRetencionAsync(string Usuario, string Contrasena, DatosConstanciaRetencion Datos, ReceptorConstanciaRetencion Receptor, ImpuestoRetencion[] impuestosRetencion, ComplementosRetenciones complementosRetencion, string XMLAddenda) {
            this.GeneraRetencionAsync(Usuario, Contrasena, Datos, Receptor, impuestosRetencion, complementosRetencion, XMLAddenda, null);
        }
        
        public void GeneraRetencionAsync(string Usuario, string Contrasena, DatosConstanciaRetencion Datos, ReceptorConstanciaRetencion Receptor, ImpuestoRetencion[] impuestosRetencion, ComplementosRetenciones complementosRetencion, string XMLAddenda, object userState) {
            if ((this.GeneraRetencionOperationCompleted == null)) {
                this.GeneraRetencionOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraRetencionOperationCompleted);
            }
            this.InvokeAsync("GeneraRetencion", new object[] {
                        Usuario,
                        Contrasena,
                        Datos,
                        Receptor,
                        impuestosRetencion,
                        complementosRetencion,
                        XMLAddenda}, this.GeneraRetencionOperationCompleted, userState);
        }
        
        private void OnGeneraRetencionOperationCompleted(object arg) {
            if ((this.GeneraRetencionCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraRetencionCompleted(this, new GeneraRetencionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraPDFConstanciaRetencion", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(DataType="base64Binary")]
        public byte[] GeneraPDFConstanciaRetencion(string Usuario, string Contrasena, double Folio) {
            object[] results = this.Invoke("GeneraPDFConstanciaRetencion", new object[] {
                        Usuario,
                        Contrasena,
                        Folio});
            return ((byte[])(results[0]));
        }
        
        public void GeneraPDFConstanciaRetencionAsync(string Usuario, string Contrasena, double Folio) {
            this.GeneraPDFConstanciaRetencionAsync(Usuario, Contrasena, Folio, null);
        }
        
        public void GeneraPDFConstanciaRetencionAsync(string Usuario, string Contrasena, double Folio, object userState) {
            if ((this.GeneraPDFConstanciaRetencionOperationCompleted == null)) {
                this.GeneraPDFConstanciaRetencionOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraPDFConstanciaRetencionOperationCompleted);
            }
            this.InvokeAsync("GeneraPDFConstanciaRetencion", new object[] {
                        Usuario,
                        Contrasena,
                        Folio}, this.GeneraPDFConstanciaRetencionOperationCompleted, userState);
        }
        
        private void OnGeneraPDFConstanciaRetencionOperationCompleted(object arg) {
            if ((this.GeneraPDFConstanciaRetencionCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraPDFConstanciaRetencionCompleted(this, new GeneraPDFConstanciaRetencionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/CancelaConstancia", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string CancelaConstancia(string Usuario, string Contrasena, string uuid) {
            object[] results = this.Invoke("CancelaConstancia", new object[] {
                        Usuario,
                        Contrasena,
                        uuid});
            return ((string)(results[0]));
        }
        
        public void CancelaConstanciaAsync(string Usuario, string Contrasena, string uuid) {
            this.CancelaConstanciaAsync(Usuario, Contrasena, uuid, null);
        }
        
        public void CancelaConstanciaAsync(string Usuario, string Contrasena, string uuid, object userState) {
            if ((this.CancelaConstanciaOperationCompleted == null)) {
                this.CancelaConstanciaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnCancelaConstanciaOperationCompleted);
            }
            this.InvokeAsync("CancelaConstancia", new object[] {
                        Usuario,
                        Contrasena,
                        uuid}, this.CancelaConstanciaOperationCompleted, userState);
        }
        
        private void OnCancelaConstanciaOperationCompleted(object arg) {
            if ((this.CancelaConstanciaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.CancelaConstanciaCompleted(this, new CancelaConstanciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/TimbraRetencion", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string TimbraRetencion(string Usuario, string Contrasena, DatosRetencion datosRetencion, EmisorRetencion emisorRetencion, ReceptorRetencion receptorRetencion, ImpuestoRetencion[] impuestosRetencion, ComplementosRetenciones complementosRetencion, string Addenda) {
            object[] results = this.Invoke("TimbraRetencion", new object[] {
                        Usuario,
                        Contrasena,
                        datosRetencion,
                        emisorRetencion,
                        receptorRetencion,
                        impuestosRetencion,
                        complementosRetencion,
                        Addenda});
            return ((string)(results[0]));
        }
        
        public void TimbraRetencionAsync(string Usuario, string Contrasena, DatosRetencion datosRetencion, EmisorRetencion emisorRetencion, ReceptorRetencion receptorRetencion, ImpuestoRetencion[] impuestosRetencion, ComplementosRetenciones complementosRetencion, string Addenda) {
            this.TimbraRetencionAsync(Usuario, Contrasena, datosRetencion, emisorRetencion, receptorRetencion, impuestosRetencion, complementosRetencion, Addenda, null);
        }
        
        public void TimbraRetencionAsync(string Usuario, string Contrasena, DatosRetencion datosRetencion, EmisorRetencion emisorRetencion, ReceptorRetencion receptorRetencion, ImpuestoRetencion[] impuestosRetencion, ComplementosRetenciones complementosRetencion, string Addenda, object userState) {
            if ((this.TimbraRetencionOperationCompleted == null)) {
                this.TimbraRetencionOperationCompleted = new System.Threading.SendOrPostCallback(this.OnTimbraRetencionOperationCompleted);
            }
            this.InvokeAsync("TimbraRetencion", new object[] {
                        Usuario,
                        Contrasena,
                        datosRetencion,
                        emisorRetencion,
                        receptorRetencion,
                        impuestosRetencion,
                        complementosRetencion,
                        Addenda}, this.TimbraRetencionOperationCompleted, userState);
        }
        
        private void OnTimbraRetencionOperationCompleted(object arg) {
            if ((this.TimbraRetencionCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.TimbraRetencionCompleted(this, new TimbraRetencionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraRTFD", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string GeneraRTFD(string Usuario, string Contrasena, string xml) {
            object[] results = this.Invoke("GeneraRTFD", new object[] {
                        Usuario,
                        Contrasena,
                        xml});
            return ((string)(results[0]));
        }
        
        public void GeneraRTFDAsync(string Usuario, string Contrasena, string xml) {
            this.GeneraRTFDAsync(Usuario, Contrasena, xml, null);
        }
        
        public void GeneraRTFDAsync(string Usuario, string Contrasena, string xml, object userState) {
            if ((this.GeneraRTFDOperationCompleted == null)) {
                this.GeneraRTFDOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraRTFDOperationCompleted);
            }
            this.InvokeAsync("GeneraRTFD", new object[] {
                        Usuario,
                        Contrasena,
                        xml}, this.GeneraRTFDOperationCompleted, userState);
        }
        
        private void OnGeneraRTFDOperationCompleted(object arg) {
            if ((this.GeneraRTFDCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraRTFDCompleted(this, new GeneraRTFDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/GeneraPDFRetencionTimbrado", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(DataType="base64Binary")]
        public byte[] GeneraPDFRetencionTimbrado(string Usuario, string Contrasena, string UUID) {
            object[] results = this.Invoke("GeneraPDFRetencionTimbrado", new object[] {
                        Usuario,
                        Contrasena,
                        UUID});
            return ((byte[])(results[0]));
        }
        
        public void GeneraPDFRetencionTimbradoAsync(string Usuario, string Contrasena, string UUID) {
            this.GeneraPDFRetencionTimbradoAsync(Usuario, Contrasena, UUID, null);
        }
        
        public void GeneraPDFRetencionTimbradoAsync(string Usuario, string Contrasena, string UUID, object userState) {
            if ((this.GeneraPDFRetencionTimbradoOperationCompleted == null)) {
                this.GeneraPDFRetencionTimbradoOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGeneraPDFRetencionTimbradoOperationCompleted);
            }
            this.InvokeAsync("GeneraPDFRetencionTimbrado", new object[] {
                        Usuario,
                        Contrasena,
                        UUID}, this.GeneraPDFRetencionTimbradoOperationCompleted, userState);
        }
        
        private void OnGeneraPDFRetencionTimbradoOperationCompleted(object arg) {
            if ((this.GeneraPDFRetencionTimbradoCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GeneraPDFRetencionTimbradoCompleted(this, new GeneraPDFRetencionTimbradoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/CancelaRTFD", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string CancelaRTFD(string Usuario, string Contrasena, string uuid) {
            object[] results = this.Invoke("CancelaRTFD", new object[] {
                        Usuario,
                        Contrasena,
                        uuid});
            return ((string)(results[0]));
        }
        
        public void CancelaRTFDAsync(string Usuario, string Contrasena, string uuid) {
            this.CancelaRTFDAsync(Usuario, Contrasena, uuid, null);
        }
        
        public void CancelaRTFDAsync(string Usuario, string Contrasena, string uuid, object userState) {
            if ((this.CancelaRTFDOperationCompleted == null)) {
                this.CancelaRTFDOperationCompleted = new System.Threading.SendOrPostCallback(this.OnCancelaRTFDOperationCompleted);
            }
            this.InvokeAsync("CancelaRTFD", new object[] {
                        Usuario,
                        Contrasena,
                        uuid}, this.CancelaRTFDOperationCompleted, userState);
        }
        
        private void OnCancelaRTFDOperationCompleted(object arg) {
            if ((this.CancelaRTFDCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.CancelaRTFDCompleted(this, new CancelaRTFDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/DescargaPDFM", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public DescargaPDFResponse DescargaPDFM(string Usuario, string Contrasena, DescargaPDFS Datos, string Key) {
            object[] results = this.Invoke("DescargaPDFM", new object[] {
                        Usuario,
                        Contrasena,
                        Datos,
                        Key});
            return ((DescargaPDFResponse)(results[0]));
        }
        
        public void DescargaPDFMAsync(string Usuario, string Contrasena, DescargaPDFS Datos, string Key) {
            this.DescargaPDFMAsync(Usuario, Contrasena, Datos, Key, null);
        }
        
        public void DescargaPDFMAsync(string Usuario, string Contrasena, DescargaPDFS Datos, string Key, object userState) {
            if ((this.DescargaPDFMOperationCompleted == null)) {
                this.DescargaPDFMOperationCompleted = new System.Threading.SendOrPostCallback(this.OnDescargaPDFMOperationCompleted);
            }
            this.InvokeAsync("DescargaPDFM", new object[] {
                        Usuario,
                        Contrasena,
                        Datos,
                        Key}, this.DescargaPDFMOperationCompleted, userState);
        }
        
        private void OnDescargaPDFMOperationCompleted(object arg) {
            if ((this.DescargaPDFMCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.DescargaPDFMCompleted(this, new DescargaPDFMCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/Ping", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string Ping(string parametro1) {
            object[] results = this.Invoke("Ping", new object[] {
                        parametro1});
            return ((string)(results[0]));
        }
        
        public void PingAsync(string parametro1) {
            this.PingAsync(parametro1, null);
        }
        
        public void PingAsync(string parametro1, object userState) {
            if ((this.PingOperationCompleted == null)) {
                this.PingOperationCompleted = new System.Threading.SendOrPostCallback(this.OnPingOperationCompleted);
            }
            this.InvokeAsync("Ping", new object[] {
                        parametro1}, this.PingOperationCompleted, userState);
        }
        
        private void OnPingOperationCompleted(object arg) {
            if ((this.PingCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.PingCompleted(this, new PingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfd.talverio.com.mx/TestConexion", RequestNamespace="https://cfd.talverio.com.mx", ResponseNamespace="https://cfd.talverio.com.mx", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string TestConexion(string parametro1, Percepcion percepcion, Deduccion deduccion, Incapacidad incapacidad, HoraExtra horaextra, ArrDatosNom datosnomina, Mercancia mercancia, DescripcionEspecifica Descripcion) {
            object[] results = this.Invoke("TestConexion", new object[] {
                        parametro1,
                        percepcion,
                        deduccion,
                        incapacidad,
                        horaextra,
                        datosnomina,
                        mercancia,
                        Descripcion});
            return ((string)(results[0]));
        }
        
        public void TestConexionAsync(string parametro1, Percepcion percepcion, Deduccion deduccion, Incapacidad incapacidad, HoraExtra horaextra, ArrDatosNom datosnomina, Mercancia mercancia, DescripcionEspecifica Descripcion) {
            this.TestConexionAsync(parametro1, percepcion, deduccion, incapacidad, horaextra, datosnomina, mercancia, Descripcion, null);
        }
        
        public void TestConexionAsync(string parametro1, Percepcion percepcion, Deduccion deduccion, Incapacidad incapacidad, HoraExtra horaextra, ArrDatosNom datosnomina, Mercancia mercancia, DescripcionEspecifica Descripcion, object userState) {
            if ((this.TestConexionOperationCompleted == null)) {
                this.TestConexionOperationCompleted = new System.Threading.SendOrPostCallback(this.OnTestConexionOperationCompleted);
            }
            this.InvokeAsync("TestConexion", new object[] {
                        parametro1,
                        percepcion,
                        deduccion,
                        incapacidad,
                        horaextra,
                        datosnomina,
                        mercancia,
                        Descripcion}, this.TestConexionOperationCompleted, userState);
        }
        
        private void OnTestConexionOperationCompleted(object arg) {
            if ((this.TestConexionCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.TestConexionCompleted(this, new TestConexionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        public new void CancelAsync(object userState) {
            base.CancelAsync(userState);
        }
        
        private bool IsLocalFileSystemWebService(string url) {
            if (((url == null) 
                        || (url == string.Empty))) {
                return false;
            }
            System.Uri wsUri = new System.Uri(url);
            if (((wsUri.Port >= 1024) 
                        && (string.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) == 0))) {
                return true;
            }
            return false;
        }
    }
}
