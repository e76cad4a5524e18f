namespace QuaviNex.mx.com.talverio.demo {
    using System.Xml.Serialization;
    using QuaviNex.mx.com.talverio.cfd;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class Transaccion {
        
        private string numeroCuentaField;
        
        private string descripcionField;
        
        private string conceptoField;
        
        private double debeField;
        
        private double haberField;
        
        private ComprobanteNacional[] nacionalesField;
        
        private ComprobanteNacionalRelacionado[] relacionadosField;
        
        private ComprobanteExtranjero[] extranjerosField;
        
        private Cheque[] chequesField;
        
        private Transferencia[] transferenciasField;
        
        private OtroMetodoPago[] otrosMetodosPagoField;
        
        public string NumeroCuenta {
            get {
                return this.numeroCuentaField;
            }
            set {
                this.numeroCuentaField = value;
            }
        }
        
        public string Descripcion {
            get {
                return this.descripcionField;
            }
            set {
                this.descripcionField = value;
            }
        }
        
        public string Concepto {
            get {
                return this.conceptoField;
            }
            set {
                this.conceptoField = value;
            }
        }
        
        public double Debe {
            get {
                return this.debeField;
            }
            set {
                this.debeField = value;
            }
        }
        
        public double Haber {
            get {
                return this.haberField;
            }
            set {
                this.haberField = value;
            }
        }
        
        public ComprobanteNacional[] Nacionales {
            get {
                return this.nacionalesField;
            }
            set {
                this.nacionalesField = value;
            }
        }
        
        public ComprobanteNacionalRelacionado[] Relacionados {
            get {
                return this.relacionadosField;
            }
            set {
                this.relacionadosField = value;
            }
        }
        
        public ComprobanteExtranjero[] Extranjeros {
            get {
                return this.extranjerosField;
            }
            set {
                this.extranjerosField = value;
            }
        }
        
        public Cheque[] Cheques {
            get {
                return this.chequesField;
            }
            set {
                this.chequesField = value;
            }
        }

        public Transferencia[] Transferencias {
            get {
                return this.transferenciasField;
            }
            set {
                this.transferenciasField = value;
            }
        }

        public OtroMetodoPago[] OtrosMetodosPago {
            get {
                return this.otrosMetodosPagoField;
            }
            set {
                this.otrosMetodosPagoField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class Poliza {
        
        private string numeroIdentificacionField;
        
        private string fechaField;
        
        private string conceptoField;
        
        private Transaccion[] transaccionesField;
        
        public string NumeroIdentificacion {
            get {
                return this.numeroIdentificacionField;
            }
            set {
                this.numeroIdentificacionField = value;
            }
        }
        
        public string Fecha {
            get {
                return this.fechaField;
            }
            set {
                this.fechaField = value;
            }
        }
        
        public string Concepto {
            get {
                return this.conceptoField;
            }
            set {
                this.conceptoField = value;
            }
        }
        
        public Transaccion[] Transacciones {
            get {
                return this.transaccionesField;
            }
            set {
                this.transaccionesField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class CuentaBalanza {
        
        private string numeroCuentaField;
        
        private double saldoInicialField;
        
        private double debeField;
        
        private double haberField;
        
        private double saldoFinalField;
        
        public string NumeroCuenta {
            get {
                return this.numeroCuentaField;
            }
            set {
                this.numeroCuentaField = value;
            }
        }
        
        public double SaldoInicial {
            get {
                return this.saldoInicialField;
            }
            set {
                this.saldoInicialField = value;
            }
        }
        
        public double Debe {
            get {
                return this.debeField;
            }
            set {
                this.debeField = value;
            }
        }
        
        public double Haber {
            get {
                return this.haberField;
            }
            set {
                this.haberField = value;
            }
        }
        
        public double SaldoFinal {
            get {
                return this.saldoFinalField;
            }
            set {
                this.saldoFinalField = value;
            }
        }
    }
    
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
            get {
                return this.codigoAgrupadorField;
            }
            set {
                this.codigoAgrupadorField = value;
            }
        }
        
        public string NumeroCuenta {
            get {
                return this.numeroCuentaField;
            }
            set {
                this.numeroCuentaField = value;
            }
        }
        
        public string NombreCuenta {
            get {
                return this.nombreCuentaField;
            }
            set {
                this.nombreCuentaField = value;
            }
        }
        
        public string SubCuentaDe {
            get {
                return this.subCuentaDeField;
            }
            set {
                this.subCuentaDeField = value;
            }
        }
        
        public int Nivel {
            get {
                return this.nivelField;
            }
            set {
                this.nivelField = value;
            }
        }
        
        public string Naturaleza {
            get {
                return this.naturalezaField;
            }
            set {
                this.naturalezaField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    [System.Xml.Serialization.XmlIncludeAttribute(typeof(PolizasPeriodo))]
    [System.Xml.Serialization.XmlIncludeAttribute(typeof(BalanzaComprobacion))]
    [System.Xml.Serialization.XmlIncludeAttribute(typeof(CatalogoDeCuentas))]
    public class GeneralesConta {
        
        private string rFCField;
        
        private int mesField;
        
        private int anioField;
        
        public string RFC {
            get {
                return this.rFCField;
            }
            set {
                this.rFCField = value;
            }
        }
        
        public int Mes {
            get {
                return this.mesField;
            }
            set {
                this.mesField = value;
            }
        }
        
        public int Anio {
            get {
                return this.anioField;
            }
            set {
                this.anioField = value;
            }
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
            get {
                return this.tipoSolicitudField;
            }
            set {
                this.tipoSolicitudField = value;
            }
        }
        
        public string NumeroOrden {
            get {
                return this.numeroOrdenField;
            }
            set {
                this.numeroOrdenField = value;
            }
        }
        
        public string NumeroTramite {
            get {
                return this.numeroTramiteField;
            }
            set {
                this.numeroTramiteField = value;
            }
        }
        
        public Poliza[] Polizas {
            get {
                return this.polizasField;
            }
            set {
                this.polizasField = value;
            }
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
            get {
                return this.tipoEnvioField;
            }
            set {
                this.tipoEnvioField = value;
            }
        }
        
        public string FechaModificacionBalanza {
            get {
                return this.fechaModificacionBalanzaField;
            }
            set {
                this.fechaModificacionBalanzaField = value;
            }
        }
        
        public CuentaBalanza[] Cuentas {
            get {
                return this.cuentasField;
            }
            set {
                this.cuentasField = value;
            }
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
            get {
                return this.cuentasField;
            }
            set {
                this.cuentasField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class EmisorTimbrado {
        
        private string rFCField;
        
        private string razonSocialField;
        
        private string regimenFiscalField;
        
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
        
        private string email3Field;
        
        private string s_CalleField;
        
        private string s_NumExtField;
        
        private string s_NumIntField;
        
        private string s_ColoniaField;
        
        private string s_CiudadField;
        
        private string s_DelegacionField;
        
        private string s_EstadoField;
        
        private string s_PaisField;
        
        private string s_CPField;
        
        public string RFC {
            get {
                return this.rFCField;
            }
            set {
                this.rFCField = value;
            }
        }
        
        public string RazonSocial {
            get {
                return this.razonSocialField;
            }
            set {
                this.razonSocialField = value;
            }
        }
        
        public string RegimenFiscal {
            get {
                return this.regimenFiscalField;
            }
            set {
                this.regimenFiscalField = value;
            }
        }
        
        public string Calle {
            get {
                return this.calleField;
            }
            set {
                this.calleField = value;
            }
        }
        
        public string NumExt {
            get {
                return this.numExtField;
            }
            set {
                this.numExtField = value;
            }
        }
        
        public string NumInt {
            get {
                return this.numIntField;
            }
            set {
                this.numIntField = value;
            }
        }
        
        public string Colonia {
            get {
                return this.coloniaField;
            }
            set {
                this.coloniaField = value;
            }
        }
        
        public string Municipio {
            get {
                return this.municipioField;
            }
            set {
                this.municipioField = value;
            }
        }
        
        public string Referencia {
            get {
                return this.referenciaField;
            }
            set {
                this.referenciaField = value;
            }
        }
        
        public string Ciudad {
            get {
                return this.ciudadField;
            }
            set {
                this.ciudadField = value;
            }
        }
        
        public string CP {
            get {
                return this.cpField;
            }
            set {
                this.cpField = value;
            }
        }
        
        public string Estado {
            get {
                return this.estadoField;
            }
            set {
                this.estadoField = value;
            }
        }
        
        public string Pais {
            get {
                return this.paisField;
            }
            set {
                this.paisField = value;
            }
        }
        
        public string Email1 {
            get {
                return this.email1Field;
            }
            set {
                this.email1Field = value;
            }
        }
        
        public string Email2 {
            get {
                return this.email2Field;
            }
            set {
                this.email2Field = value;
            }
        }
        
        public string Email3 {
            get {
                return this.email3Field;
            }
            set {
                this.email3Field = value;
            }
        }
		
        public string s_Calle {
            get {
                return this.s_CalleField;
            }
            set {
                this.s_CalleField = value;
            }
        }
        
        public string s_NumExt {
            get {
                return this.s_NumExtField;
            }
            set {
                this.s_NumExtField = value;
            }
        }
        
        public string s_NumInt {
            get {
                return this.s_NumIntField;
            }
            set {
                this.s_NumIntField = value;
            }
        }
        
        public string s_Colonia {
            get {
                return this.s_ColoniaField;
            }
            set {
                this.s_ColoniaField = value;
            }
        }

        public string s_Ciudad {
            get {
                return this.s_CiudadField;
            }
            set {
                this.s_CiudadField = value;
            }
        }
        
        public string s_Delegacion {
            get {
                return this.s_DelegacionField;
            }
            set {
                this.s_DelegacionField = value;
            }
        }
        
        public string s_Estado {
            get {
                return this.s_EstadoField;
            }
            set {
                this.s_EstadoField = value;
            }
        }
        
        public string s_Pais {
            get {
                return this.s_PaisField;
            }
            set {
                this.s_PaisField = value;
            }
        }
        
        public string s_CP {
            get {
                return this.s_CPField;
            }
            set {
                this.s_CPField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class CFDICancelationBPResponse {
        
        private bool correctField;
        
        private string errorDescriptionField;
        
        private string rFCField;
        
        private System.DateTime cancelationDateField;
        
        private string cancelationUUIDField;
        
        private string cancelationResponseField;
        
        private string docNumField;

        private string refTypeField;
        
        private string fiscalYearField;
        
        private string cmpnyCodeField;
        
        public bool Correct {
            get {
                return this.correctField;
            }
            set {
                this.correctField = value;
            }
        }
        
        public string ErrorDescription {
            get {
                return this.errorDescriptionField;
            }
            set {
                this.errorDescriptionField = value;
            }
        }
        
        public string RFC {
            get {
                return this.rFCField;
            }
            set {
                this.rFCField = value;
            }
        }
        
        public System.DateTime CancelationDate {
            get {
                return this.cancelationDateField;
            }
            set {
                this.cancelationDateField = value;
            }
        }
        
        public string CancelationUUID {
            get {
                return this.cancelationUUIDField;
            }
            set {
                this.cancelationUUIDField = value;
            }
        }
        
        public string CancelationResponse {
            get {
                return this.cancelationResponseField;
            }
            set {
                this.cancelationResponseField = value;
            }
        }
        
        public string DocNum {
            get {
                return this.docNumField;
            }
            set {
                this.docNumField = value;
            }
        }
        
        public string RefType {
            get {
                return this.refTypeField;
            }
            set {
                this.refTypeField = value;
            }
        }
        
        public string FiscalYear {
            get {
                return this.fiscalYearField;
            }
            set {
                this.fiscalYearField = value;
            }
        }
        
        public string CmpnyCode {
            get {
                return this.cmpnyCodeField;
            }
            set {
                this.cmpnyCodeField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class DestinatarioComercioExterior {
        
        private string numeroRegistroFiscalField;
        
        private string rFCField;
        
        private string cURPField;
        
        private string razonSocialField;
        
        private string calleField;
        
        private string numExtField;
        
        private string numIntField;
        
        private string referenciaField;
        
        private string coloniaField;
        
        private string ciudadField;
        
        private string municipioField;
        
        private string cpField;
        
        private string estadoField;
        
        private string paisField;
        
        public string NumeroRegistroFiscal {
            get {
                return this.numeroRegistroFiscalField;
            }
            set {
                this.numeroRegistroFiscalField = value;
            }
        }
        
        public string RFC {
            get {
                return this.rFCField;
            }
            set {
                this.rFCField = value;
            }
        }
        
        public string CURP {
            get {
                return this.cURPField;
            }
            set {
                this.cURPField = value;
            }
        }
        
        public string RazonSocial {
            get {
                return this.razonSocialField;
            }
            set {
                this.razonSocialField = value;
            }
        }
        
        public string Calle {
            get {
                return this.calleField;
            }
            set {
                this.calleField = value;
            }
        }
        
        public string NumExt {
            get {
                return this.numExtField;
            }
            set {
                this.numExtField = value;
            }
        }
        
        public string NumInt {
            get {
                return this.numIntField;
            }
            set {
                this.numIntField = value;
            }
        }
        
        public string Referencia {
            get {
                return this.referenciaField;
            }
            set {
                this.referenciaField = value;
            }
        }
        
        public string Colonia {
            get {
                return this.coloniaField;
            }
            set {
                this.coloniaField = value;
            }
        }
        
        public string Ciudad {
            get {
                return this.ciudadField;
            }
            set {
                this.ciudadField = value;
            }
        }
        
        public string Municipio {
            get {
                return this.municipioField;
            }
            set {
                this.municipioField = value;
            }
        }
        
        public string CP {
            get {
                return this.cpField;
            }
            set {
                this.cpField = value;
            }
        }
        
        public string Estado {
            get {
                return this.estadoField;
            }
            set {
                this.estadoField = value;
            }
        }
        
        public string Pais {
            get {
                return this.paisField;
            }
            set {
                this.paisField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class ReceptorComercioExterior {
        
        private string cURPField;
        
        private string numeroRegistroFiscalField;
        
        public string CURP {
            get {
                return this.cURPField;
            }
            set {
                this.cURPField = value;
            }
        }
        
        public string NumeroRegistroFiscal {
            get {
                return this.numeroRegistroFiscalField;
            }
            set {
                this.numeroRegistroFiscalField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class EmisorComercioExterior {
        
        private string cURPField;
        
        public string CURP {
            get {
                return this.cURPField;
            }
            set {
                this.cURPField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class DatosComercioExterior {
        
        private string tipoOperacionField;
        
        private string claveDePedimentoField;
        
        private int certificadoOrigenField;
        
        private string numCertificadoOrigenField;
        
        private string numeroExportacionConfiableField;
        
        private string incotermField;
        
        private int subDivisionField;
        
        private string observacionesField;
        
        private double tipoCambioUSDField;
        
        private double totalUSDField;
        
        public string TipoOperacion {
            get {
                return this.tipoOperacionField;
            }
            set {
                this.tipoOperacionField = value;
            }
        }
        
        public string ClaveDePedimento {
            get {
                return this.claveDePedimentoField;
            }
            set {
                this.claveDePedimentoField = value;
            }
        }
        
        public int CertificadoOrigen {
            get {
                return this.certificadoOrigenField;
            }
            set {
                this.certificadoOrigenField = value;
            }
        }
        
        public string NumCertificadoOrigen {
            get {
                return this.numCertificadoOrigenField;
            }
            set {
                this.numCertificadoOrigenField = value;
            }
        }
        
        public string NumeroExportacionConfiable {
            get {
                return this.numeroExportacionConfiableField;
            }
            set {
                this.numeroExportacionConfiableField = value;
            }
        }
        
        public string Incoterm {
            get {
                return this.incotermField;
            }
            set {
                this.incotermField = value;
            }
        }

        public int SubDivision {
            get {
                return this.subDivisionField;
            }
            set {
                this.subDivisionField = value;
            }
        }

        public string Observaciones {
            get {
                return this.observacionesField;
            }
            set {
                this.observacionesField = value;
            }
        }
        
        public double TipoCambioUSD {
            get {
                return this.tipoCambioUSDField;
            }
            set {
                this.tipoCambioUSDField = value;
            }
        }
        
        public double TotalUSD {
            get {
                return this.totalUSDField;
            }
            set {
                this.totalUSDField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class ObjetoX {
        
        private string[] arregloStringField;
        
        private double[] arregloDoubleField;
        
        public string[] arregloString {
            get {
                return this.arregloStringField;
            }
            set {
                this.arregloStringField = value;
            }
        }
        
        public double[] arregloDouble {
            get {
                return this.arregloDoubleField;
            }
            set {
                this.arregloDoubleField = value;
            }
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
            get {
                return this.rFCField;
            }
            set {
                this.rFCField = value;
            }
        }
        
        public string NombreEmpleado {
            get {
                return this.nombreEmpleadoField;
            }
            set {
                this.nombreEmpleadoField = value;
            }
        }
        
        public string Calle {
            get {
                return this.calleField;
            }
            set {
                this.calleField = value;
            }
        }
        
        public string NumExt {
            get {
                return this.numExtField;
            }
            set {
                this.numExtField = value;
            }
        }
        
        public string NumInt {
            get {
                return this.numIntField;
            }
            set {
                this.numIntField = value;
            }
        }
        
        public string Colonia {
            get {
                return this.coloniaField;
            }
            set {
                this.coloniaField = value;
            }
        }
        
        public string Municipio {
            get {
                return this.municipioField;
            }
            set {
                this.municipioField = value;
            }
        }
        
        public string Referencia {
            get {
                return this.referenciaField;
            }
            set {
                this.referenciaField = value;
            }
        }
        
        public string Ciudad {
            get {
                return this.ciudadField;
            }
            set {
                this.ciudadField = value;
            }
        }
        
        public string CP {
            get {
                return this.cpField;
            }
            set {
                this.cpField = value;
            }
        }
        
        public string Estado {
            get {
                return this.estadoField;
            }
            set {
                this.estadoField = value;
            }
        }
        
        public string Pais {
            get {
                return this.paisField;
            }
            set {
                this.paisField = value;
            }
        }
        
        public string Email1 {
            get {
                return this.email1Field;
            }
            set {
                this.email1Field = value;
            }
        }
        
        public string Email2 {
            get {
                return this.email2Field;
            }
            set {
                this.email2Field = value;
            }
        }
        
        public string Telefono1 {
            get {
                return this.telefono1Field;
            }
            set {
                this.telefono1Field = value;
            }
        }
        
        public string Telefono2 {
            get {
                return this.telefono2Field;
            }
            set {
                this.telefono2Field = value;
            }
        }
        
        public string NumEmpleado {
            get {
                return this.numEmpleadoField;
            }
            set {
                this.numEmpleadoField = value;
            }
        }
        
        public string CURP {
            get {
                return this.cURPField;
            }
            set {
                this.cURPField = value;
            }
        }
        
        public int TipoRegimen {
            get {
                return this.tipoRegimenField;
            }
            set {
                this.tipoRegimenField = value;
            }
        }
        
        public string NumSeguroSocial {
            get {
                return this.numSeguroSocialField;
            }
            set {
                this.numSeguroSocialField = value;
            }
        }
        
        public string Departamento {
            get {
                return this.departamentoField;
            }
            set {
                this.departamentoField = value;
            }
        }
        
        public string CLABE {
            get {
                return this.cLABEField;
            }
            set {
                this.cLABEField = value;
            }
        }
        
        public int Banco {
            get {
                return this.bancoField;
            }
            set {
                this.bancoField = value;
            }
        }
        
        public string FechaInicioRelLaboral {
            get {
                return this.fechaInicioRelLaboralField;
            }
            set {
                this.fechaInicioRelLaboralField = value;
            }
        }
        
        public string Puesto {
            get {
                return this.puestoField;
            }
            set {
                this.puestoField = value;
            }
        }
        
        public string TipoContrato {
            get {
                return this.tipoContratoField;
            }
            set {
                this.tipoContratoField = value;
            }
        }
        
        public string TipoJornada {
            get {
                return this.tipoJornadaField;
            }
            set {
                this.tipoJornadaField = value;
            }
        }
        
        public string PeriodicidadPago {
            get {
                return this.periodicidadPagoField;
            }
            set {
                this.periodicidadPagoField = value;
            }
        }
        
        public double SalarioBaseCorApor {
            get {
                return this.salarioBaseCorAporField;
            }
            set {
                this.salarioBaseCorAporField = value;
            }
        }
        
        public int RiesgoPuesto {
            get {
                return this.riesgoPuestoField;
            }
            set {
                this.riesgoPuestoField = value;
            }
        }
        
        public double SalarioDiarioIntegrado {
            get {
                return this.salarioDiarioIntegradoField;
            }
            set {
                this.salarioDiarioIntegradoField = value;
            }
        }
    }
}
