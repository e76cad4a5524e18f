using System;
using System.Xml.Serialization;

namespace QuaviNex.mx.com.talverio.demo
{
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class OperacionesConDerivados {
        
        private bool incluirComplementoField;
        
        private double montoGananciaField;
        
        private double montoPerdidaField;

        public bool IncluirComplemento {
            get {
                return this.incluirComplementoField;
            }
            set {
                this.incluirComplementoField = value;
            }
        }

        public double MontoGanancia {
            get {
                return this.montoGananciaField;
            }
            set {
                this.montoGananciaField = value;
            }
        }
        
        public double MontoPerdida {
            get {
                return this.montoPerdidaField;
            }
            set {
                this.montoPerdidaField = value;
            }
        }
    }
}
