using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR5_25 : Form
    {
        private void mskShareAOP_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(mskShareAOP.Text) > 100.0)
            {
                MessageBox.Show("Percentage should be less than or equal to 100");
                mskShareAOP.Text = "";
            }
        }
    }
}
