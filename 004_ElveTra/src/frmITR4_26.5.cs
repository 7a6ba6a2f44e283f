/*
 * Moves the form's tab control forward one page per Next click, staying put on the last page.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR4_26 : Form
    {
        private void btnNext_Click(object sender, EventArgs e)
        {
            // With four tabs, index 3 fails the 3 < 3 test, so nothing happens.
            if (TabControl1.SelectedIndex < checked(TabControl1.TabCount - 1))
            {
                TabControl1.SelectTab(checked(TabControl1.SelectedIndex + 1));
            }
        }
    }
}
