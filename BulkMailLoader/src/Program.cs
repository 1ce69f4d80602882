using System;
using System.Collections.Generic;
using System.Windows.Forms;
using EmailAddressFinder;
using SplashScreen;
using System.IO;
using System.Xml.Serialization;
using System.Diagnostics;
using System.Xml;
using System.Globalization;
using System.Threading;


namespace BulkMailLoader
{
    internal static class Program
    {
        #region Main
        /// <summary>
        /// The main entry point for the application.
        /// </summary>
        [STAThread]
        static void Main(string[] args)
        {


            UnhandledException.UnhandledExceptionDlg dlg = new UnhandledException.UnhandledExceptionDlg("Email List Extractor", "5");
            dlg.RestartApp = false;

            dlg.OnShowErrorReport +=
                new UnhandledException.UnhandledExceptionDlg.SendExceptionClickHandler(delegate(object sender, UnhandledException.SendExceptionClickEventArgs ar)
                {
                    MessageBox.Show(EmailAddressFinder.Properties.Resources.AppUnhnadleError + ":\n" +
                        ar.UnhandledException.Message + "\n" +
                        ar.UnhandledException.StackTrace + "\n" +
                        (ar.RestartApp ? EmailAddressFinder.Properties.Resources.AppWillRestart : EmailAddressFinder.Properties.Resources.AppWillShutDown)
                        );
                });
            dlg.OnSendExceptionClick += new UnhandledException.UnhandledExceptionDlg.SendExceptionClickHandler(delegate(object sender, UnhandledException.SendExceptionClickEventArgs ar)
                {
                    if (ar.RestartApp)
                    {
                        System.Diagnostics.Process.Start(Application.ExecutablePath);
                    }
                });

            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);

#if !DEBUG
            SplashScreen.AutoSplashScreen.ShowSplashScreen();
            SplashScreen.AutoSplashScreen.SetStatus("Looking for update...");
#endif
            
            bool StartInstalled = true;
            string AvailableVersion = null;
            string UrlToDownLoad = null;
            string CurrentVersion = null;

            QUARITIXAutoUpdater.AutoUpdateConfig autoUpdate = new QUARITIXAutoUpdater.AutoUpdateConfig();
            if (autoUpdate.LoadConfig("https://www.extractor-updates.example/AppUpdaters/EmailListExtractorUpdateVersionv1.xml"))
            {
                
                AvailableVersion = autoUpdate.AvailableVersion;
                UrlToDownLoad = autoUpdate.AppFileURL;
                string appFilename = autoUpdate.AppFileName;
                if (autoUpdate.LoadLocalConfig(Application.StartupPath + "\\EmailListExtractorCurrentVersion.xml"))
                {
                    CurrentVersion = autoUpdate.AppCurrentVersion;

                    Version versionCurrentVersion = new Version(CurrentVersion);
                    Version versionAvailableVersion = new Version(AvailableVersion);

                    if (versionCurrentVersion < versionAvailableVersion)
                    {
                        //chance of user quitting
                        frmUpdateDownloadOptions frmOption = new frmUpdateDownloadOptions();
                        if (frmOption.ShowDialog() == DialogResult.OK)
                        {
                            if (frmOption.rbDownloadAndInstallNow.Checked)
                            {
                                //proceed with automaticly downloading
                                BulkMailLoader.Downloader.frmUpdate frmUpdate = new Downloader.frmUpdate(UrlToDownLoad, frmOption.PathToSaveFile + "\\" +appFilename,true);
                                frmUpdate.Focus();
                                frmUpdate.ShowDialog();

                                if (frmUpdate.DownloadCompleted)
                                {
                                    StartInstalled = false;
                                    Process.Start(frmUpdate.DownloadingTo);
                                    AutoSplashScreen.CloseForm();
                                }
                                else
                                {
                                    Control.CheckForIllegalCrossThreadCalls = false;
                                    if (MessageBox.Show(AutoSplashScreen.SplashForm, "Download cancelled. Would you like to delete the file or Continue the download later? Click no if you want to continue later.", "Download cancelled", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                                    {
                                        if (File.Exists(frmUpdate.DownloadingTo))
                                        {
                                            File.Delete(frmUpdate.DownloadingTo);
                                        }
                                    }
                                }
                            }
                            else if (frmOption.rbDownloadAndInstallAfter.Checked)
                            {
                                //open in the default browser
                                Process.Start(UrlToDownLoad);
                                //allow application to start normally
                                StartInstalled = true;
                            }
                        }

                    }
                }
            }


            if (StartInstalled)
            {
                DoStartup(args);
            }
#if !DEBUG
            Thread thread = new Thread(delegate() { Environment.Exit(1); });
                thread.Start();
                thread.Join();
#endif
        }
        #endregion

        internal static bool AppInstanceInProgress()
        {
            Process proc = Process.GetCurrentProcess();
            Process[] aProcs = Process.GetProcessesByName(proc.ProcessName);
            //If there are more than one, than it is already running.
            if (aProcs.Length > 1)
            {
                return true;
            }
            return false;
        }

        private static void DoStartup(string[] args)
        {
            string arguments = string.Empty;
            if (args != null)
            {
                foreach (string arg in args)
                {
                    arguments += " " + arg;
                }
                arguments = arguments.Trim();
            }

            try
            {
                string finalPath = Application.UserAppDataPath + "\\..\\" + "EmailAddressFinderSettings.xml";

                if (System.IO.File.Exists(finalPath))
                {
                    //Load Settings
                    EmailAddressFinder.AppSettings _appSettings;
                    XmlSerializer xmlReader = new XmlSerializer(typeof(EmailAddressFinder.AppSettings));
                    using (System.IO.TextReader tr = new System.IO.StreamReader(finalPath))
                    {
                        XmlTextReader tReader = new XmlTextReader(tr);
                        tReader.XmlResolver = null;
                        _appSettings = (AppSettings)xmlReader.Deserialize(tReader);
                    }

                    //now set the language
                    if (_appSettings.ProgramUILanguage == "fr")
                    {
                        //set program UI language
                        Thread.CurrentThread.CurrentUICulture = new System.Globalization.CultureInfo("fr");
                    }
                    else if (_appSettings.ProgramUILanguage == "en")
                    {
                        //set program UI language
                        Thread.CurrentThread.CurrentUICulture = new System.Globalization.CultureInfo("en");
                    }
                    else if (_appSettings.ProgramUILanguage == "es")
                    {
                        //set program UI language
                        Thread.CurrentThread.CurrentUICulture = new System.Globalization.CultureInfo("es");
                    }
                }
                else //set the UI language
                {
                    //set program UI language to system default
                    CultureInfo Culture = CultureInfo.CurrentCulture;
                    Thread.CurrentThread.CurrentUICulture = new CultureInfo(Culture.LCID);
                }
            }
            catch (Exception)
            {
                
            }
            finally
            {
                Application.Run(new frmMain(arguments));
            }

        }

    }
}
