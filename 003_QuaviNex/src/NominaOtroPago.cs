using System.Xml.Serialization;

/// <remarks/>
[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sat.gob.mx/nomina12")]
public partial class NominaOtroPago {
    
    private NominaOtroPagoSubsidioAlEmpleo subsidioAlEmpleoField;
    
    private NominaOtroPagoCompensacionSaldosAFavor compensacionSaldosAFavorField;
    
    private c_TipoOtroPago tipoOtroPagoField;
    
    private string claveField;
    
    private string conceptoField;
    
    private decimal importeField;

    /// <remarks/>
    public NominaOtroPagoSubsidioAlEmpleo SubsidioAlEmpleo {
        get {
            return this.subsidioAlEmpleoField;
        }
        set {
            this.subsidioAlEmpleoField = value;
        }
    }
    
    /// <remarks/>
    public NominaOtroPagoCompensacionSaldosAFavor CompensacionSaldosAFavor {
        get {
            return this.compensacionSaldosAFavorField;
        }
        set {
            this.compensacionSaldosAFavorField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public c_TipoOtroPago TipoOtroPago {
        get {
            return this.tipoOtroPagoField;
        }
        set {
            this.tipoOtroPagoField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string Clave {
        get {
            return this.claveField;
        }
        set {
            this.claveField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string Concepto {
        get {
            return this.conceptoField;
        }
        set {
            this.conceptoField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public decimal Importe {
        get {
            return this.importeField;
        }
        set {
            this.importeField = value;
        }
    }
}
