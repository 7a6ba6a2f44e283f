using System;
using System.Drawing;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_24 : Form
    {
        private void sprSTCG_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            if (e.Row == 57)
            {
                pnlSTCG4.BringToFront();
                pnlSTCG4.Visible = true;
                pnlSTCG4.Location = new Point(158, 407);
                pnlSTCG4.Size = new Size(908, 213);
                return;
            }
            TabPage6.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag);
            ITRDetailsSheet();
        }

        private void sprLTCG_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            if (Conversions.ToString(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag) == "LTCG_DTAA")
            {
                pnlLTCG9.Visible = true;
                pnlLTCG9.Size = new Size(908, 213);
                pnlLTCG9.Location = new Point(6, 426);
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

        private void sprLTCG_MouseEnter(object sender, EventArgs e)
        {
            sprLTCG.Height = TabPage15.Height - 200;
        }

        private void sprSTCG_MouseEnter(object sender, EventArgs e)
        {
            sprSTCG.Height = TabPage15.Height - 200;
        }

        private void sprLTCGLand_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            TabPage15.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            if (Conversions.ToDouble(e.Row) == 12.0d)
            {
                ITRDetailsTag = "LTCG_LandDed";
            }
            else if (Conversions.ToDouble(e.Row) == 8.0d)
            {
                ITRDetailsTag = Conversions.ToString(sprLTCGLand_Sheet1.Cells[e.Row, 3].Tag);
            }
            else
            {
                ITRDetailsTag = "LTCG_Land";
            }

            ITRDetailsSheet();
        }

        private void sprITRDetails_Change(object sender, ChangeEventArgs e)
        {
            short ssum = 1;
            switch (ITRDetailsTag ?? "")
            {
                case "Sal_89A":
                    {
                        ssum = 2;
                        break;
                    }

                case "LTCG_Improve":
                    {
                        ssum = 3;
                        break;
                    }

                case "LTCG_DeemedInc":
                case "STCG_DeemedCG":
                    {
                        ssum = 4;
                        break;
                    }

                case "ESOP":
                case "LTCG_LandDed":
                case "STCG_LandDed":
                    {
                        ssum = 2;
                        break;
                    }

                case "PL_OthBadD":
                    {
                        ssum = 9;
                        break;
                    }

                case "PL_44AE":
                    {
                        ssum = 4;
                        break;
                    }

                case "STCG_Land":
                case "LTCG_Land":
                    {
                        ssum = 5;
                        break;
                    }
            }

            txtITRDetails.Text = Conversions.ToString(0);

            for (short ival = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1)), loopTo = ival, i = 0; i <= loopTo; i = checked((short)(i + 1)))
                txtITRDetails.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text) + Conversion.Val(sprITRDetails_Sheet1.Cells[(int)i, (int)ssum].Value));
        }
    }
}
