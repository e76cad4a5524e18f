using System.Xml.Serialization;

/// <remarks/>
[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sat.gob.mx/nomina12")]
public partial class NominaPercepcionesSeparacionIndemnizacion {
    
    private decimal totalPagadoField;
    
    private int numAñosServicioField;
    
    private decimal ultimoSueldoMensOrdField;
    
    private decimal ingresoAcumulableField;
    
    private decimal ingresoNoAcumulableField;

    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public decimal TotalPagado {
        get {
            return this.totalPagadoField;
        }
        set {
            this.totalPagadoField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public int NumAñosServicio {
        get {
            return this.numAñosServicioField;
        }
        set {
            this.numAñosServicioField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public decimal UltimoSueldoMensOrd {
        get {
            return this.ultimoSueldoMensOrdField;
        }
        set {
            this.ultimoSueldoMensOrdField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public decimal IngresoAcumulable {
        get {
            return this.ingresoAcumulableField;
        }
        set {
            this.ingresoAcumulableField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public decimal IngresoNoAcumulable {
        get {
            return this.ingresoNoAcumulableField;
        }
        set {
            this.ingresoNoAcumulableField = value;
        }
    }
}
