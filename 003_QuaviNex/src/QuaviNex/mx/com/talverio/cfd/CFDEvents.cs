namespace QuaviNex.mx.com.talverio.cfd {
    
    // The completed events of the CFD proxy. The demo proxy uses them too, except the two whose
    // result types the demo namespace holds itself (see demo/CFDEvents.cs). Each event's
    // arguments are a CFDCompletedEventArgs of the web method's result type.
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public abstract class CFDCompletedEventArgs<T> : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal CFDCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public T Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((T)(this.results[0]));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraCFDCompletedEventHandler(object sender, GeneraCFDCompletedEventArgs e);
    
    public partial class GeneraCFDCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal GeneraCFDCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraCFDI32CompletedEventHandler(object sender, GeneraCFDI32CompletedEventArgs e);
    
    public partial class GeneraCFDI32CompletedEventArgs : CFDCompletedEventArgs<RespuestaCFDI> {
        
        internal GeneraCFDI32CompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraCFDIBPCompletedEventHandler(object sender, GeneraCFDIBPCompletedEventArgs e);
    
    public partial class GeneraCFDIBPCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal GeneraCFDIBPCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraCFDIBPDOCCompletedEventHandler(object sender, GeneraCFDIBPDOCCompletedEventArgs e);
    
    public partial class GeneraCFDIBPDOCCompletedEventArgs : CFDCompletedEventArgs<CFDIBPResponse> {
        
        internal GeneraCFDIBPDOCCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraCFDINominaCompletedEventHandler(object sender, GeneraCFDINominaCompletedEventArgs e);
    
    public partial class GeneraCFDINominaCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal GeneraCFDINominaCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraCFDINominaMultipleCompletedEventHandler(object sender, GeneraCFDINominaMultipleCompletedEventArgs e);
    
    public partial class GeneraCFDINominaMultipleCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal GeneraCFDINominaMultipleCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraCFDXCompletedEventHandler(object sender, GeneraCFDXCompletedEventArgs e);
    
    public partial class GeneraCFDXCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal GeneraCFDXCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraCFDDetallistaCompletedEventHandler(object sender, GeneraCFDDetallistaCompletedEventArgs e);
    
    public partial class GeneraCFDDetallistaCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal GeneraCFDDetallistaCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraCFD_1_ConceptoCompletedEventHandler(object sender, GeneraCFD_1_ConceptoCompletedEventArgs e);
    
    public partial class GeneraCFD_1_ConceptoCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal GeneraCFD_1_ConceptoCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraCFDIComercioExteriorCompletedEventHandler(object sender, GeneraCFDIComercioExteriorCompletedEventArgs e);
    
    public partial class GeneraCFDIComercioExteriorCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal GeneraCFDIComercioExteriorCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void CambiaStatusFactCompletedEventHandler(object sender, CambiaStatusFactCompletedEventArgs e);
    
    public partial class CambiaStatusFactCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal CambiaStatusFactCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void EnviaCorreoComprobanteCompletedEventHandler(object sender, EnviaCorreoComprobanteCompletedEventArgs e);
    
    public partial class EnviaCorreoComprobanteCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal EnviaCorreoComprobanteCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void CambiaStatusMagnaCompletedEventHandler(object sender, CambiaStatusMagnaCompletedEventArgs e);
    
    public partial class CambiaStatusMagnaCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal CambiaStatusMagnaCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void CancelaCFDICompletedEventHandler(object sender, CancelaCFDICompletedEventArgs e);
    
    public partial class CancelaCFDICompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal CancelaCFDICompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void CancelaCFDIBPDocCompletedEventHandler(object sender, CancelaCFDIBPDocCompletedEventArgs e);
    
    public partial class CancelaCFDIBPDocCompletedEventArgs : CFDCompletedEventArgs<CFDICancelationBPResponse> {
        
        internal CancelaCFDIBPDocCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void AcuseCancelacionCompletedEventHandler(object sender, AcuseCancelacionCompletedEventArgs e);
    
    public partial class AcuseCancelacionCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal AcuseCancelacionCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraPDFCompletedEventHandler(object sender, GeneraPDFCompletedEventArgs e);
    
    public partial class GeneraPDFCompletedEventArgs : CFDCompletedEventArgs<byte[]> {
        
        internal GeneraPDFCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void ObtenerSeriesCompletedEventHandler(object sender, ObtenerSeriesCompletedEventArgs e);
    
    public partial class ObtenerSeriesCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal ObtenerSeriesCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void ImagenCompletedEventHandler(object sender, ImagenCompletedEventArgs e);
    
    public partial class ImagenCompletedEventArgs : CFDCompletedEventArgs<byte[]> {
        
        internal ImagenCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void ObtenerXMLCompletedEventHandler(object sender, ObtenerXMLCompletedEventArgs e);
    
    public partial class ObtenerXMLCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal ObtenerXMLCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void IntroduceDatosTicketCompletedEventHandler(object sender, IntroduceDatosTicketCompletedEventArgs e);
    
    public partial class IntroduceDatosTicketCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal IntroduceDatosTicketCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraPDFTicketCompletedEventHandler(object sender, GeneraPDFTicketCompletedEventArgs e);
    
    public partial class GeneraPDFTicketCompletedEventArgs : CFDCompletedEventArgs<byte[]> {
        
        internal GeneraPDFTicketCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void ValidaComprobanteCompletedEventHandler(object sender, ValidaComprobanteCompletedEventArgs e);
    
    public partial class ValidaComprobanteCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal ValidaComprobanteCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void ObtenTimbresDisponiblesCompletedEventHandler(object sender, ObtenTimbresDisponiblesCompletedEventArgs e);
    
    public partial class ObtenTimbresDisponiblesCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal ObtenTimbresDisponiblesCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraTFDCompletedEventHandler(object sender, GeneraTFDCompletedEventArgs e);
    
    public partial class GeneraTFDCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal GeneraTFDCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraPDFTimbradoCompletedEventHandler(object sender, GeneraPDFTimbradoCompletedEventArgs e);
    
    public partial class GeneraPDFTimbradoCompletedEventArgs : CFDCompletedEventArgs<byte[]> {
        
        internal GeneraPDFTimbradoCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void AgregaRFCPermitidoCompletedEventHandler(object sender, System.ComponentModel.AsyncCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraTFDv2CompletedEventHandler(object sender, GeneraTFDv2CompletedEventArgs e);
    
    public partial class GeneraTFDv2CompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal GeneraTFDv2CompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void CancelaTFDCompletedEventHandler(object sender, CancelaTFDCompletedEventArgs e);
    
    public partial class CancelaTFDCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal CancelaTFDCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void RevisaTimbrePrevioCompletedEventHandler(object sender, RevisaTimbrePrevioCompletedEventArgs e);
    
    public partial class RevisaTimbrePrevioCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal RevisaTimbrePrevioCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void TimbraCFDCompletedEventHandler(object sender, TimbraCFDCompletedEventArgs e);
    
    public partial class TimbraCFDCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal TimbraCFDCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void TimbraCFDINominaCompletedEventHandler(object sender, TimbraCFDINominaCompletedEventArgs e);
    
    public partial class TimbraCFDINominaCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal TimbraCFDINominaCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void TimbraCFDINominaMultipleCompletedEventHandler(object sender, TimbraCFDINominaMultipleCompletedEventArgs e);
    
    public partial class TimbraCFDINominaMultipleCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal TimbraCFDINominaMultipleCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void TimbraCFDIComercioExteriorCompletedEventHandler(object sender, TimbraCFDIComercioExteriorCompletedEventArgs e);
    
    public partial class TimbraCFDIComercioExteriorCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal TimbraCFDIComercioExteriorCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void TimbraSectorPrimarioCompletedEventHandler(object sender, TimbraSectorPrimarioCompletedEventArgs e);
    
    public partial class TimbraSectorPrimarioCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal TimbraSectorPrimarioCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void CancelaTFDSectorPrimarioCompletedEventHandler(object sender, CancelaTFDSectorPrimarioCompletedEventArgs e);
    
    public partial class CancelaTFDSectorPrimarioCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal CancelaTFDSectorPrimarioCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void TimbraSectorPrimarioPlusCompletedEventHandler(object sender, TimbraSectorPrimarioPlusCompletedEventArgs e);
    
    public partial class TimbraSectorPrimarioPlusCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal TimbraSectorPrimarioPlusCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraCatalogoConBalanzaCompletedEventHandler(object sender, GeneraCatalogoConBalanzaCompletedEventArgs e);
    
    public partial class GeneraCatalogoConBalanzaCompletedEventArgs : CFDCompletedEventArgs<CatalogoBalanzaResponse> {
        
        internal GeneraCatalogoConBalanzaCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraAuxiliarCuentasCompletedEventHandler(object sender, GeneraAuxiliarCuentasCompletedEventArgs e);
    
    public partial class GeneraAuxiliarCuentasCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal GeneraAuxiliarCuentasCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraAuxiliarFoliosCompletedEventHandler(object sender, GeneraAuxiliarFoliosCompletedEventArgs e);
    
    public partial class GeneraAuxiliarFoliosCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal GeneraAuxiliarFoliosCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraBalanzaComprobacionCompletedEventHandler(object sender, GeneraBalanzaComprobacionCompletedEventArgs e);
    
    public partial class GeneraBalanzaComprobacionCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal GeneraBalanzaComprobacionCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraCatalogoCuentasCompletedEventHandler(object sender, GeneraCatalogoCuentasCompletedEventArgs e);
    
    public partial class GeneraCatalogoCuentasCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal GeneraCatalogoCuentasCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraPolizasCompletedEventHandler(object sender, GeneraPolizasCompletedEventArgs e);
    
    public partial class GeneraPolizasCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal GeneraPolizasCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraRetencionCompletedEventHandler(object sender, GeneraRetencionCompletedEventArgs e);
    
    public partial class GeneraRetencionCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal GeneraRetencionCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraPDFConstanciaRetencionCompletedEventHandler(object sender, GeneraPDFConstanciaRetencionCompletedEventArgs e);
    
    public partial class GeneraPDFConstanciaRetencionCompletedEventArgs : CFDCompletedEventArgs<byte[]> {
        
        internal GeneraPDFConstanciaRetencionCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void CancelaConstanciaCompletedEventHandler(object sender, CancelaConstanciaCompletedEventArgs e);
    
    public partial class CancelaConstanciaCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal CancelaConstanciaCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void TimbraRetencionCompletedEventHandler(object sender, TimbraRetencionCompletedEventArgs e);
    
    public partial class TimbraRetencionCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal TimbraRetencionCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraRTFDCompletedEventHandler(object sender, GeneraRTFDCompletedEventArgs e);
    
    public partial class GeneraRTFDCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal GeneraRTFDCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void GeneraPDFRetencionTimbradoCompletedEventHandler(object sender, GeneraPDFRetencionTimbradoCompletedEventArgs e);
    
    public partial class GeneraPDFRetencionTimbradoCompletedEventArgs : CFDCompletedEventArgs<byte[]> {
        
        internal GeneraPDFRetencionTimbradoCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void CancelaRTFDCompletedEventHandler(object sender, CancelaRTFDCompletedEventArgs e);
    
    public partial class CancelaRTFDCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal CancelaRTFDCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void DescargaPDFMCompletedEventHandler(object sender, DescargaPDFMCompletedEventArgs e);
    
    public partial class DescargaPDFMCompletedEventArgs : CFDCompletedEventArgs<DescargaPDFResponse> {
        
        internal DescargaPDFMCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void PingCompletedEventHandler(object sender, PingCompletedEventArgs e);
    
    public partial class PingCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal PingCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void TestConexionCompletedEventHandler(object sender, TestConexionCompletedEventArgs e);
    
    public partial class TestConexionCompletedEventArgs : CFDCompletedEventArgs<string> {
        
        internal TestConexionCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
}
