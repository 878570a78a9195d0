using System;
using System.Windows.Forms;

namespace FileReader
{
    /// <summary>
    /// This sample shows how you can use C# to read a specially formed text file and send
    /// the data to Origin COM.
    /// </summary>
    static class Program
    {
        /// <summary>
        /// The main entry point for the application.
        /// </summary>
        [STAThread]
        static void Main()
        {
            // These must be set before the first window is created.
            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false); 
            
            // Blocks until the form closes; FormClosed then releases Origin.
            Application.Run(new MainForm());
        }
    }
}
