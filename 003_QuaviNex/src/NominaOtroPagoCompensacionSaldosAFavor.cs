using System.Xml.Serialization;

/// <remarks/>
[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sat.gob.mx/nomina12")]
public partial class NominaOtroPagoCompensacionSaldosAFavor {
    
    private decimal saldoAFavorField;
    
    private short añoField;
    
    private decimal remanenteSalFavField;

    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public decimal SaldoAFavor {
        get {
            return this.saldoAFavorField;
        }
        set {
            this.saldoAFavorField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public short Año {
        get {
            return this.añoField;
        }
        set {
            this.añoField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public decimal RemanenteSalFav {
        get {
            return this.remanenteSalFavField;
        }
        set {
            this.remanenteSalFavField = value;
        }
    }
}
