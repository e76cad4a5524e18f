namespace QuaviNex.mx.com.talverio.cfd {
    using System.Xml.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class Poliza {
        
        private string numeroIdentificacionField;
        
        private string fechaField;
        
        private string conceptoField;
        
        private Transaccion[] transaccionesField;
        
        public string NumeroIdentificacion {
            get { return this.numeroIdentificacionField; }
            set { this.numeroIdentificacionField = value; }
        }
        
        public string Fecha {
            get { return this.fechaField; }
            set { this.fechaField = value; }
        }
        
        public string Concepto {
            get { return this.conceptoField; }
            set { this.conceptoField = value; }
        }
        
        public Transaccion[] Transacciones {
            get { return this.transaccionesField; }
            set { this.transaccionesField = value; }
        }
    }
}
