// Stand-in for the outside splash screen component: a small window with a status line, shown on a
// thread of its own so that the start can go on behind it.
using System.Drawing;
using System.Threading;
using System.Windows.Forms;

namespace SplashScreen
{
    public static class AutoSplashScreen
    {
        private static Form splashForm;
        private static Label statusLabel;

        /// <summary>The splash window while it shows, else null.</summary>
        public static Form SplashForm
        {
            get { return splashForm; }
        }

        public static void ShowSplashScreen()
        {
            if (splashForm != null)
            {
                return;
            }
            ManualResetEvent shown = new ManualResetEvent(false);
            Thread thread = new Thread(delegate()
            {
                Form form = new Form();
                form.FormBorderStyle = FormBorderStyle.None;
                form.StartPosition = FormStartPosition.CenterScreen;
                form.ShowInTaskbar = false;
                form.TopMost = true;
                form.ClientSize = new Size(360, 120);
                form.BackColor = Color.White;
                Label title = new Label();
                title.Text = Application.ProductName;
                title.Font = new Font(FontFamily.GenericSansSerif, 14f, FontStyle.Bold);
                title.SetBounds(16, 24, 328, 32);
                Label status = new Label();
                status.SetBounds(16, 80, 328, 20);
                form.Controls.Add(title);
                form.Controls.Add(status);
                form.Shown += delegate { shown.Set(); };
                statusLabel = status;
                splashForm = form;
                Application.Run(form);
            });
            thread.IsBackground = true;
            thread.SetApartmentState(ApartmentState.STA);
            thread.Start();
            shown.WaitOne();
        }

        public static void SetStatus(string text)
        {
            Form form = splashForm;
            if (form != null)
            {
                form.Invoke((MethodInvoker)delegate { statusLabel.Text = text; });
            }
        }

        public static void CloseForm()
        {
            Form form = splashForm;
            if (form != null)
            {
                splashForm = null;
                form.Invoke((MethodInvoker)form.Close);
            }
        }
    }
}
