/*
 * Runs the message loop on the editor window, so the application ends when that window closes.
 */
using System;
using System.Windows.Forms;

namespace HTML_editor
{
    internal static class Program
    {
        [STAThread]
        private static void Main()
        {
            Application.Run(My.MyProject.Forms.Form1);
        }
    }
}
