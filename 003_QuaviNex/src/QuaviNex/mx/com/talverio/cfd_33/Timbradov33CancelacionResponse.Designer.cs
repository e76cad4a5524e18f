using System;
using System.CodeDom.Compiler;
using System.Diagnostics;
using System.Xml.Serialization;
using System.ComponentModel;
using System.Web.Services;
using System.Web.Services.Protocols;

namespace QuaviNex.mx.com.talverio.cfd_33 {
    [DebuggerStepThrough()]
    [DesignerCategory("code")]
    [GeneratedCode("System.Xml", "4.8.4161.0")]
    [Serializable()]
    [XmlType(Namespace="http://tempuri.org/")]
    public class Timbradov33CancelacionResponse {
        private string acuseCancelacionField;
        private string codigoErrorField;
        private string errorCancelacionField;
        private string mensajeField;
        private string respuestaSATField;
        private bool cancelacionCorrectaField;

        public string AcuseCancelacion {
            get { return this.acuseCancelacionField; }
            set { this.acuseCancelacionField = value; }
        }
        public string CodigoError {
            get { return this.codigoErrorField; }
            set { this.codigoErrorField = value; }
        }
        public string ErrorCancelacion {
            get { return this.errorCancelacionField; }
            set { this.errorCancelacionField = value; }
        }
        public string Mensaje {
            get { return this.mensajeField; }
            set { this.mensajeField = value; }
        }
        public string RespuestaSAT {
            get { return this.respuestaSATField; }
            set { this.respuestaSATField = value; }
        }
        public bool CancelacionCorrecta {
            get { return this.cancelacionCorrectaField; }
            set { this.cancelacionCorrectaField = value; }
        }
    }
}
#pragma warning restore 1591
