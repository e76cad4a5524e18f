/*
 * Tests the updater's main form, both directly and as a separate process. GetVersionLong turns
 * version strings into numbers that compare in version order. A full run is checked against a
 * local HTTP listener that serves the version file. Private handlers are called through reflection
 * to follow the downloading page's links and to handle a finished download, and a timer closes
 * message boxes so that the modal calls return.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Reflection;
using System.Text;
using System.Threading;
using System.Windows.Forms;
using Chupdater;
using Xunit;

public class ChupdaterTests
{
    [Fact]
    public void GetVersionLongWeighsEachPartByAThousand()
    {
        using (var form = new frmMain())
        {
            // Each of the four parts is weighted by a power of a thousand: 2*1000000000 +
            // 10*1000000 + 3*1000 + 4 = 2010003004.
            Assert.Equal(2010003004L, form.GetVersionLong("2.10.3.4"));
            Assert.True(form.GetVersionLong("1.10.0.0") > form.GetVersionLong("1.9.999.999"));
        }
    }

    /// <summary>
    /// Three parts run past the end of the split array, a letter fails the conversion, and eleven
    /// digits overflow it.
    /// </summary>
    [Theory]
    [InlineData("1.2.3", typeof(IndexOutOfRangeException))]
    [InlineData("1.x.0.0", typeof(InvalidCastException))]
    [InlineData("99999999999.0.0.0", typeof(OverflowException))]
    public void GetVersionLongRejectsAShortOddOrHugeVersion(string version, Type error)
    {
        using (var form = new frmMain())
        {
            Assert.Throws(error, () => form.GetVersionLong(version));
        }
    }

    // Started as ObbeVo's ClsTools.CheckUpdates starts it: "<product name>" <version> <url>.
    // Older or missing (404) version file: it closes by itself. Newer: it stays with its window.
    [Theory]
    [InlineData("1.0.0.0", true)]
    [InlineData(null, true)]
    [InlineData("2.0.0.0", false)]
    public void RunAgainstAVersionFileServedOnThisMachine(string remoteVersion, bool closes)
    {
        var probe = new TcpListener(IPAddress.Loopback, 0);
        probe.Start();
        // HttpListener prefixes must end with a slash, hence the trailing one.
        string site = "http://127.0.0.1:" + ((IPEndPoint)probe.LocalEndpoint).Port + "/";
        probe.Stop();
        var http = new HttpListener();
        http.Prefixes.Add(site);
        http.Start();
        var asked = new ManualResetEventSlim();
        new Thread(() =>
        {
            try
            {
                while (true)
                {
                    HttpListenerContext c = http.GetContext();
                    // Only the version file path sets the event, so the wait below proves that the
                    // updater asked for that file.
                    if (c.Request.Url.AbsolutePath == "/update/lastversion2.php") asked.Set();
                    // The body holds three lines separated by CR: the version, the info page URL
                    // and the setup URL, all pointing at this listener.
                    byte[] body = Encoding.ASCII.GetBytes(remoteVersion + "\r" + site + "info.html\r" + site + "setup.bin");
                    // A null version answers 404 with an empty body, which stands for a missing
                    // version file.
                    if (remoteVersion == null) c.Response.StatusCode = 404;
                    else c.Response.OutputStream.Write(body, 0, body.Length);
                    c.Response.Close();
                }
            }
            catch (Exception) { }
        }) { IsBackground = true }.Start();

        // xunit runs a shadow copy of Chupdater.exe without its dlls: start the one in the output folder.
        string exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Chupdater.exe");
        var start = new ProcessStartInfo("mono", "\"" + exe + "\" \"Payroll App\" 1.5.0.0 " + site + "update/lastversion2.php") { UseShellExecute = false };
        // MONO_IOMAP=all makes Mono ignore differences in path case and separators.
        start.EnvironmentVariables["MONO_IOMAP"] = "all";
        using (Process p = Process.Start(start))
        {
            try
            {
                Assert.True(asked.Wait(60000), "the version file was not asked for");
                if (closes)
                {
                    Assert.True(p.WaitForExit(30000), "it did not close by itself");
                    Assert.Equal(0, p.ExitCode);
                }
                else
                {
                    // Staying open for three seconds counts as not closing by itself.
                    Assert.False(p.WaitForExit(3000), "it closed although the served version is newer");
                }
            }
            finally
            {
                // Kills a process that is still running, so a failed assert does not leave it
                // behind.
                if (!p.HasExited) { p.Kill(); p.WaitForExit(); }
                http.Close();
            }
        }
    }

    // Mono's WebBrowser has no engine, so the page's links are followed by calling the handler.
    [Fact]
    public void DownloadLinkWritesTheDownloadingPageAndCancelCloses()
    {
        MethodInfo navigating = typeof(frmMain).GetMethod("Web_Navigating", BindingFlags.NonPublic | BindingFlags.Instance);
        // Joins the temp folder directly with a file name that begins with a dot; the handler is
        // expected to write the page there.
        string page = Path.GetTempPath() + ".Downloading.mht";
        var form = new frmMain();
        try
        {
            // The link ends in [download]; the sender is passed as null.
            var download = new WebBrowserNavigatingEventArgs(new Uri("http://127.0.0.1/[download]"), "");
            navigating.Invoke(form, new object[] { null, download });
            // The handler cancels the navigation and writes the page itself instead.
            Assert.True(download.Cancel);
            string text = File.ReadAllText(page);
            Assert.Contains("id=\"ProgressBar\"", text);
            Assert.Contains("[AppName]", text);
            navigating.Invoke(form, new object[] { null, new WebBrowserNavigatingEventArgs(new Uri("http://127.0.0.1/[cancel]"), "") });
            Assert.True(form.IsDisposed);
        }
        finally
        {
            // Disposing again is harmless, since the cancel link has already disposed the form.
            form.Dispose();
            File.Delete(page);
        }
    }

    // A download that failed, or that finished without a trusted signature, is not renamed to .exe
    // nor run: the user is told why and the form closes. Message boxes are answered by a timer.
    [Theory]
    [InlineData(true, "no se completó")]
    [InlineData(false, "firma digital")]
    public void AFailedOrUnsignedDownloadIsNotRun(bool failed, string alert)
    {
        MethodInfo completed = typeof(frmMain).GetMethod("Client_DownloadFileCompleted", BindingFlags.NonPublic | BindingFlags.Instance);
        string downloaded = Path.GetTempFileName();
        File.WriteAllText(downloaded, "not an installer");
        var shown = new StringBuilder();
        // A WinForms Timer ticks through this thread's message loop, which the modal message box
        // keeps pumping, so Tick fires while the box is open.
        var answer = new System.Windows.Forms.Timer { Interval = 100 };
        answer.Tick += (s, a) =>
        {
            foreach (Form f in Application.OpenForms)
                if (f.GetType().Name == "MessageBoxForm")
                {
                    // Reads Mono's private msgbox_text field and appends each text followed by a
                    // pipe, then closes one box per tick.
                    shown.Append(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(f)).Append('|');
                    f.Close();
                    return;
                }
        };
        var form = new frmMain();
        try
        {
            // Sets the private DownloadedPath so the handler works on the temporary file.
            typeof(frmMain).GetField("DownloadedPath", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(form, downloaded);
            answer.Start();
            // The failed case carries a WebException; the unsigned case reports no error, but the
            // file is only plain text.
            var e = new System.ComponentModel.AsyncCompletedEventArgs(failed ? new WebException("refused") : null, false, null);
            completed.Invoke(form, new object[] { null, e });
            Assert.False(File.Exists(downloaded + ".exe"), "the download was renamed to .exe");
            Assert.Contains(alert, shown.ToString());
            // The message announcing that the download will run must not appear in either case.
            Assert.DoesNotContain("se ejecutará ahora", shown.ToString());
            Assert.True(form.IsDisposed);
        }
        finally
        {
            answer.Dispose();
            form.Dispose();
            File.Delete(downloaded);
            File.Delete(downloaded + ".exe");
        }
    }
}
