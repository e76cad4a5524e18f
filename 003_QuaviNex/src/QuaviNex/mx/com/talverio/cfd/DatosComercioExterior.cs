namespace QuaviNex.mx.com.talverio.cfd {
    using System.Xml.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class DestinatarioComercioExterior {
        
        private string numeroRegistroFiscalField;
        
        private string rFCField;
        
        private string cURPField;
        
        private string razonSocialField;
        
        private string calleField;
        
        private string numExtField;
        
        private string numIntField;
        
        private string referenciaField;
        
        private string coloniaField;
        
        private string ciudadField;
        
        private string municipioField;
        
        private string cpField;
        
        private string estadoField;
        
        private string paisField;
        
        public string NumeroRegistroFiscal {
            get { return this.numeroRegistroFiscalField; }
            set { this.numeroRegistroFiscalField = value; }
        }
        
        public string RFC {
            get { return this.rFCField; }
            set { this.rFCField = value; }
        }
        
        public string CURP {
            get { return this.cURPField; }
            set { this.cURPField = value; }
        }
        
        public string RazonSocial {
            get { return this.razonSocialField; }
            set { this.razonSocialField = value; }
        }
        
        public string Calle {
            get { return this.calleField; }
            set { this.calleField = value; }
        }
        
        public string NumExt {
            get { return this.numExtField; }
            set { this.numExtField = value; }
        }
        
        public string NumInt {
            get { return this.numIntField; }
            set { this.numIntField = value; }
        }
        
        public string Referencia {
            get { return this.referenciaField; }
            set { this.referenciaField = value; }
        }
        
        public string Colonia {
            get { return this.coloniaField; }
            set { this.coloniaField = value; }
        }
        
        public string Ciudad {
            get { return this.ciudadField; }
            set { this.ciudadField = value; }
        }
        
        public string Municipio {
            get { return this.municipioField; }
            set { this.municipioField = value; }
        }
        
        public string CP {
            get { return this.cpField; }
            set { this.cpField = value; }
        }
        
        public string Estado {
            get { return this.estadoField; }
            set { this.estadoField = value; }
        }
        
        public string Pais {
            get { return this.paisField; }
            set { this.paisField = value; }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class ReceptorComercioExterior {
        
        private string cURPField;
        
        private string numeroRegistroFiscalField;
        
        public string CURP {
            get { return this.cURPField; }
            set { this.cURPField = value; }
        }
        
        public string NumeroRegistroFiscal {
            get { return this.numeroRegistroFiscalField; }
            set { this.numeroRegistroFiscalField = value; }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class EmisorComercioExterior {
        
        private string cURPField;
        
        public string CURP {
            get { return this.cURPField; }
            set { this.cURPField = value; }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class DatosComercioExterior {
        
        private string tipoOperacionField;
        
        private string claveDePedimentoField;
        
        private int certificadoOrigenField;
        
        private string numCertificadoOrigenField;
        
        private string numeroExportacionConfiableField;
        
        private string incotermField;
        
        private int subDivisionField;
        
        private string observacionesField;
        
        private double tipoCambioUSDField;
        
        private double totalUSDField;
        
        public string TipoOperacion {
            get { return this.tipoOperacionField; }
            set { this.tipoOperacionField = value; }
        }
        
        public string ClaveDePedimento {
            get { return this.claveDePedimentoField; }
            set { this.claveDePedimentoField = value; }
        }
        
        public int CertificadoOrigen {
            get { return this.certificadoOrigenField; }
            set { this.certificadoOrigenField = value; }
        }
        
        public string NumCertificadoOrigen {
            get { return this.numCertificadoOrigenField; }
            set { this.numCertificadoOrigenField = value; }
        }
        
        public string NumeroExportacionConfiable {
            get { return this.numeroExportacionConfiableField; }
            set { this.numeroExportacionConfiableField = value; }
        }
        
        public string Incoterm {
            get { return this.incotermField; }
            set { this.incotermField = value; }
        }
        
        public int SubDivision {
            get { return this.subDivisionField; }
            set { this.subDivisionField = value; }
        }
        
        public string Observaciones {
            get { return this.observacionesField; }
            set { this.observacionesField = value; }
        }
        
        public double TipoCambioUSD {
            get { return this.tipoCambioUSDField; }
            set { this.tipoCambioUSDField = value; }
        }
        
        public double TotalUSD {
            get { return this.totalUSDField; }
            set { this.totalUSDField = value; }
        }
    }
}
