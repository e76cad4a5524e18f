namespace QuaviNex.mx.com.talverio.cfd {
    using System.Xml.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class EmisorTimbrado {
        
        private string rFCField;
        
        private string razonSocialField;
        
        private string regimenFiscalField;
        
        private string calleField;
        
        private string numExtField;
        
        private string numIntField;
        
        private string coloniaField;
        
        private string municipioField;
        
        private string referenciaField;
        
        private string ciudadField;
        
        private string cpField;
        
        private string estadoField;
        
        private string paisField;
        
        private string email1Field;
        
        private string email2Field;
        
        private string email3Field;
        
        private string s_CalleField;
        
        private string s_NumExtField;
        
        private string s_NumIntField;
        
        private string s_ColoniaField;
        
        private string s_CiudadField;
        
        private string s_DelegacionField;
        
        private string s_EstadoField;
        
        private string s_PaisField;
        
        private string s_CPField;
        
        public string RFC {
            get { return this.rFCField; }
            set { this.rFCField = value; }
        }
        
        public string RazonSocial {
            get { return this.razonSocialField; }
            set { this.razonSocialField = value; }
        }
        
        public string RegimenFiscal {
            get { return this.regimenFiscalField; }
            set { this.regimenFiscalField = value; }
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
        
        public string Colonia {
            get { return this.coloniaField; }
            set { this.coloniaField = value; }
        }
        
        public string Municipio {
            get { return this.municipioField; }
            set { this.municipioField = value; }
        }
        
        public string Referencia {
            get { return this.referenciaField; }
            set { this.referenciaField = value; }
        }
        
        public string Ciudad {
            get { return this.ciudadField; }
            set { this.ciudadField = value; }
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
        
        public string Email1 {
            get { return this.email1Field; }
            set { this.email1Field = value; }
        }
        
        public string Email2 {
            get { return this.email2Field; }
            set { this.email2Field = value; }
        }
        
        public string Email3 {
            get { return this.email3Field; }
            set { this.email3Field = value; }
        }
        
        public string s_Calle {
            get { return this.s_CalleField; }
            set { this.s_CalleField = value; }
        }
        
        public string s_NumExt {
            get { return this.s_NumExtField; }
            set { this.s_NumExtField = value; }
        }
        
        public string s_NumInt {
            get { return this.s_NumIntField; }
            set { this.s_NumIntField = value; }
        }
        
        public string s_Colonia {
            get { return this.s_ColoniaField; }
            set { this.s_ColoniaField = value; }
        }
        
        public string s_Ciudad {
            get { return this.s_CiudadField; }
            set { this.s_CiudadField = value; }
        }
        
        public string s_Delegacion {
            get { return this.s_DelegacionField; }
            set { this.s_DelegacionField = value; }
        }
        
        public string s_Estado {
            get { return this.s_EstadoField; }
            set { this.s_EstadoField = value; }
        }
        
        public string s_Pais {
            get { return this.s_PaisField; }
            set { this.s_PaisField = value; }
        }
        
        public string s_CP {
            get { return this.s_CPField; }
            set { this.s_CPField = value; }
        }
    }
}
