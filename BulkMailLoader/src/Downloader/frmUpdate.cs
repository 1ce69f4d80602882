using System;
using System.ComponentModel;
using System.IO;
using System.Net;
using System.Windows.Forms;

namespace BulkMailLoader.Downloader
{
    /// <summary>
    /// Downloads a file in the background with a progress bar, a status line and Cancel, and closes
    /// itself when the file has arrived. Cancel, or closing the dialog, stops the download and keeps
    /// the part already written; with resume set, a later download of the same file asks only for
    /// the rest and appends it. A failed download says why and stays open until it is closed.
    /// </summary>
    public class frmUpdate : Form
    {
        private readonly string url;
        private readonly bool resume;
        private Label labelStatus;
        private ProgressBar progressBar;
        private Button buttonCancel;
        private BackgroundWorker worker;

        public frmUpdate(string url, string saveTo, bool resume)
        {
            InitializeComponent();
            this.url = url;
            this.resume = resume;
            DownloadingTo = saveTo;
        }

        public string DownloadingTo { get; private set; }

        /// <summary>True only when the whole file has arrived.</summary>
        public bool DownloadCompleted { get; private set; }

        private void InitializeComponent()
        {
            this.labelStatus = new Label();
            this.progressBar = new ProgressBar();
            this.buttonCancel = new Button();
            this.worker = new BackgroundWorker();
            this.SuspendLayout();
            this.labelStatus.SetBounds(12, 12, 376, 20);
            this.labelStatus.Name = "labelStatus";
            this.labelStatus.Text = "Connecting...";
            this.progressBar.SetBounds(12, 40, 376, 20);
            this.progressBar.Name = "progressBar";
            this.buttonCancel.SetBounds(313, 72, 75, 23);
            this.buttonCancel.Name = "buttonCancel";
            this.buttonCancel.Text = "Cancel";
            this.buttonCancel.Click += delegate { this.Close(); };
            this.worker.WorkerReportsProgress = true;
            this.worker.WorkerSupportsCancellation = true;
            this.worker.DoWork += new DoWorkEventHandler(this.worker_DoWork);
            this.worker.ProgressChanged += new ProgressChangedEventHandler(this.worker_ProgressChanged);
            this.worker.RunWorkerCompleted += new RunWorkerCompletedEventHandler(this.worker_RunWorkerCompleted);
            this.ClientSize = new System.Drawing.Size(400, 107);
            this.Controls.Add(this.labelStatus);
            this.Controls.Add(this.progressBar);
            this.Controls.Add(this.buttonCancel);
            this.FormBorderStyle = FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmUpdate";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Downloading the update";
            this.Shown += delegate { this.worker.RunWorkerAsync(); };
            this.FormClosing += new FormClosingEventHandler(this.frmUpdate_FormClosing);
            this.ResumeLayout(false);
        }

        private void worker_DoWork(object sender, DoWorkEventArgs e)
        {
            long written = resume && File.Exists(DownloadingTo) ? new FileInfo(DownloadingTo).Length : 0;
            HttpWebResponse response;
            try
            {
                response = Request(written);
            }
            catch (WebException ex) when (written > 0 && ex.Response is HttpWebResponse && ((HttpWebResponse)ex.Response).StatusCode == HttpStatusCode.RequestedRangeNotSatisfiable)
            {
                // The kept part is as long as the served file, or longer: it is downloaded whole again.
                written = 0;
                response = Request(0);
            }
            using (response)
            {
                // A server that ignores the range sends the whole file, which then replaces the part.
                if (response.StatusCode != HttpStatusCode.PartialContent)
                {
                    written = 0;
                }
                long total = written + response.ContentLength;
                using (Stream input = response.GetResponseStream())
                using (FileStream output = new FileStream(DownloadingTo, written > 0 ? FileMode.Append : FileMode.Create))
                {
                    byte[] buffer = new byte[4096];
                    int read;
                    while ((read = input.Read(buffer, 0, buffer.Length)) > 0)
                    {
                        output.Write(buffer, 0, read);
                        written += read;
                        worker.ReportProgress(total > 0 ? (int)(written * 100 / total) : 0, string.Format("{0:N0} of {1:N0} bytes", written, total));
                        if (worker.CancellationPending)
                        {
                            e.Cancel = true;
                            return;
                        }
                    }
                }
                e.Result = response.ContentLength < 0 || written == total;
            }
        }

        /// <summary>Asks for the file from the given byte on.</summary>
        private HttpWebResponse Request(long from)
        {
            HttpWebRequest request = (HttpWebRequest)WebRequest.Create(url);
            if (from > 0)
            {
                request.AddRange(from);
            }
            return (HttpWebResponse)request.GetResponse();
        }

        private void worker_ProgressChanged(object sender, ProgressChangedEventArgs e)
        {
            progressBar.Value = e.ProgressPercentage;
            labelStatus.Text = (string)e.UserState;
        }

        private void worker_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                labelStatus.Text = "The download failed: " + e.Error.Message;
                buttonCancel.Text = "Close";
                return;
            }
            DownloadCompleted = !e.Cancelled && (bool)e.Result;
            Close();
        }

        /// <summary>While the download runs, closing only asks it to stop; it closes when it has.</summary>
        private void frmUpdate_FormClosing(object sender, FormClosingEventArgs e)
        {
            if (worker.IsBusy)
            {
                e.Cancel = true;
                labelStatus.Text = "Cancelling...";
                worker.CancelAsync();
            }
        }
    }
}
