using System;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        private void WriteErrorFile(int IntRowNum, string strText)
        {
            if (sprValidation_Sheet1.RowCount >= 50)
            {
                sprValidation_Sheet1.RowCount = sprValidation_Sheet1.RowCount + 1;
            }

            sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
        }

        private void PicPreview_Click(object sender, EventArgs e)
        {
            ProjectData.ClearProjectError();
            try
            {
                WordPopulation();
                this.Cursor = Cursors.Default;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                string functionName = "frmITR3 - PicPreview_Click";
                ClsError.LogError(ref functionName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

        private void PicImportXML_Click(object sender, EventArgs e)
        {
            this.Cursor = Cursors.WaitCursor;
            blnAutoCalculate = false;
            var OFD = new OpenFileDialog();

            OFD.DefaultExt = ".json";
            OFD.Filter = "json File (*.json)|*.json";

            if (OFD.ShowDialog() != DialogResult.Cancel)
            {
                ClearForm();
                FillITRDetails("");
                ImportFromJson(OFD.FileName);
                lblFillFrom.Text = "From Import json";
                lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                this.Cursor = Cursors.Default;
                btnSaveToComputation.Visible = true;
            }
            else
            {
                this.Cursor = Cursors.Default;
            }
        }

        private void TabControl1_Click(object sender, EventArgs e)
        {
            if (TabControl1.SelectedIndex == 31)
            {
                CheckJsonFileForValidation(0);
            }
            else
            {
                SetSpreadWidth((short)TabControl1.SelectedIndex);
            }
        }

        private void TabControl1_DrawItem(object sender, DrawItemEventArgs e)
        {
            var g = e.Graphics;
            var tab = (TabControl)sender;
            string tabName = tab.TabPages[e.Index].Text;

            var textSize = g.MeasureString(tabName, tab.Font);

            int offSetX = e.Bounds.Left + 6;
            int offSetY = Convert.ToInt32(Math.Round(e.Bounds.Top + (e.Bounds.Height - textSize.Height) / 2.0f));

            if (tab.SelectedIndex == e.Index)
            {
                var stringFormat = new System.Drawing.StringFormat();
                stringFormat.Alignment = System.Drawing.StringAlignment.Near;
                stringFormat.LineAlignment = System.Drawing.StringAlignment.Center;
                var sfBold = new System.Drawing.Font(TabControl1.Font, System.Drawing.FontStyle.Bold);
                e.Graphics.DrawString(TabControl1.TabPages[e.Index].Text, sfBold, Brushes.Navy, e.Bounds, new System.Drawing.StringFormat(stringFormat));
            }
            else
            {
                g.DrawString(tabName, this.Font, Brushes.Black, offSetX, offSetY);
            }
        }

        private void txtExpensesSec57_TextChanged(object sender, EventArgs e)
        {
            txtTotalSec57.Text = Conversions.ToString(Conversion.Val(txtExpensesSec57.Text) + Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(txtDeductionUs57iia.Text) + Conversion.Val(txtIntExp57.Text));
        }

        private void txtOtherIncomeOthSource_TextChansged(object sender, EventArgs e)
        {
            txtRaceHorseIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) < 0, 0, Conversion.Val(txtBalanceRaceHorseIncome.Text)));
            txtOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncomeOthSource.Text) + Conversion.Val(txtBalanceRaceHorseIncome.Text));
            if (Conversion.Val(txtIncomeFrmOthSrc.Text) < 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(-Conversion.Val(txtIncomeFrmOthSrc.Text));
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = 0.ToString();
            }

            if (Conversion.Val(txtBalanceRaceHorseIncome.Text) > 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[14, 1].Text = Conversions.ToString(Conversion.Val(txtBalanceRaceHorseIncome.Text));
                sprSetoffBfLosses_Sheet1.Cells[11, 1].Text = Conversions.ToString(Conversion.Val(txtBalanceRaceHorseIncome.Text));
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[14, 1].Text = 0.ToString();
                sprSetoffBfLosses_Sheet1.Cells[11, 1].Text = 0.ToString();
            }
        }

        private void txtReceiptRaceHorse_TextChanged(object sender, EventArgs e)
        {
            txtBalanceRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) - Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(txtOSDed58RaceHor.Text) + Conversion.Val(txtOSDed59RaceHor.Text));
        }

        private void sprCurrYearSetoff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            Int32 i = 0;
            for (i = 0; i <= sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 2; i++)
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Text = sprCurrYearSetoff_Sheet1.Cells[i + 1, sprCurrYearSetoff_Sheet1.ColumnCount - 1].Text;
            sprCurrYearSetoff_Sheet1.Cells[17, 2].Value = Operators.SubtractObject(sprCurrYearSetoff_Sheet1.Cells[0, 2].Value, sprCurrYearSetoff_Sheet1.Cells[16, 2].Value);
            if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[17, 2].Value = 0;
            }

            if (Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[16, 2].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[16, 4].Value) > 0)
            {
                txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[16, 2].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[16, 4].Value));
            }
        }

        private void BPSetOff(double NetProfitLoss)
        {
            double IncBPSpecifiedBF8, IncBPSpecifiedSetoff;
            IncBPSpecifiedBF8 = Conversions.ToDouble(sprSchBP_Sheet1.Cells[106, 5].Value);
            IncBPSpecifiedSetoff = Conversions.ToDouble(sprSchBP_Sheet1.Cells[113, 5].Value);

            for (int i = 2; i <= sprBPSetOff_Sheet1.ColumnCount - 1; i++)
            {
                sprBPSetOff_Sheet1.Cells[3, i].Value = 0;
                sprBPSetOff_Sheet1.Cells[4, i].Value = 0;
                sprBPSetOff_Sheet1.Cells[5, i].Value = 0;
                sprBPSetOff_Sheet1.Cells[6, i].Value = 0;
            }
            if (NetProfitLoss < 0)
            {
                sprBPSetOff_Sheet1.Cells[0, 3].Value = -Conversion.Val(NetProfitLoss);
                double TotBPSetOff = Conversion.Val(-Conversion.Val(NetProfitLoss));
                sprBPSetOff_Sheet1.Cells[3, 3].Value = TotBPSetOff;

                if (IncBPSpecifiedBF8 > 0)
                {
                    sprBPSetOff_Sheet1.Cells[4, 2].Value = Conversion.Val(IncBPSpecifiedBF8);
                    if (TotBPSetOff >= IncBPSpecifiedBF8)
                    {
                        sprBPSetOff_Sheet1.Cells[4, 3].Value = IncBPSpecifiedBF8;
                        TotBPSetOff = TotBPSetOff - IncBPSpecifiedBF8;
                    }
                    else
                    {
                        sprBPSetOff_Sheet1.Cells[4, 3].Value = TotBPSetOff;
                        TotBPSetOff = 0;
                    }
                }
                else
                {
                    sprBPSetOff_Sheet1.Cells[4, 2].Text = "";
                    sprBPSetOff_Sheet1.Cells[4, 3].Text = "";
                }

                if (IncBPSpecifiedSetoff > 0)
                {
                    sprBPSetOff_Sheet1.Cells[5, 2].Value = Conversion.Val(IncBPSpecifiedSetoff);
                    if (TotBPSetOff > 0)
                    {
                        if (TotBPSetOff >= IncBPSpecifiedSetoff)
                        {
                            sprBPSetOff_Sheet1.Cells[5, 3].Value = IncBPSpecifiedSetoff;
                            TotBPSetOff = TotBPSetOff - IncBPSpecifiedSetoff;
                        }
                        else
                        {
                            sprBPSetOff_Sheet1.Cells[5, 3].Value = TotBPSetOff;
                            TotBPSetOff = 0;
                        }
                    }
                }
                else
                {
                    sprBPSetOff_Sheet1.Cells[5, 2].Text = "";
                    sprBPSetOff_Sheet1.Cells[5, 3].Text = "";
                }

                txtPGFromBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[100, 5].Value) < 0, 0, sprSchBP_Sheet1.Cells[100, 5].Value));

                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value) > 0)
                {
                    txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value));
                }

                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[5, 4].Value) > 0)
                {
                    txtPFFromSpecifiedBusiness.Text = Conversions.ToString(sprBPSetOff_Sheet1.Cells[5, 4].Value);
                }

                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[7, 3].Value) > 0)
                {
                    sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[7, 3].Value);
                }
            }
            else
            {
                sprBPSetOff_Sheet1.Cells[3, 3].Text = "";
                txtPGFromBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[100, 5].Value) < 0, 0, sprSchBP_Sheet1.Cells[100, 5].Value));
                txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value) < 0, 0, sprSchBP_Sheet1.Cells[106, 5].Value));
                txtPFFromSpecifiedBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value) < 0, 0, sprSchBP_Sheet1.Cells[113, 5].Value));

                sprBPSetOff_Sheet1.Cells[4, 2].Text = txtPFFromSpeculativeBusiness.Text;
                sprBPSetOff_Sheet1.Cells[5, 2].Text = txtPFFromSpecifiedBusiness.Text;
            }

            txtNetTotalFromBP.Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[114, 5].Value));
            if (Conversion.Val(sprSchBP_Sheet1.Cells[100, 5].Value) > 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = Conversion.Val(sprSchBP_Sheet1.Cells[100, 5].Value);
                sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = 0;
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = 0;
                sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[7, 3].Value);
            }

            if (Conversion.Val(txtPFFromSpeculativeBusiness.Text) > 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Conversion.Val(txtPFFromSpeculativeBusiness.Text);
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = 0;
            }

            if (Conversion.Val(txtPFFromSpecifiedBusiness.Text) > 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(txtPFFromSpecifiedBusiness.Text);
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = 0;
            }

            sprCurrYearSetoff_Change(null, null);
        }

        private void sprSchUD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtUD1.Text = "";
            TotAdjustAccTax115BACAmt.Text = "";
            txtUD2.Text = "";
            txtUD3.Text = "";
            txtUD4.Text = "";
            txtUD5.Text = "";
            txtUD6.Text = "";

            for (int i = 0; i <= sprSchUD_Sheet1.NonEmptyRowCount - 1; i++)
            {
                if (i > 0)
                {
                    sprSchUD_Sheet1.Cells[i, 4].Value = Conversion.Val(sprSchUD_Sheet1.Cells[i, 1].Value) - Conversion.Val(sprSchUD_Sheet1.Cells[i, 2].Value) - Conversion.Val(sprSchUD_Sheet1.Cells[i, 3].Value);
                }

                txtUD1.Text = Conversions.ToString(Conversion.Val(txtUD1.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 1].Value));
                TotAdjustAccTax115BACAmt.Text = Conversions.ToString(Conversion.Val(TotAdjustAccTax115BACAmt.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 2].Value));
                txtUD2.Text = Conversions.ToString(Conversion.Val(txtUD2.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 3].Value));
                txtUD3.Text = Conversions.ToString(Conversion.Val(txtUD3.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 4].Value));
                txtUD4.Text = Conversions.ToString(Conversion.Val(txtUD4.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 5].Value));
                txtUD5.Text = Conversions.ToString(Conversion.Val(txtUD5.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 6].Value));
                txtUD6.Text = Conversions.ToString(Conversion.Val(txtUD6.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 7].Value));
            }
        }

        private void sprSch10AA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalSch10AA.Text = "";
            for (int i = 0; i <= sprSch10AA_Sheet1.NonEmptyRowCount - 1; i++)
                txtTotalSch10AA.Text = Conversions.ToString(Conversion.Val(txtTotalSch10AA.Text) + Conversion.Val(sprSch10AA_Sheet1.Cells[i, 1].Value));
        }

        private void sprBusinessActivity_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprBusinessActivity_Sheet1.RowCount = sprBusinessActivity_Sheet1.RowCount + 1;
            }
        }

        private void sprAOPDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprAOPDetails_Sheet1.RowCount = sprAOPDetails_Sheet1.RowCount + 1;
            }
        }

        private void sprBusinessActivity_SubEditorClosed(object sender, FarPoint.Win.Spread.SubEditorClosedEventArgs e)
        {
            var Spread = (FarPoint.Win.Spread.FpSpread)e.SubEditor;

            if (Spread.ActiveSheet.SelectionCount > 0)
            {
                int col = e.Column;
                if (col == 0 && Spread.ActiveSheet.NonEmptyRowCount != 0)
                {
                    sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = Spread.ActiveSheet.Cells[Spread.ActiveSheet.ActiveRowIndex, 3].Text;
                    sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = Spread.ActiveSheet.Cells[Spread.ActiveSheet.ActiveRowIndex, 2].Text;
                }
            }
        }

        private void TotalSTCGDetails(FarPoint.Win.Spread.SheetView Spread, int DetailRow, int DetailCol)
        {
            var btn = new FarPoint.Win.Spread.CellType.ButtonCellType();
            double DetAmt = 0;

            for (int i = 0; i <= Spread.NonEmptyRowCount - 1; i++)
                DetAmt = DetAmt + Conversion.Val(Spread.Cells[i, 1].Value);

            if (DetAmt == 0)
            {
                btn.Text = "Details";
                sprSTCG_Sheet1.Cells[DetailRow, DetailCol].CellType = btn;
                sprSTCG_Sheet1.Cells[DetailRow, DetailCol].Value = 0;
            }
            else
            {
                btn.Text = Conversions.ToString(DetAmt);
                sprSTCG_Sheet1.Cells[DetailRow, DetailCol].CellType = btn;
                sprSTCG_Sheet1.Cells[DetailRow, DetailCol].Value = DetAmt;
            }
            CalculateTotalCG();
        }

        private void TotalLTCGDetails(FarPoint.Win.Spread.SheetView Spread, int DetailRow, int DetailCol)
        {
            var btn = new FarPoint.Win.Spread.CellType.ButtonCellType();
            double DetAmt = 0;

            for (int i = 0; i <= Spread.NonEmptyRowCount - 1; i++)
                DetAmt = DetAmt + Conversion.Val(Spread.Cells[i, 1].Value);

            if (DetAmt == 0)
            {
                btn.Text = "Details";
                sprLTCG_Sheet1.Cells[DetailRow, DetailCol].CellType = btn;
                sprLTCG_Sheet1.Cells[DetailRow, DetailCol].Value = 0;
            }
            else
            {
                btn.Text = Conversions.ToString(DetAmt);
                sprLTCG_Sheet1.Cells[DetailRow, DetailCol].CellType = btn;
                sprLTCG_Sheet1.Cells[DetailRow, DetailCol].Value = DetAmt;
            }
            CalculateTotalCG();
        }

        private void TotalPLDetails(FarPoint.Win.Spread.SheetView Spread, int DetailRow, int DetailCol)
        {
            double PL15PerLoss = 0;

            for (int i = 0; i <= Spread.NonEmptyRowCount - 1; i++)
                PL15PerLoss = PL15PerLoss + Conversion.Val(Spread.Cells[i, 1].Value);
            sprPLAccount_Sheet1.Cells[DetailRow, DetailCol].Value = PL15PerLoss;
        }

        private void txtSurcharge25per_TextChanged(object sender, EventArgs e)
        {
            txtTotSurcharge.Text = Conversions.ToString(Conversion.Val(txtSurcharge25per.Text) + Conversion.Val(txtSurcharge.Text));
        }

        private void txtTotalSTCG_TextChanged(object sender, EventArgs e)
        {
            txtCGIncome.Text = Conversions.ToString(Conversion.Val(txtTotalSTCG.Text) + Conversion.Val(txtLTCG.Text));
        }

        private void txtOtherIncome_TextChanged(object sender, EventArgs e)
        {
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text));
        }

        private void txtSalIncome_TextChanged(object sender, EventArgs e)
        {
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtTotalOtherSourceIncome.Text) < 0, 0, Conversion.Val(txtTotalOtherSourceIncome.Text)));
            txtHPIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtHPIncome.Text) < 0, 0, Conversion.Val(txtHPIncome.Text)));
            txtBusinessIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBusinessIncome.Text) < 0, 0, Conversion.Val(txtBusinessIncome.Text)));
            txtBTI4e.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBTI4e.Text) < 0, 0, Conversion.Val(txtBTI4e.Text)));
            txtTotal.Text = Conversions.ToString(Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtBTI4e.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text));
        }

        private void txtTotal_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text) < 0)
            {
                txtBalanceAftSetOff.Text = 0.ToString();
            }
            else
            {
                txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text));
            }
        }

        private void txtBalanceAftSetOff_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text) < 0)
            {
                txtGrossTotalIncome.Text = 0.ToString();
            }
            else
            {
                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text));
            }
        }
    }
}
