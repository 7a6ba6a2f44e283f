using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using System;
using System.CodeDom.Compiler;
using System.Drawing;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        private void WriteErrorFile(int IntRowNum, string strText)
        {
            if (sprValidation_Sheet1.RowCount >= 50)
                sprValidation_Sheet1.RowCount++;
            sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
        }

        private void PicPreview_Click(object sender, EventArgs e)
        {
            ProjectData.ClearProjectError();
            try
            {
                WordPopulation();
                Cursor = Cursors.Default;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);

                string argstrEventName = "frmITR3 - PicPreview_Click";
                ClsError.LogError(ref argstrEventName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

        private void PicImportXML_Click(object sender, EventArgs e)
        {
            Cursor = Cursors.WaitCursor;
            blnAutoCalculate = false;
            OpenFileDialog dlg = new OpenFileDialog();
            dlg.DefaultExt = ".json";
            dlg.Filter = "json File (*.json)|*.json";
            if ((dlg.ShowDialog() != System.Windows.Forms.DialogResult.Cancel))
            {
                ClearForm();
                FillITRDetails("");

                ImportFromJson(dlg.FileName);
                lblFillFrom.Text = "From Import json";
                lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                Cursor = Cursors.Default;
                btnSaveToComputation.Visible = true;

            }
            else
                Cursor = Cursors.Default;
        }

        private void TabControl1_Click(object sender, EventArgs e)
        {
            if ((TabControl1.SelectedIndex == 33))
                CheckJsonFileForValidation(0);
            else
                SetSpreadWidth((short)TabControl1.SelectedIndex);
        }

      
        private void TabControl1_DrawItem(object sender, DrawItemEventArgs e)
        {
            System.Windows.Forms.TabControl tc = (TabControl)sender;


            Graphics g = e.Graphics;
            string tabName = tc.TabPages[e.Index].Text;
            SizeF textSize = g.MeasureString(tabName, tc.Font);
            int textLocationX = e.Bounds.Left + 6;
            int textLocationY = (int)Math.Round(e.Bounds.Top + (e.Bounds.Height - textSize.Height) / 2f);

            if (tc.SelectedIndex == e.Index)
            {
                var format = new System.Drawing.StringFormat();
                format.Alignment = System.Drawing.StringAlignment.Near;
                format.LineAlignment = System.Drawing.StringAlignment.Center;

                Font font = new Font(this.TabControl1.Font, System.Drawing.FontStyle.Bold);

                e.Graphics.DrawString(this.TabControl1.TabPages[e.Index].Text, font, System.Drawing.Brushes.Navy, e.Bounds, new StringFormat(format));
            }
            else
            {

                g.DrawString(tabName, Font, Brushes.Black, textLocationX, textLocationY);
            }

        }

        private void txtExpensesSec57_TextChanged(object sender, EventArgs e)
        {
            txtTotalSec57.Text = Conversions.ToString(Conversion.Val(txtExpensesSec57.Text) + Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(txtDeductionUs57iia.Text) + Conversion.Val(txtIntExp57.Text));
        }

        private void txtOtherIncomeOthSource_TextChansged(object sender, EventArgs e)
        {
            txtRaceHorseIncome.Text = Conversions.ToString(Interaction.IIf((Conversion.Val(txtBalanceRaceHorseIncome.Text) < 0), 0, Conversion.Val(txtBalanceRaceHorseIncome.Text)));
            txtOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncomeOthSource.Text) + Conversion.Val(txtBalanceRaceHorseIncome.Text));
            if (Conversion.Val(txtIncomeFrmOthSrc.Text) < 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(-Conversion.Val(txtIncomeFrmOthSrc.Text));
            }
            else
                sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(0);
            if (Conversion.Val(txtBalanceRaceHorseIncome.Text) > 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[14, 1].Text = Conversions.ToString(Conversion.Val(txtBalanceRaceHorseIncome.Text));
                sprSetoffBfLosses_Sheet1.Cells[11, 1].Text = Conversions.ToString(Conversion.Val(txtBalanceRaceHorseIncome.Text));
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[14, 1].Text = Conversions.ToString(0);
                sprSetoffBfLosses_Sheet1.Cells[11, 1].Text = Conversions.ToString(0);
            }
        }

        private void txtReceiptRaceHorse_TextChanged(object sender, EventArgs e)
        {
            txtBalanceRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) - Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(txtOSDed58RaceHor.Text) + Conversion.Val(txtOSDed59RaceHor.Text));
        }

        private void sprCurrYearSetoff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            for (int i = 0, loopTo = sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 2; i <= loopTo; i++)
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Text = sprCurrYearSetoff_Sheet1.Cells[i + 1, sprCurrYearSetoff_Sheet1.ColumnCount - 1].Text;

               sprCurrYearSetoff_Sheet1.Cells[17, 2].Value = Operators.SubtractObject(sprCurrYearSetoff_Sheet1.Cells[0, 2].Value, sprCurrYearSetoff_Sheet1.Cells[16, 2].Value);

            if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0){
                        sprCurrYearSetoff_Sheet1.Cells[17, 2].Value = 0;
            }

            if ((Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[16, 2].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[16, 4].Value)) > 0)
            {
                 txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[16, 2].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[16, 4].Value));
            }
        }

        private void BPSetOff(double NetProfitLoss)
        {
            // Business Profit Loss(in Current Year) set off int CurrentIncomeSchedule JS 
            
            double TotPFFromSpeculativeBusiness03 = Conversions.ToDouble(sprSchBP_Sheet1.Cells[106, 5].Value);
            double TotPFFromSpecifiedBusiness08 = Conversions.ToDouble(sprSchBP_Sheet1.Cells[113, 5].Value);

            for (short i = 2, loopTo = (short)(sprBPSetOff_Sheet1.ColumnCount - 1); i <= loopTo; i++)
            {
                sprBPSetOff_Sheet1.Cells[3, i].Value = 0;
                sprBPSetOff_Sheet1.Cells[4, i].Value = 0;
                sprBPSetOff_Sheet1.Cells[5, i].Value = 0;
                sprBPSetOff_Sheet1.Cells[6, i].Value = 0;
            }

            if (NetProfitLoss < 0d)
            {
                // Business Loss   
                sprBPSetOff_Sheet1.Cells[0, 3].Value = -Conversion.Val(NetProfitLoss);
                double TaxableIncome = Conversion.Val(-Conversion.Val(NetProfitLoss));
                sprBPSetOff_Sheet1.Cells[3, 3].Value = TaxableIncome;

                // Speculative Business Adjustment start
                if (TotPFFromSpeculativeBusiness03 > 0d)
                {
                    sprBPSetOff_Sheet1.Cells[4, 2].Value = Conversion.Val(TotPFFromSpeculativeBusiness03);
                    if (TaxableIncome >= TotPFFromSpeculativeBusiness03)
                    {
                        sprBPSetOff_Sheet1.Cells[4, 3].Value = TotPFFromSpeculativeBusiness03;
                        TaxableIncome -= TotPFFromSpeculativeBusiness03;
                    }
                    else
                    {
                        sprBPSetOff_Sheet1.Cells[4, 3].Value = TaxableIncome;
                        TaxableIncome = 0;
                    }
                }
                else
                {
                    sprBPSetOff_Sheet1.Cells[4, 2].Text = "";
                    sprBPSetOff_Sheet1.Cells[4, 3].Text = "";
                }

                // New Business Adjustment start
                if ((double)TotPFFromSpecifiedBusiness08 > 0d)
                {
                    sprBPSetOff_Sheet1.Cells[5, 2].Value = Conversion.Val(TotPFFromSpecifiedBusiness08);
                    if (TaxableIncome > 0d)
                    {
                        if (TaxableIncome >= TotPFFromSpecifiedBusiness08)
                        {
                            sprBPSetOff_Sheet1.Cells[5, 3].Value = TotPFFromSpecifiedBusiness08;
                            TaxableIncome -= TotPFFromSpecifiedBusiness08;
                        }
                        else
                        {
                            sprBPSetOff_Sheet1.Cells[5, 3].Value = TaxableIncome;
                            TaxableIncome = 0;
                        }
                    }
                }
                else
                {
                    sprBPSetOff_Sheet1.Cells[5, 2].Text = "";
                    sprBPSetOff_Sheet1.Cells[5, 3].Text = "";
                }

                txtPGFromBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[100, 5].Value) < 0d, 0, sprSchBP_Sheet1.Cells[100, 5].Value));

                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value) > 0d)
                    txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value));

                if ((double)Conversion.Val(sprBPSetOff_Sheet1.Cells[5, 4].Value) > 0)
                    txtPFFromSpecifiedBusiness.Text = Conversions.ToString(sprBPSetOff_Sheet1.Cells[5, 4].Value);
                
                    if ((double)Conversion.Val(sprBPSetOff_Sheet1.Cells[7, 3].Value) > 0)
                    sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[7, 3].Value);

            } 
            else
            {
                // Business Profit
                sprBPSetOff_Sheet1.Cells[3, 3].Text = "";

                txtPGFromBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[100, 5].Value) < 0d, 0, sprSchBP_Sheet1.Cells[100, 5].Value));
                txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value) < 0d, 0, sprSchBP_Sheet1.Cells[106, 5].Value));
                txtPFFromSpecifiedBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value) < 0d, 0, sprSchBP_Sheet1.Cells[113, 5].Value));
                sprBPSetOff_Sheet1.Cells[4, 2].Text = txtPFFromSpeculativeBusiness.Text;
                sprBPSetOff_Sheet1.Cells[5, 2].Text = txtPFFromSpecifiedBusiness.Text;
            }
            txtNetTotalFromBP.Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[114, 5].Value));

            if ((double)Conversion.Val(sprSchBP_Sheet1.Cells[100, 5].Value) > 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = Conversion.Val(sprSchBP_Sheet1.Cells[100, 5].Value);
                sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = 0;
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = 0;
                sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[7, 3].Value);
            }

            if ((double)Conversion.Val(txtPFFromSpeculativeBusiness.Text) > 0)
                sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Conversion.Val(txtPFFromSpeculativeBusiness.Text);
            else
                sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = 0;

            if ((double)Conversion.Val(txtPFFromSpecifiedBusiness.Text) > 0)
                sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(txtPFFromSpecifiedBusiness.Text);
            else
                sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = 0;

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

            for (int i = 0, loopTo = sprSchUD_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                if ((double)i > 0)
                    sprSchUD_Sheet1.Cells[i, 4].Value = Conversion.Val(sprSchUD_Sheet1.Cells[i, 1].Value) - Conversion.Val(sprSchUD_Sheet1.Cells[i, 2].Value) - Conversion.Val(sprSchUD_Sheet1.Cells[i, 3].Value);

                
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
           
            for (int i = 0, loopTo = sprSch10AA_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
                txtTotalSch10AA.Text = Conversions.ToString(Conversion.Val(txtTotalSch10AA.Text) + Conversion.Val(sprSch10AA_Sheet1.Cells[i, 1].Value));
        }

        private void sprBusinessActivity_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprBusinessActivity_Sheet1.RowCount++;
            }
        }

         private void sprAOPDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
         { 
            if (e.AdvanceNext) 
            {
            sprAOPDetails_Sheet1.RowCount++;
            } 
         } 

        private void sprBusinessActivity_SubEditorClosed(object sender, FarPoint.Win.Spread.SubEditorClosedEventArgs e)
        {
            FarPoint.Win.Spread.FpSpread spr = (FarPoint.Win.Spread.FpSpread)e.SubEditor;
            if (spr.ActiveSheet.SelectionCount > 0)
            {
                int j = e.Column;

                
                if (j == 0 && spr.ActiveSheet.NonEmptyRowCount != 0)
                {
                    sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = spr.ActiveSheet.Cells[spr.ActiveSheet.ActiveRowIndex, 3].Text;
                    sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = spr.ActiveSheet.Cells[spr.ActiveSheet.ActiveRowIndex, 2].Text;
                }
            }
        }

        private void TotalSTCGDetails(FarPoint.Win.Spread.SheetView Spread, int DetailRow, int DetailCol)
        {
            var btnSTCG01109 = new FarPoint.Win.Spread.CellType.ButtonCellType();
            double TotAmt;
            TotAmt = 0;

            for (int i = 0, loopTo = Spread.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                TotAmt = TotAmt + Conversion.Val(Spread.Cells[i, 1].Value);
            }

            if (TotAmt == 0)
            {
                btnSTCG01109.Text = "Details";
                sprSTCG_Sheet1.Cells[DetailRow, DetailCol].CellType = btnSTCG01109;
                sprSTCG_Sheet1.Cells[DetailRow, DetailCol].Value = 0;
            }
            else
            {
                btnSTCG01109.Text = Conversions.ToString(TotAmt);
                sprSTCG_Sheet1.Cells[DetailRow, DetailCol].CellType = btnSTCG01109;
                sprSTCG_Sheet1.Cells[DetailRow, DetailCol].Value = TotAmt;
            }
            CalculateTotalCG();
        }

        private void TotalLTCGDetails(FarPoint.Win.Spread.SheetView Spread, int DetailRow, int DetailCol)
        {
            var btnLTCG01109 = new FarPoint.Win.Spread.CellType.ButtonCellType();
            double TotAmt;
            TotAmt = 0;
            
            for (int i = 0, loopTo = Spread.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                TotAmt = TotAmt + Conversion.Val(Spread.Cells[i, 1].Value);
            }

            if (TotAmt == 0)
            {
                btnLTCG01109.Text = "Details";
                sprLTCG_Sheet1.Cells[DetailRow, DetailCol].CellType = btnLTCG01109;
                sprLTCG_Sheet1.Cells[DetailRow, DetailCol].Value = 0;
            }
            else
            {
                btnLTCG01109.Text = Conversions.ToString(TotAmt);
                sprLTCG_Sheet1.Cells[DetailRow, DetailCol].CellType = btnLTCG01109;
                sprLTCG_Sheet1.Cells[DetailRow, DetailCol].Value = TotAmt;
            }
            CalculateTotalCG();
        }

        private void TotalPLDetails(FarPoint.Win.Spread.SheetView Spread, int DetailRow, int DetailCol)
        {
            double TotAmt;
            TotAmt = 0;
            for (int i = 0, loopTo = Spread.NonEmptyRowCount - 1; i <= loopTo; i++)
                TotAmt = TotAmt + Conversion.Val(Spread.Cells[i, 1].Value);
           
            sprPLAccount_Sheet1.Cells[DetailRow, DetailCol].Value = TotAmt;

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

            txtTotalOtherSourceIncome.Text = Conversions.ToString(Interaction.IIf((Conversion.Val(txtTotalOtherSourceIncome.Text) < 0), 0, Conversion.Val(txtTotalOtherSourceIncome.Text)));
            txtHPIncome.Text = Conversions.ToString(Interaction.IIf((Conversion.Val(txtHPIncome.Text) < 0), 0, Conversion.Val(txtHPIncome.Text)));
            txtBusinessIncome.Text = Conversions.ToString(Interaction.IIf((Conversion.Val(txtBusinessIncome.Text) < 0), 0, Conversion.Val(txtBusinessIncome.Text)));
            txtBTI4e.Text = Conversions.ToString(Interaction.IIf((Conversion.Val(txtBTI4e.Text) < 0), 0, Conversion.Val(txtBTI4e.Text)));

            txtTotal.Text = Conversions.ToString(Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtBTI4e.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text));

        }

        private void txtTotal_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text) < 0)
                txtBalanceAftSetOff.Text = Conversions.ToString(0);
            else
                txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text));
        }

        private void txtBalanceAftSetOff_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text) < 0)
                txtGrossTotalIncome.Text = Conversions.ToString(0);
            else
                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text));
        }
    }
}
