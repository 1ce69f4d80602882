// Stand-in for the program's setup file: the update server offers it and the program starts it
// after downloading it. It installs nothing; it only says that it was started.
using System.Windows.Forms;

static class Setup
{
    static void Main()
    {
        MessageBox.Show("The stand-in setup file was started: it installs nothing.", "Setup");
    }
}
