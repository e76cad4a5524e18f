using System;
using System.Xml.Serialization;

namespace QuaviNex.mx.com.talverio.demo
{
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class ArrendamientoEnFideicomiso {
        
        private bool incluirComplementoField;
        
        private double pagoFiduciarioField;
        
        private double rendimientoField;
        
        private double deduccionesField;
        
        private double montoRetencionField;
        
        private double montoFibrasField;
        
        private double montoOtrosConceptosField;
        
        private string desripcionMontoOtrosConceptosField;

        public bool IncluirComplemento {
            get {
                return this.incluirComplementoField;
            }
            set {
                this.incluirComplementoField = value;
            }
        }
        
        public double PagoFiduciario {
            get {
                return this.pagoFiduciarioField;
            }
            set {
                this.pagoFiduciarioField = value;
            }
        }
        
        public double Rendimiento {
            get {
                return this.rendimientoField;
            }
            set {
                this.rendimientoField = value;
            }
        }
        
        public double Deducciones {
            get {
                return this.deduccionesField;
            }
            set {
                this.deduccionesField = value;
            }
        }
        
        public double MontoRetencion {
            get {
                return this.montoRetencionField;
            }
            set {
                this.montoRetencionField = value;
            }
        }
        
        public double MontoFibras {
            get {
                return this.montoFibrasField;
            }
            set {
                this.montoFibrasField = value;
            }
        }
        
        public double MontoOtrosConceptos {
            get {
                return this.montoOtrosConceptosField;
            }
            set {
                this.montoOtrosConceptosField = value;
            }
        }
        
        public string DesripcionMontoOtrosConceptos {
            get {
                return this.desripcionMontoOtrosConceptosField;
            }
            set {
                this.desripcionMontoOtrosConceptosField = value;
            }
        }
    }
}
