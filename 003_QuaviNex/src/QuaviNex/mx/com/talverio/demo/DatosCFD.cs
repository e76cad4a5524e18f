using System;
using System.Xml.Serialization;

namespace QuaviNex.mx.com.talverio.demo
{
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class DatosCFD {
        
        private string tipodeComprobanteField;
        
        private string formadePagoField;
        
        private string metododePagoField;
        
        private string serieField;
        
        private int folioField;
        
        private System.DateTime fechaField;
        
        private double subtotalField;
        
        private double totalField;
        
        private double descuentoField;
        
        private string emailMensajeField;
        
        private string motivoDescuentoField;
        
        private long foliolongField;
        
        private string monedaField;
        
        private double tipoCambioField;
        
        private string condicionesDePagoField;
        
        private string datosAdicionalesField;
        
        private string mensajePDFField;
        
        private string lugarDeExpedicionField;
        
        private string cuentaField;
        
        private string tBNField;
        
        private string statusCFDField;
        
        private string folioFiscalOriginalField;
        
        private string serieFolioFiscalOriginalField;
        
        private string fechaFolioFiscalOriginalField;
        
        private string montoFolioFiscalOriginalField;
        
        private string complementosField;

        public string TipodeComprobante {
            get {
                return this.tipodeComprobanteField;
            }
            set {
                this.tipodeComprobanteField = value;
            }
        }
        
        public string FormadePago {
            get {
                return this.formadePagoField;
            }
            set {
                this.formadePagoField = value;
            }
        }
        
        public string MetododePago {
            get {
                return this.metododePagoField;
            }
            set {
                this.metododePagoField = value;
            }
        }
        
        public string Serie {
            get {
                return this.serieField;
            }
            set {
                this.serieField = value;
            }
        }
        
        public int Folio {
            get {
                return this.folioField;
            }
            set {
                this.folioField = value;
            }
        }
        
        public System.DateTime Fecha {
            get {
                return this.fechaField;
            }
            set {
                this.fechaField = value;
            }
        }
        
        public double Subtotal {
            get {
                return this.subtotalField;
            }
            set {
                this.subtotalField = value;
            }
        }
        
        public double Total {
            get {
                return this.totalField;
            }
            set {
                this.totalField = value;
            }
        }
        
        public double Descuento {
            get {
                return this.descuentoField;
            }
            set {
                this.descuentoField = value;
            }
        }
        
        public string EmailMensaje {
            get {
                return this.emailMensajeField;
            }
            set {
                this.emailMensajeField = value;
            }
        }
        
        public string MotivoDescuento {
            get {
                return this.motivoDescuentoField;
            }
            set {
                this.motivoDescuentoField = value;
            }
        }
        
        public long Foliolong {
            get {
                return this.foliolongField;
            }
            set {
                this.foliolongField = value;
            }
        }
        
        public string Moneda {
            get {
                return this.monedaField;
            }
            set {
                this.monedaField = value;
            }
        }
        
        public double TipoCambio {
            get {
                return this.tipoCambioField;
            }
            set {
                this.tipoCambioField = value;
            }
        }
        
        public string CondicionesDePago {
            get {
                return this.condicionesDePagoField;
            }
            set {
                this.condicionesDePagoField = value;
            }
        }
        
        public string DatosAdicionales {
            get {
                return this.datosAdicionalesField;
            }
            set {
                this.datosAdicionalesField = value;
            }
        }
        
        public string MensajePDF {
            get {
                return this.mensajePDFField;
            }
            set {
                this.mensajePDFField = value;
            }
        }
        
        public string LugarDeExpedicion {
            get {
                return this.lugarDeExpedicionField;
            }
            set {
                this.lugarDeExpedicionField = value;
            }
        }
        
        public string Cuenta {
            get {
                return this.cuentaField;
            }
            set {
                this.cuentaField = value;
            }
        }
        
        public string TBN {
            get {
                return this.tBNField;
            }
            set {
                this.tBNField = value;
            }
        }
        
        public string StatusCFD {
            get {
                return this.statusCFDField;
            }
            set {
                this.statusCFDField = value;
            }
        }
        
        public string FolioFiscalOriginal {
            get {
                return this.folioFiscalOriginalField;
            }
            set {
                this.folioFiscalOriginalField = value;
            }
        }
        
        public string SerieFolioFiscalOriginal {
            get {
                return this.serieFolioFiscalOriginalField;
            }
            set {
                this.serieFolioFiscalOriginalField = value;
            }
        }
        
        public string FechaFolioFiscalOriginal {
            get {
                return this.fechaFolioFiscalOriginalField;
            }
            set {
                this.fechaFolioFiscalOriginalField = value;
            }
        }
        
        public string MontoFolioFiscalOriginal {
            get {
                return this.montoFolioFiscalOriginalField;
            }
            set {
                this.montoFolioFiscalOriginalField = value;
            }
        }
        
        public string Complementos {
            get {
                return this.complementosField;
            }
            set {
                this.complementosField = value;
            }
        }
    }
}
