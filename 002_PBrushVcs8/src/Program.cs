/*
 * Runs the painting form's message loop on a single-threaded apartment thread until the form
 * closes.
 */
using System;
using System.Windows.Forms;

namespace PBrushVcs8
{
    static class Program
    {
        [STAThread]
        static void Main()
        {
            Application.Run(new frmPBrush());
        }
    }
}
