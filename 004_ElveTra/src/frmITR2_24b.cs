/*
 * Lets function keys F2 to F11 trigger the form's actions from the keyboard by routing each key to
 * the same click handler that the matching button runs.
 */
using System.Data.OleDb;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR2_24
    {
        /// <summary>
        /// Passes the original sender and key arguments straight to the chosen click handler.
        /// KeyCode holds a single key, so at most one branch runs. Any other key falls through with
        /// no effect.
        /// </summary>
        private void frmITR3_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F2)
            {
                PicFillFrmComputation_Click(sender, e);
            }

            if (e.KeyCode == Keys.F3)
            {
                PicSave_Click(sender, e);
            }

            if (e.KeyCode == Keys.F4)
            {
                PicValidateData_Click(sender, e);
            }

            if (e.KeyCode == Keys.F5)
            {
                PicNonEReturnAckno_Click(sender, e);
            }

            if (e.KeyCode == Keys.F6)
            {
                PicGenerateJson_Click(sender, e);
            }

            if (e.KeyCode == Keys.F7)
            {
                picValidateXML_Click(sender, e);
            }

            if (e.KeyCode == Keys.F8)
            {
                PicPreview_Click(sender, e);
            }

            if (e.KeyCode == Keys.F9)
            {
                PicPrint_Click(sender, e);
            }

            if (e.KeyCode == Keys.F10)
            {
                PicImportXML_Click(sender, e);
            }

            // F11 is the last mapped key. F1 and F12 have no branch here.
            if (e.KeyCode == Keys.F11)
            {
                PicUploadReturn_Click(sender, e);
            }
        }        
    }
}
