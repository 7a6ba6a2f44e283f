using System.Drawing;
using System.Security.Principal;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_26 : Form
    {
        private void sprSTCGLand_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            TabPage6.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            if (e.Row == 12)
            {
                // STCG_LandDed
                ITRDetailsTag = "STCG_LandDed";
            }
            else if (e.Row == 14)
            {
                // STCG_Land
                ITRDetailsTag = "STCG_Land";
            }
            ITRDetailsSheet();
        }

        private void sprSTCG_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            if (Operators.ConditionalCompareObjectEqual(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag, "STCG_DTAA", false))
            {
                pnlSTCG4.BringToFront();
                pnlSTCG4.Visible = true;
                pnlSTCG4.Size = new Size(879, 196);
                pnlSTCG4.Location = new Point(119, 271);
            }
            else
            {
                TabPage6.Controls.Add(grbITRDetails);
                grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;
                ITRDetailsTag = Conversions.ToString(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag);
                ITRDetailsSheet();
            }
        }

        private void sprLTCG_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            if (Operators.ConditionalCompareObjectEqual(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag, "LTCG_DTAA", false))
            {
                pnlLTCG9.Visible = true;
                pnlLTCG9.Size = new Size(879, 196);
                pnlLTCG9.Location = new Point(119, 271);
                pnlLTCG9.BringToFront();
            }
            else
            {
                TabPage15.Controls.Add(grbITRDetails);
                grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;
                ITRDetailsTag = Conversions.ToString(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag);
                ITRDetailsSheet();
            }
        }

        private void sprLTCGLand_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            TabPage15.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            if (e.Row == 13)
            {
                // LTCG_LandDed
                ITRDetailsTag = "LTCG_LandDed";
            }
            else if (e.Row == 15)
            {
                // LTCG_Land
                ITRDetailsTag = "LTCG_Land";
            }
            else
            {
                ITRDetailsTag = Conversions.ToString(sprLTCGLand_Sheet1.Cells[e.Row, e.Column].Tag);
            }
            ITRDetailsSheet();
        }

        private void sprITRDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
        }

        private void sprITRDetails_Change(object sender, ChangeEventArgs e)
        {
            var i = 1;
            switch (ITRDetailsTag ?? "")
            {
                case "PL_OthBadD":
                    {
                        i = 9;
                        break;
                    }
                case "PL_44AE":
                    {
                        i = 4;
                        break;
                    }
                case "STCG_LandDed":
                    {
                        i = 2;
                        break;
                    }
                case "STCG_Land":
                case "LTCG_Land":
                    {
                        i = 5;
                        break;
                    }
                case "STCG_DeemedCG":
                    {
                        i = 4;
                        break;
                    }
                case "LTCG_Improve":
                    {
                        i = 3;
                        break;
                    }
                case "LTCG_LandDed":
                    {
                        i = 2;
                        break;
                    }
                case "LTCG_DeemedInc":
                    {
                        i = 4;
                        break;
                    }
            }

            txtITRDetails.Text = Conversions.ToString(0);
            var loopTo = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1));
            for (short t = 0, loopTo1 = loopTo; t <= loopTo1; t = checked((short)unchecked(t + 1)))
                txtITRDetails.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[t, i].Value)));
        }
    }
}
