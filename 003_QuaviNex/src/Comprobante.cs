/*
 * Maps the root element of a CFDI 4.0 receipt for XmlSerializer. Comprobante holds the issuer,
 * receiver and complement elements, plus attributes for the date, seal, certificate number,
 * amounts and place of issue. XmlSerializer ignores nodes and attributes it does not know, so any
 * others in a file are dropped on load rather than rejected. The complement keeps its children as
 * raw XmlElement nodes, so a nested complement can be read on its own.
 */
using System.Xml.Serialization;

// CFDI 4.0 Comprobante: only the nodes and attributes ClsCFDI reads; the rest of a receipt is skipped.

/// <remarks/>
[System.SerializableAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sat.gob.mx/cfd/4")]
[System.Xml.Serialization.XmlRootAttribute(Namespace="http://www.sat.gob.mx/cfd/4", IsNullable=false)]
public partial class Comprobante {
    
    /// <summary>
    /// The serializer leaves reference fields unset when their element is absent, so this stays
    /// null without an Emisor child.
    /// </summary>
    private ComprobanteEmisor emisorField;
    
    private ComprobanteReceptor receptorField;
    
    private ComprobanteComplemento complementoField;
    
    /// <summary>
    /// Read as xs:dateTime; if the attribute is missing the field keeps DateTime.MinValue.
    /// </summary>
    private System.DateTime fechaField;
    
    /// <summary>
    /// The seal and the certificate number below are kept as plain text, not decoded.
    /// </summary>
    private string selloField;
    
    private string noCertificadoField;
    
    /// <summary>
    /// decimal keeps the amounts exact; a missing attribute leaves 0.
    /// </summary>
    private decimal subTotalField;
    
    /// <summary>
    /// There is no matching Specified flag, so a missing Descuento reads as 0 and cannot be told
    /// apart from an explicit zero.
    /// </summary>
    private decimal descuentoField;
    
    private decimal totalField;
    
    private string lugarExpedicionField;

    /// <remarks/>
    public ComprobanteEmisor Emisor {
        get {
            return this.emisorField;
        }
        set {
            this.emisorField = value;
        }
    }
    
    /// <remarks/>
    public ComprobanteReceptor Receptor {
        get {
            return this.receptorField;
        }
        set {
            this.receptorField = value;
        }
    }
    
    /// <remarks/>
    public ComprobanteComplemento Complemento {
        // Null when the receipt has no Complemento element; otherwise its children are found in
        // Any.
        get {
            return this.complementoField;
        }
        set {
            this.complementoField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public System.DateTime Fecha {
        get {
            return this.fechaField;
        }
        set {
            this.fechaField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string Sello {
        get {
            return this.selloField;
        }
        set {
            this.selloField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string NoCertificado {
        get {
            return this.noCertificadoField;
        }
        set {
            this.noCertificadoField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public decimal SubTotal {
        get {
            return this.subTotalField;
        }
        set {
            this.subTotalField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public decimal Descuento {
        get {
            return this.descuentoField;
        }
        set {
            this.descuentoField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public decimal Total {
        get {
            return this.totalField;
        }
        set {
            this.totalField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string LugarExpedicion {
        get {
            return this.lugarExpedicionField;
        }
        set {
            this.lugarExpedicionField = value;
        }
    }
}

/// <remarks/>
[System.SerializableAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sat.gob.mx/cfd/4")]
public partial class ComprobanteEmisor {
    
    /// <summary>
    /// Issuer RFC, name and tax regime are plain strings, so any value loads without checking
    /// against a catalog.
    /// </summary>
    private string rfcField;
    
    private string nombreField;
    
    private string regimenFiscalField;

    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string Rfc {
        get {
            return this.rfcField;
        }
        set {
            this.rfcField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string Nombre {
        get {
            return this.nombreField;
        }
        set {
            this.nombreField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string RegimenFiscal {
        get {
            return this.regimenFiscalField;
        }
        set {
            this.regimenFiscalField = value;
        }
    }
}

/// <remarks/>
[System.SerializableAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sat.gob.mx/cfd/4")]
public partial class ComprobanteReceptor {
    
    private string rfcField;
    
    private string nombreField;
    
    /// <summary>
    /// Kept as a string, so leading zeros in the value survive.
    /// </summary>
    private string domicilioFiscalReceptorField;

    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string Rfc {
        get {
            return this.rfcField;
        }
        set {
            this.rfcField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string Nombre {
        get {
            return this.nombreField;
        }
        set {
            this.nombreField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string DomicilioFiscalReceptor {
        get {
            return this.domicilioFiscalReceptorField;
        }
        set {
            this.domicilioFiscalReceptorField = value;
        }
    }
}

/// <remarks/>
[System.SerializableAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sat.gob.mx/cfd/4")]
public partial class ComprobanteComplemento {
    
    /// <summary>
    /// XmlAnyElement gathers the child elements of Complemento in document order, whatever their
    /// namespace, as XmlElement nodes whose attributes and children can be read directly.
    /// </summary>
    private System.Xml.XmlElement[] anyField;

    /// <remarks/>
    [System.Xml.Serialization.XmlAnyElementAttribute()]
    public System.Xml.XmlElement[] Any {
        get {
            return this.anyField;
        }
        set {
            this.anyField = value;
        }
    }
}
