namespace QuaviNex.mx.com.talverio.cfd {
    using System.Xml.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class ObjetoX {
        
        private string[] arregloStringField;
        
        private double[] arregloDoubleField;
        
        public string[] arregloString {
            get { return this.arregloStringField; }
            set { this.arregloStringField = value; }
        }
        
        public double[] arregloDouble {
            get { return this.arregloDoubleField; }
            set { this.arregloDoubleField = value; }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class Empleado {
        
        private string rFCField;
        
        private string nombreEmpleadoField;
        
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
        
        private string telefono1Field;
        
        private string telefono2Field;
        
        private string numEmpleadoField;
        
        private string cURPField;
        
        private int tipoRegimenField;
        
        private string numSeguroSocialField;
        
        private string departamentoField;
        
        private string cLABEField;
        
        private int bancoField;
        
        private string fechaInicioRelLaboralField;
        
        private string puestoField;
        
        private string tipoContratoField;
        
        private string tipoJornadaField;
        
        private string periodicidadPagoField;
        
        private double salarioBaseCorAporField;
        
        private int riesgoPuestoField;
        
        private double salarioDiarioIntegradoField;
        
        public string RFC {
            get { return this.rFCField; }
            set { this.rFCField = value; }
        }
        
        public string NombreEmpleado {
            get { return this.nombreEmpleadoField; }
            set { this.nombreEmpleadoField = value; }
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
        
        public string Telefono1 {
            get { return this.telefono1Field; }
            set { this.telefono1Field = value; }
        }
        
        public string Telefono2 {
            get { return this.telefono2Field; }
            set { this.telefono2Field = value; }
        }
        
        public string NumEmpleado {
            get { return this.numEmpleadoField; }
            set { this.numEmpleadoField = value; }
        }
        
        public string CURP {
            get { return this.cURPField; }
            set { this.cURPField = value; }
        }
        
        public int TipoRegimen {
            get { return this.tipoRegimenField; }
            set { this.tipoRegimenField = value; }
        }
        
        public string NumSeguroSocial {
            get { return this.numSeguroSocialField; }
            set { this.numSeguroSocialField = value; }
        }
        
        public string Departamento {
            get { return this.departamentoField; }
            set { this.departamentoField = value; }
        }
        
        public string CLABE {
            get { return this.cLABEField; }
            set { this.cLABEField = value; }
        }
        
        public int Banco {
            get { return this.bancoField; }
            set { this.bancoField = value; }
        }
        
        public string FechaInicioRelLaboral {
            get { return this.fechaInicioRelLaboralField; }
            set { this.fechaInicioRelLaboralField = value; }
        }
        
        public string Puesto {
            get { return this.puestoField; }
            set { this.puestoField = value; }
        }
        
        public string TipoContrato {
            get { return this.tipoContratoField; }
            set { this.tipoContratoField = value; }
        }
        
        public string TipoJornada {
            get { return this.tipoJornadaField; }
            set { this.tipoJornadaField = value; }
        }
        
        public string PeriodicidadPago {
            get { return this.periodicidadPagoField; }
            set { this.periodicidadPagoField = value; }
        }
        
        public double SalarioBaseCorApor {
            get { return this.salarioBaseCorAporField; }
            set { this.salarioBaseCorAporField = value; }
        }
        
        public int RiesgoPuesto {
            get { return this.riesgoPuestoField; }
            set { this.riesgoPuestoField = value; }
        }
        
        public double SalarioDiarioIntegrado {
            get { return this.salarioDiarioIntegradoField; }
            set { this.salarioDiarioIntegradoField = value; }
        }
    }
}
