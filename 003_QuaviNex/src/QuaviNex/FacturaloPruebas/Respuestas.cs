/*
 * Empty types that the answers of the iSmarterwebWS services map onto. Every class here carries
 * the same three attributes and differs only in name. SoapType gives no TypeName, so each class
 * name becomes its encoded type name in the urn:flo_api namespace.
 */
namespace QuaviNex.FacturaloPruebas {
    using System.Xml.Serialization;
    
    // The answers of the iSmarterwebWS services (Pruebas and Produccion). Nothing in the library
    // reads their members, so they carry none.
    
    [System.SerializableAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.SoapTypeAttribute(Namespace="urn:flo_api")]
    public class RespuestaAutorizacionesPendientes {
    }
    
    /// <summary>
    /// DesignerCategory "code" makes Visual Studio open this file as code instead of in a component
    /// designer.
    /// </summary>
    [System.SerializableAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.SoapTypeAttribute(Namespace="urn:flo_api")]
    public class RespuestaAutorizar {
    }
    
    [System.SerializableAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.SoapTypeAttribute(Namespace="urn:flo_api")]
    public class RespuestaBalance {
    }
    
    /// <summary>
    /// Renaming a class changes the SOAP type name it stands for, since that name is taken from the
    /// class.
    /// </summary>
    [System.SerializableAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.SoapTypeAttribute(Namespace="urn:flo_api")]
    public class RespuestaCancelar {
    }
    
    [System.SerializableAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.SoapTypeAttribute(Namespace="urn:flo_api")]
    public class RespuestaConsultar {
    }
    
    [System.SerializableAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.SoapTypeAttribute(Namespace="urn:flo_api")]
    public class RespuestaConsultarCFDI {
    }
    
    /// <summary>
    /// Serializable lets the runtime serializers copy an instance as well; with no fields, only its
    /// type is copied.
    /// </summary>
    [System.SerializableAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.SoapTypeAttribute(Namespace="urn:flo_api")]
    public class RespuestaConsultarEstadoSAT {
    }
    
    [System.SerializableAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.SoapTypeAttribute(Namespace="urn:flo_api")]
    public class RespuestaTimbrar {
    }
    
    /// <summary>
    /// A new answer type added here is placed in urn:flo_api only if it repeats this same SoapType
    /// namespace.
    /// </summary>
    [System.SerializableAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.SoapTypeAttribute(Namespace="urn:flo_api")]
    public class RespuestaValidar {
    }
}
