using System;
using System.Xml.Serialization;

namespace QuaviNex.mx.com.talverio.demo
{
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
}
