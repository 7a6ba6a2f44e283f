/*
 * Records sprDeduct9 in TPITRMod1.activeSpread whenever a mouse button is pressed over it.
 */
using FarPoint.Win.Spread;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5_24 : Form
    {
        private void sprDeduct9_MouseDown(object sender, MouseEventArgs e)
        {
            // Replaces any previously stored spread, so the most recently pressed grid is the one
            // kept.
            TPITRMod1.activeSpread = sprDeduct9;
        }
    }
}
