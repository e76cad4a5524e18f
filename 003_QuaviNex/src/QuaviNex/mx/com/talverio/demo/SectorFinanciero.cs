using System;
using System.Xml.Serialization;

namespace QuaviNex.mx.com.talverio.demo
{
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class SectorFinanciero {
        
        private bool incluirComplementoField;
        
        private string numeroFideiComisoField;
        
        private string nombreFideiComisoField;
        
        private string descripcionFideiComisoField;

        public bool IncluirComplemento {
            get {
                return this.incluirComplementoField;
            }
            set {
                this.incluirComplementoField = value;
            }
        }
        
        public string NumeroFideiComiso {
            get {
                return this.numeroFideiComisoField;
            }
            set {
                this.numeroFideiComisoField = value;
            }
        }
        
        public string NombreFideiComiso {
            get {
                return this.nombreFideiComisoField;
            }
            set {
                this.nombreFideiComisoField = value;
            }
        }
        
        public string DescripcionFideiComiso {
            get {
                return this.descripcionFideiComisoField;
            }
            set {
                this.descripcionFideiComisoField = value;
            }
        }
    }
}
