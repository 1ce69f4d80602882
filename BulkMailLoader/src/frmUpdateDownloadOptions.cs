/*
 * Offers four ways to handle an available update and places itself at the lower right of the
 * primary screen when it loads. Two choices end the dialog with DialogResult.OK:
 * rbDownloadAndInstallNow, but only once a folder is picked in the folder browser, and
 * rbDownloadAndInstallAfter. A caller tells those two apart by the public radio buttons' Checked
 * state and by PathToSaveFile, which only the first sets. The web page choice and the details link
 * open the update page, and the web page choice and the last choice close without OK.
 */
using System;
using System.Windows.Forms;
using System.Drawing;

namespace BulkMailLoader
{
    /// <summary>
    /// Summary description for frmUpdateDownloadOptions.
    /// </summary>
    public class frmUpdateDownloadOptions : System.Windows.Forms.Form
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        private SaveFileDialog saveFileDialog1;
        

        private string AppFileURLToDownload;
        private System.Windows.Forms.Label label1;
        public System.Windows.Forms.RadioButton rbDownloadAndInstallNow;
        public System.Windows.Forms.RadioButton rbDownloadAndInstallAfter;
        public System.Windows.Forms.RadioButton rbDownloadAndInstallDiscart;
        public System.Windows.Forms.RadioButton rbDownloadAndInstallWebPage;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Button buttonOk;
        private LinkLabel linkLabelDetails;
        private FolderBrowserDialog folderBrowserDialog1;
        private string pathToSaveFile;

        protected override void Dispose( bool disposing )
        {
            if( disposing )
            {
                if (components != null) 
                {
                    components.Dispose();
                }
            }
            base.Dispose( disposing );
        }

