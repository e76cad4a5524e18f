using System;
using System.Xml.Serialization;

namespace QuaviNex.mx.com.talverio.demo
{
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class PlanesDeRetiro {
        
        private bool incluirComplementoField;
        
        private bool sistemaFinancieroField;
        
        private double montoAportacionesField;
        
        private double montoInteresesField;
        
        private bool retiroRecursosYRendimientosField;
        
        private double montoRetiroField;
        
        private double montoExentoField;
        
        private double montoExcedenteField;
        
        private bool retiroInmediatoField;
        
        private double montoRetiroInmediatoField;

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
        
        public double MontoAportaciones {
            get {
                return this.montoAportacionesField;
            }
            set {
                this.montoAportacionesField = value;
            }
        }
        
        public double MontoIntereses {
            get {
                return this.montoInteresesField;
            }
            set {
                this.montoInteresesField = value;
            }
        }
        
        public bool RetiroRecursosYRendimientos {
            get {
                return this.retiroRecursosYRendimientosField;
            }
            set {
                this.retiroRecursosYRendimientosField = value;
            }
        }
        
        public double MontoRetiro {
            get {
                return this.montoRetiroField;
            }
            set {
                this.montoRetiroField = value;
            }
        }
        
        public double MontoExento {
            get {
                return this.montoExentoField;
            }
            set {
                this.montoExentoField = value;
            }
        }
        
        public double MontoExcedente {
            get {
                return this.montoExcedenteField;
            }
            set {
                this.montoExcedenteField = value;
            }
        }
        
        public bool RetiroInmediato {
            get {
                return this.retiroInmediatoField;
            }
            set {
                this.retiroInmediatoField = value;
            }
        }
        
        public double MontoRetiroInmediato {
            get {
                return this.montoRetiroInmediatoField;
            }
            set {
                this.montoRetiroInmediatoField = value;
            }
        }
    }
}
