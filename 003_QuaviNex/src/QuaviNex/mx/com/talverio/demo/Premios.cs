using System;
using System.Xml.Serialization;

namespace QuaviNex.mx.com.talverio.demo
{
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class Premios {
        
        private bool incluirComplementoField;
        
        private int entidadFederativaField;
        
        private double montoTotalPagoField;
        
        private double montoTotalPagoGravadoField;
        
        private double montoTotalPagoExentoField;

        public bool IncluirComplemento {
            get {
                return this.incluirComplementoField;
            }
            set {
                this.incluirComplementoField = value;
            }
        }
        
        public int EntidadFederativa {
            get {
                return this.entidadFederativaField;
            }
            set {
                this.entidadFederativaField = value;
            }
        }
        
        public double MontoTotalPago {
            get {
                return this.montoTotalPagoField;
            }
            set {
                this.montoTotalPagoField = value;
            }
        }
        
        public double MontoTotalPagoGravado {
            get {
                return this.montoTotalPagoGravadoField;
            }
            set {
                this.montoTotalPagoGravadoField = value;
            }
        }
        
        public double MontoTotalPagoExento {
            get {
                return this.montoTotalPagoExentoField;
            }
            set {
                this.montoTotalPagoExentoField = value;
            }
        }
    }
}
