/*
 * Starts the program as a Visual Basic style Windows Forms application. Main sets the text
 * rendering default and then runs the shared MyApplication instance. MyApplication creates
 * Frm_main as the main form, and the process shuts down once that form closes.
 */
using Microsoft.VisualBasic.ApplicationServices;
using Microsoft.VisualBasic.Devices;
using System;
using System.Windows.Forms;

namespace CreateAccdata.My
{
    // What the VB compiler generated for this program as a VB WindowsForms project (My.Computer,
    // My.Application and the entry point that opens Frm_main), built on Microsoft.VisualBasic's own classes.
    internal static class MyProject
    {
        private static readonly Computer computer = new Computer();
        private static readonly MyApplication application = new MyApplication();

        internal static Computer Computer
        {
            get
            {
                return computer;
            }
        }

        internal static MyApplication Application
        {
            get
            {
                return application;
            }
        }
    }

    internal class MyApplication : WindowsFormsApplicationBase
    {
        /// <summary>
        /// Windows authentication mode, so the application's current principal is set from the
        /// Windows user.
        /// </summary>
        public MyApplication() : base(AuthenticationMode.Windows)
        {
            // More than one copy may run at the same time, and each copy opens its own Frm_main.
            IsSingleInstance = false;
            EnableVisualStyles = true;
            SaveMySettingsOnExit = true;
            ShutdownStyle = ShutdownMode.AfterMainFormCloses;
        }

        protected override void OnCreateMainForm()
        {
            MainForm = new Frm_main();
        }

        [STAThread]
        internal static void Main(string[] args)
        {
            // Must run before any window exists, because WinForms throws if this default is
            // changed after the first window is created.
            System.Windows.Forms.Application.SetCompatibleTextRenderingDefault(UseCompatibleTextRendering);
            MyProject.Application.Run(args);
        }
    }
}
