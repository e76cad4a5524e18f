/*
 * Maps the nomina12 payroll node for XmlSerializer; its own XmlRoot lets a Nomina element taken
 * from the complement be deserialized alone. Nomina links the issuer and employee data, the
 * perceptions, the deductions and the other payments. Percepcion and Deduccion are repeated
 * elements placed directly in their parent, while OtrosPagos is a wrapper element that holds
 * OtroPago items. Pay dates are read as xs:date and amounts as decimal. Attributes absent from the
 * XML keep default values: null strings, zero amounts and DateTime.MinValue.
 */
using System.Xml.Serialization;

// nomina12 Nomina: only the nodes and attributes ClsCFDI reads, and the nodes the other Nomina*.cs classes hang from.

/// <remarks/>
[System.SerializableAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sat.gob.mx/nomina12")]
[System.Xml.Serialization.XmlRootAttribute(Namespace="http://www.sat.gob.mx/nomina12", IsNullable=false)]
public partial class Nomina {
    
    /// <summary>
    /// Null when the payroll node has no Emisor child; the same holds for Receptor, Percepciones
    /// and Deducciones.
    /// </summary>
    private NominaEmisor emisorField;
    
    private NominaReceptor receptorField;
    
    private NominaPercepciones percepcionesField;
    
    private NominaDeducciones deduccionesField;
    
    /// <summary>
    /// Read from an OtrosPagos wrapper whose OtroPago children become the items; IsNullable=false
    /// means no item is written with xsi:nil.
    /// </summary>
    private NominaOtroPago[] otrosPagosField;
    
    /// <summary>
    /// DataType date accepts only a date with no time part, such as yyyy-MM-dd, and the value comes
    /// back at midnight of that day.
    /// </summary>
    private System.DateTime fechaInicialPagoField;
    
    private System.DateTime fechaFinalPagoField;
    
    /// <summary>
    /// Decimal, so a fractional count such as 7.5 loads unchanged.
    /// </summary>
    private decimal numDiasPagadosField;

    /// <remarks/>
    public NominaEmisor Emisor {
        get {
            return this.emisorField;
        }
        set {
            this.emisorField = value;
        }
    }
    
    /// <remarks/>
    public NominaReceptor Receptor {
        get {
            return this.receptorField;
        }
        set {
            this.receptorField = value;
        }
    }
    
    /// <remarks/>
    public NominaPercepciones Percepciones {
        get {
            return this.percepcionesField;
        }
        set {
            this.percepcionesField = value;
        }
    }
    
    /// <remarks/>
    public NominaDeducciones Deducciones {
        get {
            return this.deduccionesField;
        }
        set {
            this.deduccionesField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlArrayItemAttribute("OtroPago", IsNullable=false)]
    public NominaOtroPago[] OtrosPagos {
        get {
            return this.otrosPagosField;
        }
        set {
            this.otrosPagosField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute(DataType="date")]
    public System.DateTime FechaInicialPago {
        get {
            return this.fechaInicialPagoField;
        }
        set {
            this.fechaInicialPagoField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute(DataType="date")]
    public System.DateTime FechaFinalPago {
        get {
            return this.fechaFinalPagoField;
        }
        set {
            this.fechaFinalPagoField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public decimal NumDiasPagados {
        get {
            return this.numDiasPagadosField;
        }
        set {
            this.numDiasPagadosField = value;
        }
    }
}

/// <remarks/>
[System.SerializableAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sat.gob.mx/nomina12")]
public partial class NominaEmisor {
    
    /// <summary>
    /// Null when the attribute is missing from the issuer node.
    /// </summary>
    private string registroPatronalField;

    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string RegistroPatronal {
        get {
            return this.registroPatronalField;
        }
        set {
            this.registroPatronalField = value;
        }
    }
}

/// <remarks/>
[System.SerializableAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sat.gob.mx/nomina12")]
public partial class NominaReceptor {
    
    /// <summary>
    /// The employee fields are all kept as strings, so identifiers and numbers keep their exact
    /// text.
    /// </summary>
    private string curpField;
    
    private string numSeguridadSocialField;
    
    /// <summary>
    /// The contract type and regime codes below stay strings, so a code with leading zeros is kept
    /// and compared as text rather than as a number.
    /// </summary>
    private string tipoContratoField;
    
    private string tipoRegimenField;
    
    private string numEmpleadoField;

    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string Curp {
        get {
            return this.curpField;
        }
        set {
            this.curpField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string NumSeguridadSocial {
        get {
            return this.numSeguridadSocialField;
        }
        set {
            this.numSeguridadSocialField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string TipoContrato {
        get {
            return this.tipoContratoField;
        }
        set {
            this.tipoContratoField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string TipoRegimen {
        get {
            return this.tipoRegimenField;
        }
        set {
            this.tipoRegimenField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string NumEmpleado {
        get {
            return this.numEmpleadoField;
        }
        set {
            this.numEmpleadoField = value;
        }
    }
}

/// <remarks/>
[System.SerializableAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sat.gob.mx/nomina12")]
public partial class NominaPercepciones {
    
    /// <summary>
    /// XmlElement("Percepcion") means each Percepcion sits directly under Percepciones with no
    /// extra wrapper, and the array follows document order.
    /// </summary>
    private NominaPercepcionesPercepcion[] percepcionField;
    
    /// <summary>
    /// Optional node; null when absent, as is SeparacionIndemnizacion.
    /// </summary>
    private NominaPercepcionesJubilacionPensionRetiro jubilacionPensionRetiroField;
    
    private NominaPercepcionesSeparacionIndemnizacion separacionIndemnizacionField;

    /// <remarks/>
    [System.Xml.Serialization.XmlElementAttribute("Percepcion")]
    public NominaPercepcionesPercepcion[] Percepcion {
        get {
            return this.percepcionField;
        }
        set {
            this.percepcionField = value;
        }
    }
    
    /// <remarks/>
    public NominaPercepcionesJubilacionPensionRetiro JubilacionPensionRetiro {
        get {
            return this.jubilacionPensionRetiroField;
        }
        set {
            this.jubilacionPensionRetiroField = value;
        }
    }
    
    /// <remarks/>
    public NominaPercepcionesSeparacionIndemnizacion SeparacionIndemnizacion {
        get {
            return this.separacionIndemnizacionField;
        }
        set {
            this.separacionIndemnizacionField = value;
        }
    }
}

/// <remarks/>
[System.SerializableAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sat.gob.mx/nomina12")]
public partial class NominaPercepcionesPercepcion {
    
    private string claveField;
    
    private string conceptoField;
    
    /// <summary>
    /// The taxed and exempt amounts are two separate decimals; nothing here adds them up.
    /// </summary>
    private decimal importeGravadoField;
    
    private decimal importeExentoField;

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
    public decimal ImporteGravado {
        get {
            return this.importeGravadoField;
        }
        set {
            this.importeGravadoField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public decimal ImporteExento {
        get {
            return this.importeExentoField;
        }
        set {
            this.importeExentoField = value;
        }
    }
}

/// <remarks/>
[System.SerializableAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sat.gob.mx/nomina12")]
public partial class NominaDeducciones {
    
    /// <summary>
    /// Each Deduccion sits directly under Deducciones, and the array follows document order; it is
    /// null when there are none.
    /// </summary>
    private NominaDeduccionesDeduccion[] deduccionField;
    
    /// <summary>
    /// With no Specified flag, a missing attribute reads as 0.
    /// </summary>
    private decimal totalImpuestosRetenidosField;

    /// <remarks/>
    [System.Xml.Serialization.XmlElementAttribute("Deduccion")]
    public NominaDeduccionesDeduccion[] Deduccion {
        get {
            return this.deduccionField;
        }
        set {
            this.deduccionField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public decimal TotalImpuestosRetenidos {
        get {
            return this.totalImpuestosRetenidosField;
        }
        set {
            this.totalImpuestosRetenidosField = value;
        }
    }
}

/// <remarks/>
[System.SerializableAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sat.gob.mx/nomina12")]
public partial class NominaDeduccionesDeduccion {
    
    private string claveField;
    
    private string conceptoField;
    
    /// <summary>
    /// Amount of the single deduction, exact as decimal; 0 when the attribute is missing.
    /// </summary>
    private decimal importeField;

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
