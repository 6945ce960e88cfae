using System;
using System.Windows.Forms;
using i8093W_vbDemo_FullVersion;

namespace i8093W_csDemo_FullVersion
{
    static class Program
    {
        /// <summary>
        /// The main entry point for the application.
        /// </summary>
        [MTAThread]
        static void Main()
        {
            // Runs the message loop on this thread until the main form closes, then returns and
            // the process ends.
            Application.Run(new Form1());
        }
    }
}