        #region Windows Form Designer generated code
        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmUpdateDownloadOptions));
            this.saveFileDialog1 = new System.Windows.Forms.SaveFileDialog();
            this.label1 = new System.Windows.Forms.Label();
            this.rbDownloadAndInstallNow = new System.Windows.Forms.RadioButton();
            this.rbDownloadAndInstallAfter = new System.Windows.Forms.RadioButton();
            this.rbDownloadAndInstallDiscart = new System.Windows.Forms.RadioButton();
            this.label2 = new System.Windows.Forms.Label();
            this.buttonOk = new System.Windows.Forms.Button();
            this.linkLabelDetails = new System.Windows.Forms.LinkLabel();
            this.rbDownloadAndInstallWebPage = new System.Windows.Forms.RadioButton();
            this.folderBrowserDialog1 = new System.Windows.Forms.FolderBrowserDialog();
            this.SuspendLayout();
            // 
            // saveFileDialog1
            // 
            this.saveFileDialog1.DefaultExt = "*.exe";
            resources.ApplyResources(this.saveFileDialog1, "saveFileDialog1");
            // 
            // label1
            // 
            resources.ApplyResources(this.label1, "label1");
            this.label1.Name = "label1";
            // 
            // rbDownloadAndInstallNow
            // 
            resources.ApplyResources(this.rbDownloadAndInstallNow, "rbDownloadAndInstallNow");
            this.rbDownloadAndInstallNow.Checked = true;
            this.rbDownloadAndInstallNow.Name = "rbDownloadAndInstallNow";
            this.rbDownloadAndInstallNow.TabStop = true;
            this.rbDownloadAndInstallNow.UseVisualStyleBackColor = true;
            // 
            // rbDownloadAndInstallAfter
            // 
            resources.ApplyResources(this.rbDownloadAndInstallAfter, "rbDownloadAndInstallAfter");
            this.rbDownloadAndInstallAfter.Name = "rbDownloadAndInstallAfter";
            this.rbDownloadAndInstallAfter.UseVisualStyleBackColor = true;
            // 
            // rbDownloadAndInstallDiscart
            // 
            resources.ApplyResources(this.rbDownloadAndInstallDiscart, "rbDownloadAndInstallDiscart");
            this.rbDownloadAndInstallDiscart.Name = "rbDownloadAndInstallDiscart";
            this.rbDownloadAndInstallDiscart.UseVisualStyleBackColor = true;
            // 
            // label2
            // 
            this.label2.BackColor = System.Drawing.SystemColors.ControlDark;
            this.label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.label2, "label2");
            this.label2.Name = "label2";
            // 
            // buttonOk
            // 
            resources.ApplyResources(this.buttonOk, "buttonOk");
            this.buttonOk.Name = "buttonOk";
            this.buttonOk.UseVisualStyleBackColor = true;
            this.buttonOk.Click += new System.EventHandler(this.buttonOk_Click);
            // 
            // linkLabelDetails
            // 
            resources.ApplyResources(this.linkLabelDetails, "linkLabelDetails");
            this.linkLabelDetails.Name = "linkLabelDetails";
            this.linkLabelDetails.TabStop = true;
            this.linkLabelDetails.LinkClicked += new System.Windows.Forms.LinkLabelLinkClickedEventHandler(this.linkLabelDetails_LinkClicked);
            // 
            // rbDownloadAndInstallWebPage
            // 
            resources.ApplyResources(this.rbDownloadAndInstallWebPage, "rbDownloadAndInstallWebPage");
            this.rbDownloadAndInstallWebPage.Name = "rbDownloadAndInstallWebPage";
            this.rbDownloadAndInstallWebPage.UseVisualStyleBackColor = true;
            // 
            // frmUpdateDownloadOptions
            // 
            resources.ApplyResources(this, "$this");
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.rbDownloadAndInstallWebPage);
            this.Controls.Add(this.linkLabelDetails);
            this.Controls.Add(this.buttonOk);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.rbDownloadAndInstallDiscart);
            this.Controls.Add(this.rbDownloadAndInstallAfter);
            this.Controls.Add(this.rbDownloadAndInstallNow);
            this.Controls.Add(this.label1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmUpdateDownloadOptions";
            this.TopMost = true;
            this.Load += new System.EventHandler(this.frmUpdateDownloadOptions_Load);
            this.ResumeLayout(false);
            this.PerformLayout();

        }
        #endregion

        /// <summary>
        /// The folder, not a file, picked in the folder browser for rbDownloadAndInstallNow; null
        /// for every other choice, or when that browser was cancelled.
        /// </summary>
        public string PathToSaveFile
        {
            get
            {
                return this.pathToSaveFile;
            }
        }
        public frmUpdateDownloadOptions(string appFileURLToDownload)
        {
            //
            // Required for Windows Form Designer support
            //
            InitializeComponent();

            this.AppFileURLToDownload = appFileURLToDownload;
        }


        public frmUpdateDownloadOptions()
        {
            //
            // Required for Windows Form Designer support
            //
            InitializeComponent();
        }

        private void linkLabelDetails_LinkClicked(object sender, System.Windows.Forms.LinkLabelLinkClickedEventArgs e)
        {
            // TopMost keeps this form above other windows, so it is turned off before the page
            // opens; nothing turns it back on while the form stays open.
            this.TopMost = false;
            System.Diagnostics.Process.Start("http://www.extractor-updates.example/index.php/email-list-extractor-updates.html");
        }

        private void buttonOk_Click(object sender, System.EventArgs e)
        {
            if (rbDownloadAndInstallNow.Checked)
            {
                folderBrowserDialog1.Description = "Please select the path to save the file";
                // Cancelling the folder browser skips both assignments, so the Close below ends
                // the dialog without OK and PathToSaveFile stays null.
                if (folderBrowserDialog1.ShowDialog() == DialogResult.OK)
                {
                    this.pathToSaveFile = folderBrowserDialog1.SelectedPath;
                    this.DialogResult = DialogResult.OK;
                }
                this.Close();
            }
            else if (rbDownloadAndInstallAfter.Checked)
            {
                // When the form was shown with ShowDialog, setting DialogResult closes it, so this
                // branch needs no Close; PathToSaveFile stays null.
                this.DialogResult = DialogResult.OK;
                
            }
            else if (rbDownloadAndInstallWebPage.Checked)
            {
                System.Diagnostics.Process.Start("http://www.extractor-updates.example/index.php/email-list-extractor-updates.html");
                this.Close();
            }
            else
            {
                this.Close();
            }
        }

        private void frmUpdateDownloadOptions_Load(object sender, EventArgs e)
        {
            Rectangle r = Screen.PrimaryScreen.WorkingArea;


            // Offsets the working area's size by the form's size: a 1920 by 1040 area and a 400 by
            // 200 form give the location (1520, 840), so the form's lower right corner meets the
            // area's width and height.
            Point pto = new Point(r.Width, r.Height);
            pto.Offset(-this.Size.Width,-this.Size.Height);

            this.Location = pto;
        }

    }
}
