namespace QuaviNex.mx.com.talverio.cfd {
    using System;
    using System.Web.Services;
    using System.Diagnostics;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    using System.ComponentModel;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class DatosCFD {
        
        private string tipodeComprobanteField;
        
        private string formadePagoField;
        
        private string metododePagoField;
        
        private string serieField;
        
        private int folioField;
        
        private System.DateTime fechaField;
        
        private double subtotalField;
        
        private double totalField;
        
        private double descuentoField;
        
        private string emailMensajeField;
        
        private string motivoDescuentoField;
        
        private long foliolongField;
        
        private string monedaField;
        
        private double tipoCambioField;
        
        private string condicionesDePagoField;
        
        private string datosAdicionalesField;
        
        private string mensajePDFField;
        
        private string lugarDeExpedicionField;
        
        private string cuentaField;
        
        private string tBNField;
        
        private string statusCFDField;
        
        private string folioFiscalOriginalField;
        
        private string serieFolioFiscalOriginalField;
        
        private string fechaFolioFiscalOriginalField;
        
        private string montoFolioFiscalOriginalField;
        
        private string complementosField;
        
        public string TipodeComprobante {
            get {
                return this.tipodeComprobanteField;
            }
            set {
                this.tipodeComprobanteField = value;
            }
        }
        
        public string FormadePago {
            get {
                return this.formadePagoField;
            }
            set {
                this.formadePagoField = value;
            }
        }
        
        public string MetododePago {
            get {
                return this.metododePagoField;
            }
            set {
                this.metododePagoField = value;
            }
        }
        
        public string Serie {
            get {
                return this.serieField;
            }
            set {
                this.serieField = value;
            }
        }
        
        public int Folio {
            get {
                return this.folioField;
            }
            set {
                this.folioField = value;
            }
        }
        
        public System.DateTime Fecha {
            get {
                return this.fechaField;
            }
            set {
                this.fechaField = value;
            }
        }
        
        public double Subtotal {
            get {
                return this.subtotalField;
            }
            set {
                this.subtotalField = value;
            }
        }
        
        public double Total {
            get {
                return this.totalField;
            }
            set {
                this.totalField = value;
            }
        }
        
        public double Descuento {
            get {
                return this.descuentoField;
            }
            set {
                this.descuentoField = value;
            }
        }
        
        public string EmailMensaje {
            get {
                return this.emailMensajeField;
            }
            set {
                this.emailMensajeField = value;
            }
        }
        
        public string MotivoDescuento {
            get {
                return this.motivoDescuentoField;
            }
            set {
                this.motivoDescuentoField = value;
            }
        }
        
        public long Foliolong {
            get {
                return this.foliolongField;
            }
            set {
                this.foliolongField = value;
            }
        }
        
        public string Moneda {
            get {
                return this.monedaField;
            }
            set {
                this.monedaField = value;
            }
        }
        
        public double TipoCambio {
            get {
                return this.tipoCambioField;
            }
            set {
                this.tipoCambioField = value;
            }
        }
        
        public string CondicionesDePago {
            get {
                return this.condicionesDePagoField;
            }
            set {
                this.condicionesDePagoField = value;
            }
        }
        
        public string DatosAdicionales {
            get {
                return this.datosAdicionalesField;
            }
            set {
                this.datosAdicionalesField = value;
            }
        }
        
        public string MensajePDF {
            get {
                return this.mensajePDFField;
            }
            set {
                this.mensajePDFField = value;
            }
        }
        
        public string LugarDeExpedicion {
            get {
                return this.lugarDeExpedicionField;
            }
            set {
                this.lugarDeExpedicionField = value;
            }
        }
        
        public string Cuenta {
            get {
                return this.cuentaField;
            }
            set {
                this.cuentaField = value;
            }
        }
        
        public string TBN {
            get {
                return this.tBNField;
            }
            set {
                this.tBNField = value;
            }
        }
        
        public string StatusCFD {
            get {
                return this.statusCFDField;
            }
            set {
                this.statusCFDField = value;
            }
        }
        
        public string FolioFiscalOriginal {
            get {
                return this.folioFiscalOriginalField;
            }
            set {
                this.folioFiscalOriginalField = value;
            }
        }
        
        public string SerieFolioFiscalOriginal {
            get {
                return this.serieFolioFiscalOriginalField;
            }
            set {
                this.serieFolioFiscalOriginalField = value;
            }
        }
        
        public string FechaFolioFiscalOriginal {
            get {
                return this.fechaFolioFiscalOriginalField;
            }
            set {
                this.fechaFolioFiscalOriginalField = value;
            }
        }
        
        public string MontoFolioFiscalOriginal {
            get {
                return this.montoFolioFiscalOriginalField;
            }
            set {
                this.montoFolioFiscalOriginalField = value;
            }
        }
        
        public string Complementos {
            get {
                return this.complementosField;
            }
            set {
                this.complementosField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class DescripcionEspecifica {
        
        private string marcaField;
        
        private string modeloField;
        
        private string submodeloField;
        
        private string numeroSerieField;
        
        public string Marca {
            get {
                return this.marcaField;
            }
            set {
                this.marcaField = value;
            }
        }
        
        public string Modelo {
            get {
                return this.modeloField;
            }
            set {
                this.modeloField = value;
            }
        }
        
        public string Submodelo {
            get {
                return this.submodeloField;
            }
            set {
                this.submodeloField = value;
            }
        }
        
        public string NumeroSerie {
            get {
                return this.numeroSerieField;
            }
            set {
                this.numeroSerieField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class Mercancia {
        
        private string noIdentificacionField;
        
        private string fraccionArancelariaField;
        
        private double cantidadAduanaField;
        
        private string unidadAduanaField;
        
        private double valorUnitarioAduanaField;
        
        private double valorDolaresField;
        
        private DescripcionEspecifica[] descripcionesEspecificasField;
        
        public string NoIdentificacion {
            get {
                return this.noIdentificacionField;
            }
            set {
                this.noIdentificacionField = value;
            }
        }
        
        public string FraccionArancelaria {
            get {
                return this.fraccionArancelariaField;
            }
            set {
                this.fraccionArancelariaField = value;
            }
        }
        
        public double CantidadAduana {
            get {
                return this.cantidadAduanaField;
            }
            set {
                this.cantidadAduanaField = value;
            }
        }
        
        public string UnidadAduana {
            get {
                return this.unidadAduanaField;
            }
            set {
                this.unidadAduanaField = value;
            }
        }
        
        public double ValorUnitarioAduana {
            get {
                return this.valorUnitarioAduanaField;
            }
            set {
                this.valorUnitarioAduanaField = value;
            }
        }
        
        public double ValorDolares {
            get {
                return this.valorDolaresField;
            }
            set {
                this.valorDolaresField = value;
            }
        }
        
        public DescripcionEspecifica[] DescripcionesEspecificas {
            get {
                return this.descripcionesEspecificasField;
            }
            set {
                this.descripcionesEspecificasField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class ArrDatosNom {
        
        private object[] percepcionField;
        
        private object[] deduccionField;
        
        private object[] incapacidadField;
        
        private object[] horaExtraField;
        
        public object[] Percepcion {
            get {
                return this.percepcionField;
            }
            set {
                this.percepcionField = value;
            }
        }
        
        public object[] Deduccion {
            get {
                return this.deduccionField;
            }
            set {
                this.deduccionField = value;
            }
        }
        
        public object[] Incapacidad {
            get {
                return this.incapacidadField;
            }
            set {
                this.incapacidadField = value;
            }
        }
        
        public object[] HoraExtra {
            get {
                return this.horaExtraField;
            }
            set {
                this.horaExtraField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class HoraExtra {
        
        private string tipoHorasField;
        
        private double diasField;
        
        private double horasExtraField;
        
        private double importePagadoField;
        
        public string TipoHoras {
            get {
                return this.tipoHorasField;
            }
            set {
                this.tipoHorasField = value;
            }
        }
        
        public double Dias {
            get {
                return this.diasField;
            }
            set {
                this.diasField = value;
            }
        }
        
        public double HorasExtra {
            get {
                return this.horasExtraField;
            }
            set {
                this.horasExtraField = value;
            }
        }
        
        public double ImportePagado {
            get {
                return this.importePagadoField;
            }
            set {
                this.importePagadoField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class Incapacidad {
        
        private double diasIncapacidadField;
        
        private int tipoIncapacidadField;
        
        private double descuentoField;
        
        public double DiasIncapacidad {
            get {
                return this.diasIncapacidadField;
            }
            set {
                this.diasIncapacidadField = value;
            }
        }
        
        public int TipoIncapacidad {
            get {
                return this.tipoIncapacidadField;
            }
            set {
                this.tipoIncapacidadField = value;
            }
        }
        
        public double Descuento {
            get {
                return this.descuentoField;
            }
            set {
                this.descuentoField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class Deduccion {
        
        private string conceptoField;
        
        private string claveField;
        
        private int tipoDeduccionField;
        
        private double importeGravadoField;
        
        private double importeExentoField;
        
        public string Concepto {
            get {
                return this.conceptoField;
            }
            set {
                this.conceptoField = value;
            }
        }
        
        public string Clave {
            get {
                return this.claveField;
            }
            set {
                this.claveField = value;
            }
        }
        
        public int TipoDeduccion {
            get {
                return this.tipoDeduccionField;
            }
            set {
                this.tipoDeduccionField = value;
            }
        }
        
        public double ImporteGravado {
            get {
                return this.importeGravadoField;
            }
            set {
                this.importeGravadoField = value;
            }
        }
        
        public double ImporteExento {
            get {
                return this.importeExentoField;
            }
            set {
                this.importeExentoField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class Percepcion {
        
        private string conceptoField;
        
        private string claveField;
        
        private int tipoPercepcionField;
        
        private double importeGravadoField;
        
        private double importeExentoField;
        
        public string Concepto {
            get {
                return this.conceptoField;
            }
            set {
                this.conceptoField = value;
            }
        }
        
        public string Clave {
            get {
                return this.claveField;
            }
            set {
                this.claveField = value;
            }
        }
        
        public int TipoPercepcion {
            get {
                return this.tipoPercepcionField;
            }
            set {
                this.tipoPercepcionField = value;
            }
        }
        
        public double ImporteGravado {
            get {
                return this.importeGravadoField;
            }
            set {
                this.importeGravadoField = value;
            }
        }
        
        public double ImporteExento {
            get {
                return this.importeExentoField;
            }
            set {
                this.importeExentoField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class DescargaPDFResponse {
        
        private bool correctoField;
        
        private bool incorrectoField;
        
        private int cuentaField;
        
        private string errorField;
        
        private string[] idsField;
        
        public bool correcto {
            get {
                return this.correctoField;
            }
            set {
                this.correctoField = value;
            }
        }
        
        public bool incorrecto {
            get {
                return this.incorrectoField;
            }
            set {
                this.incorrectoField = value;
            }
        }
        
        public int cuenta {
            get {
                return this.cuentaField;
            }
            set {
                this.cuentaField = value;
            }
        }
        
        public string Error {
            get {
                return this.errorField;
            }
            set {
                this.errorField = value;
            }
        }
        
        public string[] ids {
            get {
                return this.idsField;
            }
            set {
                this.idsField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class DescargaPDFS {
        
        private string fechaInicioField;
        
        private string fechaFinField;
        
        private string serieField;
        
        private string receptorField;
        
        private string uUIDField;
        
        private int folioField;
        
        private string tipodocumentoField;
        
        private string codigoField;
        
        public string FechaInicio {
            get {
                return this.fechaInicioField;
            }
            set {
                this.fechaInicioField = value;
            }
        }
        
        public string FechaFin {
            get {
                return this.fechaFinField;
            }
            set {
                this.fechaFinField = value;
            }
        }
        
        public string Serie {
            get {
                return this.serieField;
            }
            set {
                this.serieField = value;
            }
        }
        
        public string Receptor {
            get {
                return this.receptorField;
            }
            set {
                this.receptorField = value;
            }
        }
        
        public string UUID {
            get {
                return this.uUIDField;
            }
            set {
                this.uUIDField = value;
            }
        }
        
        public int folio {
            get {
                return this.folioField;
            }
            set {
                this.folioField = value;
            }
        }
        
        public string Tipodocumento {
            get {
                return this.tipodocumentoField;
            }
            set {
                this.tipodocumentoField = value;
            }
        }
        
        public string codigo {
            get {
                return this.codigoField;
            }
            set {
                this.codigoField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class EmisorRetencion {
        
        private string rFCField;
        
        private string razonSocialField;
        
        private string cURPField;
        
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
    public class SectorFinanciero {
        
        private bool incluirComplementoField;
        
        private string numeroFideiComisoField;
        
        private string nombreFideiComisoField;
        
        private string descripcionFideiComisoField;
        
        public bool IncluirComplemento {
            get {
                return this.incluirComplementoField;
            }
            set {
                this.incluirComplementoField = value;
            }
        }
        
        public string NumeroFideiComiso {
            get {
                return this.numeroFideiComisoField;
            }
            set {
                this.numeroFideiComisoField = value;
            }
        }
        
        public string NombreFideiComiso {
            get {
                return this.nombreFideiComisoField;
            }
            set {
                this.nombreFideiComisoField = value;
            }
        }
        
        public string DescripcionFideiComiso {
            get {
                return this.descripcionFideiComisoField;
            }
            set {
                this.descripcionFideiComisoField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class OperacionesConDerivados {
        
        private bool incluirComplementoField;
        
        private double montoGananciaField;
        
        private double montoPerdidaField;
        
        public bool IncluirComplemento {
            get {
                return this.incluirComplementoField;
            }
            set {
                this.incluirComplementoField = value;
            }
        }
        
        public double MontoGanancia {
            get {
                return this.montoGananciaField;
            }
            set {
                this.montoGananciaField = value;
            }
        }
        
        public double MontoPerdida {
            get {
                return this.montoPerdidaField;
            }
            set {
                this.montoPerdidaField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class InteresesHipotecarios {
        
        private bool incluirComplementoField;
        
        private bool creditoDeInstitucionField;
        
        private double saldoInsolutoField;
        
        private double deducibleDelCreditoField;
        
        private double montoInteresesNominalesDevegadosField;
        
        private double montoInteresesNominalesDevegadosYPagadosField;
        
        private double montoInteresesRealesField;
        
        private string numeroDeContratoField;
        
        public bool IncluirComplemento {
            get {
                return this.incluirComplementoField;
            }
            set {
                this.incluirComplementoField = value;
            }
        }
        
        public bool CreditoDeInstitucion {
            get {
                return this.creditoDeInstitucionField;
            }
            set {
                this.creditoDeInstitucionField = value;
            }
        }
        
        public double SaldoInsoluto {
            get {
                return this.saldoInsolutoField;
            }
            set {
                this.saldoInsolutoField = value;
            }
        }
        
        public double DeducibleDelCredito {
            get {
                return this.deducibleDelCreditoField;
            }
            set {
                this.deducibleDelCreditoField = value;
            }
        }
        
        public double MontoInteresesNominalesDevegados {
            get {
                return this.montoInteresesNominalesDevegadosField;
            }
            set {
                this.montoInteresesNominalesDevegadosField = value;
            }
        }
        
        public double MontoInteresesNominalesDevegadosYPagados {
            get {
                return this.montoInteresesNominalesDevegadosYPagadosField;
            }
            set {
                this.montoInteresesNominalesDevegadosYPagadosField = value;
            }
        }
        
        public double MontoInteresesReales {
            get {
                return this.montoInteresesRealesField;
            }
            set {
                this.montoInteresesRealesField = value;
            }
        }
        
        public string NumeroDeContrato {
            get {
                return this.numeroDeContratoField;
            }
            set {
                this.numeroDeContratoField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class PlanesDeRetiro {
        
        private bool incluirComplementoField;
        
        private bool sistemaFinancieroField;
        
        private double montoAportacionesField;
        
        private double montoInteresesField;
        
        private bool retiroRecursosYRendimientosField;
        
        private double montoRetiroField;
        
        private double montoExentoField;
        
        private double montoExcedenteField;
        
        private bool retiroInmediatoField;
        
        private double montoRetiroInmediatoField;
        
        public bool IncluirComplemento {
            get {
                return this.incluirComplementoField;
            }
            set {
                this.incluirComplementoField = value;
            }
        }
        
        public bool SistemaFinanciero {
            get {
                return this.sistemaFinancieroField;
            }
            set {
                this.sistemaFinancieroField = value;
            }
        }
        
        public double MontoAportaciones {
            get {
                return this.montoAportacionesField;
            }
            set {
                this.montoAportacionesField = value;
            }
        }
        
        public double MontoIntereses {
            get {
                return this.montoInteresesField;
            }
            set {
                this.montoInteresesField = value;
            }
        }
        
        public bool RetiroRecursosYRendimientos {
            get {
                return this.retiroRecursosYRendimientosField;
            }
            set {
                this.retiroRecursosYRendimientosField = value;
            }
        }
        
        public double MontoRetiro {
            get {
                return this.montoRetiroField;
            }
            set {
                this.montoRetiroField = value;
            }
        }
        
        public double MontoExento {
            get {
                return this.montoExentoField;
            }
            set {
                this.montoExentoField = value;
            }
        }
        
        public double MontoExcedente {
            get {
                return this.montoExcedenteField;
            }
            set {
                this.montoExcedenteField = value;
            }
        }
        
        public bool RetiroInmediato {
            get {
                return this.retiroInmediatoField;
            }
            set {
                this.retiroInmediatoField = value;
            }
        }
        
        public double MontoRetiroInmediato {
            get {
                return this.montoRetiroInmediatoField;
            }
            set {
                this.montoRetiroInmediatoField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class FideicomisoNoEmpresarial {
        
        private bool incluirComplementoField;
        
        private double montoIngresosField;
        
        private double proporcionIngresosField;
        
        private double proporcionParticipacionIngresosField;
        
        private string conceptoIngresosField;
        
        private double montoEgresosField;
        
        private double proporcionDeduccionesField;
        
        private double proporcionParticipacionEgresosField;
        
        private string conceptoDeduccionesField;
        
        private double montoRetencionField;
        
        private string descripcionRetencionField;
        
        public bool IncluirComplemento {
            get {
                return this.incluirComplementoField;
            }
            set {
                this.incluirComplementoField = value;
            }
        }
        
        public double MontoIngresos {
            get {
                return this.montoIngresosField;
            }
            set {
                this.montoIngresosField = value;
            }
        }
        
        public double ProporcionIngresos {
            get {
                return this.proporcionIngresosField;
            }
            set {
                this.proporcionIngresosField = value;
            }
        }
        
        public double ProporcionParticipacionIngresos {
            get {
                return this.proporcionParticipacionIngresosField;
            }
            set {
                this.proporcionParticipacionIngresosField = value;
            }
        }
        
        public string ConceptoIngresos {
            get {
                return this.conceptoIngresosField;
            }
            set {
                this.conceptoIngresosField = value;
            }
        }
        
        public double MontoEgresos {
            get {
                return this.montoEgresosField;
            }
            set {
                this.montoEgresosField = value;
            }
        }
        
        public double ProporcionDeducciones {
            get {
                return this.proporcionDeduccionesField;
            }
            set {
                this.proporcionDeduccionesField = value;
            }
        }
        
        public double ProporcionParticipacionEgresos {
            get {
                return this.proporcionParticipacionEgresosField;
            }
            set {
                this.proporcionParticipacionEgresosField = value;
            }
        }
        
        public string ConceptoDeducciones {
            get {
                return this.conceptoDeduccionesField;
            }
            set {
                this.conceptoDeduccionesField = value;
            }
        }
        
        public double MontoRetencion {
            get {
                return this.montoRetencionField;
            }
            set {
                this.montoRetencionField = value;
            }
        }
        
        public string DescripcionRetencion {
            get {
                return this.descripcionRetencionField;
            }
            set {
                this.descripcionRetencionField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class Premios {
        
        private bool incluirComplementoField;
        
        private int entidadFederativaField;
        
        private double montoTotalPagoField;
        
        private double montoTotalPagoGravadoField;
        
        private double montoTotalPagoExentoField;
        
        public bool IncluirComplemento {
            get {
                return this.incluirComplementoField;
            }
            set {
                this.incluirComplementoField = value;
            }
        }
        
        public int EntidadFederativa {
            get {
                return this.entidadFederativaField;
            }
            set {
                this.entidadFederativaField = value;
            }
        }
        
        public double MontoTotalPago {
            get {
                return this.montoTotalPagoField;
            }
            set {
                this.montoTotalPagoField = value;
            }
        }
        
        public double MontoTotalPagoGravado {
            get {
                return this.montoTotalPagoGravadoField;
            }
            set {
                this.montoTotalPagoGravadoField = value;
            }
        }
        
        public double MontoTotalPagoExento {
            get {
                return this.montoTotalPagoExentoField;
            }
            set {
                this.montoTotalPagoExentoField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class PagosAExtranjeros {
        
        private bool incluirComplementoField;
        
        private bool esBeneficiarioField;
        
        private string paisResidenciaField;
        
        private int conceptoPagoField;
        
        private string descripcionConceptoField;
        
        private string rFCField;
        
        private string cURPField;
        
        private string razonSocialField;
        
        public bool IncluirComplemento {
            get {
                return this.incluirComplementoField;
            }
            set {
                this.incluirComplementoField = value;
            }
        }
        
        public bool EsBeneficiario {
            get {
                return this.esBeneficiarioField;
            }
            set {
                this.esBeneficiarioField = value;
            }
        }
        
        public string PaisResidencia {
            get {
                return this.paisResidenciaField;
            }
            set {
                this.paisResidenciaField = value;
            }
        }
        
        public int ConceptoPago {
            get {
                return this.conceptoPagoField;
            }
            set {
                this.conceptoPagoField = value;
            }
        }
        
        public string DescripcionConcepto {
            get {
                return this.descripcionConceptoField;
            }
            set {
                this.descripcionConceptoField = value;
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
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class ArrendamientoEnFideicomiso {
        
        private bool incluirComplementoField;
        
        private double pagoFiduciarioField;
        
        private double rendimientoField;
        
        private double deduccionesField;
        
        private double montoRetencionField;
        
        private double montoFibrasField;
        
        private double montoOtrosConceptosField;
        
        private string desripcionMontoOtrosConceptosField;
        
        public bool IncluirComplemento {
            get {
                return this.incluirComplementoField;
            }
            set {
                this.incluirComplementoField = value;
            }
        }
        
        public double PagoFiduciario {
            get {
                return this.pagoFiduciarioField;
            }
            set {
                this.pagoFiduciarioField = value;
            }
        }
        
        public double Rendimiento {
            get {
                return this.rendimientoField;
            }
            set {
                this.rendimientoField = value;
            }
        }
        
        public double Deducciones {
            get {
                return this.deduccionesField;
            }
            set {
                this.deduccionesField = value;
            }
        }
        
        public double MontoRetencion {
            get {
                return this.montoRetencionField;
            }
            set {
                this.montoRetencionField = value;
            }
        }
        
        public double MontoFibras {
            get {
                return this.montoFibrasField;
            }
            set {
                this.montoFibrasField = value;
            }
        }
        
        public double MontoOtrosConceptos {
            get {
                return this.montoOtrosConceptosField;
            }
            set {
                this.montoOtrosConceptosField = value;
            }
        }
        
        public string DesripcionMontoOtrosConceptos {
            get {
                return this.desripcionMontoOtrosConceptosField;
            }
            set {
                this.desripcionMontoOtrosConceptosField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4161.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://cfd.talverio.com.mx")]
    public class Intereses {
        
        private bool incluirComplementoField;
        
        private bool sistemaFinancieroField;
        
        private bool retiroInteresesField;
        
        private bool operacionesFinancierasField;
        
        private double interesNominalField;
        
        private double interesRealField;
        
        private double perdidaField;
        
        public bool IncluirComplemento {
            get {
                return this.incluirComplementoField;
            }
            set {
                this.incluirComplementoField = value;
            }
        }
        
        public bool SistemaFinanciero {
            get {
                return this.sistemaFinancieroField;
            }
            set {
                this.sistemaFinancieroField = value;
            }
        }
        
        public bool RetiroIntereses {
            get {
                return this.retiroInteresesField;
            }
            set {
                this.retiroInteresesField = value;
            }
        }
        
        public bool OperacionesFinancieras {
            get {
                return this.operacionesFinancierasField;
            }
            set {
                this.operacionesFinancierasField = value;
            }
        }
        
        public double InteresNominal {
            get {
                return this.interesNominalField;
            }
            set {
                this.interesNominalField = value;
            }
        }
        
        public double InteresReal {
            get {
                return this.interesRealField;
            }
            set {
                this.interesRealField = value;
            }
        }
        
        public double Perdida {
            get {
                return this.perdidaField;
            }
            set {
                this.perdidaField = value;
            }
        }
    }
}
