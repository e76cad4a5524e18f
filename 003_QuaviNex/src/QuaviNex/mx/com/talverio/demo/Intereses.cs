using System;
using System.Xml.Serialization;

namespace QuaviNex.mx.com.talverio.demo
{
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class Intereses {
        
        private bool incluirComplementoField;
        
        private bool sistemaFinancieroField;
        
        private bool retiroInteresesField;
        
        private bool operacionesFinancierasField;
        
        private double interesNominalField;
        
        private double interesRealField;
        
        private double perdidaField;

        public bool IncluirComplemento {
            get {
                return this.incluirComplementoField;
            }
            set {
                this.incluirComplementoField = value;
            }
        }
        
        public bool SistemaFinanciero {
            get {
                return this.sistemaFinancieroField;
            }
            set {
                this.sistemaFinancieroField = value;
            }
        }
        
        public bool RetiroIntereses {
            get {
                return this.retiroInteresesField;
            }
            set {
                this.retiroInteresesField = value;
            }
        }
        
        public bool OperacionesFinancieras {
            get {
                return this.operacionesFinancierasField;
            }
            set {
                this.operacionesFinancierasField = value;
            }
        }
        
        public double InteresNominal {
            get {
                return this.interesNominalField;
            }
            set {
                this.interesNominalField = value;
            }
        }

        public double InteresReal {
            get {
                return this.interesRealField;
            }
            set {
                this.interesRealField = value;
            }
        }

        public double Perdida {
            get {
                return this.perdidaField;
            }
            set {
                this.perdidaField = value;
            }
        }
    }
}
