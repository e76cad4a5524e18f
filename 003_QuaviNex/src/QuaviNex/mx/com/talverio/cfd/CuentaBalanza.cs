namespace QuaviNex.mx.com.talverio.cfd {
    using System.Xml.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class CuentaBalanza {
        
        private string numeroCuentaField;
        
        private double saldoInicialField;
        
        private double debeField;
        
        private double haberField;
        
        private double saldoFinalField;
        
        public string NumeroCuenta {
            get { return this.numeroCuentaField; }
            set { this.numeroCuentaField = value; }
        }
        
        public double SaldoInicial {
            get { return this.saldoInicialField; }
            set { this.saldoInicialField = value; }
        }
        
        public double Debe {
            get { return this.debeField; }
            set { this.debeField = value; }
        }
        
        public double Haber {
            get { return this.haberField; }
            set { this.haberField = value; }
        }
        
        public double SaldoFinal {
            get { return this.saldoFinalField; }
            set { this.saldoFinalField = value; }
        }
    }
}
