using System;
using System.Xml.Serialization;

namespace QuaviNex.mx.com.talverio.demo
{
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class ArrDatosNom {
        
        private object[] percepcionField;
        
        private object[] deduccionField;
        
        private object[] incapacidadField;
        
        private object[] horaExtraField;

        public object[] Percepcion {
            get {
                return this.percepcionField;
            }
            set {
                this.percepcionField = value;
            }
        }
        
        public object[] Deduccion {
            get {
                return this.deduccionField;
            }
            set {
                this.deduccionField = value;
            }
        }
        
        public object[] Incapacidad {
            get {
                return this.incapacidadField;
            }
            set {
                this.incapacidadField = value;
            }
        }
        
        public object[] HoraExtra {
            get {
                return this.horaExtraField;
            }
            set {
                this.horaExtraField = value;
            }
        }
    }
}
