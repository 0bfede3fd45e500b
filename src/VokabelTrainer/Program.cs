/*
 * Runs the message loop on the trainer's start window.
 */
using System;
using System.Windows.Forms;

namespace VokabelTrainer
{
    static class Program
    {
        [STAThread]
        static void Main()
        {
            Application.Run(new StartForm());
        }
    }
}
