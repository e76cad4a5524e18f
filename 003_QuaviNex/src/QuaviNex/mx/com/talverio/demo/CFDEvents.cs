namespace QuaviNex.mx.com.talverio.demo {
    
    // Completed events of the demo CFD proxy whose results are this namespace's own types; the
    // other events are the cfd namespace's.
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void CancelaCFDIBPDocCompletedEventHandler(object sender, CancelaCFDIBPDocCompletedEventArgs e);
    
    public partial class CancelaCFDIBPDocCompletedEventArgs : cfd.CFDCompletedEventArgs<CFDICancelationBPResponse> {
        
        internal CancelaCFDIBPDocCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")]
    public delegate void DescargaPDFMCompletedEventHandler(object sender, DescargaPDFMCompletedEventArgs e);
    
    public partial class DescargaPDFMCompletedEventArgs : cfd.CFDCompletedEventArgs<DescargaPDFResponse> {
        
        internal DescargaPDFMCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(results, exception, cancelled, userState) {
        }
    }
}
