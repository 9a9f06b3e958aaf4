/*
 * Runs a new Logup form as the main window on an STA thread.
 */
using System;
using System.Windows.Forms;

namespace Super.ViewModels
{
    static class Program
    {
        [STAThread]
        static void Main()
        {
            Application.Run(new Logup());
        }
    }
}
