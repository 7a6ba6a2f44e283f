using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using FarPoint.Win.Spread.CellType;
using System.Drawing;

namespace ElveTra
{ 
	public partial class frmITR2_26 : System.Windows.Forms.Form
	{
		private void sprsal172_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			short intSalary = 0;
			short loopcnt = 0;
			// Set spreadSalary value to zero
			checked
			{
				for (loopcnt = 0; loopcnt <= sprSalary_Sheet1.NonEmptyRowCount - 1; loopcnt = (short)(loopcnt + 1))
				{
					sprSalary_Sheet1.Cells[loopcnt, 4].Value = 0;
				}
				// Add into spreadSalary from 172
				for (loopcnt = 0; loopcnt <= sprSal172_Sheet1.NonEmptyRowCount - 1; loopcnt = (short)(loopcnt + 1))
				{
					if ((Conversion.Val(sprSal172_Sheet1.Cells[loopcnt, 0].Value) == 0.0) | (Conversion.Val(sprSal172_Sheet1.Cells[loopcnt, 0].Value) > sprSalary_Sheet1.NonEmptyRowCount))
					{
						intSalary = 0;
					}
					else
					{
						intSalary = Convert.ToInt16(Math.Round(Conversion.Val(sprSal172_Sheet1.Cells[loopcnt, 0].Value) - 1.0));
					}

					sprSalary_Sheet1.Cells[intSalary, 4].Value = Conversion.Val(sprSalary_Sheet1.Cells[intSalary, 4].Value) + Conversion.Val(sprSal172_Sheet1.Cells[loopcnt, 2].Value);
				}
			}

			sprSalary_Change(null, null);
		}

		private void sprsal173_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			short intSalary = 0;
			short loopcnt = 0;
			// Set spreadSalary value to zero
			checked
			{
				for (loopcnt = 0; loopcnt <= sprSalary_Sheet1.NonEmptyRowCount - 1; loopcnt = (short)(loopcnt + 1))
				{
					sprSalary_Sheet1.Cells[loopcnt, 6].Value = 0;
				}
				// Add into spreadSalary from 173
				for (loopcnt = 0; loopcnt <= sprSal173_Sheet1.NonEmptyRowCount - 1; loopcnt = (short)(loopcnt + 1))
				{
					if ((Conversion.Val(sprSal173_Sheet1.Cells[loopcnt, 0].Value) == 0.0) | (Conversion.Val(sprSal173_Sheet1.Cells[loopcnt, 0].Value) > sprSalary_Sheet1.NonEmptyRowCount))
					{
						intSalary = 0;
					}
					else
					{
						intSalary = Convert.ToInt16(Math.Round(Conversion.Val(sprSal173_Sheet1.Cells[loopcnt, 0].Value) - 1.0));
					}

					sprSalary_Sheet1.Cells[intSalary, 6].Value = Conversion.Val(sprSalary_Sheet1.Cells[intSalary, 6].Value) + Conversion.Val(sprSal173_Sheet1.Cells[loopcnt, 2].Value);
				}
			}

