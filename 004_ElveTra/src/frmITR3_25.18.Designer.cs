using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_25 : global::System.Windows.Forms.Form
    {
        private void PicPreview_Click(object sender, global::System.EventArgs e)
        {
            global::Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            try
            {
                this.WordPopulation();
                this.Cursor = global::System.Windows.Forms.Cursors.Default;
            }
            catch (global::System.Exception ex)
            {
                global::Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
                string location = "frmITR3 - PicPreview_Click";
                ClsError.LogError(ref location);
                ClsError.ReportErrors();
                global::Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            }
        }

        private void PicImportXML_Click(object sender, global::System.EventArgs e)
        {
            this.Cursor = global::System.Windows.Forms.Cursors.WaitCursor;
            this.blnAutoCalculate = false;
            global::System.Windows.Forms.OpenFileDialog openFileDialog = new global::System.Windows.Forms.OpenFileDialog();
            openFileDialog.DefaultExt = ".json";
            openFileDialog.Filter = "json File (*.json)|*.json";
            if (openFileDialog.ShowDialog() != global::System.Windows.Forms.DialogResult.Cancel)
            {
                this.ClearForm();
                this.FillITRDetails("");
                this.ImportFromJson(openFileDialog.FileName);
                this.lblFillFrom.Text = "From Import json";
                this.lblFillFrom.ForeColor = global::System.Drawing.Color.Blue;
                this.Cursor = global::System.Windows.Forms.Cursors.Default;
            }
        }

        private void TabControl1_Click(object sender, global::System.EventArgs e)
        {
            if (this.TabControl1.SelectedIndex == 31)
            {
                this.CheckJsonFileForValidation(0);
            }
            else
            {
                this.SetSpreadWidth(checked((short)this.TabControl1.SelectedIndex));
            }
        }

        private void TabControl1_DrawItem(object sender, global::System.Windows.Forms.DrawItemEventArgs e)
        {
            global::System.Drawing.Graphics graphics;
            string text;
            int top;
            int left;
            global::System.Drawing.SizeF sizeF;
            global::System.Windows.Forms.TabControl tabControl = (global::System.Windows.Forms.TabControl)sender;
            graphics = e.Graphics;
            text = tabControl.TabPages[e.Index].Text;
            sizeF = graphics.MeasureString(text, tabControl.Font);
            left = checked(e.Bounds.Left + 6);
            top = checked((int)global::System.Math.Round((double)(e.Bounds.Top + (e.Bounds.Height - sizeF.Height) / 2f)));
            if (tabControl.SelectedIndex == e.Index)
            {
                global::System.Drawing.StringFormat stringFormat = new global::System.Drawing.StringFormat();
                stringFormat.Alignment = global::System.Drawing.StringAlignment.Near;
                stringFormat.LineAlignment = global::System.Drawing.StringAlignment.Center;
                global::System.Drawing.Font font = new global::System.Drawing.Font(this.TabControl1.Font, global::System.Drawing.FontStyle.Bold);
                e.Graphics.DrawString(this.TabControl1.TabPages[e.Index].Text, font, global::System.Drawing.Brushes.Navy, (global::System.Drawing.RectangleF)e.Bounds, new global::System.Drawing.StringFormat(stringFormat));
            }
            else
            {
                graphics.DrawString(text, this.Font, global::System.Drawing.Brushes.Black, (float)left, (float)top);
            }
        }

        private void txtExpensesSec57_TextChanged(object sender, global::System.EventArgs e)
        {
            this.txtTotalSec57.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(this.txtExpensesSec57.Text) + Microsoft.VisualBasic.Conversion.Val(this.txtDepreciationSec57.Text) + Microsoft.VisualBasic.Conversion.Val(this.txtDeductionUs57iia.Text) + Microsoft.VisualBasic.Conversion.Val(this.txtIntExp57.Text));
        }

        private void txtOtherIncomeOthSource_TextChansged(object sender, global::System.EventArgs e)
        {
            this.txtRaceHorseIncome.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString((object)global::Microsoft.VisualBasic.Interaction.IIf(Microsoft.VisualBasic.Conversion.Val(this.txtBalanceRaceHorseIncome.Text) < 0.0, (object)0, (object)Microsoft.VisualBasic.Conversion.Val(this.txtBalanceRaceHorseIncome.Text)));
            this.txtOtherSourceIncome.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(this.txtOtherIncomeOthSource.Text) + Microsoft.VisualBasic.Conversion.Val(this.txtBalanceRaceHorseIncome.Text));
            if (Microsoft.VisualBasic.Conversion.Val(this.txtIncomeFrmOthSrc.Text) < 0.0)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(-Microsoft.VisualBasic.Conversion.Val(txtIncomeFrmOthSrc.Text));
            }
            else
            {
                this.sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(0);
            }
            if (Microsoft.VisualBasic.Conversion.Val(this.txtBalanceRaceHorseIncome.Text) > 0.0)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[14, 1].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(this.txtBalanceRaceHorseIncome.Text));
                this.sprSetoffBfLosses_Sheet1.Cells[11, 1].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(this.txtBalanceRaceHorseIncome.Text));
            }
            else
            {
                this.sprCurrYearSetoff_Sheet1.Cells[14, 1].Text = Conversions.ToString(0);
                this.sprSetoffBfLosses_Sheet1.Cells[11, 1].Text = Conversions.ToString(0);
            }
        }

        private void txtReceiptRaceHorse_TextChanged(object sender, global::System.EventArgs e)
        {
            this.txtBalanceRaceHorseIncome.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(this.txtReceiptRaceHorse.Text) - Microsoft.VisualBasic.Conversion.Val(this.txtDeductionSec57RaceHorse.Text) + Microsoft.VisualBasic.Conversion.Val(this.txtOSDed58RaceHor.Text) + Microsoft.VisualBasic.Conversion.Val(this.txtOSDed59RaceHor.Text));
        }

        private void sprCurrYearSetoff_Change(object sender, global::FarPoint.Win.Spread.ChangeEventArgs e)
        {
            int lastRow = checked(this.sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 2);
            int row = 0;
            while (row <= lastRow)
            {
                sprSetoffBfLosses_Sheet1.Cells[row, 1].Text = checked(this.sprCurrYearSetoff_Sheet1.Cells[row + 1, this.sprCurrYearSetoff_Sheet1.ColumnCount - 1]).Text;
                checked { ++row; }
            }
            sprCurrYearSetoff_Sheet1.Cells[19, 2].Value = Operators.SubtractObject(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[0, 2].Value), RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[18, 2].Value));
            if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false)==0)
            {
                sprCurrYearSetoff_Sheet1.Cells[19, 2].Value = 0;
            }
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[18, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[18, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[18, 4].Value)) > 0)
            {
                txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[18, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[18, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[18, 4].Value)));
            }
        }

        private void BPSetOff(double NetProfitLoss)
        {
            double speculativeProfit = Conversions.ToDouble(sprSchBP_Sheet1.Cells[106, 5].Value);
            double specifiedProfit = Conversions.ToDouble(sprSchBP_Sheet1.Cells[113, 5].Value);
            short col;
            for (col = 2; col <= checked((short)(sprBPSetOff_Sheet1.ColumnCount - 1)); col = checked((short)(col + 1)))
            {
                sprBPSetOff_Sheet1.Cells[3, col].Value = (object)0;
                sprBPSetOff_Sheet1.Cells[4, col].Value = (object)0;
                sprBPSetOff_Sheet1.Cells[5, col].Value = (object)0;
                sprBPSetOff_Sheet1.Cells[6, col].Value = (object)0;
            }
            if (NetProfitLoss < 0.0)
            {
                sprBPSetOff_Sheet1.Cells[0, 3].Value = (object)(-Conversion.Val(RuntimeHelpers.GetObjectValue(NetProfitLoss)));
                double remainingLoss = Conversion.Val(RuntimeHelpers.GetObjectValue(-Conversion.Val(RuntimeHelpers.GetObjectValue(NetProfitLoss))));
                sprBPSetOff_Sheet1.Cells[3, 3].Value = remainingLoss;
                if (speculativeProfit > 0.0)
                {
                    sprBPSetOff_Sheet1.Cells[4, 2].Value = (object)Conversion.Val(RuntimeHelpers.GetObjectValue(speculativeProfit));
                    if (remainingLoss >= speculativeProfit)
                    {
                        sprBPSetOff_Sheet1.Cells[4, 3].Value = (object)speculativeProfit;
                        remainingLoss -= speculativeProfit;
                    }
                    else
                    {
                        sprBPSetOff_Sheet1.Cells[4, 3].Value = (object)remainingLoss;
                        remainingLoss = 0.0;
                    }
                }
                else
                {
                    sprBPSetOff_Sheet1.Cells[4, 2].Text = "";
                    sprBPSetOff_Sheet1.Cells[4, 3].Text = "";
                }
                if (specifiedProfit > 0.0)
                {
                    sprBPSetOff_Sheet1.Cells[5, 2].Value = (object)Conversion.Val(RuntimeHelpers.GetObjectValue(specifiedProfit));
                    if (remainingLoss > 0.0)
                    {
                        if (remainingLoss >= specifiedProfit)
                        {
                            sprBPSetOff_Sheet1.Cells[5, 3].Value = (object)specifiedProfit;
                            remainingLoss -= specifiedProfit;
                        }
                        else
                        {
                            sprBPSetOff_Sheet1.Cells[5, 3].Value = (object)remainingLoss;
                            remainingLoss = 0.0;
                        }
                    }
                }
                else
                {
                    sprBPSetOff_Sheet1.Cells[5, 2].Text = "";
                    sprBPSetOff_Sheet1.Cells[5, 3].Text = "";
                }
                txtPGFromBusiness.Text = Conversions.ToString((object)global::Microsoft.VisualBasic.Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[100, 5].Value)) < 0.0, (object)0, RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[100, 5].Value)));
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[4, 4].Value)) > 0.0)
                {
                    txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[4, 4].Value)));
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[5, 4].Value)) > 0.0)
                {
                    txtPFFromSpecifiedBusiness.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[5, 4].Value));
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[7, 3].Value)) > 0.0)
                {
                    sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = (object)Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[7, 3].Value));
                }
            }
            else
            {
                sprBPSetOff_Sheet1.Cells[3, 3].Text = "";
                txtPGFromBusiness.Text = Conversions.ToString((object)global::Microsoft.VisualBasic.Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[100, 5].Value)) < 0.0, (object)0, RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[100, 5].Value)));
                txtPFFromSpeculativeBusiness.Text = Conversions.ToString((object)global::Microsoft.VisualBasic.Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[106, 5].Value)) < 0.0, (object)0, RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[106, 5].Value)));
                txtPFFromSpecifiedBusiness.Text = Conversions.ToString((object)global::Microsoft.VisualBasic.Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[113, 5].Value)) < 0.0, (object)0, RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[113, 5].Value)));
                sprBPSetOff_Sheet1.Cells[4, 2].Text = txtPFFromSpeculativeBusiness.Text;
                sprBPSetOff_Sheet1.Cells[5, 2].Text = txtPFFromSpecifiedBusiness.Text;
            }
            txtNetTotalFromBP.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[114, 5].Value)));
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[100, 5].Value)) > 0.0)
            {
                sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = (object)Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[100, 5].Value));
                sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = (object)0;
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = (object)0;
                sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = (object)Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[7, 3].Value));
            }
            if (Conversion.Val(txtPFFromSpeculativeBusiness.Text) > 0.0)
            {
                sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = (object)Conversion.Val(txtPFFromSpeculativeBusiness.Text);
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = (object)0;
            }
            if (Conversion.Val(txtPFFromSpecifiedBusiness.Text) > 0.0)
            {
                sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = (object)Conversion.Val(txtPFFromSpecifiedBusiness.Text);
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = (object)0;
            }
            this.sprCurrYearSetoff_Change(null, null);
        }

        private void sprSchUD_Change(object sender, global::FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txtUD1.Text = "";
            this.TotAdjustAccTax115BACAmt.Text = "";
            this.txtUD2.Text = "";
            this.txtUD3.Text = "";
            this.txtUD4.Text = "";
            this.txtUD5.Text = "";
            this.txtUD6.Text = "";
            int lastRow = checked(this.sprSchUD_Sheet1.NonEmptyRowCount - 1);
            int row = 0;
            while (row <= lastRow)
            {
                if (row > 0)
                {
                    this.sprSchUD_Sheet1.Cells[row, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchUD_Sheet1.Cells[row, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchUD_Sheet1.Cells[row, 2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchUD_Sheet1.Cells[row, 3].Value));
                }
                this.txtUD1.Text = Conversions.ToString(Conversion.Val(this.txtUD1.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchUD_Sheet1.Cells[row, 1].Value)));
                this.TotAdjustAccTax115BACAmt.Text = Conversions.ToString(Conversion.Val(this.TotAdjustAccTax115BACAmt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchUD_Sheet1.Cells[row, 2].Value)));
                this.txtUD2.Text = Conversions.ToString(Conversion.Val(this.txtUD2.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchUD_Sheet1.Cells[row, 3].Value)));
                this.txtUD3.Text = Conversions.ToString(Conversion.Val(this.txtUD3.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchUD_Sheet1.Cells[row, 4].Value)));
                this.txtUD4.Text = Conversions.ToString(Conversion.Val(this.txtUD4.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchUD_Sheet1.Cells[row, 5].Value)));
                this.txtUD5.Text = Conversions.ToString(Conversion.Val(this.txtUD5.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchUD_Sheet1.Cells[row, 6].Value)));
                this.txtUD6.Text = Conversions.ToString(Conversion.Val(this.txtUD6.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchUD_Sheet1.Cells[row, 7].Value)));
                checked { ++row; }
            }
        }

        private void sprSch10AA_Change(object sender, global::FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txtTotalSch10AA.Text = "";
            int lastRow = checked(this.sprSch10AA_Sheet1.NonEmptyRowCount - 1);
            int row = 0;
            while (row <= lastRow)
            {
                this.txtTotalSch10AA.Text = Conversions.ToString(Conversion.Val(this.txtTotalSch10AA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSch10AA_Sheet1.Cells[row, 1].Value)));
                checked { ++row; }
            }
        }

        private void sprBusinessActivity_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprBusinessActivity_Sheet1.RowCount = checked(sprBusinessActivity_Sheet1.RowCount + 1);
            }
        }

        private void sprAOPDetails_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprAOPDetails_Sheet1.RowCount = checked(sprAOPDetails_Sheet1.RowCount + 1);
            }
        }

        private void sprBusinessActivity_SubEditorClosed(object sender, global::FarPoint.Win.Spread.SubEditorClosedEventArgs e)
        {
            global::FarPoint.Win.Spread.FpSpread fpSpread = (global::FarPoint.Win.Spread.FpSpread)e.SubEditor;
            if (fpSpread.ActiveSheet.SelectionCount > 0)
            {
                int column = e.Column;
                if (column == 0 && fpSpread.ActiveSheet.NonEmptyRowCount != 0)
                {
                    this.sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = fpSpread.ActiveSheet.Cells[fpSpread.ActiveSheet.ActiveRowIndex, 3].Text;
                    this.sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = fpSpread.ActiveSheet.Cells[fpSpread.ActiveSheet.ActiveRowIndex, 2].Text;
                }
            }
        }

        private void TotalSTCGDetails(global::FarPoint.Win.Spread.SheetView Spread, int DetailRow, int DetailCol)
        {
            global::FarPoint.Win.Spread.CellType.ButtonCellType buttonCellType = new global::FarPoint.Win.Spread.CellType.ButtonCellType();
            double total = 0.0;
            int lastRow = checked(Spread.NonEmptyRowCount - 1);
            int row = 0;
            while (row <= lastRow)
            {
                total += Conversion.Val(RuntimeHelpers.GetObjectValue(Spread.Cells[row, 1].Value));
                checked { ++row; }
            }
            if (total == 0.0)
            {
                buttonCellType.Text = "Details";
                this.sprSTCG_Sheet1.Cells[DetailRow, DetailCol].CellType = (global::FarPoint.Win.Spread.CellType.ICellType)buttonCellType;
                this.sprSTCG_Sheet1.Cells[DetailRow, DetailCol].Value = 0;
            }
            else
            {
                buttonCellType.Text = Conversions.ToString(total);
                this.sprSTCG_Sheet1.Cells[DetailRow, DetailCol].CellType = (global::FarPoint.Win.Spread.CellType.ICellType)buttonCellType;
                this.sprSTCG_Sheet1.Cells[DetailRow, DetailCol].Value = (object)total;
            }
            CalculateTotalCG();
        }

        private void TotalLTCGDetails(global::FarPoint.Win.Spread.SheetView Spread, int DetailRow, int DetailCol)
        {
            global::FarPoint.Win.Spread.CellType.ButtonCellType buttonCellType = new global::FarPoint.Win.Spread.CellType.ButtonCellType();
            double total = 0.0;
            int lastRow = checked(Spread.NonEmptyRowCount - 1);
            int row = 0;
            while (row <= lastRow)
            {
                total += Conversion.Val(RuntimeHelpers.GetObjectValue(Spread.Cells[row, 1].Value));
                checked { ++row; }
            }
            if (total == 0.0)
            {
                buttonCellType.Text = "Details";
                sprLTCG_Sheet1.Cells[DetailRow, DetailCol].CellType = (global::FarPoint.Win.Spread.CellType.ICellType)buttonCellType;
                sprLTCG_Sheet1.Cells[DetailRow, DetailCol].Value = 0;
            }
            else
            {
                buttonCellType.Text = Conversions.ToString(total);
                sprLTCG_Sheet1.Cells[DetailRow, DetailCol].CellType = (global::FarPoint.Win.Spread.CellType.ICellType)buttonCellType;
                sprLTCG_Sheet1.Cells[DetailRow, DetailCol].Value = (object)total;
            }
            CalculateTotalCG();
        }

        private void TotalPLDetails(global::FarPoint.Win.Spread.SheetView Spread, int DetailRow, int DetailCol)
        {
            double total = 0.0;
            int lastRow = checked(Spread.NonEmptyRowCount - 1);
            int row = 0;
            while (row <= lastRow)
            {
                total += Conversion.Val(RuntimeHelpers.GetObjectValue(Spread.Cells[row, 1].Value));
                checked { ++row; }
            }
            sprPLAccount_Sheet1.Cells[DetailRow, DetailCol].Value = (object)total;
        }

        private void txtSurcharge25per_TextChanged(object sender, global::System.EventArgs e)
        {
            this.txtTotSurcharge.Text = Conversions.ToString(Conversion.Val(txtSurcharge25per.Text) + Conversion.Val(txtSurcharge.Text));
        }

        private void txtTotalSTCG_TextChanged(object sender, global::System.EventArgs e)
        {
            this.txtCGIncome.Text = Conversions.ToString(Conversion.Val(this.txtTotalSTCG.Text) + Conversion.Val(this.txtLTCG.Text));
        }

        private void txtOtherIncome_TextChanged(object sender, global::System.EventArgs e)
        {
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(this.txtOtherIncome.Text) + Conversion.Val(this.txtIncSplRate.Text) + Conversion.Val(this.txtRaceHorseIncome.Text));
        }

        private void txtSalIncome_TextChanged(object sender, global::System.EventArgs e)
        {
            this.txtTotalOtherSourceIncome.Text = Conversions.ToString(global::Microsoft.VisualBasic.Interaction.IIf(Conversion.Val(this.txtTotalOtherSourceIncome.Text) < 0.0, (object)0, (object)Conversion.Val(this.txtTotalOtherSourceIncome.Text)));
            this.txtHPIncome.Text = Conversions.ToString(global::Microsoft.VisualBasic.Interaction.IIf(Conversion.Val(this.txtHPIncome.Text) < 0.0, (object)0, (object)Conversion.Val(this.txtHPIncome.Text)));
            this.txtBusinessIncome.Text = Conversions.ToString(global::Microsoft.VisualBasic.Interaction.IIf(Conversion.Val(this.txtBusinessIncome.Text) < 0.0, (object)0, (object)Conversion.Val(this.txtBusinessIncome.Text)));
            this.txtBTI4e.Text = Conversions.ToString(global::Microsoft.VisualBasic.Interaction.IIf(Conversion.Val(this.txtBTI4e.Text) < 0.0, (object)0, (object)Conversion.Val(this.txtBTI4e.Text)));
            this.txtTotal.Text = Conversions.ToString(Conversion.Val(this.txtSalIncome.Text) + Conversion.Val(this.txtHPIncome.Text) + Conversion.Val(this.txtBusinessIncome.Text) + Conversion.Val(this.txtBTI4e.Text) + Conversion.Val(this.txtTotalOtherSourceIncome.Text));
        }

        private void txtTotal_TextChanged(object sender, global::System.EventArgs e)
        {
            if (Conversion.Val(this.txtTotal.Text) - Conversion.Val(this.txtLossesOfCurrentYear.Text) < 0.0)
            {
                this.txtBalanceAftSetOff.Text = Conversions.ToString(0);
                return;
            }
            this.txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(this.txtTotal.Text) - Conversion.Val(this.txtLossesOfCurrentYear.Text));
        }

        private void txtBalanceAftSetOff_TextChanged(object sender, global::System.EventArgs e)
        {
            if (Conversion.Val(this.txtBalanceAftSetOff.Text) - Conversion.Val(this.txtBfLossesSetOff.Text) < 0.0)
            {
                this.txtGrossTotalIncome.Text = Conversions.ToString(0);
                return;
            }
            this.txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtBalanceAftSetOff.Text) - Conversion.Val(this.txtBfLossesSetOff.Text));
        }

        private void txtDeductVIAI_TextChanged(object sender, global::System.EventArgs e)
        {
            this.txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(this.txtDeductVIAI.Text) + Conversion.Val(this.txtDeductVIAII.Text));
        }
    }
}
