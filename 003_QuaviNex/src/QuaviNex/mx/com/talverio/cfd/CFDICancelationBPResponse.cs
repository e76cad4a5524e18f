namespace QuaviNex.mx.com.talverio.cfd {
    using System.Xml.Serialization;
    
    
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
            get { return this.correctField; }
            set { this.correctField = value; }
        }
        
        public string ErrorDescription {
            get { return this.errorDescriptionField; }
            set { this.errorDescriptionField = value; }
        }
        
        public string RFC {
            get { return this.rFCField; }
            set { this.rFCField = value; }
        }
        
        public System.DateTime CancelationDate {
            get { return this.cancelationDateField; }
            set { this.cancelationDateField = value; }
        }
        
        public string CancelationUUID {
            get { return this.cancelationUUIDField; }
            set { this.cancelationUUIDField = value; }
        }
        
        public string CancelationResponse {
            get { return this.cancelationResponseField; }
            set { this.cancelationResponseField = value; }
        }
        
        public string DocNum {
            get { return this.docNumField; }
            set { this.docNumField = value; }
        }
        
        public string RefType {
            get { return this.refTypeField; }
            set { this.refTypeField = value; }
        }
        
        public string FiscalYear {
            get { return this.fiscalYearField; }
            set { this.fiscalYearField = value; }
        }
        
        public string CmpnyCode {
            get { return this.cmpnyCodeField; }
            set { this.cmpnyCodeField = value; }
        }
    }
}
