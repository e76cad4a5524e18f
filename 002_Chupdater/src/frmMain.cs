/*
 * Checks whether a newer version of an application exists and, if so, shows its information page
 * in a browser control, downloads the installer, verifies its Authenticode signature and runs it.
 * On load, the version file named on the command line is compared with the local version passed
 * in, and the form closes when the remote one is not newer. Navigation events drive the rest: a
 * link containing [download] loads a bundled progress page, its arrival starts an asynchronous
 * download, and the download events update that page and launch the installer. A message filter
 * drops browser keys and most Ctrl shortcuts.
 */
namespace Chupdater
{
using Chupdater.My;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Net;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Windows.Forms;

    [DesignerGenerated]
    public class frmMain : Form, IMessageFilter
    {
        /// <summary>
        /// URL of the version file, from the third command-line argument; its first three lines
        /// give the version, the info URL and the download URL.
        /// </summary>
        private string LatestVersionURL;
        private string InfoURL;
        private string DownloadURL;
        /// <summary>
        /// Temp file the installer is downloaded to; it gets an .exe suffix only after its
        /// signature verifies.
        /// </summary>
        private string DownloadedPath;
        private string AppName;
        /// <summary>
        /// Set while Backspace is held down (see PreFilterMessage), so Web_Navigating cancels any
        /// navigation started meanwhile.
        /// </summary>
        private bool BackCancel;
        [AccessedThroughProperty("Client")]
        private WebClient _Client;
        private IContainer components;
        [AccessedThroughProperty("Web")]
        private WebBrowser _Web;

        [DebuggerNonUserCode]
        public frmMain()
        {
            base.Load += new EventHandler(frmMain_Load);
            this.InitializeComponent();
        }

        [DebuggerStepThrough]
        private void InitializeComponent()
        {
            ComponentResourceManager resources = new ComponentResourceManager(typeof(frmMain));
            Web = new WebBrowser();
            this.SuspendLayout();
            Web.Dock = DockStyle.Fill;
            Web.IsWebBrowserContextMenuEnabled = false;
            Web.Location = new Point(0, 0);
            Web.MinimumSize = new Size(20, 20);
            Web.Name = "Web";
            Web.ScriptErrorsSuppressed = true;
            Web.Size = new Size(714, 515);
            Web.TabIndex = 0;
            this.AutoScaleDimensions = new SizeF(6f, 13f);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(714, 515);
            this.Controls.Add(Web);
            this.FormBorderStyle = FormBorderStyle.FixedSingle;
            this.Icon = (Icon)resources.GetObject("$this.Icon");
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmMain";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Actualización de software";
            this.ResumeLayout(false);
        }

        [DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && (this.components != null))
                {
                    this.components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        internal virtual WebBrowser Web
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Web;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                // Handlers are rebuilt on each assignment so the old control is detached and the
                // new one attached; the assignment in InitializeComponent is what wires the three
                // navigation events.
                WebBrowserNavigatingEventHandler navigatingHandler = new WebBrowserNavigatingEventHandler(this.Web_Navigating);
                WebBrowserNavigatedEventHandler navigatedHandler = new WebBrowserNavigatedEventHandler(this.Web_Navigated);
                WebBrowserDocumentCompletedEventHandler documentCompletedHandler = new WebBrowserDocumentCompletedEventHandler(this.Web_DocumentCompleted);
                if (this._Web != null)
                {
                    this._Web.Navigating -= navigatingHandler;
                    this._Web.Navigated -= navigatedHandler;
                    this._Web.DocumentCompleted -= documentCompletedHandler;
                }
                this._Web = value;
                if (this._Web != null)
                {
                    this._Web.Navigating += navigatingHandler;
                    this._Web.Navigated += navigatedHandler;
                    this._Web.DocumentCompleted += documentCompletedHandler;
                }
            }
        }

