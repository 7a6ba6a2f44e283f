/*
 * Whenever a mouse button is pressed on sprDeduct9, it is stored in TPITRMod1.activeSpread.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR5_25 : Form
    {
        private void sprDeduct9_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDeduct9;
        }
    }
}
