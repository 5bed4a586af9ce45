/*
 * Runs a FaxClientEx window until it closes, then exits.
 */
using System;
using System.Windows.Forms;

namespace FaxWSSample
{
    static class Program
    {
        /// <summary>
        /// Windows Forms requires a single-threaded apartment UI thread.
        /// </summary>
        [STAThread]
        static void Main()
        {
            Application.Run(new FaxClientEx());
        }
    }
}
