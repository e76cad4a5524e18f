using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Diagnostics;
using System.Xml.Serialization;
using QuaviNex.mx.com.talverio.cfd;

namespace QuaviNex.mx.com.talverio.cfd_33 {
    [XmlType(Namespace="http://tempuri.org/")]
    [Serializable]
    [DebuggerStepThrough]
    [DesignerCategory("code")]
    [GeneratedCode("System.Xml", "4.8.4161.0")]
    public class MercanciasComercioExterior {

        private Mercancia[] mercanciasField;
        
        public Mercancia[] Mercancias {
            get {
                return mercanciasField;
            }
            set {
                mercanciasField = value;
            }
        }
    }
}
