using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR3U_25 : Form
	{
		private void PicPreview_Click(object sender, EventArgs e)
		{
			ProjectData.ClearProjectError();
			try
			{
				this.WordPopulation();
				this.Cursor = Cursors.Default;
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				string StrFunName = "frmITR3 - PicPreview_Click";
				ClsError.LogError(ref StrFunName);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}
		private void PicImportXML_Click(object sender, EventArgs e)
		{
			Cursor = Cursors.WaitCursor;
			this.blnAutoCalculate = false;
			OpenFileDialog OpenFileDialog1 = new OpenFileDialog();
			OpenFileDialog1.DefaultExt = ".json";
			OpenFileDialog1.Filter = "json File (*.json)|*.json";
			bool flag = OpenFileDialog1.ShowDialog() != DialogResult.Cancel;
			if (flag)
			{
				this.ClearForm();
				this.FillITRDetails("");
				this.ImportFromJson(OpenFileDialog1.FileName);
				this.lblFillFrom.Text = "From Import json";
				this.lblFillFrom.ForeColor = Color.Blue;
				this.Cursor = Cursors.Default;
			}
		}
		private void TabControl1_Click(object sender, EventArgs e)
		{
			bool flag = Conversions.ToInteger(this.TabControl1.SelectedIndex) == 33;
			if (flag)
			{
				this.CheckJsonFileForValidation(0);
			}
			else
			{
				this.SetSpreadWidth(Conversions.ToShort(this.TabControl1.SelectedIndex));
			}
		}
		private void TabControl1_DrawItem(object sender, DrawItemEventArgs e)
		{
			TabControl TabControl = (TabControl)sender;
			Graphics g = e.Graphics;
			string tabText = TabControl.TabPages[e.Index].Text;
			SizeF tabTextSize = g.MeasureString(tabText, TabControl.Font);
			int tabTextLeft = e.Bounds.Left + 6;
			int tabTextTop = (int)Math.Round((double)((float)e.Bounds.Top + ((float)e.Bounds.Height - tabTextSize.Height) / 2f));
			bool flag = TabControl.SelectedIndex == e.Index;
			if (flag)
			{
				StringFormat stringFormat = new StringFormat();
				stringFormat.Alignment = StringAlignment.Near;
				stringFormat.LineAlignment = StringAlignment.Center;
				Font TabFont = new Font(this.TabControl1.Font, FontStyle.Bold);
				e.Graphics.DrawString(this.TabControl1.TabPages[e.Index].Text, TabFont, Brushes.Navy, e.Bounds, new StringFormat(stringFormat));
			}
			else
			{
				g.DrawString(tabText, this.Font, Brushes.Black, (float)tabTextLeft, (float)tabTextTop);
			}
		}
		private void txtExpensesSec57_TextChanged(object sender, EventArgs e)
		{
			this.txtTotalSec57.Text = Conversions.ToString(Conversion.Val(this.txtExpensesSec57.Text) + Conversion.Val(this.txtDepreciationSec57.Text) + Conversion.Val(this.txtDeductionUs57iia.Text) + Conversion.Val(this.txtIntExp57.Text));
		}
		private void txtOtherIncomeOthSource_TextChansged(object sender, EventArgs e)
		{
			this.txtRaceHorseIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(this.txtBalanceRaceHorseIncome.Text) < 0.0, 0, Conversion.Val(this.txtBalanceRaceHorseIncome.Text)));
			this.txtOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(this.txtOtherIncomeOthSource.Text) + Conversion.Val(this.txtBalanceRaceHorseIncome.Text));
			bool flag = Conversion.Val(this.txtIncomeFrmOthSrc.Text) < 0.0;
			if (flag)
			{
				this.sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(-Conversion.Val(this.txtIncomeFrmOthSrc.Text));
			}
			else
			{
				this.sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(0);
			}
			bool flag2 = Conversion.Val(this.txtBalanceRaceHorseIncome.Text) > 0.0;
			if (flag2)
			{
				this.sprCurrYearSetoff_Sheet1.Cells[14, 1].Text = Conversions.ToString(Conversion.Val(this.txtBalanceRaceHorseIncome.Text));
				this.sprSetoffBfLosses_Sheet1.Cells[11, 1].Text = Conversions.ToString(Conversion.Val(this.txtBalanceRaceHorseIncome.Text));
			}
			else
			{
				this.sprCurrYearSetoff_Sheet1.Cells[14, 1].Text = Conversions.ToString(0);
				this.sprSetoffBfLosses_Sheet1.Cells[11, 1].Text = Conversions.ToString(0);
			}
		}
		private void txtReceiptRaceHorse_TextChanged(object sender, EventArgs e)
		{
			this.txtBalanceRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(this.txtReceiptRaceHorse.Text) - Conversion.Val(this.txtDeductionSec57RaceHorse.Text) + Conversion.Val(this.txtOSDed58RaceHor.Text) + Conversion.Val(this.txtOSDed59RaceHor.Text));
		}
		private void sprCurrYearSetoff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			unchecked
			{
				int num = this.sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 2;
				int j = 0;
				while (j <= num)
				{
					this.sprSetoffBfLosses_Sheet1.Cells[j, 1].Text = this.sprCurrYearSetoff_Sheet1.Cells[j + 1, this.sprCurrYearSetoff_Sheet1.ColumnCount - 1].Text;
					j++;
				}
			}
			this.sprCurrYearSetoff_Sheet1.Cells[19, 2].Value = RuntimeHelpers.GetObjectValue(Operators.SubtractObject(this.sprCurrYearSetoff_Sheet1.Cells[0, 2].Value, this.sprCurrYearSetoff_Sheet1.Cells[18, 2].Value));
			bool flag = Operators.CompareString(this.cboNewTaxRegime.Text, "Yes", false) == 0;
			if (flag)
			{
				this.sprCurrYearSetoff_Sheet1.Cells[19, 2].Value = 0;
			}
			bool flag2 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCurrYearSetoff_Sheet1.Cells[18, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCurrYearSetoff_Sheet1.Cells[18, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCurrYearSetoff_Sheet1.Cells[18, 4].Value)) > 0.0;
			if (flag2)
			{
				this.txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCurrYearSetoff_Sheet1.Cells[18, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCurrYearSetoff_Sheet1.Cells[18, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCurrYearSetoff_Sheet1.Cells[18, 4].Value)));
			}
		}
		private void BPSetOff(double NetProfitLoss)
		{
			double TotSpeculativeLoss = Conversions.ToDouble(this.sprSchBP_Sheet1.Cells[106, 5].Value);
			double TotSpecifiedLoss = Conversions.ToDouble(this.sprSchBP_Sheet1.Cells[113, 5].Value);
			unchecked
			{
				short lastCol = (short)(checked(this.sprBPSetOff_Sheet1.ColumnCount - 1));
				short num = 2;
				while (num <= lastCol)
				{
					this.sprBPSetOff_Sheet1.Cells[3, (int) num].Value = 0;
					this.sprBPSetOff_Sheet1.Cells[4, (int) num].Value = 0;
					this.sprBPSetOff_Sheet1.Cells[5, (int) num].Value = 0;
					this.sprBPSetOff_Sheet1.Cells[6, (int) num].Value = 0;
					num += 1;
				}
				bool flag = NetProfitLoss < 0.0;
				if (flag)
				{
					this.sprBPSetOff_Sheet1.Cells[0, 3].Value = -Conversion.Val(NetProfitLoss);
					double BusinessLoss = Conversion.Val(-Conversion.Val(NetProfitLoss));
					this.sprBPSetOff_Sheet1.Cells[3, 3].Value = BusinessLoss;
					bool flag2 = TotSpeculativeLoss > 0.0;
					if (flag2)
					{
						this.sprBPSetOff_Sheet1.Cells[4, 2].Value = Conversion.Val(TotSpeculativeLoss);
						bool flag3 = BusinessLoss >= TotSpeculativeLoss;
						if (flag3)
						{
							this.sprBPSetOff_Sheet1.Cells[4, 3].Value = TotSpeculativeLoss;
							BusinessLoss -= TotSpeculativeLoss;
						}
						else
						{
							this.sprBPSetOff_Sheet1.Cells[4, 3].Value = BusinessLoss;
							BusinessLoss = 0.0;
						}
					}
					else
					{
						this.sprBPSetOff_Sheet1.Cells[4, 2].Text = "";
						this.sprBPSetOff_Sheet1.Cells[4, 3].Text = "";
					}
					bool flag4 = TotSpecifiedLoss > 0.0;
					if (flag4)
					{
						this.sprBPSetOff_Sheet1.Cells[5, 2].Value = Conversion.Val(TotSpecifiedLoss);
						bool flag5 = BusinessLoss > 0.0;
						if (flag5)
						{
							bool flag6 = BusinessLoss >= TotSpecifiedLoss;
							if (flag6)
							{
								this.sprBPSetOff_Sheet1.Cells[5, 3].Value = TotSpecifiedLoss;
								BusinessLoss -= TotSpecifiedLoss;
							}
							else
							{
								this.sprBPSetOff_Sheet1.Cells[5, 3].Value = BusinessLoss;
								BusinessLoss = 0.0;
							}
						}
					}
					else
					{
						this.sprBPSetOff_Sheet1.Cells[5, 2].Text = "";
						this.sprBPSetOff_Sheet1.Cells[5, 3].Text = "";
					}
					this.txtPGFromBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[100, 5].Value)) < 0.0, 0, RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[100, 5].Value)));
					bool flag7 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBPSetOff_Sheet1.Cells[4, 4].Value)) > 0.0;
					if (flag7)
					{
						this.txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBPSetOff_Sheet1.Cells[4, 4].Value)));
					}
					bool flag8 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBPSetOff_Sheet1.Cells[5, 4].Value)) > 0.0;
					if (flag8)
					{
						this.txtPFFromSpecifiedBusiness.Text = Conversions.ToString(this.sprBPSetOff_Sheet1.Cells[5, 4].Value);
					}
					bool flag9 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBPSetOff_Sheet1.Cells[7, 3].Value)) > 0.0;
					if (flag9)
					{
						this.sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBPSetOff_Sheet1.Cells[7, 3].Value));
					}
				}
				else
				{
					this.sprBPSetOff_Sheet1.Cells[3, 3].Text = "";
					this.txtPGFromBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[100, 5].Value)) < 0.0, 0, RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[100, 5].Value)));
					this.txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[106, 5].Value)) < 0.0, 0, RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[106, 5].Value)));
					this.txtPFFromSpecifiedBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[113, 5].Value)) < 0.0, 0, RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[113, 5].Value)));
					this.sprBPSetOff_Sheet1.Cells[4, 2].Text = this.txtPFFromSpeculativeBusiness.Text;
					this.sprBPSetOff_Sheet1.Cells[5, 2].Text = this.txtPFFromSpecifiedBusiness.Text;
				}
				this.txtNetTotalFromBP.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[114, 5].Value)));
				bool flag10 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[100, 5].Value)) > 0.0;
				if (flag10)
				{
					this.sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[100, 5].Value));
					this.sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = 0;
				}
				else
				{
					this.sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = 0;
					this.sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBPSetOff_Sheet1.Cells[7, 3].Value));
				}
				bool flag11 = Conversion.Val(this.txtPFFromSpeculativeBusiness.Text) > 0.0;
				if (flag11)
				{
					this.sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Conversion.Val(this.txtPFFromSpeculativeBusiness.Text);
				}
				else
				{
					this.sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = 0;
				}
				bool flag12 = Conversion.Val(this.txtPFFromSpecifiedBusiness.Text) > 0.0;
				if (flag12)
				{
					this.sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(this.txtPFFromSpecifiedBusiness.Text);
				}
				else
				{
					this.sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = 0;
				}
				this.sprCurrYearSetoff_Change(null, null);
			}
		}
		private void sprSchUD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			this.txtUD1.Text = "";
			this.TotAdjustAccTax115BACAmt.Text = "";
			this.txtUD2.Text = "";
			this.txtUD3.Text = "";
			this.txtUD4.Text = "";
			this.txtUD5.Text = "";
			this.txtUD6.Text = "";
			unchecked
			{
				int num = this.sprSchUD_Sheet1.NonEmptyRowCount - 1;
				int i = 0;
				while (i <= num)
				{
					bool flag = i > 0;
					if (flag)
					{
						this.sprSchUD_Sheet1.Cells[i, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchUD_Sheet1.Cells[i, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchUD_Sheet1.Cells[i, 2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchUD_Sheet1.Cells[i, 3].Value));
					}
					this.txtUD1.Text = Conversions.ToString(Conversion.Val(this.txtUD1.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchUD_Sheet1.Cells[i, 1].Value)));
					this.TotAdjustAccTax115BACAmt.Text = Conversions.ToString(Conversion.Val(this.TotAdjustAccTax115BACAmt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchUD_Sheet1.Cells[i, 2].Value)));
					this.txtUD2.Text = Conversions.ToString(Conversion.Val(this.txtUD2.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchUD_Sheet1.Cells[i, 3].Value)));
					this.txtUD3.Text = Conversions.ToString(Conversion.Val(this.txtUD3.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchUD_Sheet1.Cells[i, 4].Value)));
					this.txtUD4.Text = Conversions.ToString(Conversion.Val(this.txtUD4.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchUD_Sheet1.Cells[i, 5].Value)));
					this.txtUD5.Text = Conversions.ToString(Conversion.Val(this.txtUD5.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchUD_Sheet1.Cells[i, 6].Value)));
					this.txtUD6.Text = Conversions.ToString(Conversion.Val(this.txtUD6.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchUD_Sheet1.Cells[i, 7].Value)));
					i++;
				}
			}
		}
		private void sprSch10AA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			this.txtTotalSch10AA.Text = "";
			unchecked
			{
				int num = this.sprSch10AA_Sheet1.NonEmptyRowCount - 1;
				int i = 0;
				while (i <= num)
				{
					this.txtTotalSch10AA.Text = Conversions.ToString(Conversion.Val(this.txtTotalSch10AA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSch10AA_Sheet1.Cells[i, 1].Value)));
					i++;
				}
			}
		}
		private void sprBusinessActivity_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			bool advanceNext = e.AdvanceNext;
			if (advanceNext)
			{
				FarPoint.Win.Spread.SheetView sheet = this.sprBusinessActivity_Sheet1;
				unchecked
				{
					sheet.RowCount = sheet.RowCount + 1;
				}
			}
		}
		private void sprAOPDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			bool advanceNext = e.AdvanceNext;
			if (advanceNext)
			{
				FarPoint.Win.Spread.SheetView sheet = this.sprAOPDetails_Sheet1;
				unchecked
				{
					sheet.RowCount = sheet.RowCount + 1;
				}
			}
		}
		private void sprBusinessActivity_SubEditorClosed(object sender, FarPoint.Win.Spread.SubEditorClosedEventArgs e)
		{
			bool flag = ((FarPoint.Win.Spread.FpSpread)RuntimeHelpers.GetObjectValue(e.SubEditor)).ActiveSheet.SelectionCount > 0;
			if (flag)
			{
				FarPoint.Win.Spread.FpSpread spread = (FarPoint.Win.Spread.FpSpread)RuntimeHelpers.GetObjectValue(e.SubEditor);
				int col = e.Column;
				bool flag2 = col == 0 && spread.ActiveSheet.NonEmptyRowCount != 0;
				if (flag2)
				{
					this.sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = spread.ActiveSheet.Cells[spread.ActiveSheet.ActiveRowIndex, 3].Text;
					this.sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = spread.ActiveSheet.Cells[spread.ActiveSheet.ActiveRowIndex, 2].Text;
				}
			}
		}
		private void TotalSTCGDetails(FarPoint.Win.Spread.SheetView Spread, int DetailRow, int DetailCol)
		{
			FarPoint.Win.Spread.CellType.ButtonCellType btnDet = new FarPoint.Win.Spread.CellType.ButtonCellType();
			double TotalVal = 0.0;
			unchecked
			{
				int num = Spread.NonEmptyRowCount - 1;
				int i = 0;
				while (i <= num)
				{
					TotalVal += Conversion.Val(RuntimeHelpers.GetObjectValue(Spread.Cells[i, 1].Value));
					i++;
				}
				bool flag = TotalVal == 0.0;
				if (flag)
				{
					btnDet.Text = "Details";
					this.sprSTCG_Sheet1.Cells[DetailRow, DetailCol].CellType = btnDet;
					this.sprSTCG_Sheet1.Cells[DetailRow, DetailCol].Value = 0;
				}
				else
				{
					btnDet.Text = Conversions.ToString(TotalVal);
					this.sprSTCG_Sheet1.Cells[DetailRow, DetailCol].CellType = btnDet;
					this.sprSTCG_Sheet1.Cells[DetailRow, DetailCol].Value = TotalVal;
				}
				this.CalculateTotalCG();
			}
		}
		private void TotalLTCGDetails(FarPoint.Win.Spread.SheetView Spread, int DetailRow, int DetailCol)
		{
			FarPoint.Win.Spread.CellType.ButtonCellType btnDet = new FarPoint.Win.Spread.CellType.ButtonCellType();
			double TotalVal = 0.0;
			unchecked
			{
				int num = Spread.NonEmptyRowCount - 1;
				int i = 0;
				while (i <= num)
				{
					TotalVal += Conversion.Val(RuntimeHelpers.GetObjectValue(Spread.Cells[i, 1].Value));
					i++;
				}
				bool flag = TotalVal == 0.0;
				if (flag)
				{
					btnDet.Text = "Details";
					this.sprLTCG_Sheet1.Cells[DetailRow, DetailCol].CellType = btnDet;
					this.sprLTCG_Sheet1.Cells[DetailRow, DetailCol].Value = 0;
				}
				else
				{
					btnDet.Text = Conversions.ToString(TotalVal);
					this.sprLTCG_Sheet1.Cells[DetailRow, DetailCol].CellType = btnDet;
					this.sprLTCG_Sheet1.Cells[DetailRow, DetailCol].Value = TotalVal;
				}
				this.CalculateTotalCG();
			}
		}
		private void TotalPLDetails(FarPoint.Win.Spread.SheetView Spread, int DetailRow, int DetailCol)
		{
			double TotalVal = 0.0;
			unchecked
			{
				int num = Spread.NonEmptyRowCount - 1;
				int i = 0;
				while (i <= num)
				{
					TotalVal += Conversion.Val(RuntimeHelpers.GetObjectValue(Spread.Cells[i, 1].Value));
					i++;
				}
				this.sprPLAccount_Sheet1.Cells[DetailRow, DetailCol].Value = TotalVal;
			}
		}
		private void txtSurcharge25per_TextChanged(object sender, EventArgs e)
		{
			this.txtTotSurcharge.Text = Conversions.ToString(Conversion.Val(this.txtSurcharge25per.Text) + Conversion.Val(this.txtSurcharge.Text));
		}
		private void txtTotalSTCG_TextChanged(object sender, EventArgs e)
		{
			this.txtCGIncome.Text = Conversions.ToString(Conversion.Val(this.txtTotalSTCG.Text) + Conversion.Val(this.txtLTCG.Text));
		}
		private void txtOtherIncome_TextChanged(object sender, EventArgs e)
		{
			this.txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(this.txtOtherIncome.Text) + Conversion.Val(this.txtIncSplRate.Text) + Conversion.Val(this.txtRaceHorseIncome.Text));
		}
		private void txtSalIncome_TextChanged(object sender, EventArgs e)
		{
			this.txtTotalOtherSourceIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(this.txtTotalOtherSourceIncome.Text) < 0.0, 0, Conversion.Val(this.txtTotalOtherSourceIncome.Text)));
			this.txtHPIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(this.txtHPIncome.Text) < 0.0, 0, Conversion.Val(this.txtHPIncome.Text)));
			this.txtBusinessIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(this.txtBusinessIncome.Text) < 0.0, 0, Conversion.Val(this.txtBusinessIncome.Text)));
			this.txtBTI4e.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(this.txtBTI4e.Text) < 0.0, 0, Conversion.Val(this.txtBTI4e.Text)));
			this.txtTotal.Text = Conversions.ToString(Conversion.Val(this.txtSalIncome.Text) + Conversion.Val(this.txtHPIncome.Text) + Conversion.Val(this.txtBusinessIncome.Text) + Conversion.Val(this.txtBTI4e.Text) + Conversion.Val(this.txtTotalOtherSourceIncome.Text));
		}
		private void txtTotal_TextChanged(object sender, EventArgs e)
		{
			bool flag = Conversion.Val(this.txtTotal.Text) - Conversion.Val(this.txtLossesOfCurrentYear.Text) < 0.0;
			if (flag)
			{
				this.txtBalanceAftSetOff.Text = Conversions.ToString(0);
			}
			else
			{
				this.txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(this.txtTotal.Text) - Conversion.Val(this.txtLossesOfCurrentYear.Text));
			}
		}
		private void txtBalanceAftSetOff_TextChanged(object sender, EventArgs e)
		{
			bool flag = Conversion.Val(this.txtBalanceAftSetOff.Text) - Conversion.Val(this.txtBfLossesSetOff.Text) < 0.0;
			if (flag)
			{
				this.txtGrossTotalIncome.Text = Conversions.ToString(0);
			}
			else
			{
				this.txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtBalanceAftSetOff.Text) - Conversion.Val(this.txtBfLossesSetOff.Text));
			}
		}
		private void txtDeductVIAI_TextChanged(object sender, EventArgs e)
		{
			this.txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(this.txtDeductVIAI.Text) + Conversion.Val(this.txtDeductVIAII.Text));
		}
	}
}
