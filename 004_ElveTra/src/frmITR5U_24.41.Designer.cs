namespace ElveTra
{
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;
    using FarPoint.Win;
    using FarPoint.Win.Spread;
    using FarPoint.Win.Spread.CellType;
    using Microsoft.VisualBasic.CompilerServices;

    public partial class frmITR5U_24 : Form
    {

        private void sprDeduct9_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprDeduct9;
        }

    }

}
