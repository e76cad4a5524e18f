namespace QuaviNex.FacturaloPruebas {
    
    // The completed-event delegates of the iSmarterwebWS proxies (Pruebas and Produccion).
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void BalanceCuentaCompletedEventHandler(object sender, BalanceCuentaCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void TimbrarV1CompletedEventHandler(object sender, TimbrarV1CompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void TimbrarV2CompletedEventHandler(object sender, TimbrarV2CompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void TimbrarV3CompletedEventHandler(object sender, TimbrarV3CompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void TimbrarV4CompletedEventHandler(object sender, TimbrarV4CompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void SellarYTimbrarV1CompletedEventHandler(object sender, SellarYTimbrarV1CompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void TimbrarJsonV1CompletedEventHandler(object sender, TimbrarJsonV1CompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void TimbrarTxtV1CompletedEventHandler(object sender, TimbrarTxtV1CompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void TimbrarTxtV2CompletedEventHandler(object sender, TimbrarTxtV2CompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void TimbrarTxtV3CompletedEventHandler(object sender, TimbrarTxtV3CompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void CancelarPorCSDCompletedEventHandler(object sender, CancelarPorCSDCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void CancelarPorPFXCompletedEventHandler(object sender, CancelarPorPFXCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void CancelarPorXMLCompletedEventHandler(object sender, CancelarPorXMLCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void CancelarPorCSD2CompletedEventHandler(object sender, CancelarPorCSD2CompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void CancelarPorPFX2CompletedEventHandler(object sender, CancelarPorPFX2CompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void AutorizarCancelacionPorCSDCompletedEventHandler(object sender, AutorizarCancelacionPorCSDCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void AutorizarCancelacionPorPFXCompletedEventHandler(object sender, AutorizarCancelacionPorPFXCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void AutorizarCancelacionPorXMLCompletedEventHandler(object sender, AutorizarCancelacionPorXMLCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void ConsultarCfdiRelacionadosPorCSDCompletedEventHandler(object sender, ConsultarCfdiRelacionadosPorCSDCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void ConsultarCfdiRelacionadosPorPFXCompletedEventHandler(object sender, ConsultarCfdiRelacionadosPorPFXCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void ConsultarCfdiRelacionadosPorXMLCompletedEventHandler(object sender, ConsultarCfdiRelacionadosPorXMLCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void AutorizacionesPendientesCompletedEventHandler(object sender, AutorizacionesPendientesCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void ConsultarEstadoSATCompletedEventHandler(object sender, ConsultarEstadoSATCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void ValidarCFDICompletedEventHandler(object sender, ValidarCFDICompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void TimbrarRetencionV1CompletedEventHandler(object sender, TimbrarRetencionV1CompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void TimbrarRetencionV2CompletedEventHandler(object sender, TimbrarRetencionV2CompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void CancelarRetencionCSDCompletedEventHandler(object sender, CancelarRetencionCSDCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void ConsultarCFDICompletedEventHandler(object sender, ConsultarCFDICompletedEventArgs e);
}