        private WebClient Client
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Client;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                DownloadProgressChangedEventHandler progressChangedHandler = new DownloadProgressChangedEventHandler(this.Client_DownloadProgressChanged);
                AsyncCompletedEventHandler fileCompletedHandler = new AsyncCompletedEventHandler(this.Client_DownloadFileCompleted);
                if (this._Client != null)
                {
                    this._Client.DownloadProgressChanged -= progressChangedHandler;
                    this._Client.DownloadFileCompleted -= fileCompletedHandler;
                }
                this._Client = value;
                if (this._Client != null)
                {
                    this._Client.DownloadProgressChanged += progressChangedHandler;
                    this._Client.DownloadFileCompleted += fileCompletedHandler;
                }
            }
        }

        private void frmMain_Load(object sender, EventArgs e)
        {
            // Registers PreFilterMessage on the application's message loop before any page is
            // shown.
            Application.AddMessageFilter(this);
            this.Client = new WebClient();
            // Arguments expected: [0] application name, [1] local version, [2] version-file URL.
            this.AppName = MyProject.Application.CommandLineArgs[0];
            this.LatestVersionURL = MyProject.Application.CommandLineArgs[2];
            long remoteVersion = this.GetRemoteVersion();
            long localVersion = this.GetLocalVersion();
            // Failures lean toward no update: an unreadable remote version is long.MinValue and an
            // unreadable local one long.MaxValue, so either makes the comparison false and closes
            // the form.
            if (remoteVersion > localVersion)
            {
                this.Visible = true;
                // A blank page is loaded and messages pumped until it completes, so the control is
                // ready before the info page is requested.
                this.Web.Navigate("about:blank");
                while (this.Web.ReadyState != WebBrowserReadyState.Complete)
                {
                    Application.DoEvents();
                }
                this.Web.Navigate(this.InfoURL.Replace("http://", string.Empty));
            }
            else
            {
                this.Close();
            }
        }

        private long GetRemoteVersion()
        {
            string tempFileName = null;
            try
            {
                tempFileName = Path.GetTempFileName();
                this.Client.DownloadFile(this.LatestVersionURL, tempFileName);
                this.InfoURL = MyProject.Computer.FileSystem.ReadAllText(tempFileName).Split(new char[] { '\r' })[1];
                this.DownloadURL = MyProject.Computer.FileSystem.ReadAllText(tempFileName).Split(new char[] { '\r' })[2];
                return this.GetVersionLong(MyProject.Computer.FileSystem.ReadAllText(tempFileName).Split(new char[] { '\r' })[0]);
            }
            catch (Exception)
            {
                return long.MinValue;
            }
            finally
            {
                // GetTempFileName creates the file, so it is deleted even when the download or
                // parsing fails.
                if (tempFileName != null)
                {
                    File.Delete(tempFileName);
                }
            }
        }

        private long GetLocalVersion()
        {
            try
            {
                return this.GetVersionLong(MyProject.Application.CommandLineArgs[1]);
            }
            catch (Exception)
            {
                return long.MaxValue;
            }
        }

        private void WaitForWeb()
        {
            while (this.Web.ReadyState == WebBrowserReadyState.Complete)
            {
                MyProject.Application.DoEvents();
            }
        }

        private bool DownloadAndExecute()
        {
            try
            {
                // The .downloading.mht suffix is what Web_Navigated watches for to start the
                // download; changing the name breaks that step.
                string path = Path.GetTempPath() + ".Downloading.mht";
                // Append is false, so a copy left by an earlier run is overwritten.
                MyProject.Computer.FileSystem.WriteAllBytes(path, My.Resources.Resources.Downloading, false);
                this.Web.Navigate(path);
            }
            catch (Exception)
            {
                return false;
            }
            // True only means the progress page navigation was requested; the download itself
            // begins in Web_Navigated.
            return true;
        }

        public long GetVersionLong(string VersionString)
        {
            double majorAndMinor = (((Conversions.ToDouble(VersionString.Split(new char[] { '.' })[0]) * 1000.0) * 1000.0) * 1000.0) + ((Conversions.ToDouble(VersionString.Split(new char[] { '.' })[1]) * 1000.0) * 1000.0);
            // checked makes a value beyond the long range throw OverflowException; both callers
            // catch it.
            return checked((long) Math.Round((majorAndMinor + ((Conversions.ToDouble(VersionString.Split(new char[] { '.' })[2]) * 1000.0))) + Conversions.ToDouble(VersionString.Split(new char[] { '.' })[3])));
        }

        public void Alert(string Text)
        {
            MessageBox.Show(Text, "ZalleRex Nómina", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
        }

        private void Web_DocumentCompleted(object sender, WebBrowserDocumentCompletedEventArgs e)
        {
            // Fills the [AppName] placeholder in every loaded page, the info page and the progress
            // page alike.
            this.Web.Document.Body.InnerHtml = this.Web.Document.Body.InnerHtml.Replace("[AppName]", this.AppName);
        }

        private void Web_Navigated(object sender, WebBrowserNavigatedEventArgs e)
        {
            MyProject.Application.DoEvents();
            // Only the bundled progress page starts the download, so the page holding the
            // ProgressBar element is already shown when progress events arrive.
            if (e.Url.ToString().ToLower().Contains(".downloading.mht"))
            {
                this.DownloadedPath = Path.GetTempFileName();
                // Returns at once; progress and completion come back through the Client event
                // handlers.
                this.Client.DownloadFileAsync(new Uri(this.DownloadURL), this.DownloadedPath);
            }
        }

        private void Web_Navigating(object sender, WebBrowserNavigatingEventArgs e)
        {
            if (this.BackCancel)
            {
                e.Cancel = true;
            }
            else if (e.Url.ToString().ToLower().Contains("[cancel]"))
            {
                // Pages signal actions through link URLs: [cancel] closes the updater, while a
                // [download] navigation is cancelled and the download flow started instead.
                this.Close();
            }
            else if (e.Url.ToString().ToLower().Contains("[download]"))
            {
                e.Cancel = true;
                if (!this.DownloadAndExecute())
                {
                    this.Alert("No se pudo iniciar la descarga de la actualización.");
                }
            }
        }

        private void Client_DownloadFileCompleted(object sender, AsyncCompletedEventArgs e)
        {
            if ((e.Error != null) || e.Cancelled)
            {
                this.Alert("La descarga de la actualización no se completó; el asistente de instalación no se ejecutará.");
                this.Close();
                return;
            }
            bool signed = false;
            try
            {
                // Any exception, such as a missing wintrust.dll, leaves signed false so the
                // installer is not run.
                signed = IsTrustedSignedFile(this.DownloadedPath);
            }
            catch (Exception)
            {
            }
            if (!signed)
            {
                this.Alert("La actualización descargada no tiene una firma digital válida; el asistente de instalación no se ejecutará.");
                this.Close();
                return;
            }
            string destinationFileName = this.DownloadedPath + ".exe";
            // RenameFile takes only the new file name, so the installer stays in the temp folder
            // at destinationFileName.
            MyProject.Computer.FileSystem.RenameFile(this.DownloadedPath, Path.GetFileName(destinationFileName));
            MessageBox.Show("La descarga de la actualización ha terminado. El asistente de instalación se ejecutará ahora; asegúrese de que no existan programas " + this.AppName + " abiertos en ésta o en otras computadoras dentro de la red.", "Descarga completa.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            // Process.Start does not wait for the installer; closing the main form then ends the
            // updater.
            Process.Start(destinationFileName);
            this.Close();
        }

        // Authenticode check by Windows (WinVerifyTrust, WINTRUST_ACTION_GENERIC_VERIFY_V2, no UI):
        // true only for a file that is signed, unaltered since, and whose signer is trusted. Where
        // wintrust.dll is missing (Mono) the call throws and the caller takes the file as unsigned.
        private static bool IsTrustedSignedFile(string path)
        {
            WINTRUST_FILE_INFO file = new WINTRUST_FILE_INFO();
            // The API reads cbStruct as the structure's size, so it must be the marshalled size.
            file.cbStruct = Marshal.SizeOf(typeof(WINTRUST_FILE_INFO));
            file.pcwszFilePath = path;
            IntPtr pFile = Marshal.AllocHGlobal(file.cbStruct);
            // Copies the struct and its path string into unmanaged memory; DestroyStructure in the
            // finally block frees that string before the block itself is freed.
            Marshal.StructureToPtr(file, pFile, false);
            try
            {
                WINTRUST_DATA data = new WINTRUST_DATA();
                data.cbStruct = Marshal.SizeOf(typeof(WINTRUST_DATA));
                data.dwUIChoice = 2;
                // dwUnionChoice 1 selects the file member of the union, which is why pFile points
                // at the WINTRUST_FILE_INFO block.
                data.dwUnionChoice = 1;
                data.pFile = pFile;
                Guid action = new Guid("00AAC56B-CD44-11d0-8CC2-00C04FC295EE");
                // WinVerifyTrust returns 0 only when verification succeeds; any other code counts
                // as untrusted.
                return WinVerifyTrust(IntPtr.Zero, ref action, ref data) == 0;
            }
            finally
            {
                Marshal.DestroyStructure(pFile, typeof(WINTRUST_FILE_INFO));
                Marshal.FreeHGlobal(pFile);
            }
        }

        [DllImport("wintrust.dll", CharSet = CharSet.Unicode)]
        private static extern int WinVerifyTrust(IntPtr hwnd, ref Guid pgActionID, ref WINTRUST_DATA pWVTData);

        /// <summary>
        /// Field order and Unicode marshalling must match the native structure, since
        /// StructureToPtr copies it field by field.
        /// </summary>
        [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode)]
        private struct WINTRUST_FILE_INFO
        {
            public int cbStruct;
            public string pcwszFilePath;
            public IntPtr hFile;
            public IntPtr pgKnownSubject;
        }

        /// <summary>
        /// Passed by reference with sequential layout, so fields must keep native order; fields not
        /// set stay zero.
        /// </summary>
        [StructLayout(LayoutKind.Sequential)]
        private struct WINTRUST_DATA
        {
            public int cbStruct;
            public IntPtr pPolicyCallbackData;
            public IntPtr pSIPClientData;
            public int dwUIChoice;
            public int fdwRevocationChecks;
            public int dwUnionChoice;
            public IntPtr pFile;
            public int dwStateAction;
            public IntPtr hWVTStateData;
            public IntPtr pwszURLReference;
            public int dwProvFlags;
            public int dwUIContext;
            public IntPtr pSignatureSettings;
        }

        private void Client_DownloadProgressChanged(object sender, DownloadProgressChangedEventArgs e)
        {
            this.UpdateProgressBar(e.ProgressPercentage);
        }

        private void UpdateProgressBar(int ProgressPercentage)
        {
            try
            {
                // The width grows by three per percent, 0 to 300 at 100%. If the page has no
                // ProgressBar element, GetElementById returns null, the call throws and the
                // exception is swallowed, so no progress shows.
                this.Web.Document.GetElementById("ProgressBar").SetAttribute("WIDTH", checked(ProgressPercentage * 3).ToString());
            }
            catch (Exception)
            {
            }
        }
        [DebuggerHidden]
        public bool PreFilterMessage(ref Message m)
        {
            // For key messages the low 16 bits of WParam hold the virtual-key code.
            Keys keys = (Keys) (((long) m.WParam) & 0xffff);
            // 0x100 and 0x101 are WM_KEYDOWN and WM_KEYUP; returning true drops the message, so
            // browser navigation keys never reach the control.
            if (((m.Msg == 0x100) || (m.Msg == 0x101)) && ((((keys == Keys.BrowserBack) || (keys == Keys.BrowserFavorites)) || ((keys == Keys.BrowserForward) || (keys == Keys.BrowserHome))) || (((keys == Keys.BrowserRefresh) || (keys == Keys.BrowserStop)) || (keys == Keys.BrowserSearch))))
            {
                return true;
            }
            if (keys == Keys.Back)
            {
                // True on key down and false on key up; the Backspace message itself still passes
                // on.
                this.BackCancel = m.Msg == 0x100;
            }
            else if (keys == Keys.F5)
            {
                if (m.Msg == 0x100)
                {
                    // Only key down of F5 is dropped, which blocks page refresh.
                    return true;
                }
            }
            else if (keys == Keys.Escape)
            {
                // Escape is not dropped; it only sets the form's DialogResult.
                base.DialogResult = DialogResult.Cancel;
            }
            else if (((m.Msg == 0x100) && MyProject.Computer.Keyboard.CtrlKeyDown) && (((keys != Keys.C) && (keys != Keys.V)) && (keys != Keys.X)))
            {
                // Other Ctrl shortcuts are dropped on key down, leaving copy, paste and cut
                // working.
                return true;
            }
            return false;
        }
    }
}
