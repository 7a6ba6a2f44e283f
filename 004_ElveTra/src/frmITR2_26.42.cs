/*
 * Event handlers for one part of an income-tax return form built from FarPoint Spread grids, text
 * boxes and combo boxes. Most grids share three behaviours: clicking one records it in the shared
 * TPITRMod1.activeSpread field, focusing one enlarges it and leaving shrinks it again, and
 * pressing forward past the end adds a row. Change handlers total one column of a grid into a text
 * box, parsing every value with Conversion.Val, so blank or non-numeric cells count as zero. A few
 * handlers do fuller work: the house rent allowance grid computes three amounts and their minimum,
 * a button adjusts the section 87A rebate once, and the address and Aadhaar fields copy or clean
 * text.
 */
using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using ElveTra;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Safari;
using OpenQA.Selenium.Support.UI;

namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Stores this grid in the shared TPITRMod1.activeSpread field; it stays there until
        /// another MouseDown handler in this form overwrites it. This grid has no Enter/Leave pair
        /// here, so clicking it does not change its size.
        /// </summary>
        private void spr80DD_MouseDown(Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DD;
        }

        /// <summary>
        /// Enlarges the grid while it has focus; the matching Leave handler below shrinks it, so
        /// both must stay wired or the grid keeps its enlarged size.
        /// </summary>
        private void sprOSSI_Enter(Object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprOSSI);
        }

        private void sprOSSI_Leave(Object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprOSSI);
        }

        private void sprOSSI_MouseDown(Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSSI;
        }

        private void sprOSPTISI_Enter(Object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprOSPTISI);
        }

        private void sprOSPTISI_Leave(Object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprOSPTISI);
        }

        private void sprOSPTISI_MouseDown(Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSPTISI;
        }

        private void spr80GGC_Leave(Object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80GGC);
        }

        private void spr80GGC_Enter(Object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(spr80GGC);
        }

        /// <summary>
        /// Unlocks both new-tax-regime combo boxes only if the user answers Yes to the warning; any
        /// other answer leaves them as they were. No handler in this form locks them again, so once
        /// unlocked they stay editable.
        /// </summary>
        private void piclocknewregime_Click(Object sender, EventArgs e)
        {
            if (TPITRMod1.ShowDialogMSG("Dear User, Please select New Tax regime option (Yes/No) in the computation. \r\n\r\nPlease Do not select it manually in the ITR Form.\r\n\r\nDo you sure want to select manually?") == System.Windows.Forms.DialogResult.Yes)
            {
                cboNewTaxRegime.Enabled = true; cboOutNewTax.Enabled = true;
            }
        }


        /// <summary>
        /// Grows the sheet by one row when the grid raises Advance in the forward direction, so
        /// typing past the last row keeps going instead of stopping. Backward advances leave the
        /// row count alone. The other Advance handlers below follow the same pattern for their own
        /// sheets.
        /// </summary>
        private void spr80U_Advance(Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80U_Sheet1.RowCount = (int)(spr80U_Sheet1.RowCount + 1);
            }
        }

        private void Label280_Click(Object sender, System.EventArgs e)
        {
        }

        private void sprDeduct7_Advance(Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprDeduct7_Sheet1.RowCount = (int)(sprDeduct7_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Recomputes the total from scratch on every edit, so no running total can drift. It
        /// clears the box and then adds column 7 of each row from 0 to NonEmptyRowCount - 1. The
        /// box is re-read with Val on each pass, so an empty start counts as 0. If the sheet has no
        /// rows with data, the bound is -1, the loop never runs and the box stays blank rather than
        /// showing 0.
        /// </summary>
        private void sprHPInterest_Change(Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txttotHPInt.Text = "";
            for (Int16 i = 0; i <= (Int16)(sprHPInterest_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txttotHPInt.Text = Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txttotHPInt.Text) + Microsoft.VisualBasic.Conversion.Val(sprHPInterest_Sheet1.Cells[i, 7].Value));
            }
        }

        /// <summary>
        /// Fills rows 6, 7 and 8 of column 1 from the inputs in rows 0 to 3. Row 6 is row 2 minus a
        /// rounded 10% of row 3, floored at 0. Row 7 is a rounded 50% of row 3 when row 0 reads
        /// exactly "Metro" (a case-sensitive match) and 40% otherwise. Row 8 is the smallest of
        /// rows 1, 6 and 7. For example, row 3 = 300000, row 2 = 200000, row 1 = 180000 and Metro
        /// give 170000, 150000 and a minimum of 150000.
        /// </summary>
        private void sprHRACalculation_Change(Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Despite its name, this holds 10% of row 3, not 40%; it stays 0 when row 3 is empty
            // or not positive, and row 6 then equals row 2.
            double Perc40;
            Perc40 = 0;

            if (Microsoft.VisualBasic.Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) > 0)
            {
                Perc40 = (double)(Math.Round(Convert.ToDouble(Microsoft.VisualBasic.Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.1)));
            }

            // Row 6 is written through Value but checked and floored through Text below; the floor
            // stores the string "0" in place of a negative result.
            sprHRACalculation_Sheet1.Cells[6, 1].Value = Microsoft.VisualBasic.Conversion.Val(sprHRACalculation_Sheet1.Cells[2, 1].Value) - Perc40;

            if (Microsoft.VisualBasic.Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Text) < 0)
            {
                sprHRACalculation_Sheet1.Cells[6, 1].Text = Convert.ToString(0);
            }

            // StrComp returns 0 only for an exact binary match, so "metro" or "Metro " with a
            // trailing space falls to the 40% branch.
            if (Strings.StrComp(sprHRACalculation_Sheet1.Cells[0, 1].Text, "Metro", CompareMethod.Binary) == 0)
            {
                sprHRACalculation_Sheet1.Cells[7, 1].Text = Convert.ToString(Math.Round(Convert.ToDouble(Microsoft.VisualBasic.Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.5)));
            }
            else
            {
                sprHRACalculation_Sheet1.Cells[7, 1].Text = Convert.ToString(Math.Round(Convert.ToDouble(Microsoft.VisualBasic.Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.4)));
            }

            // Each argument goes through Val on the cell text, so an empty cell counts as 0 and
            // pulls the minimum to 0.
            sprHRACalculation_Sheet1.Cells[8, 1].Text = Convert.ToString(GetMinimum(Microsoft.VisualBasic.Conversion.Val(sprHRACalculation_Sheet1.Cells[1, 1].Text), Microsoft.VisualBasic.Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Text), Microsoft.VisualBasic.Conversion.Val(sprHRACalculation_Sheet1.Cells[7, 1].Text)));

        }

        /// <summary>
        /// Returns the smallest of three numbers by starting with X and replacing it only on a
        /// strict less-than, so on ties the earlier argument is kept. For example, (5, 3, 4) gives
        /// 3 and (2, 2, 9) gives 2.
        /// </summary>
        private double GetMinimum(Double X, Double Y, Double Z)
        {

            double XYZ;

            XYZ = X;

            if (Y < XYZ)
            {
                XYZ = Y;
            }

            if (Z < XYZ)
            {
                XYZ = Z;
            }

            return XYZ;
        }

        private void sprInt80EEB_Advance(Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprInt80EEB_Sheet1.RowCount = (int)(sprInt80EEB_Sheet1.RowCount + 1);
            }
        }

        private void sprInt80EEA_Advance(Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprInt80EEA_Sheet1.RowCount = (int)(sprInt80EEA_Sheet1.RowCount + 1);
            }
        }

        private void sprInt80EE_Advance(Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprInt80EE_Sheet1.RowCount = (int)(sprInt80EE_Sheet1.RowCount + 1);
            }
        }

        private void sprInt80E_Advance(Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprInt80E_Sheet1.RowCount = (int)(sprInt80E_Sheet1.RowCount + 1);
            }
        }


        /// <summary>
        /// Records the clicked interest grid as the active spread; each of the four interest grids
        /// has its own handler, and the most recent click wins.
        /// </summary>
        private void sprInt80E_MouseDown(Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80E;
        }

        private void sprInt80EE_MouseDown(Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80EE;
        }

        private void sprInt80EEA_MouseDown(Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80EEA;
        }

        private void sprInt80EEB_MouseDown(Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80EEB;
        }

        /// <summary>
        /// Totals column 6 of the interest grid into its text box. It follows the same
        /// reset-then-accumulate pattern as the house property total, and an empty sheet leaves the
        /// box blank.
        /// </summary>
        private void sprInt80E_Change(Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80E.Text = "";
            for (Int16 i = 0; i <= (Int16)(sprInt80E_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txtTot80E.Text = Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtTot80E.Text) + Microsoft.VisualBasic.Conversion.Val(sprInt80E_Sheet1.Cells[i, 6].Value));
            }
        }

        private void sprInt80EE_Change(Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80EE.Text = "";
            for (Int16 i = 0; i <= (Int16)(sprInt80EE_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txtTot80EE.Text = Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtTot80EE.Text) + Microsoft.VisualBasic.Conversion.Val(sprInt80EE_Sheet1.Cells[i, 6].Value));
            }
        }

        private void spr80CDetails_Advance(Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80CDetails_Sheet1.RowCount = (int)(spr80CDetails_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Unlike the interest grids, this sums column 0. A change in any cell redoes the full sum,
        /// including cells outside that column.
        /// </summary>
        private void spr80CDetails_Change(Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80C.Text = "";

            for (Int16 i = 0; i <= (Int16)(spr80CDetails_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txtTot80C.Text = Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtTot80C.Text) + Microsoft.VisualBasic.Conversion.Val(spr80CDetails_Sheet1.Cells[i, 0].Value));
            }
        }

        private void spr80CDetails_MouseDown(Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80CDetails;
        }

        private void sprInt80EEA_Change(Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80EEA.Text = "";
            for (Int16 i = 0; i <= (Int16)(sprInt80EEA_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txtTot80EEA.Text = Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtTot80EEA.Text) + Microsoft.VisualBasic.Conversion.Val(sprInt80EEA_Sheet1.Cells[i, 6].Value));
            }
        }

        private void sprInt80EEB_Change(Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80EEB.Text = "";

            for (Int16 i = 0; i <= (Int16)(sprInt80EEB_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txtTot80EEB.Text = Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtTot80EEB.Text) + Microsoft.VisualBasic.Conversion.Val(sprInt80EEB_Sheet1.Cells[i, 6].Value));
            }
        }

        private void spr80DHealthIns1a_Advance(Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80DHealthIns1a_Sheet1.RowCount = (int)(spr80DHealthIns1a_Sheet1.RowCount + 1);
            }
        }

        private void spr80DHealthIns1b_Advance(Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80DHealthIns1b_Sheet1.RowCount = (int)(spr80DHealthIns1b_Sheet1.RowCount + 1);
            }
        }

        private void spr80DHealthIns2a_Advance(Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80DHealthIns2a_Sheet1.RowCount = (int)(spr80DHealthIns2a_Sheet1.RowCount + 1);
            }
        }

        private void spr80DHealthIns2b_Advance(Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80DHealthIns2b_Sheet1.RowCount = (int)(spr80DHealthIns2b_Sheet1.RowCount + 1);
            }
        }


        private void spr80DHealthIns1a_MouseDown(Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns1a;
        }

        private void spr80DHealthIns2a_MouseDown(Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns2a;
        }

        private void spr80DHealthIns1b_MouseDown(Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns1b;
        }

        private void spr80DHealthIns2b_MouseDown(Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns2b;
        }

        /// <summary>
        /// The four health-insurance grids each sum column 2 into their own text box. Each box
        /// depends only on its own grid, so editing one grid never changes another grid's total.
        /// </summary>
        private void spr80DHealthIns1a_Change(Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtHealthInsPremSlfFam.Text = "";
            for (Int16 i = 0; i <= (Int16)(spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txtHealthInsPremSlfFam.Text = Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtHealthInsPremSlfFam.Text) + Microsoft.VisualBasic.Conversion.Val(spr80DHealthIns1a_Sheet1.Cells[i, 2].Value));
            }
        }

        private void spr80DHealthIns2a_Change(Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtHlthInsPremParents.Text = "";
            for (Int16 i = 0; i <= (Int16)(spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txtHlthInsPremParents.Text = Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtHlthInsPremParents.Text) + Microsoft.VisualBasic.Conversion.Val(spr80DHealthIns2a_Sheet1.Cells[i, 2].Value));
            }
        }

        private void spr80DHealthIns1b_Change(Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtHlthInsPremSlfFamSrCtzn.Text = "";
            for (Int16 i = 0; i <= (Int16)(spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txtHlthInsPremSlfFamSrCtzn.Text = Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Microsoft.VisualBasic.Conversion.Val(spr80DHealthIns1b_Sheet1.Cells[i, 2].Value));
            }
        }

        private void spr80DHealthIns2b_Change(Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtHlthInsPremParentsSrCtzn.Text = "";
            for (Int16 i = 0; i <= (Int16)(spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txtHlthInsPremParentsSrCtzn.Text = Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Microsoft.VisualBasic.Conversion.Val(spr80DHealthIns2b_Sheet1.Cells[i, 2].Value));
            }
        }
        private void sprITRDetails_MouseDown(Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRDetails;
        }

        /// <summary>
        /// Ties the size of the land capital-gains grid to the checkbox: checked enlarges it,
        /// unchecked shrinks it. Its size then follows the checkbox rather than focus.
        /// </summary>
        private void ChkMaxMin_CheckedChanged(Object sender, System.EventArgs e)
        {
            if (ChkMaxMin.Checked == true)
            {
                TPITRMod1.MaximiseSpread(sprLTCGLand);
            }
            else
            {
                TPITRMod1.MinimisedSprad(sprLTCGLand);
            }
        }


        /// <summary>
        /// Forces a recompute of both set-off grids by calling their Change handlers directly with
        /// null arguments. Those handlers must not use sender or e, or this link would throw. The
        /// current-year set-off runs first, so anything the second handler reads from it is already
        /// up to date.
        /// </summary>
        private void LinkRefBFLA_LinkClicked(System.Object sender, System.Windows.Forms.LinkLabelLinkClickedEventArgs e)
        {
            sprCurrYearSetoff_Change(null, null);
            sprSetoffBfLosses_Change(null, null);

        }

        private void sprCGDeduction54_Enter(Object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprCGDeduction54);
        }

        private void sprCGDeduction54_Leave(Object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprCGDeduction54);
        }


        /// <summary>
        /// Recomputes the capital-gains set-off grid on demand, passing null sender and args in the
        /// same way as the link above.
        /// </summary>
        private void LinkLabel2_LinkClicked(System.Object sender, System.Windows.Forms.LinkLabelLinkClickedEventArgs e)
        {
            sprCGSetOffLOsses_Change(null, null);
        }

        /// <summary>
        /// Adjusts the 87A rebate at most once while blnRecalculate87ARebate is false, and sets
        /// that flag only when the income-band branch actually runs. If income falls outside the
        /// band, nothing changes and the button can be pressed again. The year must match "2025-26"
        /// exactly, and the rebate box must already hold a positive amount. The &amp; operator
        /// evaluates both sides of each test, but since they are only comparisons the result
        /// matches &amp;&amp;.
        /// </summary>
        private void btnRecal87A_Click(Object sender, System.EventArgs e)
        {

            if (blnRecalculate87ARebate == false)
            {
                if (Strings.StrComp(TPITRMod1.strAY, "2025-26", CompareMethod.Binary) == 0 & Microsoft.VisualBasic.Conversion.Val(txtRebate87A.Text) > 0)
                {
                    double excessAmt = 0;

                    if (Microsoft.VisualBasic.Conversion.Val(txtAggregateIncome.Text) > 0 & Microsoft.VisualBasic.Conversion.Val(txtNormalRateTax.Text) > 0)
                    {
                        // Both income and normal-rate tax must be positive, so blank boxes, which
                        // Val reads as 0, skip the adjustment entirely.
                        if (Microsoft.VisualBasic.Conversion.Val(txtAggregateIncome.Text) > 700000 & Microsoft.VisualBasic.Conversion.Val(txtAggregateIncome.Text) <= 727778)
                        {
                            // For example, aggregate income 710000 and normal-rate tax 25000 give
                            // an excess of 10000 and a rebate of 15000. If txtRebate then holds
                            // 20000, the result is -5000, which the floor below turns into 0.
                            excessAmt = Microsoft.VisualBasic.Conversion.Val(txtAggregateIncome.Text) - 700000;

                            txtRebate87A.Text = Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtNormalRateTax.Text) - excessAmt);

                            if (Microsoft.VisualBasic.Conversion.Val(txtRebate.Text) > 0)
                            {
                                txtRebate87A.Text = Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtRebate87A.Text) - Microsoft.VisualBasic.Conversion.Val(txtRebate.Text));
                            }

                            if (Microsoft.VisualBasic.Conversion.Val(txtRebate87A.Text) < 0)
                            {
                                txtRebate87A.Text = Convert.ToString(0);
                            }

                            blnRecalculate87ARebate = true;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// For the HUF status, the sub-residential choice is cleared and locked. Any other status
        /// unlocks it but leaves its text as it was, so a value cleared earlier stays empty until
        /// the user picks one.
        /// </summary>
        private void cboStatus_SelectedIndexChanged(Object sender, EventArgs e)
        {
            if (Strings.StrComp(cboStatus.Text, "HUF", CompareMethod.Binary) == 0)
            {
                cboSubResident.Text = "";
                cboSubResident.Enabled = false;
            }
            else
            {
                cboSubResident.Enabled = true;
            }
        }

        private void txtBalance112A_TextChanged(Object sender, System.EventArgs e)
        {

        }

        private void spr80cccPensionfund_MouseDown(Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80cccPensionfund;
        }

        private void spr80cccPensionfund_Advance(Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80cccPensionfund_Sheet1.RowCount = (int)(spr80cccPensionfund_Sheet1.RowCount + 1);
            }
        }

        private void TabPage7_Click(Object sender, System.EventArgs e)
        {
        }

        private void TabPage4_Click(Object sender, System.EventArgs e)
        {
        }

        private void sprITR2Sch5A_CellClick(Object sender, FarPoint.Win.Spread.CellClickEventArgs e)
        {
        }

        /// <summary>
        /// Adds a row to the PRAN sheet on forward advance; the matching MouseDown below makes it
        /// the active spread.
        /// </summary>
        private void sprPRANNo_Advance(Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprPRANNo_Sheet1.RowCount = (int)(sprPRANNo_Sheet1.RowCount + 1);
            }
        }

        private void sprPRANNo_MouseDown(Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprPRANNo;
        }

        /// <summary>
        /// Keeps only digits and at most 12 of them, so pasted text with spaces or dashes becomes a
        /// plain number. For example, "1234 5678 9012 34" becomes "123456789012". Assigning Text
        /// inside its own TextChanged handler triggers the handler again, but the second pass finds
        /// the text already clean and makes no further change.
        /// </summary>
        private void txtAadharNo_TextChanged(Object sender, EventArgs e)
        {
            txtAadharNo.Text = System.Text.RegularExpressions.Regex.Replace(txtAadharNo.Text, @"[^\d]", "");
            if (txtAadharNo.Text.Length > 12)
            {
                txtAadharNo.Text = txtAadharNo.Text.Substring(0, 12);
            }

            // Keeps the cursor at the end of the text.
            txtAadharNo.SelectionStart = txtAadharNo.Text.Length;
        }

        /// <summary>
        /// Totals column 2 of the pension-fund grid in the same way as the deduction grids above;
        /// the box stays blank when no row has data.
        /// </summary>
        private void spr80cccPensionfund_Change(Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80CCC.Text = "";
            for (Int16 i = 0; i <= (Int16)(spr80cccPensionfund_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txtTot80CCC.Text = Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtTot80CCC.Text) + Microsoft.VisualBasic.Conversion.Val(spr80cccPensionfund_Sheet1.Cells[i, 2].Value));
            }
        }

        /// <summary>
        /// Only the first entry copies the primary address, city, PIN, zip code, state and country
        /// into the secondary fields. Other choices leave the secondary fields untouched, so copied
        /// values stay until the user edits them. The copy happens once per selection and does not
        /// follow later edits to the primary address.
        /// </summary>
        private void cboSecAdd_SelectedIndexChanged(System.Object sender, System.EventArgs e)
        {
            if (cboSecAdd.SelectedIndex == 0)
            {
                txtSecAddress1.Text = txtAddress1.Text;
                txtSecAddress2.Text = txtAddress2.Text;
                txtSecAddress3.Text = txtAddress3.Text;
                txtSecAddress4.Text = txtAddress4.Text;
                txtCity1.Text = txtCity.Text;
                txtPIN1.Text = txtPIN.Text;
                txtZipCode1.Text = txtZipCode.Text;
                cboState1.Text = cboState.Text;
                cboCountry1.Text = cboCountry.Text;
            }
        }

        /// <summary>
        /// The section 54 deduction grids below each pair an Enter that enlarges the grid with a
        /// Leave that shrinks it; focus moving between them shrinks one and enlarges the next.
        /// </summary>
        private void sprCGDeduction54B_Enter(Object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprCGDeduction54B);
        }

        private void sprSTCGLand_EditChange(Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
        }

        private void chkEditGCSetoff_CheckedChanged(Object sender, EventArgs e)
        {
        }

        private void sprCGDeduction54B_Leave(Object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprCGDeduction54B);
        }

        private void sprCGDeduction54EC_Enter(Object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprCGDeduction54EC);
        }

        private void sprCGDeduction54EC_Leave(Object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprCGDeduction54EC);
        }

        private void sprCGDeduction54F_Enter(Object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprCGDeduction54F);
        }

        private void sprCGDeduction54F_Leave(Object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprCGDeduction54F);
        }

        private void sprCGDeduction115F_Enter(Object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprCGDeduction115F);
        }

        private void sprCGDeduction115F_Leave(Object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprCGDeduction115F);
        }

        private void sprHPInterest_Advance(Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprHPInterest_Sheet1.RowCount = (int)(sprHPInterest_Sheet1.RowCount + 1);
            }
        }

        private void sprHPInterest_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprHPInterest;
        }

        private void sprDeduct8_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprDeduct8_Sheet1.RowCount = (int)(sprDeduct8_Sheet1.RowCount + 1);
            }
        }

        private void sprDeduct7_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
        }

        private void spr80U_Leave(Object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80U);
        }

        private void spr80U_Enter(Object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(spr80U);
        }

        private void spr80U_MouseDown(Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80U;
        }

        /// <summary>
        /// Mirrors the eligible deduction into the allowable box as a number. Val keeps the leading
        /// numeric part, so text such as "12abc" gives "12" and an empty box gives "0".
        /// </summary>
        private void txtEligibleAmountOfDedn_TextChanged(Object sender, EventArgs e)
        {
            txt80DAllowable.Text = Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtEligibleAmountOfDedn.Text));
        }

        /// <summary>
        /// Opens a fixed online instructions document through Process.Start with a web address,
        /// which depends on the system having a handler for web links.
        /// </summary>
        private void LinkLabel1_LinkClicked(Object sender, System.Windows.Forms.LinkLabelLinkClickedEventArgs e)
        {
            Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2021-05/Instructions_ITR2_AY2021_22.pdf");
        }

        /// <summary>
        /// Unlike the Int16 loops above, this starts the box at "0", so an empty sheet shows 0
        /// instead of a blank. It sums column 1 with an int counter.
        /// </summary>
        private void sprOS89A_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtOSNotified89A.Text = Convert.ToString(0);

            for (int i = 0; i <= sprOS89A_Sheet1.NonEmptyRowCount - 1; i++)
            {
                txtOSNotified89A.Text = Convert.ToString(Conversion.Val(txtOSNotified89A.Text) + Conversion.Val(sprOS89A_Sheet1.Cells[i, 1].Value));
            }
        }

        /// <summary>
        /// Shows the shared ITR details group on this tab. Adding grbITRDetails to TabPage23's
        /// controls moves it here from any previous parent, and BringToFront keeps other controls
        /// from covering it. The column 5 tag is stored in ITRDetailsTag before ITRDetailsSheet
        /// runs, so anything that method reads from it sees this grid's value. A null tag becomes
        /// an empty string.
        /// </summary>
        private void sprESOP_ButtonClicked(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            TabPage23.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Convert.ToString(sprESOP_Sheet1.Columns[5].Tag);
            ITRDetailsSheet();
        }

        /// <summary>
        /// Totals column 7 of the ESOP grid into the tax-attributed amount, starting at "0" so an
        /// empty grid shows zero.
        /// </summary>
        private void sprESOP_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalTaxAttributedAmt.Text = Convert.ToString(0);

            for (int i = 0; i <= sprESOP_Sheet1.NonEmptyRowCount - 1; i++)
            {
                txtTotalTaxAttributedAmt.Text = Convert.ToString(Conversion.Val(txtTotalTaxAttributedAmt.Text) + Conversion.Val(sprESOP_Sheet1.Cells[i, 7].Value));
            }
        }

        private void sprVDA_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprVDA;
        }

        private void sprLTCGLand_EditChange(Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
        }
    }
}
