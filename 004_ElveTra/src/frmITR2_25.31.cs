/*
 * Holds the event handlers and per-row calculations for a tax-return form built from FarPoint
 * spreadsheet grids and WinForms controls. Edit events on two capital-gain grids recompute the
 * edited row's arithmetic columns. Advance handlers grow a grid by one row, or by one column for
 * the two land grids, when navigation moves forward past its edge. Text-change handlers add up
 * health-insurance amounts into capped totals, and yes/no combo handlers enable, disable or reset
 * the related inputs. Mouse-down handlers store the clicked grid in the shared
 * TPITRMod1.activeSpread field.
 */
using System;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
	public partial class frmITR2_25
	{
        /// <summary>
        /// Computes one row of the grid from left to right, and each step reads columns written by
        /// the earlier steps. Example with col4=100, col5=50, col10=30, col8=4000 and col12=500 on
        /// a "BE" row: col6=5000, col11=3000, col9=min(3000,5000)=3000, col7=max(3000,4000)=4000,
        /// col13=4500, col14=500. On rows whose column 0 is not "BE", column 6 keeps the value the
        /// user typed.
        /// </summary>
        private void Cal_Capital115AD(short intRow)
		{
            if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[intRow, 0].Value, "BE", false))
            {
                sprCG115AD_Sheet1.Cells[intRow, 6].Value =
                    Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 4].Value) * Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 5].Value);
            }
            sprCG115AD_Sheet1.Cells[intRow, 6].Value =
                Math.Round(Conversions.ToDouble(sprCG115AD_Sheet1.Cells[intRow, 6].Value));
            sprCG115AD_Sheet1.Cells[intRow, 11].Value =
                Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 4].Value) * Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 10].Value));
            // Column 9 is the smaller of column 11 and column 6.
            sprCG115AD_Sheet1.Cells[intRow, 9].Value =
                (Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 11].Value) > Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value) ? Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value) : Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 11].Value));
            // Column 7 is the larger of column 9 and column 8, rounded.
            sprCG115AD_Sheet1.Cells[intRow, 7].Value =
                Math.Round((Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 9].Value) < Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value) ? Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value) : Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 9].Value)));
            sprCG115AD_Sheet1.Cells[intRow, 13].Value =
                Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 7].Value) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 12].Value));
            // Column 14 is column 6 less column 13. It is negative when column 13 is larger.
            sprCG115AD_Sheet1.Cells[intRow, 14].Value =
                Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value) - Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 13].Value));
        }

        /// <summary>
        /// Runs the same column chain as Cal_Capital115AD, with two differences: the "BE" product
        /// is rounded as soon as it is computed, and column 7 is stored without rounding.
        /// </summary>
        private void Cal_Capital112A(short intRow)
        {
            if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[intRow, 0].Value, "BE", false))
            {
                sprCG112A_Sheet1.Cells[intRow, 6].Value =
                    Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 4].Value) * Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 5].Value));
            }
            sprCG112A_Sheet1.Cells[intRow, 6].Value =
                Math.Round(Conversions.ToDouble(sprCG112A_Sheet1.Cells[intRow, 6].Value));
            sprCG112A_Sheet1.Cells[intRow, 11].Value =
                Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 4].Value) * Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 10].Value));
            sprCG112A_Sheet1.Cells[intRow, 9].Value =
                (Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 11].Value) > Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value) ? Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value) : Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 11].Value));
            // Column 7 is not rounded here. The rounding applied to column 13 below covers the sum
            // that uses it.
            sprCG112A_Sheet1.Cells[intRow, 7].Value =
                (Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 9].Value) < Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 8].Value) ? Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 8].Value) : Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 9].Value));
            sprCG112A_Sheet1.Cells[intRow, 13].Value =
                Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 7].Value) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 12].Value));
            sprCG112A_Sheet1.Cells[intRow, 14].Value =
                Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value) - Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 13].Value));
        }

        /// <summary>
        /// Recomputes the whole edited row on every editor change. Convert.ToInt16 throws
        /// OverflowException for a row index above 32767.
        /// </summary>
        private void sprCG115AD_EditChange(object sender, EditorNotifyEventArgs e)
        {
            Cal_Capital115AD(Convert.ToInt16(e.Row));
        }

        /// <summary>
        /// Only forward navigation past the edge of the sheet appends a row. Moving backward leaves
        /// RowCount as it is.
        /// </summary>
        private void sprCG115AD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext) 
            {
                //' New Row added in the Grid
                sprCG115AD_Sheet1.RowCount += 1;
            }
        }
        /// <summary>
        /// Records which grid was clicked in a shared field, so other code can act on the current
        /// grid.
        /// </summary>
        private void sprCG112A_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCG112A;
        }

        private void sprCG115AD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCG115AD;
        }

        private void sprSchBA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                //' New Row added in the Grid
                sprSchBA_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// This grid grows sideways. Each forward advance adds a column, and the sheet is passed to
        /// TPITRMod1.SprLandWidth only after the new column exists.
        /// </summary>
        private void sprLTCGLand_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprLTCGLand_Sheet1.ColumnCount += 1;
                TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
            }
        }

        /// <summary>
        /// Grows by one column on forward advance, in the same way as the long-term land grid.
        /// </summary>
        private void sprSTCGLand_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSTCGLand_Sheet1.ColumnCount += 1;
                TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
            }
        }

        private void sprBankForeign_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                //' New Row added in the Grid
                sprBankForeign_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Column 7 gets the raw cell value of whichever of column 5 or column 6 is numerically
        /// smaller, not the converted number. On a tie, column 6's value is used.
        /// </summary>
        private void sprITR2SchdFSI_EditChange(object sender, EditorNotifyEventArgs e)
        {
            sprITR2SchdFSI_Sheet1.Cells[e.Row, 7].Value =
                Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value) < Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value) ? sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value : sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value;
        }

        /// <summary>
        /// The comparison with "Yes" is case-sensitive. Any other text disables the six dependent
        /// controls, blanks the combos and sets the text boxes to "0".
        /// </summary>
        private void cboSevenProvo_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0)
            {
                cboDiposited1Crore.Enabled = true;
                cboTravelExpenses.Enabled = true;
                cboElectric.Enabled = true;
                txtDiposited1Crore.Enabled = true;
                txtTravelExpenses.Enabled = true;
                txtElectric.Enabled = true;
            }
            else
            {
                cboDiposited1Crore.Enabled = false;
                cboTravelExpenses.Enabled = false;
                cboElectric.Enabled = false;
                txtDiposited1Crore.Enabled = false;
                txtTravelExpenses.Enabled = false;
                txtElectric.Enabled = false;
                cboDiposited1Crore.Text = "";
                cboTravelExpenses.Text = "";
                cboElectric.Text = "";
                txtDiposited1Crore.Text = ((0)).ToString();
                txtTravelExpenses.Text = ((0)).ToString();
                txtElectric.Text = ((0)).ToString();
            }
        }

        /// <summary>
        /// First caps the preventive check-up amount at 5000, then puts premium plus check-up into
        /// the total, capped at 25000. Example: premium 22000 and check-up 6000 give a check-up of
        /// 5000 and a total of 27000, stored as 25000.
        /// </summary>
        private void txtHealthInsPremSlfFam_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpSlfFam.Text) >= 5001)
            {
                txtPrevHlthChckUpSlfFam.Text = Convert.ToString(5000);
            }
            // Uses the check-up value after the cap above, because the box was rewritten before
            // this line reads it.
            txtSelfAndFamily.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(txtPrevHlthChckUpSlfFam.Text));
            if (Conversion.Val(txtSelfAndFamily.Text) >= 25001)
            {
                txtSelfAndFamily.Text = Convert.ToString(25000);
            }
        }

        /// <summary>
        /// Works like the self-and-family handler, but also adds medical expenditure and uses a
        /// higher cap of 50000. The check-up amount is still capped at 5000.
        /// </summary>
        private void txtHlthInsPremSlfFamSrCtzn_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001)
            {
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Convert.ToString(5000);
            }
            txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) + Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text));
            if (Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) >= 50001)
            {
                txtSelfAndFamilySeniorCitizen.Text = Convert.ToString(50000);
            }
        }

        /// <summary>
        /// Totals the parents' premium and check-up amount. The check-up amount is capped at 5000
        /// and the total at 25000.
        /// </summary>
        private void txtHlthInsPremParents_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpParents.Text) >= 5001)
            {
                txtPrevHlthChckUpParents.Text = Convert.ToString(5000);
            }
            txtParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(txtPrevHlthChckUpParents.Text));
            if (Conversion.Val(txtParents.Text) >= 25001)
            {
                txtParents.Text = Convert.ToString(25000);
            }
        }

        /// <summary>
        /// Totals the senior-citizen parents' premium, check-up and medical expenditure. The
        /// check-up amount is capped at 5000 and the total at 50000.
        /// </summary>
        private void txtHlthInsPremParentsSrCtzn_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001)
            {
                txtPrevHlthChckUpParentsSrCtzn.Text = Convert.ToString(5000);
            }
            txtParentsSeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) + Conversion.Val(txtMedicalExpParentsSrCtzn.Text));
            if (Conversion.Val(txtParentsSeniorCitizen.Text) >= 50001)
            {
                txtParentsSeniorCitizen.Text = Convert.ToString(50000);
            }
        }

        /// <summary>
        /// "Yes" switches input to the senior-citizen boxes and zeroes the non-senior ones. "No"
        /// does the reverse. Any other text, such as a blank selection, disables and zeroes all
        /// five boxes.
        /// </summary>
        private void cboSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(cboSeniorCitizenFlag.Text, "Yes", false) == 0)
            {
                txtHlthInsPremSlfFamSrCtzn.Enabled = true;
                txtPrevHlthChckUpSlfFamSrCtzn.Enabled = true;
                txtMedicalExpSlfFamSrCtzn.Enabled = true;
                txtHealthInsPremSlfFam.Enabled = false;
                txtPrevHlthChckUpSlfFam.Enabled = false;
                txtHealthInsPremSlfFam.Text = Convert.ToString(0);
                txtPrevHlthChckUpSlfFam.Text = Convert.ToString(0);
            }
            else if (Operators.CompareString(cboSeniorCitizenFlag.Text, "No", false) == 0)
            {
                txtHlthInsPremSlfFamSrCtzn.Enabled = false;
                txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
                txtMedicalExpSlfFamSrCtzn.Enabled = false;
                txtHlthInsPremSlfFamSrCtzn.Text = Convert.ToString(0);
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Convert.ToString(0);
                txtMedicalExpSlfFamSrCtzn.Text = Convert.ToString(0);
                txtHealthInsPremSlfFam.Enabled = true;
                txtPrevHlthChckUpSlfFam.Enabled = true;
            }
            else
            {
                txtHlthInsPremSlfFamSrCtzn.Enabled = false;
                txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
                txtMedicalExpSlfFamSrCtzn.Enabled = false;
                txtHealthInsPremSlfFam.Enabled = false;
                txtPrevHlthChckUpSlfFam.Enabled = false;
                txtHlthInsPremSlfFamSrCtzn.Text = Convert.ToString(0);
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Convert.ToString(0);
                txtMedicalExpSlfFamSrCtzn.Text = Convert.ToString(0);
                txtHealthInsPremSlfFam.Text = Convert.ToString(0);
                txtPrevHlthChckUpSlfFam.Text = Convert.ToString(0);
            }
        }

        /// <summary>
        /// Mirrors the self-and-family flag handler, except there is no third branch. Text other
        /// than "Yes" or "No" leaves every parents' box unchanged.
        /// </summary>
        private void cboParentsSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "Yes", false) == 0)
            {
                txtHlthInsPremParentsSrCtzn.Enabled = true;
                txtPrevHlthChckUpParentsSrCtzn.Enabled = true;
                txtMedicalExpParentsSrCtzn.Enabled = true;
                txtHlthInsPremParents.Enabled = false;
                txtPrevHlthChckUpParents.Enabled = false;
                txtHlthInsPremParents.Text = Convert.ToString(0);
                txtPrevHlthChckUpParents.Text = Convert.ToString(0);
            }
            else if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "No", false) == 0)
            {
                txtHlthInsPremParentsSrCtzn.Enabled = false;
                txtPrevHlthChckUpParentsSrCtzn.Enabled = false;
                txtMedicalExpParentsSrCtzn.Enabled = false;
                txtHlthInsPremParentsSrCtzn.Text = Convert.ToString(0);
                txtPrevHlthChckUpParentsSrCtzn.Text = Convert.ToString(0);
                txtMedicalExpParentsSrCtzn.Text = Convert.ToString(0);
                txtHlthInsPremParents.Enabled = true;
                txtPrevHlthChckUpParents.Enabled = true;
            }
        }

        /// <summary>
        /// Adds the four category totals and caps the sum at 100000. Example:
        /// 25000+50000+25000+50000=150000, which is stored as 100000. It reads all four boxes, so
        /// the result is only as current as the last time this handler ran.
        /// </summary>
        private void txtSelfAndFamily_TextChanged(object sender, EventArgs e)
        {
            txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtSelfAndFamily.Text) + Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) + Conversion.Val(txtParents.Text) + Conversion.Val(txtParentsSeniorCitizen.Text));
            if (Conversion.Val(txtEligibleAmountOfDedn.Text) >= 100001)
            {
                txtEligibleAmountOfDedn.Text = Convert.ToString(100000);
            }
        }

        private void sprSchITR2FA2_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                //' New Row added in the Grid
                sprSchITR2FA2_Sheet1.RowCount += 1;
            }
        }

        private void sprSchITR2FA3_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                //' New Row added in the Grid
                sprSchITR2FA3_Sheet1.RowCount += 1;
            }
        }

        private void sprSchITR2FA4_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                //' New Row added in the Grid
                sprSchITR2FA4_Sheet1.RowCount += 1;
            }
        }

        private void sprITR2SchFAG_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                //' New Row added in the Grid
                sprITR2SchFAG_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Hides the panel, then splits the amounts in column 4 of the deduction grid by the "Yes"
        /// flag in column 5. An empty grid gives NonEmptyRowCount-1 = -1, so the loop is skipped
        /// and both totals are 0.
        /// </summary>
        private void btnLTCG7_Click(object sender, EventArgs e)
        {
            pnlLTCG7.Visible = false;
            ButtonCellType objType = new ButtonCellType();
            double dblDiv = 0;
            double dblNotChargeable = 0;
            for (short i = 0; i <= Convert.ToInt16(sprDeduct7_Sheet1.NonEmptyRowCount - 1); i++)
            {
                if (Operators.CompareString(sprDeduct7_Sheet1.Cells[i, 5].Text.ToString(), "Yes", false) == 0)
                {
                    dblDiv = dblDiv + Conversion.Val(sprDeduct7_Sheet1.Cells[i, 4].Value);
                }
                else
                {
                    // Any row not marked exactly "Yes", including blank rows, goes to the
                    // not-chargeable total. Blank rows add 0.
                    dblNotChargeable = dblNotChargeable + Conversion.Val(sprDeduct7_Sheet1.Cells[i, 4].Value);
                }
            }
            // A new button cell type is built on each click, and its caption is set to the "Yes"
            // total.
            objType.Text = Conversions.ToString(dblDiv);
            // Row 143 is a fixed position in the long-term grid. Column 4 becomes a button showing
            // the total, and column 5 holds the rest.
            sprLTCG_Sheet1.Cells[143, 4].CellType = objType;
            sprLTCG_Sheet1.Cells[143, 4].Value = dblDiv;
            sprLTCG_Sheet1.Cells[143, 5].Value = dblNotChargeable;
            // Re-runs the long-term grid's change logic with null sender and event args so that it
            // picks up the new row-143 values.
            sprLTCG_Change(null, null);
        }

        /// <summary>
        /// Recomputes both totals from zero on each change. Each row's column 9 is set to the
        /// smaller of column 5 and column 8. The row's column 0 amount is then added to one of the
        /// two text boxes, chosen by whether column 5 is zero.
        /// </summary>
        private void sprDeduct8_Change(object sender, ChangeEventArgs e)
        {
            txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(0);
            txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(0);
            for (short i = 0; i <= Convert.ToInt16(sprDeduct8_Sheet1.NonEmptyRowCount - 1); i++)
            {
                sprDeduct8_Sheet1.Cells[i, 9].Value = (Conversion.Val(sprDeduct8_Sheet1.Cells[i, 5].Value) < Conversion.Val(sprDeduct8_Sheet1.Cells[i, 8].Value) ? Conversion.Val(sprDeduct8_Sheet1.Cells[i, 5].Value) : Conversion.Val(sprDeduct8_Sheet1.Cells[i, 8].Value));
                // Example: rows with (col0=1000, col5=0) and (col0=2000, col5=10) leave 1000 in
                // the not-chargeable box and 2000 in the special-rate box.
                if (Conversion.Val(sprDeduct8_Sheet1.Cells[i, 5].Value) == 0)
                {
                    txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text) + Conversion.Val(sprDeduct8_Sheet1.Cells[i, 0].Value));
                }
                else
                {
                    txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text) + Conversion.Val(sprDeduct8_Sheet1.Cells[i, 0].Value));
                }
            }
        }

        private void sprTenantDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                //' New Row added in the Grid
                sprTenantDetails_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Choosing "AE" in column 0 fills columns 2 and 3 with fixed codes. Any other choice
        /// leaves those cells as they were.
        /// </summary>
        private void sprCG112A_ComboSelChange(object sender, EditorNotifyEventArgs e)
        {
            if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[e.Row, 0].Value, "AE", false))
            {
                sprCG112A_Sheet1.Cells[e.Row, 2].Text = "INNOTREQUIRD";
                sprCG112A_Sheet1.Cells[e.Row, 3].Text = "CONSOLIDATED";
            }
        }
	}
}
