using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR7U_24 : Form
	{
		private void sprLTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			for (i = 4; i <= sprLTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
			{
				sprLTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, i].Value);
				sprLTCGLand_Sheet1.Cells[11, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[10, i].Value);
				if (Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) > 0 & (Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value)))
				{
					sprLTCGLand_Sheet1.Cells[13, i].Value = 0;
				}
				else
				{
					sprLTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value);
				}
			}
			CalculateTotalCG();
		}
		private void sprSTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			for (i = 4; i <= sprSTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
			{
				sprSTCGLand_Sheet1.Cells[9, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[8, i].Value);
				sprSTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[9, i].Value);
				if (Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value) > 0 & (Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value) > Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value)))
				{
					sprSTCGLand_Sheet1.Cells[12, i].Value = 0;
				}
				else
				{
					sprSTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value);
				}
			}
			CalculateTotalCG();
		}
		private void sprSTCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			CalculateTotalCG();
		}
		private void CalculateTotalCG()
        {
			double dblSTCGTDS, dblLTCGTDS, dblLTCGTDSLand;
			double dblTotalSTCG = 0;
			double dblTotalLTCG = 0;
			dblSTCGTDS = 0;
			dblLTCGTDS = 0;
			dblLTCGTDSLand = 0;
			for (short j = 4; j <= (short)(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1); j = (short)unchecked(j + 1))
			{
				dblLTCGTDSLand = dblLTCGTDSLand + Conversion.Val(sprSTCGLand_Sheet1.Cells[12, j].Value);
			}
            txtTotalCGSTCG.Text = Conversions.ToString(dblLTCGTDSLand + Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[13, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[31, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[48, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[52, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[53, 4].Value) - Conversion.Val(sprSTCG_Sheet1.Cells[57, 4].Value));
			dblSTCGTDS = Conversion.Val(sprSTCG_Sheet1.Cells[13, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[54, 4].Value);
			dblLTCGTDS = Conversion.Val(sprSTCG_Sheet1.Cells[31, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[55, 4].Value);
			dblLTCGTDSLand = dblLTCGTDSLand + Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[48, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[52, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[56, 4].Value);
			if (dblSTCGTDS < 0)
			{
				sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(-dblSTCGTDS);
				sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
			}
			else
			{
				sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(dblSTCGTDS);
			}
			if (dblLTCGTDS < 0)
			{
				sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(-dblLTCGTDS);
				sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
			}
			else
			{
				sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(dblLTCGTDS);
			}
			if (dblLTCGTDSLand < 0)
			{
				sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(-dblLTCGTDSLand);
				sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
			}
			else
			{
				sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(dblLTCGTDSLand);
			}
			for (short j = 4; j <= (short)(sprLTCGLand_Sheet1.NonEmptyColumnCount - 1); j = (short)unchecked(j + 1)) {
				dblTotalSTCG = dblTotalSTCG + Conversion.Val(sprLTCGLand_Sheet1.Cells[13, j].Value); }

			dblTotalSTCG = dblTotalSTCG + Conversion.Val(sprLTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[44, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[81, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[96, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[100, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[104, 4].Value);
			dblTotalLTCG = Conversion.Val(sprLTCG_Sheet1.Cells[25, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[40, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[59, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[74, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[78, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[102, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[103, 4].Value);
			txtTotalLTCG.Text = Conversions.ToString(dblTotalSTCG + dblTotalLTCG);
			if (dblTotalLTCG < 0)
			{
				sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(-dblTotalLTCG);
				sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
			}
			else
			{
				sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(dblTotalLTCG);
			}
			if (dblTotalSTCG < 0)
			{
				sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(-dblTotalSTCG);
				sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
			}
			else
			{
				sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(dblTotalSTCG);
			}
			CGSetOff();
			sprCGSetOffLOsses_Change(null, null);
		}
		private void CGSetOff()
        {
			double dblSTCGOF, dblSTCGCF, dblLTCGBF, dblLTCGCF, dblSTCGB, dblSTCGO, dblLTCGB, dblLTCGO;
			dblLTCGBF = 0;
			dblSTCGOF = 0;
			dblSTCGCF = 0;
			dblLTCGCF = 0;
			dblSTCGB = 0;
			dblSTCGO = 0;
			dblLTCGB = 0;
			dblLTCGO = 0;
			dblLTCGBF = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
			Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value);
			dblSTCGOF = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);
			Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value);
			dblLTCGO = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);
			dblSTCGO = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);
			Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value);
			for (int row = 1; row <= 7; row++)
			{
				sprCGSetOffLOsses_Sheet1.Cells[row, 3].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[row, 4].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[row, 5].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[row, 7].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[row, 8].Text = "";
			}
			dblSTCGCF = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
			dblSTCGB = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
			dblLTCGB = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
			dblLTCGCF = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
			if (dblLTCGBF > 0)
			{
				if (dblSTCGB > 0)
				{
					if (dblSTCGB >= dblLTCGBF)
					{
						sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = dblLTCGBF;
						dblSTCGB = dblSTCGB - dblLTCGBF;
						dblLTCGBF = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = dblSTCGB;
						dblLTCGBF = dblLTCGBF - dblSTCGB;
						dblSTCGB = 0;
					}
				}
				if (dblLTCGBF > 0 && dblLTCGCF > 0)
				{
					if (dblLTCGCF >= dblLTCGBF)
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = dblLTCGBF;
						dblLTCGCF = dblLTCGCF - dblLTCGBF;
						dblLTCGBF = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = dblLTCGCF;
						dblLTCGBF = dblLTCGBF - dblLTCGCF;
						dblLTCGCF = 0;
					}
				}
				if (dblLTCGBF > 0 && dblLTCGB > 0)
				{
					if (dblLTCGB >= dblLTCGBF)
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = dblLTCGBF;
						dblLTCGB = dblLTCGB - dblLTCGBF;
						dblLTCGBF = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = dblLTCGB;
						dblLTCGBF = dblLTCGBF - dblLTCGB;
						dblLTCGB = 0;
					}
				}
			}
			if (dblSTCGOF > 0)
			{
				if (dblSTCGOF > 0 && dblLTCGCF > 0)
				{
					if (dblLTCGCF >= dblSTCGOF)
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = dblSTCGOF;
						dblLTCGCF = dblLTCGCF - dblSTCGOF;
						dblSTCGOF = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = dblLTCGCF;
						dblSTCGOF = dblSTCGOF - dblLTCGCF;
						dblLTCGCF = 0;
					}
				}
				if (dblSTCGCF > 0)
				{
					if (dblSTCGCF >= dblSTCGOF)
					{
						sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = dblSTCGOF;
						dblSTCGCF = dblSTCGCF - dblSTCGOF;
						dblSTCGOF = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = dblSTCGCF;
						dblSTCGOF = dblSTCGOF - dblSTCGCF;
						dblSTCGCF = 0;
					}
				}
				if (dblSTCGOF > 0 && dblLTCGB > 0)
				{
					if (dblLTCGB >= dblSTCGOF)
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = dblSTCGOF;
						dblLTCGB = dblLTCGB - dblSTCGOF;
						dblSTCGOF = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = dblLTCGB;
						dblSTCGOF = dblSTCGOF - dblLTCGB;
						dblLTCGB = 0;
					}
				}
			}
			if (dblLTCGO > 0)
			{
				if (dblLTCGCF > 0)
				{
					if (dblLTCGCF >= dblLTCGO)
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = dblLTCGO;
						dblLTCGCF = dblLTCGCF - dblLTCGO;
						dblLTCGO = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = dblLTCGCF;
						dblLTCGO = dblLTCGO - dblLTCGCF;
						dblLTCGCF = 0;
					}
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = 0;
				}
			}
			if (dblSTCGO > 0)
			{
				if (dblLTCGB > 0)
				{
					if (dblLTCGB >= dblSTCGO)
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = dblSTCGO;
						dblLTCGB = dblLTCGB - dblSTCGO;
						dblSTCGO = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = dblLTCGB;
						dblSTCGO = dblSTCGO - dblLTCGB;
						dblLTCGB = 0;
					}
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = 0;
				}
			}
			txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value));
		}
		private void sprLTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			TabPage21.Controls.Add(grbITRDetails);
			grbITRDetails.BringToFront();
			grbITRDetails.Visible = true;
			if (e.Row == 12)
			{
				ITRDetailsTag = "LTCG_LandDed";
			}
			else if (e.Row == 8)
			{
				ITRDetailsTag = Conversions.ToString(sprLTCGLand_Sheet1.Cells[e.Row, 3].Tag);
				ITRDetailsSheet();
			}
			else
			{
				ITRDetailsTag = "LTCG_Land";
			}
			ITRDetailsSheet();
		}
		private void sprLTCG_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			if (Operators.ConditionalCompareObjectEqual(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag, "LTCG_DTAA", false))
			{
				pnlLTCG9.Visible = true;
				pnlLTCG9.Size = new Size(908, 213);
				pnlLTCG9.Location = new Point(6, 426);
			}
			else { 
				TabPage21.Controls.Add(grbITRDetails);
				grbITRDetails.BringToFront();
				grbITRDetails.Visible = true;
				 ITRDetailsTag = Conversions.ToString(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag);
			ITRDetailsSheet();
			}
			}
		private void sprCGDeduction54D_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView2 = sprCGDeduction54D_Sheet1;
				FarPoint.Win.Spread.SheetView sheetView3 = sheetView2;
				sheetView2.RowCount = checked(sheetView3.RowCount + 1);
			}
		}

		private void sprCGDeduction54EC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView2 = sprCGDeduction54EC_Sheet1;
				FarPoint.Win.Spread.SheetView sheetView3 = sheetView2;
				sheetView2.RowCount = checked(sheetView3.RowCount + 1);
			}
		}

		private void sprCGDeduction54G_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView2 = sprCGDeduction54G_Sheet1;
				FarPoint.Win.Spread.SheetView sheetView3 = sheetView2;
				sheetView2.RowCount = checked(sheetView3.RowCount + 1);
			}
		}

		private void sprCGDeduction54GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView2 = sprCGDeduction54GA_Sheet1;
				FarPoint.Win.Spread.SheetView sheetView3 = sheetView2;
				sheetView2.RowCount = checked(sheetView3.RowCount + 1);
			}
		}

		private void sprBalanceSheet_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			TabPage16.Controls.Add(grbITRDetails);
			grbITRDetails.BringToFront();
			grbITRDetails.Visible = true;
				ITRDetailsTag = Conversions.ToString(sprBalanceSheet_Sheet1.Cells[e.Row, e.Column].Tag);
			ITRDetailsSheet();
		}
		private void sprSchBP_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			TabPage20.Controls.Add(grbITRDetails);
			grbITRDetails.BringToFront();
			grbITRDetails.Visible = true;
				ITRDetailsTag = Conversions.ToString(sprSchBP_Sheet1.Cells[e.Row, e.Column].Tag);
			ITRDetailsSheet();
		}
		private void txtTotClosingBlc_TextChanged(object sender, System.EventArgs e)
		{
			sprBalanceSheet_Sheet1.Cells[2, 6].Value = Conversion.Val(txtTotClosingBlc.Text);
		}
	}
}
