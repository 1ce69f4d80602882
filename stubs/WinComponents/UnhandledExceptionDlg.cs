// Stand-in for the outside unhandled-exception dialog component: it catches the errors that nothing
// else handles, names the program and the error, and ends the program when it closes.
using System;
using System.Drawing;
using System.Threading;
using System.Windows.Forms;

namespace UnhandledException
{
    public class SendExceptionClickEventArgs : EventArgs
    {
        public SendExceptionClickEventArgs(Exception unhandledException, bool restartApp)
        {
            UnhandledException = unhandledException;
            RestartApp = restartApp;
        }

        public Exception UnhandledException { get; private set; }

        public bool RestartApp { get; private set; }
    }

    public class UnhandledExceptionDlg
    {
        public delegate void SendExceptionClickHandler(object sender, SendExceptionClickEventArgs args);

        /// <summary>Raised by the dialog's link, to show the error's details.</summary>
        public event SendExceptionClickHandler OnShowErrorReport;

        /// <summary>Raised by the dialog's button, before the program ends.</summary>
        public event SendExceptionClickHandler OnSendExceptionClick;

        /// <summary>The restart check box's first state.</summary>
        public bool RestartApp { get; set; }

        private readonly string appName;

        public UnhandledExceptionDlg(string appName, string version)
        {
            this.appName = appName;
            Application.ThreadException += delegate(object sender, ThreadExceptionEventArgs e) { ShowDialog(e.Exception); };
            AppDomain.CurrentDomain.UnhandledException += delegate(object sender, UnhandledExceptionEventArgs e) { ShowDialog((Exception)e.ExceptionObject); };
        }

        private void ShowDialog(Exception exception)
        {
            Form form = new Form();
            form.Text = appName;
            form.FormBorderStyle = FormBorderStyle.FixedDialog;
            form.StartPosition = FormStartPosition.CenterScreen;
            form.ClientSize = new Size(420, 150);
            Label message = new Label();
            message.Text = appName + " has met an error that it cannot handle:\n" + exception.Message;
            message.SetBounds(12, 12, 396, 60);
            CheckBox restart = new CheckBox();
            restart.Text = "Restart " + appName;
            restart.Checked = RestartApp;
            restart.SetBounds(12, 80, 396, 20);
            LinkLabel details = new LinkLabel();
            details.Text = "Show the error report";
            details.SetBounds(12, 116, 200, 20);
            details.LinkClicked += delegate
            {
                if (OnShowErrorReport != null)
                {
                    OnShowErrorReport(this, new SendExceptionClickEventArgs(exception, restart.Checked));
                }
            };
            Button close = new Button();
            close.Text = "Close";
            close.SetBounds(333, 112, 75, 23);
            close.Click += delegate
            {
                if (OnSendExceptionClick != null)
                {
                    OnSendExceptionClick(this, new SendExceptionClickEventArgs(exception, restart.Checked));
                }
                form.Close();
            };
            form.Controls.AddRange(new Control[] { message, restart, details, close });
            form.ShowDialog();
            Environment.Exit(1);
        }
    }
}
