using System;
using System.Windows.Forms;

namespace ElveTra
{
    /// <summary>Start of the program: "TaxPro ITeR 2024.exe AY AssesseeNo ITR-n Licence [import]", the return opens in frmMain.</summary>
    internal static class Program
    {
        [STAThread]
        public static void Main()
        {
            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);
            Application.Run(My.MyProject.Forms.frmMain);
        }
    }
}
