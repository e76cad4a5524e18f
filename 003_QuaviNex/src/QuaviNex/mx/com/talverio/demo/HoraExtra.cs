using System;
using System.Xml.Serialization;

namespace QuaviNex.mx.com.talverio.demo
{
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class HoraExtra {
        
        private string tipoHorasField;
        
        private double diasField;
        
        private double horasExtraField;
        
        private double importePagadoField;

        public string TipoHoras {
            get {
                return this.tipoHorasField;
            }
            set {
                this.tipoHorasField = value;
            }
        }
        
        public double Dias {
            get {
                return this.diasField;
            }
            set {
                this.diasField = value;
            }
        }
        
        public double HorasExtra {
            get {
                return this.horasExtraField;
            }
            set {
                this.horasExtraField = value;
            }
        }
        
        public double ImportePagado {
            get {
                return this.importePagadoField;
            }
            set {
                this.importePagadoField = value;
            }
        }
    }
}
