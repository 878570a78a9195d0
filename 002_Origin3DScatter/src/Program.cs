using System;
using System.Windows.Forms;

namespace Origin3DScatter
{
    static class Program
    {
        /// <summary>
        /// The main entry point for the application.
        /// </summary>
        [STAThread]
        static void Main()
        {
            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);
            // Runs the form's message loop on this STA thread, where the Origin COM calls are
            // made.
            Application.Run(new Form3DScatter());
        }
    }
}
