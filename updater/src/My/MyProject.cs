using System;
using System.Windows.Forms;

namespace updater.My
{
    // The part of a VB program's My.Application that Settings.Designer.cs uses, and the start.
    internal sealed class MyApplication
    {
        public bool SaveMySettingsOnExit = true;
        public event EventHandler Shutdown;

        [STAThread]
        static void Main()
        {
            Application.Run(new frmmain());
            MyProject.Application.Shutdown?.Invoke(MyProject.Application, EventArgs.Empty);
        }
    }

    internal static class MyProject
    {
        internal static readonly MyApplication Application = new MyApplication();
    }
}
