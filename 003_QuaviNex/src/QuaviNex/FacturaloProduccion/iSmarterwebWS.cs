namespace QuaviNex.FacturaloProduccion {
    using System.Diagnostics;
    using System.Web.Services;
    using System.ComponentModel;
    using System.Web.Services.Protocols;
    using System;
    using System.Xml.Serialization;
    using QuaviNex.FacturaloPruebas;
    
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="iSmarterwebWSBinding", Namespace="urn:flo_api")]
    public class iSmarterwebWS : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        private System.Threading.SendOrPostCallback BalanceCuentaOperationCompleted;
        
        private System.Threading.SendOrPostCallback TimbrarV1OperationCompleted;
        
        private System.Threading.SendOrPostCallback TimbrarV2OperationCompleted;
        
        private System.Threading.SendOrPostCallback TimbrarV3OperationCompleted;
        
        private System.Threading.SendOrPostCallback TimbrarV4OperationCompleted;
        
        private System.Threading.SendOrPostCallback SellarYTimbrarV1OperationCompleted;
        
        private System.Threading.SendOrPostCallback TimbrarJsonV1OperationCompleted;
        
        private System.Threading.SendOrPostCallback TimbrarTxtV1OperationCompleted;
        
        private System.Threading.SendOrPostCallback TimbrarTxtV2OperationCompleted;
        
        private System.Threading.SendOrPostCallback TimbrarTxtV3OperationCompleted;
        
        private System.Threading.SendOrPostCallback CancelarPorCSDOperationCompleted;
        
        private System.Threading.SendOrPostCallback CancelarPorPFXOperationCompleted;
        
        private System.Threading.SendOrPostCallback CancelarPorXMLOperationCompleted;
        
        private System.Threading.SendOrPostCallback CancelarPorCSD2OperationCompleted;
        
        private System.Threading.SendOrPostCallback CancelarPorPFX2OperationCompleted;
        
        private System.Threading.SendOrPostCallback AutorizarCancelacionPorCSDOperationCompleted;
        
        private System.Threading.SendOrPostCallback AutorizarCancelacionPorPFXOperationCompleted;
        
        private System.Threading.SendOrPostCallback AutorizarCancelacionPorXMLOperationCompleted;
        
        private System.Threading.SendOrPostCallback ConsultarCfdiRelacionadosPorCSDOperationCompleted;
        
        private System.Threading.SendOrPostCallback ConsultarCfdiRelacionadosPorPFXOperationCompleted;
        
        private System.Threading.SendOrPostCallback ConsultarCfdiRelacionadosPorXMLOperationCompleted;
        
        private System.Threading.SendOrPostCallback AutorizacionesPendientesOperationCompleted;
        
        private System.Threading.SendOrPostCallback ConsultarEstadoSATOperationCompleted;
        
        private System.Threading.SendOrPostCallback ValidarCFDIOperationCompleted;
        
        private System.Threading.SendOrPostCallback TimbrarRetencionV1OperationCompleted;
        
        private System.Threading.SendOrPostCallback TimbrarRetencionV2OperationCompleted;
        
        private System.Threading.SendOrPostCallback CancelarRetencionCSDOperationCompleted;
        
        private System.Threading.SendOrPostCallback ConsultarCFDIOperationCompleted;
        
        private bool useDefaultCredentialsSetExplicitly;
        
        /// <remarks/>
        public iSmarterwebWS() {
            this.Url = global::QuaviNex.Properties.Settings.Default.TimbrarCFDI_FacturaloProduccion_iSmarterwebWS;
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
        
        /// <remarks/>
        public event BalanceCuentaCompletedEventHandler BalanceCuentaCompleted;
        
        /// <remarks/>
        public event TimbrarV1CompletedEventHandler TimbrarV1Completed;
        
        /// <remarks/>
        public event TimbrarV2CompletedEventHandler TimbrarV2Completed;
        
        /// <remarks/>
        public event TimbrarV3CompletedEventHandler TimbrarV3Completed;
        
        /// <remarks/>
        public event TimbrarV4CompletedEventHandler TimbrarV4Completed;
        
        /// <remarks/>
        public event SellarYTimbrarV1CompletedEventHandler SellarYTimbrarV1Completed;
        
        /// <remarks/>
        public event TimbrarJsonV1CompletedEventHandler TimbrarJsonV1Completed;
        
        /// <remarks/>
        public event TimbrarTxtV1CompletedEventHandler TimbrarTxtV1Completed;
        
        /// <remarks/>
        public event TimbrarTxtV2CompletedEventHandler TimbrarTxtV2Completed;
        
        /// <remarks/>
        public event TimbrarTxtV3CompletedEventHandler TimbrarTxtV3Completed;
        
        /// <remarks/>
        public event CancelarPorCSDCompletedEventHandler CancelarPorCSDCompleted;
        
        /// <remarks/>
        public event CancelarPorPFXCompletedEventHandler CancelarPorPFXCompleted;
        
        /// <remarks/>
        public event CancelarPorXMLCompletedEventHandler CancelarPorXMLCompleted;
        
        /// <remarks/>
        public event CancelarPorCSD2CompletedEventHandler CancelarPorCSD2Completed;
        
        /// <remarks/>
        public event CancelarPorPFX2CompletedEventHandler CancelarPorPFX2Completed;
        
        /// <remarks/>
        public event AutorizarCancelacionPorCSDCompletedEventHandler AutorizarCancelacionPorCSDCompleted;
        
        /// <remarks/>
        public event AutorizarCancelacionPorPFXCompletedEventHandler AutorizarCancelacionPorPFXCompleted;
        
        /// <remarks/>
        public event AutorizarCancelacionPorXMLCompletedEventHandler AutorizarCancelacionPorXMLCompleted;
        
        /// <remarks/>
        public event ConsultarCfdiRelacionadosPorCSDCompletedEventHandler ConsultarCfdiRelacionadosPorCSDCompleted;
        
        /// <remarks/>
        public event ConsultarCfdiRelacionadosPorPFXCompletedEventHandler ConsultarCfdiRelacionadosPorPFXCompleted;
        
        /// <remarks/>
        public event ConsultarCfdiRelacionadosPorXMLCompletedEventHandler ConsultarCfdiRelacionadosPorXMLCompleted;
        
        /// <remarks/>
        public event AutorizacionesPendientesCompletedEventHandler AutorizacionesPendientesCompleted;
        
        /// <remarks/>
        public event ConsultarEstadoSATCompletedEventHandler ConsultarEstadoSATCompleted;
        
        /// <remarks/>
        public event ValidarCFDICompletedEventHandler ValidarCFDICompleted;
        
        /// <remarks/>
        public event TimbrarRetencionV1CompletedEventHandler TimbrarRetencionV1Completed;
        
        /// <remarks/>
        public event TimbrarRetencionV2CompletedEventHandler TimbrarRetencionV2Completed;
        
        /// <remarks/>
        public event CancelarRetencionCSDCompletedEventHandler CancelarRetencionCSDCompleted;
        
        /// <remarks/>
        public event ConsultarCFDICompletedEventHandler ConsultarCFDICompleted;
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#BalanceCuenta", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaBalance BalanceCuenta(string user, string pass) {
            object[] results = this.Invoke("BalanceCuenta", new object[] {
                        user,
                        pass});
            return ((RespuestaBalance)(results[0]));
        }
        
        /// <remarks/>
        public void BalanceCuentaAsync(string user, string pass) {
            this.BalanceCuentaAsync(user, pass, null);
        }
        
        /// <remarks/>
        public void BalanceCuentaAsync(string user, string pass, object userState) {
            if ((this.BalanceCuentaOperationCompleted == null)) {
                this.BalanceCuentaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnBalanceCuentaOperationCompleted);
            }
            this.InvokeAsync("BalanceCuenta", new object[] {
                        user,
                        pass}, this.BalanceCuentaOperationCompleted, userState);
        }
        
        private void OnBalanceCuentaOperationCompleted(object arg) {
            if ((this.BalanceCuentaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.BalanceCuentaCompleted(this, new BalanceCuentaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#TimbrarV1", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaTimbrar TimbrarV1(string user, string pass, string cfdi) {
            object[] results = this.Invoke("TimbrarV1", new object[] {
                        user,
                        pass,
                        cfdi});
            return ((RespuestaTimbrar)(results[0]));
        }
        
        /// <remarks/>
        public void TimbrarV1Async(string user, string pass, string cfdi) {
            this.TimbrarV1Async(user, pass, cfdi, null);
        }
        
        /// <remarks/>
        public void TimbrarV1Async(string user, string pass, string cfdi, object userState) {
            if ((this.TimbrarV1OperationCompleted == null)) {
                this.TimbrarV1OperationCompleted = new System.Threading.SendOrPostCallback(this.OnTimbrarV1OperationCompleted);
            }
            this.InvokeAsync("TimbrarV1", new object[] {
                        user,
                        pass,
                        cfdi}, this.TimbrarV1OperationCompleted, userState);
        }
        
        private void OnTimbrarV1OperationCompleted(object arg) {
            if ((this.TimbrarV1Completed != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.TimbrarV1Completed(this, new TimbrarV1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#TimbrarV2", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaTimbrar TimbrarV2(string user, string pass, string cfdi) {
            object[] results = this.Invoke("TimbrarV2", new object[] {
                        user,
                        pass,
                        cfdi});
            return ((RespuestaTimbrar)(results[0]));
        }
        
        /// <remarks/>
        public void TimbrarV2Async(string user, string pass, string cfdi) {
            this.TimbrarV2Async(user, pass, cfdi, null);
        }
        
        /// <remarks/>
        public void TimbrarV2Async(string user, string pass, string cfdi, object userState) {
            if ((this.TimbrarV2OperationCompleted == null)) {
                this.TimbrarV2OperationCompleted = new System.Threading.SendOrPostCallback(this.OnTimbrarV2OperationCompleted);
            }
            this.InvokeAsync("TimbrarV2", new object[] {
                        user,
                        pass,
                        cfdi}, this.TimbrarV2OperationCompleted, userState);
        }
        
        private void OnTimbrarV2OperationCompleted(object arg) {
            if ((this.TimbrarV2Completed != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.TimbrarV2Completed(this, new TimbrarV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#TimbrarV3", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaTimbrar TimbrarV3(string user, string pass, string cfdi) {
            object[] results = this.Invoke("TimbrarV3", new object[] {
                        user,
                        pass,
                        cfdi});
            return ((RespuestaTimbrar)(results[0]));
        }
        
        /// <remarks/>
        public void TimbrarV3Async(string user, string pass, string cfdi) {
            this.TimbrarV3Async(user, pass, cfdi, null);
        }
        
        /// <remarks/>
        public void TimbrarV3Async(string user, string pass, string cfdi, object userState) {
            if ((this.TimbrarV3OperationCompleted == null)) {
                this.TimbrarV3OperationCompleted = new System.Threading.SendOrPostCallback(this.OnTimbrarV3OperationCompleted);
            }
            this.InvokeAsync("TimbrarV3", new object[] {
                        user,
                        pass,
                        cfdi}, this.TimbrarV3OperationCompleted, userState);
        }
        
        private void OnTimbrarV3OperationCompleted(object arg) {
            if ((this.TimbrarV3Completed != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.TimbrarV3Completed(this, new TimbrarV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#TimbrarV4", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaTimbrar TimbrarV4(string user, string pass, string cfdi) {
            object[] results = this.Invoke("TimbrarV4", new object[] {
                        user,
                        pass,
                        cfdi});
            return ((RespuestaTimbrar)(results[0]));
        }
        
        /// <remarks/>
        public void TimbrarV4Async(string user, string pass, string cfdi) {
            this.TimbrarV4Async(user, pass, cfdi, null);
        }
        
        /// <remarks/>
        public void TimbrarV4Async(string user, string pass, string cfdi, object userState) {
            if ((this.TimbrarV4OperationCompleted == null)) {
                this.TimbrarV4OperationCompleted = new System.Threading.SendOrPostCallback(this.OnTimbrarV4OperationCompleted);
            }
            this.InvokeAsync("TimbrarV4", new object[] {
                        user,
                        pass,
                        cfdi}, this.TimbrarV4OperationCompleted, userState);
        }
        
        private void OnTimbrarV4OperationCompleted(object arg) {
            if ((this.TimbrarV4Completed != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.TimbrarV4Completed(this, new TimbrarV4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#SellarYTimbrarV1", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaTimbrar SellarYTimbrarV1(string user, string pass, string xml, string keyPEM) {
            object[] results = this.Invoke("SellarYTimbrarV1", new object[] {
                        user,
                        pass,
                        xml,
                        keyPEM});
            return ((RespuestaTimbrar)(results[0]));
        }
        
        /// <remarks/>
        public void SellarYTimbrarV1Async(string user, string pass, string xml, string keyPEM) {
            this.SellarYTimbrarV1Async(user, pass, xml, keyPEM, null);
        }
        
        /// <remarks/>
        public void SellarYTimbrarV1Async(string user, string pass, string xml, string keyPEM, object userState) {
            if ((this.SellarYTimbrarV1OperationCompleted == null)) {
                this.SellarYTimbrarV1OperationCompleted = new System.Threading.SendOrPostCallback(this.OnSellarYTimbrarV1OperationCompleted);
            }
            this.InvokeAsync("SellarYTimbrarV1", new object[] {
                        user,
                        pass,
                        xml,
                        keyPEM}, this.SellarYTimbrarV1OperationCompleted, userState);
        }
        
        private void OnSellarYTimbrarV1OperationCompleted(object arg) {
            if ((this.SellarYTimbrarV1Completed != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.SellarYTimbrarV1Completed(this, new SellarYTimbrarV1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#TimbrarJsonV1", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaTimbrar TimbrarJsonV1(string user, string pass, string json, string keyPEM, string cerPEM, string plantilla) {
            object[] results = this.Invoke("TimbrarJsonV1", new object[] {
                        user,
                        pass,
                        json,
                        keyPEM,
                        cerPEM,
                        plantilla});
            return ((RespuestaTimbrar)(results[0]));
        }
        
        /// <remarks/>
        public void TimbrarJsonV1Async(string user, string pass, string json, string keyPEM, string cerPEM, string plantilla) {
            this.TimbrarJsonV1Async(user, pass, json, keyPEM, cerPEM, plantilla, null);
        }
        
        /// <remarks/>
        public void TimbrarJsonV1Async(string user, string pass, string json, string keyPEM, string cerPEM, string plantilla, object userState) {
            if ((this.TimbrarJsonV1OperationCompleted == null)) {
                this.TimbrarJsonV1OperationCompleted = new System.Threading.SendOrPostCallback(this.OnTimbrarJsonV1OperationCompleted);
            }
            this.InvokeAsync("TimbrarJsonV1", new object[] {
                        user,
                        pass,
                        json,
                        keyPEM,
                        cerPEM,
                        plantilla}, this.TimbrarJsonV1OperationCompleted, userState);
        }
        
        private void OnTimbrarJsonV1OperationCompleted(object arg) {
            if ((this.TimbrarJsonV1Completed != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.TimbrarJsonV1Completed(this, new TimbrarJsonV1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#TimbrarTxtV1", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaTimbrar TimbrarTxtV1(string user, string pass, string txt, string keyPEM, string cerPEM) {
            object[] results = this.Invoke("TimbrarTxtV1", new object[] {
                        user,
                        pass,
                        txt,
                        keyPEM,
                        cerPEM});
            return ((RespuestaTimbrar)(results[0]));
        }
        
        /// <remarks/>
        public void TimbrarTxtV1Async(string user, string pass, string txt, string keyPEM, string cerPEM) {
            this.TimbrarTxtV1Async(user, pass, txt, keyPEM, cerPEM, null);
        }
        
        /// <remarks/>
        public void TimbrarTxtV1Async(string user, string pass, string txt, string keyPEM, string cerPEM, object userState) {
            if ((this.TimbrarTxtV1OperationCompleted == null)) {
                this.TimbrarTxtV1OperationCompleted = new System.Threading.SendOrPostCallback(this.OnTimbrarTxtV1OperationCompleted);
            }
            this.InvokeAsync("TimbrarTxtV1", new object[] {
                        user,
                        pass,
                        txt,
                        keyPEM,
                        cerPEM}, this.TimbrarTxtV1OperationCompleted, userState);
        }
        
        private void OnTimbrarTxtV1OperationCompleted(object arg) {
            if ((this.TimbrarTxtV1Completed != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.TimbrarTxtV1Completed(this, new TimbrarTxtV1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#TimbrarTxtV2", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaTimbrar TimbrarTxtV2(string user, string pass, string txt, string keyPEM, string cerPEM, string plantilla) {
            object[] results = this.Invoke("TimbrarTxtV2", new object[] {
                        user,
                        pass,
                        txt,
                        keyPEM,
                        cerPEM,
                        plantilla});
            return ((RespuestaTimbrar)(results[0]));
        }
        
        /// <remarks/>
        public void TimbrarTxtV2Async(string user, string pass, string txt, string keyPEM, string cerPEM, string plantilla) {
            this.TimbrarTxtV2Async(user, pass, txt, keyPEM, cerPEM, plantilla, null);
        }
        
        /// <remarks/>
        public void TimbrarTxtV2Async(string user, string pass, string txt, string keyPEM, string cerPEM, string plantilla, object userState) {
            if ((this.TimbrarTxtV2OperationCompleted == null)) {
                this.TimbrarTxtV2OperationCompleted = new System.Threading.SendOrPostCallback(this.OnTimbrarTxtV2OperationCompleted);
            }
            this.InvokeAsync("TimbrarTxtV2", new object[] {
                        user,
                        pass,
                        txt,
                        keyPEM,
                        cerPEM,
                        plantilla}, this.TimbrarTxtV2OperationCompleted, userState);
        }
        
        private void OnTimbrarTxtV2OperationCompleted(object arg) {
            if ((this.TimbrarTxtV2Completed != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.TimbrarTxtV2Completed(this, new TimbrarTxtV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#TimbrarTxtV3", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaTimbrar TimbrarTxtV3(string user, string pass, string txt, string keyPEM, string cerPEM) {
            object[] results = this.Invoke("TimbrarTxtV3", new object[] {
                        user,
                        pass,
                        txt,
                        keyPEM,
                        cerPEM});
            return ((RespuestaTimbrar)(results[0]));
        }
        
        /// <remarks/>
        public void TimbrarTxtV3Async(string user, string pass, string txt, string keyPEM, string cerPEM) {
            this.TimbrarTxtV3Async(user, pass, txt, keyPEM, cerPEM, null);
        }
        
        /// <remarks/>
        public void TimbrarTxtV3Async(string user, string pass, string txt, string keyPEM, string cerPEM, object userState) {
            if ((this.TimbrarTxtV3OperationCompleted == null)) {
                this.TimbrarTxtV3OperationCompleted = new System.Threading.SendOrPostCallback(this.OnTimbrarTxtV3OperationCompleted);
            }
            this.InvokeAsync("TimbrarTxtV3", new object[] {
                        user,
                        pass,
                        txt,
                        keyPEM,
                        cerPEM}, this.TimbrarTxtV3OperationCompleted, userState);
        }
        
        private void OnTimbrarTxtV3OperationCompleted(object arg) {
            if ((this.TimbrarTxtV3Completed != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.TimbrarTxtV3Completed(this, new TimbrarTxtV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#CancelarPorCSD", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaCancelar CancelarPorCSD(string user, string pass, string uuid, string rfcEmisor, string b64Cer, string b64Key, string passwordSAT) {
            object[] results = this.Invoke("CancelarPorCSD", new object[] {
                        user,
                        pass,
                        uuid,
                        rfcEmisor,
                        b64Cer,
                        b64Key,
                        passwordSAT});
            return ((RespuestaCancelar)(results[0]));
        }
        
        /// <remarks/>
        public void CancelarPorCSDAsync(string user, string pass, string uuid, string rfcEmisor, string b64Cer, string b64Key, string passwordSAT) {
            this.CancelarPorCSDAsync(user, pass, uuid, rfcEmisor, b64Cer, b64Key, passwordSAT, null);
        }
        
        /// <remarks/>
        public void CancelarPorCSDAsync(string user, string pass, string uuid, string rfcEmisor, string b64Cer, string b64Key, string passwordSAT, object userState) {
            if ((this.CancelarPorCSDOperationCompleted == null)) {
                this.CancelarPorCSDOperationCompleted = new System.Threading.SendOrPostCallback(this.OnCancelarPorCSDOperationCompleted);
            }
            this.InvokeAsync("CancelarPorCSD", new object[] {
                        user,
                        pass,
                        uuid,
                        rfcEmisor,
                        b64Cer,
                        b64Key,
                        passwordSAT}, this.CancelarPorCSDOperationCompleted, userState);
        }
        
        private void OnCancelarPorCSDOperationCompleted(object arg) {
            if ((this.CancelarPorCSDCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.CancelarPorCSDCompleted(this, new CancelarPorCSDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#CancelarPorPFX", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaCancelar CancelarPorPFX(string user, string pass, string uuid, string rfcEmisor, string b64Pfx, string passwordPfx) {
            object[] results = this.Invoke("CancelarPorPFX", new object[] {
                        user,
                        pass,
                        uuid,
                        rfcEmisor,
                        b64Pfx,
                        passwordPfx});
            return ((RespuestaCancelar)(results[0]));
        }
        
        /// <remarks/>
        public void CancelarPorPFXAsync(string user, string pass, string uuid, string rfcEmisor, string b64Pfx, string passwordPfx) {
            this.CancelarPorPFXAsync(user, pass, uuid, rfcEmisor, b64Pfx, passwordPfx, null);
        }
        
        /// <remarks/>
        public void CancelarPorPFXAsync(string user, string pass, string uuid, string rfcEmisor, string b64Pfx, string passwordPfx, object userState) {
            if ((this.CancelarPorPFXOperationCompleted == null)) {
                this.CancelarPorPFXOperationCompleted = new System.Threading.SendOrPostCallback(this.OnCancelarPorPFXOperationCompleted);
            }
            this.InvokeAsync("CancelarPorPFX", new object[] {
                        user,
                        pass,
                        uuid,
                        rfcEmisor,
                        b64Pfx,
                        passwordPfx}, this.CancelarPorPFXOperationCompleted, userState);
        }
        
        private void OnCancelarPorPFXOperationCompleted(object arg) {
            if ((this.CancelarPorPFXCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.CancelarPorPFXCompleted(this, new CancelarPorPFXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#CancelarPorXML", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaCancelar CancelarPorXML(string user, string pass, string xml) {
            object[] results = this.Invoke("CancelarPorXML", new object[] {
                        user,
                        pass,
                        xml});
            return ((RespuestaCancelar)(results[0]));
        }
        
        /// <remarks/>
        public void CancelarPorXMLAsync(string user, string pass, string xml) {
            this.CancelarPorXMLAsync(user, pass, xml, null);
        }
        
        /// <remarks/>
        public void CancelarPorXMLAsync(string user, string pass, string xml, object userState) {
            if ((this.CancelarPorXMLOperationCompleted == null)) {
                this.CancelarPorXMLOperationCompleted = new System.Threading.SendOrPostCallback(this.OnCancelarPorXMLOperationCompleted);
            }
            this.InvokeAsync("CancelarPorXML", new object[] {
                        user,
                        pass,
                        xml}, this.CancelarPorXMLOperationCompleted, userState);
        }
        
        private void OnCancelarPorXMLOperationCompleted(object arg) {
            if ((this.CancelarPorXMLCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.CancelarPorXMLCompleted(this, new CancelarPorXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#CancelarPorCSD2", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaCancelar CancelarPorCSD2(string user, string pass, string uuid, string rfcEmisor, string b64Cer, string b64Key, string passwordSAT, string motivo, string folioSustitucion) {
            object[] results = this.Invoke("CancelarPorCSD2", new object[] {
                        user,
                        pass,
                        uuid,
                        rfcEmisor,
                        b64Cer,
                        b64Key,
                        passwordSAT,
                        motivo,
                        folioSustitucion});
            return ((RespuestaCancelar)(results[0]));
        }
        
        /// <remarks/>
        public void CancelarPorCSD2Async(string user, string pass, string uuid, string rfcEmisor, string b64Cer, string b64Key, string passwordSAT, string motivo, string folioSustitucion) {
            this.CancelarPorCSD2Async(user, pass, uuid, rfcEmisor, b64Cer, b64Key, passwordSAT, motivo, folioSustitucion, null);
        }
        
        /// <remarks/>
        public void CancelarPorCSD2Async(string user, string pass, string uuid, string rfcEmisor, string b64Cer, string b64Key, string passwordSAT, string motivo, string folioSustitucion, object userState) {
            if ((this.CancelarPorCSD2OperationCompleted == null)) {
                this.CancelarPorCSD2OperationCompleted = new System.Threading.SendOrPostCallback(this.OnCancelarPorCSD2OperationCompleted);
            }
            this.InvokeAsync("CancelarPorCSD2", new object[] {
                        user,
                        pass,
                        uuid,
                        rfcEmisor,
                        b64Cer,
                        b64Key,
                        passwordSAT,
                        motivo,
                        folioSustitucion}, this.CancelarPorCSD2OperationCompleted, userState);
        }
        
        private void OnCancelarPorCSD2OperationCompleted(object arg) {
            if ((this.CancelarPorCSD2Completed != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.CancelarPorCSD2Completed(this, new CancelarPorCSD2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#CancelarPorPFX2", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaCancelar CancelarPorPFX2(string user, string pass, string uuid, string rfcEmisor, string b64Pfx, string passwordPfx, string motivo, string folioSustitucion) {
            object[] results = this.Invoke("CancelarPorPFX2", new object[] {
                        user,
                        pass,
                        uuid,
                        rfcEmisor,
                        b64Pfx,
                        passwordPfx,
                        motivo,
                        folioSustitucion});
            return ((RespuestaCancelar)(results[0]));
        }
        
        /// <remarks/>
        public void CancelarPorPFX2Async(string user, string pass, string uuid, string rfcEmisor, string b64Pfx, string passwordPfx, string motivo, string folioSustitucion) {
            this.CancelarPorPFX2Async(user, pass, uuid, rfcEmisor, b64Pfx, passwordPfx, motivo, folioSustitucion, null);
        }
        
        /// <remarks/>
        public void CancelarPorPFX2Async(string user, string pass, string uuid, string rfcEmisor, string b64Pfx, string passwordPfx, string motivo, string folioSustitucion, object userState) {
            if ((this.CancelarPorPFX2OperationCompleted == null)) {
                this.CancelarPorPFX2OperationCompleted = new System.Threading.SendOrPostCallback(this.OnCancelarPorPFX2OperationCompleted);
            }
            this.InvokeAsync("CancelarPorPFX2", new object[] {
                        user,
                        pass,
                        uuid,
                        rfcEmisor,
                        b64Pfx,
                        passwordPfx,
                        motivo,
                        folioSustitucion}, this.CancelarPorPFX2OperationCompleted, userState);
        }
        
        private void OnCancelarPorPFX2OperationCompleted(object arg) {
            if ((this.CancelarPorPFX2Completed != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.CancelarPorPFX2Completed(this, new CancelarPorPFX2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#AutorizarCancelacionPorCSD", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaAutorizar AutorizarCancelacionPorCSD(string user, string pass, string uuids, string rfcReceptor, string b64Cer, string b64Key, string passwordSAT) {
            object[] results = this.Invoke("AutorizarCancelacionPorCSD", new object[] {
                        user,
                        pass,
                        uuids,
                        rfcReceptor,
                        b64Cer,
                        b64Key,
                        passwordSAT});
            return ((RespuestaAutorizar)(results[0]));
        }
        
        /// <remarks/>
        public void AutorizarCancelacionPorCSDAsync(string user, string pass, string uuids, string rfcReceptor, string b64Cer, string b64Key, string passwordSAT) {
            this.AutorizarCancelacionPorCSDAsync(user, pass, uuids, rfcReceptor, b64Cer, b64Key, passwordSAT, null);
        }
        
        /// <remarks/>
        public void AutorizarCancelacionPorCSDAsync(string user, string pass, string uuids, string rfcReceptor, string b64Cer, string b64Key, string passwordSAT, object userState) {
            if ((this.AutorizarCancelacionPorCSDOperationCompleted == null)) {
                this.AutorizarCancelacionPorCSDOperationCompleted = new System.Threading.SendOrPostCallback(this.OnAutorizarCancelacionPorCSDOperationCompleted);
            }
            this.InvokeAsync("AutorizarCancelacionPorCSD", new object[] {
                        user,
                        pass,
                        uuids,
                        rfcReceptor,
                        b64Cer,
                        b64Key,
                        passwordSAT}, this.AutorizarCancelacionPorCSDOperationCompleted, userState);
        }
        
        private void OnAutorizarCancelacionPorCSDOperationCompleted(object arg) {
            if ((this.AutorizarCancelacionPorCSDCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.AutorizarCancelacionPorCSDCompleted(this, new AutorizarCancelacionPorCSDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#AutorizarCancelacionPorPFX", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaAutorizar AutorizarCancelacionPorPFX(string user, string pass, string uuids, string rfcReceptor, string b64Pfx, string passwordPfx) {
            object[] results = this.Invoke("AutorizarCancelacionPorPFX", new object[] {
                        user,
                        pass,
                        uuids,
                        rfcReceptor,
                        b64Pfx,
                        passwordPfx});
            return ((RespuestaAutorizar)(results[0]));
        }
        
        /// <remarks/>
        public void AutorizarCancelacionPorPFXAsync(string user, string pass, string uuids, string rfcReceptor, string b64Pfx, string passwordPfx) {
            this.AutorizarCancelacionPorPFXAsync(user, pass, uuids, rfcReceptor, b64Pfx, passwordPfx, null);
        }
        
        /// <remarks/>
        public void AutorizarCancelacionPorPFXAsync(string user, string pass, string uuids, string rfcReceptor, string b64Pfx, string passwordPfx, object userState) {
            if ((this.AutorizarCancelacionPorPFXOperationCompleted == null)) {
                this.AutorizarCancelacionPorPFXOperationCompleted = new System.Threading.SendOrPostCallback(this.OnAutorizarCancelacionPorPFXOperationCompleted);
            }
            this.InvokeAsync("AutorizarCancelacionPorPFX", new object[] {
                        user,
                        pass,
                        uuids,
                        rfcReceptor,
                        b64Pfx,
                        passwordPfx}, this.AutorizarCancelacionPorPFXOperationCompleted, userState);
        }
        
        private void OnAutorizarCancelacionPorPFXOperationCompleted(object arg) {
            if ((this.AutorizarCancelacionPorPFXCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.AutorizarCancelacionPorPFXCompleted(this, new AutorizarCancelacionPorPFXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#AutorizarCancelacionPorXML", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaAutorizar AutorizarCancelacionPorXML(string user, string pass, string xml) {
            object[] results = this.Invoke("AutorizarCancelacionPorXML", new object[] {
                        user,
                        pass,
                        xml});
            return ((RespuestaAutorizar)(results[0]));
        }
        
        /// <remarks/>
        public void AutorizarCancelacionPorXMLAsync(string user, string pass, string xml) {
            this.AutorizarCancelacionPorXMLAsync(user, pass, xml, null);
        }
        
        /// <remarks/>
        public void AutorizarCancelacionPorXMLAsync(string user, string pass, string xml, object userState) {
            if ((this.AutorizarCancelacionPorXMLOperationCompleted == null)) {
                this.AutorizarCancelacionPorXMLOperationCompleted = new System.Threading.SendOrPostCallback(this.OnAutorizarCancelacionPorXMLOperationCompleted);
            }
            this.InvokeAsync("AutorizarCancelacionPorXML", new object[] {
                        user,
                        pass,
                        xml}, this.AutorizarCancelacionPorXMLOperationCompleted, userState);
        }
        
        private void OnAutorizarCancelacionPorXMLOperationCompleted(object arg) {
            if ((this.AutorizarCancelacionPorXMLCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.AutorizarCancelacionPorXMLCompleted(this, new AutorizarCancelacionPorXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#ConsultarCfdiRelacionadosPorCSD", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaConsultar ConsultarCfdiRelacionadosPorCSD(string user, string pass, string uuid, string rfcReceptor, string b64Cer, string b64Key, string passwordSAT) {
            object[] results = this.Invoke("ConsultarCfdiRelacionadosPorCSD", new object[] {
                        user,
                        pass,
                        uuid,
                        rfcReceptor,
                        b64Cer,
                        b64Key,
                        passwordSAT});
            return ((RespuestaConsultar)(results[0]));
        }
        
        /// <remarks/>
        public void ConsultarCfdiRelacionadosPorCSDAsync(string user, string pass, string uuid, string rfcReceptor, string b64Cer, string b64Key, string passwordSAT) {
            this.ConsultarCfdiRelacionadosPorCSDAsync(user, pass, uuid, rfcReceptor, b64Cer, b64Key, passwordSAT, null);
        }
        
        /// <remarks/>
        public void ConsultarCfdiRelacionadosPorCSDAsync(string user, string pass, string uuid, string rfcReceptor, string b64Cer, string b64Key, string passwordSAT, object userState) {
            if ((this.ConsultarCfdiRelacionadosPorCSDOperationCompleted == null)) {
                this.ConsultarCfdiRelacionadosPorCSDOperationCompleted = new System.Threading.SendOrPostCallback(this.OnConsultarCfdiRelacionadosPorCSDOperationCompleted);
            }
            this.InvokeAsync("ConsultarCfdiRelacionadosPorCSD", new object[] {
                        user,
                        pass,
                        uuid,
                        rfcReceptor,
                        b64Cer,
                        b64Key,
                        passwordSAT}, this.ConsultarCfdiRelacionadosPorCSDOperationCompleted, userState);
        }
        
        private void OnConsultarCfdiRelacionadosPorCSDOperationCompleted(object arg) {
            if ((this.ConsultarCfdiRelacionadosPorCSDCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ConsultarCfdiRelacionadosPorCSDCompleted(this, new ConsultarCfdiRelacionadosPorCSDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#ConsultarCfdiRelacionadosPorPFX", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaConsultar ConsultarCfdiRelacionadosPorPFX(string user, string pass, string uuid, string rfcReceptor, string b64Pfx, string passwordPfx) {
            object[] results = this.Invoke("ConsultarCfdiRelacionadosPorPFX", new object[] {
                        user,
                        pass,
                        uuid,
                        rfcReceptor,
                        b64Pfx,
                        passwordPfx});
            return ((RespuestaConsultar)(results[0]));
        }
        
        /// <remarks/>
        public void ConsultarCfdiRelacionadosPorPFXAsync(string user, string pass, string uuid, string rfcReceptor, string b64Pfx, string passwordPfx) {
            this.ConsultarCfdiRelacionadosPorPFXAsync(user, pass, uuid, rfcReceptor, b64Pfx, passwordPfx, null);
        }
        
        /// <remarks/>
        public void ConsultarCfdiRelacionadosPorPFXAsync(string user, string pass, string uuid, string rfcReceptor, string b64Pfx, string passwordPfx, object userState) {
            if ((this.ConsultarCfdiRelacionadosPorPFXOperationCompleted == null)) {
                this.ConsultarCfdiRelacionadosPorPFXOperationCompleted = new System.Threading.SendOrPostCallback(this.OnConsultarCfdiRelacionadosPorPFXOperationCompleted);
            }
            this.InvokeAsync("ConsultarCfdiRelacionadosPorPFX", new object[] {
                        user,
                        pass,
                        uuid,
                        rfcReceptor,
                        b64Pfx,
                        passwordPfx}, this.ConsultarCfdiRelacionadosPorPFXOperationCompleted, userState);
        }
        
        private void OnConsultarCfdiRelacionadosPorPFXOperationCompleted(object arg) {
            if ((this.ConsultarCfdiRelacionadosPorPFXCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ConsultarCfdiRelacionadosPorPFXCompleted(this, new ConsultarCfdiRelacionadosPorPFXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#ConsultarCfdiRelacionadosPorXML", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaConsultar ConsultarCfdiRelacionadosPorXML(string user, string pass, string xml) {
            object[] results = this.Invoke("ConsultarCfdiRelacionadosPorXML", new object[] {
                        user,
                        pass,
                        xml});
            return ((RespuestaConsultar)(results[0]));
        }
        
        /// <remarks/>
        public void ConsultarCfdiRelacionadosPorXMLAsync(string user, string pass, string xml) {
            this.ConsultarCfdiRelacionadosPorXMLAsync(user, pass, xml, null);
        }
        
        /// <remarks/>
        public void ConsultarCfdiRelacionadosPorXMLAsync(string user, string pass, string xml, object userState) {
            if ((this.ConsultarCfdiRelacionadosPorXMLOperationCompleted == null)) {
                this.ConsultarCfdiRelacionadosPorXMLOperationCompleted = new System.Threading.SendOrPostCallback(this.OnConsultarCfdiRelacionadosPorXMLOperationCompleted);
            }
            this.InvokeAsync("ConsultarCfdiRelacionadosPorXML", new object[] {
                        user,
                        pass,
                        xml}, this.ConsultarCfdiRelacionadosPorXMLOperationCompleted, userState);
        }
        
        private void OnConsultarCfdiRelacionadosPorXMLOperationCompleted(object arg) {
            if ((this.ConsultarCfdiRelacionadosPorXMLCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ConsultarCfdiRelacionadosPorXMLCompleted(this, new ConsultarCfdiRelacionadosPorXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#AutorizacionesPendientes", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("Response")]
        public RespuestaAutorizacionesPendientes AutorizacionesPendientes(string user, string pass, string rfc) {
            object[] results = this.Invoke("AutorizacionesPendientes", new object[] {
                        user,
                        pass,
                        rfc});
            return ((RespuestaAutorizacionesPendientes)(results[0]));
        }
        
        /// <remarks/>
        public void AutorizacionesPendientesAsync(string user, string pass, string rfc) {
            this.AutorizacionesPendientesAsync(user, pass, rfc, null);
        }
        
        /// <remarks/>
        public void AutorizacionesPendientesAsync(string user, string pass, string rfc, object userState) {
            if ((this.AutorizacionesPendientesOperationCompleted == null)) {
                this.AutorizacionesPendientesOperationCompleted = new System.Threading.SendOrPostCallback(this.OnAutorizacionesPendientesOperationCompleted);
            }
            this.InvokeAsync("AutorizacionesPendientes", new object[] {
                        user,
                        pass,
                        rfc}, this.AutorizacionesPendientesOperationCompleted, userState);
        }
        
        private void OnAutorizacionesPendientesOperationCompleted(object arg) {
            if ((this.AutorizacionesPendientesCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.AutorizacionesPendientesCompleted(this, new AutorizacionesPendientesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#ConsultarEstadoSAT", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("Response")]
        public RespuestaConsultarEstadoSAT ConsultarEstadoSAT(string user, string pass, string Uuid, string RfcEmisor, string RfcReceptor, double Total) {
            object[] results = this.Invoke("ConsultarEstadoSAT", new object[] {
                        user,
                        pass,
                        Uuid,
                        RfcEmisor,
                        RfcReceptor,
                        Total});
            return ((RespuestaConsultarEstadoSAT)(results[0]));
        }
        
        /// <remarks/>
        public void ConsultarEstadoSATAsync(string user, string pass, string Uuid, string RfcEmisor, string RfcReceptor, double Total) {
            this.ConsultarEstadoSATAsync(user, pass, Uuid, RfcEmisor, RfcReceptor, Total, null);
        }
        
        /// <remarks/>
        public void ConsultarEstadoSATAsync(string user, string pass, string Uuid, string RfcEmisor, string RfcReceptor, double Total, object userState) {
            if ((this.ConsultarEstadoSATOperationCompleted == null)) {
                this.ConsultarEstadoSATOperationCompleted = new System.Threading.SendOrPostCallback(this.OnConsultarEstadoSATOperationCompleted);
            }
            this.InvokeAsync("ConsultarEstadoSAT", new object[] {
                        user,
                        pass,
                        Uuid,
                        RfcEmisor,
                        RfcReceptor,
                        Total}, this.ConsultarEstadoSATOperationCompleted, userState);
        }
        
        private void OnConsultarEstadoSATOperationCompleted(object arg) {
            if ((this.ConsultarEstadoSATCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ConsultarEstadoSATCompleted(this, new ConsultarEstadoSATCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#ValidarCFDI", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaValidar ValidarCFDI(string user, string pass, string cfdi) {
            object[] results = this.Invoke("ValidarCFDI", new object[] {
                        user,
                        pass,
                        cfdi});
            return ((RespuestaValidar)(results[0]));
        }
        
        /// <remarks/>
        public void ValidarCFDIAsync(string user, string pass, string cfdi) {
            this.ValidarCFDIAsync(user, pass, cfdi, null);
        }
        
        /// <remarks/>
        public void ValidarCFDIAsync(string user, string pass, string cfdi, object userState) {
            if ((this.ValidarCFDIOperationCompleted == null)) {
                this.ValidarCFDIOperationCompleted = new System.Threading.SendOrPostCallback(this.OnValidarCFDIOperationCompleted);
            }
            this.InvokeAsync("ValidarCFDI", new object[] {
                        user,
                        pass,
                        cfdi}, this.ValidarCFDIOperationCompleted, userState);
        }
        
        private void OnValidarCFDIOperationCompleted(object arg) {
            if ((this.ValidarCFDICompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ValidarCFDICompleted(this, new ValidarCFDICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#TimbrarRetencionV1", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaTimbrar TimbrarRetencionV1(string user, string pass, string xml) {
            object[] results = this.Invoke("TimbrarRetencionV1", new object[] {
                        user,
                        pass,
                        xml});
            return ((RespuestaTimbrar)(results[0]));
        }
        
        /// <remarks/>
        public void TimbrarRetencionV1Async(string user, string pass, string xml) {
            this.TimbrarRetencionV1Async(user, pass, xml, null);
        }
        
        /// <remarks/>
        public void TimbrarRetencionV1Async(string user, string pass, string xml, object userState) {
            if ((this.TimbrarRetencionV1OperationCompleted == null)) {
                this.TimbrarRetencionV1OperationCompleted = new System.Threading.SendOrPostCallback(this.OnTimbrarRetencionV1OperationCompleted);
            }
            this.InvokeAsync("TimbrarRetencionV1", new object[] {
                        user,
                        pass,
                        xml}, this.TimbrarRetencionV1OperationCompleted, userState);
        }
        
        private void OnTimbrarRetencionV1OperationCompleted(object arg) {
            if ((this.TimbrarRetencionV1Completed != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.TimbrarRetencionV1Completed(this, new TimbrarRetencionV1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#TimbrarRetencionV2", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaTimbrar TimbrarRetencionV2(string user, string pass, string xml) {
            object[] results = this.Invoke("TimbrarRetencionV2", new object[] {
                        user,
                        pass,
                        xml});
            return ((RespuestaTimbrar)(results[0]));
        }
        
        /// <remarks/>
        public void TimbrarRetencionV2Async(string user, string pass, string xml) {
            this.TimbrarRetencionV2Async(user, pass, xml, null);
        }
        
        /// <remarks/>
        public void TimbrarRetencionV2Async(string user, string pass, string xml, object userState) {
            if ((this.TimbrarRetencionV2OperationCompleted == null)) {
                this.TimbrarRetencionV2OperationCompleted = new System.Threading.SendOrPostCallback(this.OnTimbrarRetencionV2OperationCompleted);
            }
            this.InvokeAsync("TimbrarRetencionV2", new object[] {
                        user,
                        pass,
                        xml}, this.TimbrarRetencionV2OperationCompleted, userState);
        }
        
        private void OnTimbrarRetencionV2OperationCompleted(object arg) {
            if ((this.TimbrarRetencionV2Completed != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.TimbrarRetencionV2Completed(this, new TimbrarRetencionV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#CancelarRetencionCSD", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaCancelar CancelarRetencionCSD(string user, string pass, string b64Cer, string b64Key, string passwordSAT, string rfcEmisor, string uuid, string motivo, string folioSustitucion) {
            object[] results = this.Invoke("CancelarRetencionCSD", new object[] {
                        user,
                        pass,
                        b64Cer,
                        b64Key,
                        passwordSAT,
                        rfcEmisor,
                        uuid,
                        motivo,
                        folioSustitucion});
            return ((RespuestaCancelar)(results[0]));
        }
        
        /// <remarks/>
        public void CancelarRetencionCSDAsync(string user, string pass, string b64Cer, string b64Key, string passwordSAT, string rfcEmisor, string uuid, string motivo, string folioSustitucion) {
            this.CancelarRetencionCSDAsync(user, pass, b64Cer, b64Key, passwordSAT, rfcEmisor, uuid, motivo, folioSustitucion, null);
        }
        
        /// <remarks/>
        public void CancelarRetencionCSDAsync(string user, string pass, string b64Cer, string b64Key, string passwordSAT, string rfcEmisor, string uuid, string motivo, string folioSustitucion, object userState) {
            if ((this.CancelarRetencionCSDOperationCompleted == null)) {
                this.CancelarRetencionCSDOperationCompleted = new System.Threading.SendOrPostCallback(this.OnCancelarRetencionCSDOperationCompleted);
            }
            this.InvokeAsync("CancelarRetencionCSD", new object[] {
                        user,
                        pass,
                        b64Cer,
                        b64Key,
                        passwordSAT,
                        rfcEmisor,
                        uuid,
                        motivo,
                        folioSustitucion}, this.CancelarRetencionCSDOperationCompleted, userState);
        }
        
        private void OnCancelarRetencionCSDOperationCompleted(object arg) {
            if ((this.CancelarRetencionCSDCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.CancelarRetencionCSDCompleted(this, new CancelarRetencionCSDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:iSmarterwebWS#ConsultarCFDI", RequestNamespace="urn:flo_api", ResponseNamespace="urn:flo_api")]
        [return: System.Xml.Serialization.SoapElementAttribute("return")]
        public RespuestaConsultarCFDI ConsultarCFDI(string user, string pass, string uuid) {
            object[] results = this.Invoke("ConsultarCFDI", new object[] {
                        user,
                        pass,
                        uuid});
            return ((RespuestaConsultarCFDI)(results[0]));
        }
        
        /// <remarks/>
        public void ConsultarCFDIAsync(string user, string pass, string uuid) {
            this.ConsultarCFDIAsync(user, pass, uuid, null);
        }
        
        /// <remarks/>
        public void ConsultarCFDIAsync(string user, string pass, string uuid, object userState) {
            if ((this.ConsultarCFDIOperationCompleted == null)) {
                this.ConsultarCFDIOperationCompleted = new System.Threading.SendOrPostCallback(this.OnConsultarCFDIOperationCompleted);
            }
            this.InvokeAsync("ConsultarCFDI", new object[] {
                        user,
                        pass,
                        uuid}, this.ConsultarCFDIOperationCompleted, userState);
        }
        
        private void OnConsultarCFDIOperationCompleted(object arg) {
            if ((this.ConsultarCFDICompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ConsultarCFDICompleted(this, new ConsultarCFDICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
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
