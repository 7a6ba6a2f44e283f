/*
 * Stores sprDeduct9 in TPITRMod1.activeSpread whenever a mouse button is pressed over that spread.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR5_26 : Form
    {
        private void sprDeduct9_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDeduct9;
        }
    }
}
