using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
	public partial class frmITR6U_25 : System.Windows.Forms.Form
	{
		private void btnSTCG4_Click(object sender, System.EventArgs e)
		{
			pnlstcg4.Visible = false;
			sprSTCG4_Change(null, null);
			sprSTCG_Change(null, null);
		}

		private void sprSTCG4_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprSTCG4_Sheet1.RowCount += 1;
			}
		}

		private void sprSTCG4_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTotalAmtNotTaxUsDTAAStcg.Text = "";
			txtTotalAmtTaxUsDTAAStcg.Text = "";
			txtTotalDTA.Text = "";
			for (int i = 0, loopTo = sprSTCG4_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
			{
				txtTotalDTA.Text = Conversions.ToString(Conversion.Val(txtTotalDTA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG4_Sheet1.Cells[i, 0].Value)));
				txtTotalAmtNotTaxUsDTAAStcg.Text = Conversions.ToString(Conversion.Val(txtTotalAmtNotTaxUsDTAAStcg.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG4_Sheet1.Cells[i, 0].Value)));
				if (Operators.CompareString(sprSTCG4_Sheet1.Cells[i, 6].Text, "No", false) == 0)
				{
					txtTotalAmtTaxUsDTAAStcg.Text = Conversions.ToString(Conversion.Val(txtTotalAmtTaxUsDTAAStcg.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG4_Sheet1.Cells[i, 0].Value)));
				}
			}
			sprSTCG_Sheet1.Cells[60, 4].Value = Conversion.Val(txtTotalAmtNotTaxUsDTAAStcg.Text);
		}

		private void CalculateTotalCG()
		{
			double STCG2201_0 = 0d;
			double STCG2201_1 = 0d;
			double STCGShortTerm = 0d;
			double STCGLand = 0d;
			double FCY17 = 0d;
			double FCY20Jul = 0d;
			double BFCurrentYr = 0d;
			int col = default;
			checked
			{
				int loopTo = sprSTCGLand_Sheet1.NonEmptyColumnCount - 1;
				for (col = 4; col <= loopTo; col++)
				{
					STCGLand += Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[12, col].Value));
				}
				STCGLand = STCGLand + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[3, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[18, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[50, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[54, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[59, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[64, 4].Value));
				STCG2201_1 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[13, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[17, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[57, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[62, 4].Value));
				STCG2201_0 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[13, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[16, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[56, 4].Value));
				STCGShortTerm = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[33, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[58, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[63, 4].Value));
				txtTotalCGSTCG.Text = Conversions.ToString(STCGLand + STCG2201_1 + STCG2201_0 + STCGShortTerm);

				if (Chkmanual.Checked)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
					if (STCG2201_0 < 0d)
					{
						sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(-STCG2201_0);
						sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(STCG2201_0);
					}
					if (STCG2201_1 < 0d)
					{
						sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(-STCG2201_1);
						sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(STCG2201_1);
					}
					if (STCGShortTerm < 0d)
					{
						sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(-STCGShortTerm);
						sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(STCGShortTerm);
					}
					if (STCGLand < 0d)
					{
						sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(-STCGLand);
						sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(STCGLand);
					}

					double STCG2020_Negtot = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[60, 4].Value));
					if (STCG2020_Negtot < 0d)
					{
						sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(-STCG2020_Negtot);
						sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(STCG2020_Negtot);
					}

					if (STCG2020_Negtot > 0d & Conversion.Val(txtTotalCGSTCG.Text) == 0d)
					{
						sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
					}
				}

				FCY17 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[48, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[53, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[70, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[72, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[88, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[116, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[118, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[123, 4].Value));
				BFCurrentYr = Conversion.Val(txtTotLTCGAF23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[5, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[26, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[49, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[54, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[71, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[89, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[104, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[114, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[117, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[119, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[124, 4].Value));
				FCY20Jul = Conversion.Val(txtTotLTCGBF23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[5, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[13, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[26, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[52, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[104, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[113, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[120, 4].Value));
				txtTotalLTCG.Text = Conversions.ToString(FCY17 + BFCurrentYr + FCY20Jul);
				if (Chkmanual.Checked)
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
					sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
					if (FCY17 < 0d)
					{
						sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(-FCY17);
						sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(FCY17);
					}
					if (BFCurrentYr < 0d)
					{
						sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(-BFCurrentYr);
						sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(BFCurrentYr);
					}
					if (FCY20Jul < 0d)
					{
						sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = Conversions.ToString(-FCY20Jul);
						sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = Conversions.ToString(FCY20Jul);
					}
					double LossCFNegtot = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[121, 4].Value));
					if (LossCFNegtot < 0d)
					{
						sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value = -LossCFNegtot;
						sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[9, 2].Value = LossCFNegtot;
					}
					if (LossCFNegtot > 0d & Conversion.Val(txtTotalLTCG.Text) == 0d)
					{
						sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
						sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
					}
				}
			}
		}

	}
}
