// Stand-in for the Windows COM interop of Internet Explorer (SHDocVw), holding only what
// 004_ObbeVo calls: InternetExplorer with ReadyState, Navigate2 and the BeforeNavigate2 /
// DocumentComplete events its handlers are written for. Under Mono there is no IE: the
// WebBrowser gives no ActiveX instance, so nothing ever implements this interface there.
namespace SHDocVw
{
    public delegate void BeforeNavigate2EventHandler(object pDisp, ref object URL, ref object Flags, ref object TargetFrameName, ref object PostData, ref object Headers, ref bool Cancel);

    public delegate void DocumentCompleteEventHandler(object pDisp, ref object URL);

    public interface InternetExplorer
    {
        // 3 is interactive, 4 is complete.
        int ReadyState { get; }

        void Navigate2(object URL, object Flags, object TargetFrameName, object PostData, object Headers);

        event BeforeNavigate2EventHandler BeforeNavigate2;

        event DocumentCompleteEventHandler DocumentComplete;
    }
}
