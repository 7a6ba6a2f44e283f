using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;

namespace ElveTra
{
	public partial class frmITR5U_25 : Form
	{
		private void sprLTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			TabPage15.Controls.Add(grbITRDetails);
			grbITRDetails.BringToFront();
			grbITRDetails.Visible = true;
			if (e.Row == 13)
			{
				ITRDetailsTag = "LTCG_LandDed";
			}
			else if (e.Row == 15)
			{
				ITRDetailsTag = "LTCG_Land";
			}
			else
			{
				ITRDetailsTag = Conversions.ToString(sprLTCGLand_Sheet1.Cells[e.Row, e.Column].Tag);
			}
			ITRDetailsSheet();
		}
		private void sprITRDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				{
					var withBlock = sprITRDetails_Sheet1;
                    withBlock.RowCount += 1;
				}
			}
		}
		private void sprITRDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			short Col = 1;
			switch (ITRDetailsTag ?? "")
			{
				case "LTCG_Improve":
					{
						Col = 3;
						break;
					}

				case "LTCG_DeemedInc":
					{
						Col = 4;
						break;
					}

				case "LTCG_LandDed":
					{
						Col = 2;
						break;
					}

				case "STCG_DeemedCG":
					{
						Col = 4;
						break;
					}

				case "STCG_LandDed":
					{
						Col = 2;
						break;
					}

				case "PL_OthBadD":
					{
						Col = 9;
						break;
					}

				case "PL_44AE":
					{
						Col = 4;
						break;
					}

				case "STCG_Land":
				case "LTCG_Land":
					{
						Col = 5;
						break;
					}
			}
			txtITRDetails.Text = Conversions.ToString(0);
			var loopTo = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
			for (short i = 0; i <= loopTo; i++)
				txtITRDetails.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, Col].Value)));
		}
	}
}
