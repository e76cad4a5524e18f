namespace QuaviNex.mx.com.talverio.cfd {
    using System.Xml.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class CuentaCatalogo {
        
        private double codigoAgrupadorField;
        
        private string numeroCuentaField;
        
        private string nombreCuentaField;
        
        private string subCuentaDeField;
        
        private int nivelField;
        
        private string naturalezaField;
        
        public double CodigoAgrupador {
            get { return this.codigoAgrupadorField; }
            set { this.codigoAgrupadorField = value; }
        }
        
        public string NumeroCuenta {
            get { return this.numeroCuentaField; }
            set { this.numeroCuentaField = value; }
        }
        
        public string NombreCuenta {
            get { return this.nombreCuentaField; }
            set { this.nombreCuentaField = value; }
        }
        
        public string SubCuentaDe {
            get { return this.subCuentaDeField; }
            set { this.subCuentaDeField = value; }
        }
        
        public int Nivel {
            get { return this.nivelField; }
            set { this.nivelField = value; }
        }
        
        public string Naturaleza {
            get { return this.naturalezaField; }
            set { this.naturalezaField = value; }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class PolizasPeriodo : GeneralesConta {
        
        private string tipoSolicitudField;
        
        private string numeroOrdenField;
        
        private string numeroTramiteField;
        
        private Poliza[] polizasField;
        
        public string TipoSolicitud {
            get { return this.tipoSolicitudField; }
            set { this.tipoSolicitudField = value; }
        }
        
        public string NumeroOrden {
            get { return this.numeroOrdenField; }
            set { this.numeroOrdenField = value; }
        }
        
        public string NumeroTramite {
            get { return this.numeroTramiteField; }
            set { this.numeroTramiteField = value; }
        }
        
        public Poliza[] Polizas {
            get { return this.polizasField; }
            set { this.polizasField = value; }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class BalanzaComprobacion : GeneralesConta {
        
        private string tipoEnvioField;
        
        private string fechaModificacionBalanzaField;
        
        private CuentaBalanza[] cuentasField;
        
        public string TipoEnvio {
            get { return this.tipoEnvioField; }
            set { this.tipoEnvioField = value; }
        }
        
        public string FechaModificacionBalanza {
            get { return this.fechaModificacionBalanzaField; }
            set { this.fechaModificacionBalanzaField = value; }
        }
        
        public CuentaBalanza[] Cuentas {
            get { return this.cuentasField; }
            set { this.cuentasField = value; }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class CatalogoDeCuentas : GeneralesConta {
        
        private CuentaCatalogo[] cuentasField;
        
        public CuentaCatalogo[] Cuentas {
            get { return this.cuentasField; }
            set { this.cuentasField = value; }
        }
    }
    
    [System.Xml.Serialization.XmlIncludeAttribute(typeof(PolizasPeriodo))]
    [System.Xml.Serialization.XmlIncludeAttribute(typeof(BalanzaComprobacion))]
    [System.Xml.Serialization.XmlIncludeAttribute(typeof(CatalogoDeCuentas))]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class GeneralesConta {
        
        private string rFCField;
        
        private int mesField;
        
        private int anioField;
        
        public string RFC {
            get { return this.rFCField; }
            set { this.rFCField = value; }
        }
        
        public int Mes {
            get { return this.mesField; }
            set { this.mesField = value; }
        }
        
        public int Anio {
            get { return this.anioField; }
            set { this.anioField = value; }
        }
    }
}
