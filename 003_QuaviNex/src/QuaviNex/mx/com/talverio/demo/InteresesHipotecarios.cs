using System;
using System.Xml.Serialization;

namespace QuaviNex.mx.com.talverio.demo
{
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
}
