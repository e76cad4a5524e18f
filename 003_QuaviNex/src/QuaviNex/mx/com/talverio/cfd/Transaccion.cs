namespace QuaviNex.mx.com.talverio.cfd {
    using System.Xml.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class Transaccion {
        
        private string numeroCuentaField;
        
        private string descripcionField;
        
        private string conceptoField;
        
        private double debeField;
        
        private double haberField;
        
        private ComprobanteNacional[] nacionalesField;
        
        private ComprobanteNacionalRelacionado[] relacionadosField;
        
        private ComprobanteExtranjero[] extranjerosField;
        
        private Cheque[] chequesField;
        
        private Transferencia[] transferenciasField;
        
        private OtroMetodoPago[] otrosMetodosPagoField;
        
        public string NumeroCuenta {
            get { return this.numeroCuentaField; }
            set { this.numeroCuentaField = value; }
        }
        
        public string Descripcion {
            get { return this.descripcionField; }
            set { this.descripcionField = value; }
        }
        
        public string Concepto {
            get { return this.conceptoField; }
            set { this.conceptoField = value; }
        }
        
        public double Debe {
            get { return this.debeField; }
            set { this.debeField = value; }
        }
        
        public double Haber {
            get { return this.haberField; }
            set { this.haberField = value; }
        }
        
        public ComprobanteNacional[] Nacionales {
            get { return this.nacionalesField; }
            set { this.nacionalesField = value; }
        }
        
        public ComprobanteNacionalRelacionado[] Relacionados {
            get { return this.relacionadosField; }
            set { this.relacionadosField = value; }
        }
        
        public ComprobanteExtranjero[] Extranjeros {
            get { return this.extranjerosField; }
            set { this.extranjerosField = value; }
        }
        
        public Cheque[] Cheques {
            get { return this.chequesField; }
            set { this.chequesField = value; }
        }
        
        public Transferencia[] Transferencias {
            get { return this.transferenciasField; }
            set { this.transferenciasField = value; }
        }
        
        public OtroMetodoPago[] OtrosMetodosPago {
            get { return this.otrosMetodosPagoField; }
            set { this.otrosMetodosPagoField = value; }
        }
    }
}
