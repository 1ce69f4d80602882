using System;
using System.IO;
using System.Net;
using System.Windows.Forms;
using BulkMailLoader.Downloader;
using QUARITIXAutoUpdater;
using Xunit;

namespace BulkMailLoader.Tests
{
    /// <summary>
    /// The update check and download as Program runs them, against the stand-in update server that
    /// http_proxy points at.
    /// </summary>
    public class UpdateTests
    {
        private const string UpdateUrl = "https://www.extractor-updates.example/AppUpdaters/EmailListExtractorUpdateVersionv1.xml";
        private static readonly string Folder = Path.GetDirectoryName(typeof(AutoUpdateConfig).Assembly.Location);
        private static readonly string ServedFolder = Path.Combine(Folder, "../../../../../stubs/update-server/www");

        [Fact]
        public void TheServerOffersANewerVersionThanTheShippedOne()
        {
            AutoUpdateConfig autoUpdate = new AutoUpdateConfig();
            Assert.True(autoUpdate.LoadConfig(UpdateUrl));
            Assert.True(autoUpdate.LoadLocalConfig(Folder + "\\EmailListExtractorCurrentVersion.xml"));
            // Version compares field by field, so 1.10 counts as newer than 1.9, which a plain
            // string comparison would not give.
            Assert.True(new Version(autoUpdate.AppCurrentVersion) < new Version(autoUpdate.AvailableVersion));
            // A served file's path is the URL's path without its leading slash, placed under
            // ServedFolder, e.g. /downloads/EmailListExtractorSetup.exe.
            Assert.True(File.Exists(Path.Combine(ServedFolder, new Uri(autoUpdate.AppFileURL).AbsolutePath.Substring(1))));
            Assert.Equal("EmailListExtractorSetup.exe", autoUpdate.AppFileName);
        }

        [Fact]
        public void AnUnreachableServerAMissingFileOrASetupFileOverPlainHttpGivesFalse()
        {
            IWebProxy proxy = WebRequest.DefaultWebProxy;
            // With no proxy, WebClient tries the .example host directly, which cannot be reached,
            // so LoadConfig catches the failure and gives false.
            WebRequest.DefaultWebProxy = null;
            try
            {
                Assert.False(new AutoUpdateConfig().LoadConfig(UpdateUrl));
            }
            finally
            {
                WebRequest.DefaultWebProxy = proxy;
            }
            Assert.False(new AutoUpdateConfig().LoadLocalConfig(Path.Combine(ServedFolder, "missing.xml")));

            string plain = Path.GetTempFileName();
            // A file: URI lets WebClient read this copy. It parses fully, so the false result
            // comes only from the https: scheme check on AppFileURL.
            File.WriteAllText(plain, File.ReadAllText(Path.Combine(ServedFolder, "AppUpdaters/EmailListExtractorUpdateVersionv1.xml")).Replace("https:", "http:"));
            Assert.False(new AutoUpdateConfig().LoadConfig(new Uri(plain).AbsoluteUri));
        }

        /// <summary>Shows the download dialog; press, when given, is called on it every 50 ms until it closes.</summary>
        private static frmUpdate Download(string url, string saveTo, Action<frmUpdate> press)
        {
            frmUpdate dialog = new frmUpdate(url, saveTo, true);
            // This is the Windows Forms timer, which ticks on the UI thread inside ShowDialog's
            // message loop, so press can touch the dialog's controls; it is disposed once the
            // dialog has closed.
            Timer timer = new Timer { Interval = 50 };
            timer.Tick += delegate { if (press != null) press(dialog); };
            timer.Start();
            dialog.ShowDialog();
            timer.Dispose();
            return dialog;
        }

        private static Control Find(Form form, string name)
        {
            // Searches nested controls too; indexing [0] throws when no control has that name, so
            // the names set in frmUpdate's InitializeComponent must match.
            return form.Controls.Find(name, true)[0];
        }

        [Fact]
        public void ADownloadCompletesOrIsCancelledAndResumed()
        {
            string url = "https://www.extractor-updates.example/downloads/EmailListExtractorSetup.exe";
            byte[] served = File.ReadAllBytes(Path.Combine(ServedFolder, "downloads/EmailListExtractorSetup.exe"));
            // GetTempFileName creates an empty file: whole starts empty and part starts absent,
            // and both give a kept length of 0, so the first download of each fetches everything.
            string whole = Path.GetTempFileName(), part = Path.GetTempFileName();
            File.Delete(part);

            // On the second pass frmUpdate's 416 handler restarts at byte 0 and opens the file
            // with FileMode.Create, so the result is still exactly the served bytes rather than a
            // doubled file.
            for (int time = 0; time < 2; time++)
            {
                // The second time, the kept file is already whole: the server refuses the range.
                Assert.True(Download(url, whole, null).DownloadCompleted);
                Assert.Equal(served, File.ReadAllBytes(whole));
            }

            frmUpdate cancelled = Download(url, part, delegate(frmUpdate dialog)
            {
                // The value rises above 0 once written*100/total reaches 1; for example, the first
                // 4,096-byte chunk of a 200,000-byte file gives 2. Later ticks may click again,
                // which only repeats the cancel request.
                if (((ProgressBar)Find(dialog, "progressBar")).Value > 0) ((Button)Find(dialog, "buttonCancel")).PerformClick();
            });
            Assert.False(cancelled.DownloadCompleted);
            Assert.InRange(new FileInfo(part).Length, 1, served.Length - 1);

            // A mark in the kept part shows that only the rest is fetched again.
            byte[] kept = File.ReadAllBytes(part);
            kept[0] ^= 0xFF;
            File.WriteAllBytes(part, kept);
            Assert.True(Download(url, part, null).DownloadCompleted);
            byte[] resumed = File.ReadAllBytes(part);
            // Flipping byte 0 back removes the mark. A full download would have rewritten that
            // byte, so the result equals served only if the rest alone was appended.
            resumed[0] ^= 0xFF;
            Assert.Equal(served, resumed);
        }

        [Fact]
        public void AFailedDownloadSaysWhyAndIsNotCompleted()
        {
            string status = null;
            frmUpdate failed = Download("https://www.extractor-updates.example/downloads/missing.exe", Path.GetTempFileName(), delegate(frmUpdate dialog)
            {
                Button close = (Button)Find(dialog, "buttonCancel");
                // The button reads Close only after RunWorkerCompleted has put the failure message
                // in the status line, so the status read here holds the error.
                if (close.Text == "Close")
                {
                    status = Find(dialog, "labelStatus").Text;
                    close.PerformClick();
                }
            });
            // The error branch in RunWorkerCompleted returns before DownloadCompleted is set, so
            // it keeps its default, false.
            Assert.False(failed.DownloadCompleted);
            Assert.Contains("404", status);
        }
    }
}
