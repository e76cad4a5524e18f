using System.Xml.Serialization;

// SAT catalogs named by the receipt classes.

/// <remarks/>
[System.SerializableAttribute()]
[System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.sat.gob.mx/sitio_internet/cfd/catalogos")]
public enum c_MetodoPago {
    
    /// <remarks/>
    PIP,
    
    /// <remarks/>
    PPD,
    
    /// <remarks/>
    PUE,
}

/// <remarks/>
[System.SerializableAttribute()]
[System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.sat.gob.mx/sitio_internet/cfd/catalogos/Nomina")]
public enum c_TipoOtroPago {
    
    /// <remarks/>
    [System.Xml.Serialization.XmlEnumAttribute("001")]
    Item001,
    
    /// <remarks/>
    [System.Xml.Serialization.XmlEnumAttribute("002")]
    Item002,
    
    /// <remarks/>
    [System.Xml.Serialization.XmlEnumAttribute("003")]
    Item003,
    
    /// <remarks/>
    [System.Xml.Serialization.XmlEnumAttribute("004")]
    Item004,
    
    /// <remarks/>
    [System.Xml.Serialization.XmlEnumAttribute("005")]
    Item005,
    
    /// <remarks/>
    [System.Xml.Serialization.XmlEnumAttribute("006")]
    Item006,
    
    /// <remarks/>
    [System.Xml.Serialization.XmlEnumAttribute("007")]
    Item007,
    
    /// <remarks/>
    [System.Xml.Serialization.XmlEnumAttribute("008")]
    Item008,
    
    /// <remarks/>
    [System.Xml.Serialization.XmlEnumAttribute("009")]
    Item009,
    
    /// <remarks/>
    [System.Xml.Serialization.XmlEnumAttribute("999")]
    Item999,
}
