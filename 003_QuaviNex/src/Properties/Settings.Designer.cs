namespace QuaviNex.Properties {
    
    
    /// <summary>
    /// The addresses of the stamping services. The defaults point at this machine; the
    /// applicationSettings section QuaviNex.Properties.Settings of the program's .config sets them.
    /// </summary>
    [global::System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.10.0.0")]
    internal sealed partial class Settings : global::System.Configuration.ApplicationSettingsBase {
        
        private static Settings defaultInstance = ((Settings)(global::System.Configuration.ApplicationSettingsBase.Synchronized(new Settings())));
        
        public static Settings Default {
            get {
                return defaultInstance;
            }
        }
        
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        [global::System.Configuration.SpecialSettingAttribute(global::System.Configuration.SpecialSetting.WebServiceUrl)]
        [global::System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/cfd/CFD.asmx")]
        public string QuaviNex_mx_com_talverio_cfd_CFD {
            get {
                return ((string)(this["QuaviNex_mx_com_talverio_cfd_CFD"]));
            }
        }
        
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        [global::System.Configuration.SpecialSettingAttribute(global::System.Configuration.SpecialSetting.WebServiceUrl)]
        [global::System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/demo/CFD.asmx")]
        public string QuaviNex_mx_com_talverio_demo_CFD {
            get {
                return ((string)(this["QuaviNex_mx_com_talverio_demo_CFD"]));
            }
        }
        
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        [global::System.Configuration.SpecialSettingAttribute(global::System.Configuration.SpecialSetting.WebServiceUrl)]
        [global::System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/FacturaloPruebas/iSmarterwebWS")]
        public string TimbrarCFDI_FacturaloPruebas_iSmarterwebWS {
            get {
                return ((string)(this["TimbrarCFDI_FacturaloPruebas_iSmarterwebWS"]));
            }
        }
        
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        [global::System.Configuration.SpecialSettingAttribute(global::System.Configuration.SpecialSetting.WebServiceUrl)]
        [global::System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/FacturaloProduccion/iSmarterwebWS")]
        public string TimbrarCFDI_FacturaloProduccion_iSmarterwebWS {
            get {
                return ((string)(this["TimbrarCFDI_FacturaloProduccion_iSmarterwebWS"]));
            }
        }
    }
}
