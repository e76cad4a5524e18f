using System.Xml.Serialization;

/// <remarks/>
[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sat.gob.mx/nomina12")]
public partial class NominaPercepcionesJubilacionPensionRetiro {
    
    private decimal totalUnaExhibicionField;
    
    private bool totalUnaExhibicionFieldSpecified;
    
    private decimal totalParcialidadField;
    
    private bool totalParcialidadFieldSpecified;
    
    private decimal montoDiarioField;
    
    private bool montoDiarioFieldSpecified;
    
    private decimal ingresoAcumulableField;
    
    private decimal ingresoNoAcumulableField;

    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public decimal TotalUnaExhibicion {
        get {
            return this.totalUnaExhibicionField;
        }
        set {
            this.totalUnaExhibicionField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlIgnoreAttribute()]
    public bool TotalUnaExhibicionSpecified {
        get {
            return this.totalUnaExhibicionFieldSpecified;
        }
        set {
            this.totalUnaExhibicionFieldSpecified = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public decimal TotalParcialidad {
        get {
            return this.totalParcialidadField;
        }
        set {
            this.totalParcialidadField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlIgnoreAttribute()]
    public bool TotalParcialidadSpecified {
        get {
            return this.totalParcialidadFieldSpecified;
        }
        set {
            this.totalParcialidadFieldSpecified = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public decimal MontoDiario {
        get {
            return this.montoDiarioField;
        }
        set {
            this.montoDiarioField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlIgnoreAttribute()]
    public bool MontoDiarioSpecified {
        get {
            return this.montoDiarioFieldSpecified;
        }
        set {
            this.montoDiarioFieldSpecified = value;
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