			sprSalary_Change(null, null);
		}

		private void btnSal171_Click(System.Object sender, System.EventArgs e)
		{
			grbSal171.Visible = false;
			grbSal172.Visible = false;
			grbSal173.Visible = false;
			sprsal171_Change(null, null);
		}

		private void btnSal172_Click(System.Object sender, System.EventArgs e)
		{
			grbSal171.Visible = false;
			grbSal172.Visible = false;
			grbSal173.Visible = false;
			sprsal172_Change(null, null);
		}

		private void btnSal173_Click(System.Object sender, System.EventArgs e)
		{
			grbSal171.Visible = false;
			grbSal172.Visible = false;
			grbSal173.Visible = false;
			sprsal173_Change(null, null);
		}

		private void sprSTCGLand_ButtonClicked(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			if (e.Row == 13)
			{
				grbSTCGBuyer.BringToFront();
				grbSTCGBuyer.Visible = true;
				grbSTCGBuyer.Location = new Point(99, 94);
				grbSTCGBuyer.Size = new Size(945, 144);
			}
		}
		private void btnSTCGLand_Click(System.Object sender, System.EventArgs e)
		{
			grbSTCGBuyer.Visible = false;
		}

		private void sprLTCGDeduct1_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked { sprLTCGDeduct1_Sheet1.RowCount += 1; }
			}
		}

		private void btnLTCG1_Click(System.Object sender, System.EventArgs e)
		{
			ButtonCellType objButton = default(ButtonCellType);
			short loopcnt = 0;
			short intRow = 0;
			double monVal = 0;
			// add sum values to spreadLTCGLand
			checked
			{
				for (intRow = 4; intRow <= sprLTCGLand_Sheet1.ColumnCount - 1; intRow = (short)(intRow + 1))
				{
					objButton = new ButtonCellType();
					monVal = 0;
					// get sum of rows as per mydeclaration
					for (loopcnt = 0; loopcnt <= sprLTCGDeduct1_Sheet1.NonEmptyRowCount - 1; loopcnt = (short)(loopcnt + 1))
					{
						if (Operators.ConditionalCompareObjectEqual(sprLTCGDeduct1_Sheet1.Cells[loopcnt, 0].Value, intRow - 3, false))
						{
							monVal += Conversion.Val(sprLTCGDeduct1_Sheet1.Cells[loopcnt, 2].Value);
						}
					}

					if (monVal == 0)
					{
						objButton.Text = "Details";
						sprLTCGLand_Sheet1.Cells[14, intRow].CellType = objButton;
						sprLTCGLand_Sheet1.Cells[14, intRow].Value = 0;
					}
					else
					{
						objButton.Text = Conversions.ToString(monVal);
						sprLTCGLand_Sheet1.Cells[14, intRow].CellType = objButton;
						sprLTCGLand_Sheet1.Cells[14, intRow].Value = monVal;
					}
				}

				pnlLTCG1.Visible = false;
				sprLTCGLand_Change(null, null);
			}
		}

		private void sprLTCGLand_ButtonClicked(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			checked
			{
				if (e.Row == 14)
				{
					pnlLTCG1.Visible = true;
					pnlLTCG1.BringToFront();
					pnlLTCG1.Location = new Point(99, 94);
					pnlLTCG1.Size = new Size(400, 100);
				}
				else if (e.Row == 21)
				{
					grbLTCGBuyer.Visible = true;
					grbLTCGBuyer.BringToFront();
					grbLTCGBuyer.Location = new Point(99, 94);
					grbLTCGBuyer.Size = new Size(927, 144);
				}
				else if (e.Row == 8)
				{
					TabPage15.Controls.Add(grbITRDetails);
					grbITRDetails.BringToFront();
					grbITRDetails.Visible = true;
					ITRDetailsTag = Conversions.ToString(sprLTCGLand_Sheet1.Cells[e.Row, 3].Tag);
					ITRDetailsSheet();
				}
			}
		}

		private void sprOSSI_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked { sprOSSI_Sheet1.RowCount += 1; }
			}
		}

		private void sprsal171_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprsal171;
		}

		private void sprsal172_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSal172;
		}

		private void sprsal173_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSal173;
		}

		private void sprsal171_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked { sprsal171_Sheet1.RowCount += 1; }
			}
		}

		private void sprsal172_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked { sprSal172_Sheet1.RowCount += 1; }
			}
		}

		private void sprsal173_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked { sprSal173_Sheet1.RowCount += 1; }
			}
		}

		private void spr80GGA_EditChange(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			spr80GGA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 8].Value);
		}

		private void sprUnlisted_Enter(System.Object sender, System.EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprUnlisted);
		}

		private void sprUnlisted_Leave(System.Object sender, System.EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprUnlisted);
		}

		private void sprEIagri_Enter(System.Object sender, System.EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprEIagri);
		}

		private void sprEIagri_Leave(System.Object sender, System.EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprEIagri);
		}

		private void sprSTCGBuyer_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSTCGBuyer;
		}

		private void sprlTCGBuyer_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprLTCGBuyer;
		}

		private void spr80GGA_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80GGA;
		}

		private void sprCGDeduction54_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCGDeduction54;
		}

		private void sprCGDeduction54B_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCGDeduction54B;
		}

		private void sprCGDeduction54F_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCGDeduction54F;
		}

		private void sprCGDeduction115F_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCGDeduction115F;
		}

		private void sprLTCGLand_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			short intCol = 0;
			txtTotalLTCGImmblPrprty.Text = "";
			txtTotalExcessTax.Text = "";
			checked
			{
				for (intCol = 4; intCol <= sprLTCGLand_Sheet1.NonEmptyColumnCount - 1; intCol = (short)((int)(intCol + 1)))
				{
					if (Information.IsDate(sprLTCGLand_Sheet1.Cells[22, intCol].Text) & Information.IsDate(sprLTCGLand_Sheet1.Cells[23, intCol].Text))
					{
						if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[22, intCol].Text), Conversions.ToDate("23/07/2024")) < 0 & DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[23, intCol].Text), Conversions.ToDate("23/07/2024")) >= 0)
						{
							sprLTCGLand_Sheet1.Cells[10, intCol].Value = Conversions.ToDouble((object)(Conversion.Val(sprLTCGLand_Sheet1.Cells[6, intCol].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, intCol].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, intCol].Value)));
							if (Operators.CompareString(cboResStatus.Text, "Resident", false) == 0 | Operators.CompareString(cboResStatus.Text, "R-NOR", false) == 0)
							{
								sprLTCGLand_Sheet1.Cells[7, intCol].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[7, intCol].Value);
								sprLTCGLand_Sheet1.Cells[11, intCol].Value = Conversions.ToDouble((object)(Conversion.Val(sprLTCGLand_Sheet1.Cells[7, intCol].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[24, intCol].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, intCol].Value)));
							}
							else
							{
								sprLTCGLand_Sheet1.Cells[7, intCol].Value = 0;
								sprLTCGLand_Sheet1.Cells[11, intCol].Value = 0;
							}

							sprLTCGLand_Sheet1.Cells[12, intCol].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, intCol].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[10, intCol].Value);
							if (Operators.CompareString(cboResStatus.Text, "Resident", false) == 0 | Operators.CompareString(cboResStatus.Text, "R-NOR", false) == 0)
							{
								sprLTCGLand_Sheet1.Cells[13, intCol].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, intCol].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[11, intCol].Value);
								if (Conversion.Val(sprLTCGLand_Sheet1.Cells[13, intCol].Value) < 0.0)
								{
									sprLTCGLand_Sheet1.Cells[13, intCol].Value = 0;
								}

								sprLTCGLand_Sheet1.Cells[16, intCol].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[13, intCol].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[14, intCol].Value);
							}

							if (Conversion.Val(sprLTCGLand_Sheet1.Cells[16, intCol].Value) < 0.0)
							{
								sprLTCGLand_Sheet1.Cells[16, intCol].Value = 0;
							}

							if (Conversion.Val(sprLTCGLand_Sheet1.Cells[14, intCol].Value) > 0.0 & Conversion.Val(sprLTCGLand_Sheet1.Cells[14, intCol].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[12, intCol].Value))
							{
								sprLTCGLand_Sheet1.Cells[15, intCol].Value = 0;
							}
							else
							{
								sprLTCGLand_Sheet1.Cells[15, intCol].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[12, intCol].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[14, intCol].Value);
							}

							if (Operators.CompareString(cboResStatus.Text, "Resident", false) == 0 | Operators.CompareString(cboResStatus.Text, "R-NOR", false) == 0)
							{
								sprLTCGLand_Sheet1.Cells[18, intCol].Value = Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[15, intCol].Value) * 0.125);
								if (Conversions.ToBoolean(Operators.ConditionalCompareObjectLess(sprLTCGLand_Sheet1.Cells[18, intCol].Value, 0, false)))
								{
									sprLTCGLand_Sheet1.Cells[18, intCol].Value = 0;
								}

								sprLTCGLand_Sheet1.Cells[19, intCol].Value = Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[16, intCol].Value) * 0.2);
								if (Conversions.ToBoolean(Operators.ConditionalCompareObjectLess(sprLTCGLand_Sheet1.Cells[19, intCol].Value, 0, false)))
								{
									sprLTCGLand_Sheet1.Cells[19, intCol].Value = 0;
								}

								sprLTCGLand_Sheet1.Cells[20, intCol].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[18, intCol].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[19, intCol].Value);
							}

							if (Conversions.ToBoolean(Operators.ConditionalCompareObjectLess(sprLTCGLand_Sheet1.Cells[20, intCol].Value, 0, false)))
							{
								sprLTCGLand_Sheet1.Cells[20, intCol].Value = 0;
							}

							txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Conversion.Val(txtTotalLTCGImmblPrprty.Text) + Conversion.Val(sprLTCGLand_Sheet1.Cells[15, intCol].Value));
						}
					}
					txtTotalExcessTax.Text = Conversions.ToString(Conversion.Val(txtTotalExcessTax.Text) + Conversion.Val(sprLTCGLand_Sheet1.Cells[20, intCol].Value));
					if (Conversion.Val(txtTotalExcessTax.Text) < 0)
					{
						txtTotalExcessTax.Text = Conversions.ToString(0);
					}
				}
			}
			if (!blnLoadFormITR)
			{
				CalculateTotalCG();
			}
		}
		private void sprSTCGLand_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			short intCol = 0;
			checked
			{
				for (intCol = 4; intCol <= sprSTCGLand_Sheet1.NonEmptyColumnCount - 1; intCol = (short)((int)(intCol + 1)))
				{
					sprSTCGLand_Sheet1.Cells[9, intCol].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[6, intCol].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[7, intCol].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[8, intCol].Value);
					sprSTCGLand_Sheet1.Cells[10, intCol].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[4, intCol].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[9, intCol].Value);
					if (Conversion.Val(sprSTCGLand_Sheet1.Cells[11, intCol].Value) > 0.0 & Conversion.Val(sprSTCGLand_Sheet1.Cells[11, intCol].Value) > Conversion.Val(sprSTCGLand_Sheet1.Cells[10, intCol].Value))
					{
						sprSTCGLand_Sheet1.Cells[12, intCol].Value = 0;
					}
					else
					{
						sprSTCGLand_Sheet1.Cells[12, intCol].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[10, intCol].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[11, intCol].Value);
					}
				}
			}
			if (!blnLoadFormITR)
			{
				CalculateTotalCG();
			}
		}

		private void TabControl1_Click(System.Object sender, System.EventArgs e)
		{
			SetSpreadWidth(Convert.ToInt16(TabControl1.SelectedIndex));
		}

		private void SetSpreadWidth(short intSheetNo)
		{
			switch (intSheetNo)
			{
				case 0:
					{
						checked { sprUnlisted.Width = TabPage1.Width - 50; }
						break;
					}

				case 3:
					{
						checked { sprSalary.Width = TabPage4.Width - 50; }
						break;
					}

				case 8:
					{
						checked { sprOS2.Width = TabPage7.Width - 50; }
						break;
					}

				case 11:
					{
						checked { sprBfCfLosses.Width = TabPage9.Width - 50; }
						break;
					}

				case 15:
					{
						checked { sprTDS26QB.Width = TabPage12.Width - 50; }
						checked { sprTDS16A.Width = TabPage12.Width - 50; }
						checked { sprTCS.Width = TabPage12.Width - 50; }
						break;
					}

				case 17:
					{
						checked { sprSchITR2FAA.Width = TabPage18.Width - 50; }
						checked { sprSchITR2FA2.Width = TabPage18.Width - 50; }
						checked { sprSchITR2FA3.Width = TabPage18.Width - 50; }
						checked { sprSchITR2FA4.Width = TabPage18.Width - 50; }
						checked { sprITR2SchFAB.Width = TabPage18.Width - 50; }
						checked { sprITR2SchFAC.Width = TabPage18.Width - 50; }
						checked { sprITR2SchFAD.Width = TabPage18.Width - 50; }
						checked { sprITR2SchFAE.Width = TabPage18.Width - 50; }
						checked { sprITR2SchFAF.Width = TabPage18.Width - 50; }
						checked { sprITR2SchFAG.Width = TabPage18.Width - 50; }
						break;
					}

				case 18:
					{
						checked { sprPTI.Width = TabPage19.Width - 50; }
						checked { sprImmovableAsset.Width = TabPage19.Width - 50; }
						break;
					}

				case 19:
					{
						checked { sprCG112A.Width = TabPage21.Width - 50; }
						break;
					}

				case 20:
					{
						checked { sprCG115AD.Width = TabPage22.Width - 50; }
						break;
					}

				case 21:
					{
						checked { sprVDA.Width = TabPage24.Width - 50; }

						break;
					}
			}
		}


		private void SaveITRDetails(string strSave)
		{

		}

		private void sprEIagri_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked { sprEIagri_Sheet1.RowCount += 1; }
			}
		}

		private void sprEIagri_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprEIagri;
		}

		private void sprEmtDTAA_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked { sprEmtDTAA_Sheet1.RowCount += 1; }
			}
		}

		private void sprEmtDTAA_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprEmtDTAA;
		}

		private void sprOtherExemptDetails_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprOtherExemptDetails;
		}

		private void sprUnlisted_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked { sprUnlisted_Sheet1.RowCount += 1; }
			}
		}

		private void sprUnlisted_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprUnlisted;
		}

		private void sprEmtDTAA_ComboCloseUp(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{

			if (sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
			{
				string strcategory = sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text;
				sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(strcategory, "-", -1, CompareMethod.Binary)[0]);
				sprEmtDTAA_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(strcategory, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void txtAMTJC_TextChanged(object sender, EventArgs e)
		{
			txtdeemedIncome.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtAMTJC.Text));
		}
	}
}
