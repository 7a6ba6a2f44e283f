/*
 * Part of a Windows Forms tax-return form: it loads the updated-return section from a deserialized
 * ITR3 JSON object and keeps derived totals in step as grids and text boxes change. ImportITRU
 * copies the PartA_139_8A values into combos, text boxes and FarPoint Spread sheets, then copies
 * the PartB_ATI amounts, adding sheet rows as items arrive and calling the two tax-payment change
 * handlers to recompute them. Afterwards it fills PAN, name and Aadhaar from the profile fields if
 * the import left them blank. The donation CellChanged handlers and sprESOP_Change reset their
 * totals to zero and re-add every non-empty row, so they can be re-run at any time.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        /// <summary>
        /// Re-runs the aggregate-liability recalculation with null sender and args whenever the
        /// updated-return period choice changes, since that choice is set in code during import as
        /// well as by the user.
        /// </summary>
        private void cboITRUTaxReturn_SelectedIndexChanged(object sender, EventArgs e)
        {
            txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
        }

        /// <summary>
        /// Each section is read only when its parent object is present, and amounts go through
        /// Conversion.Val, so a missing or non-numeric amount shows as 0. Leading digits are kept,
        /// so "12abc" becomes 12. The ref parameter is only read here.
        /// </summary>
        private void ImportITRU(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if (!Information.IsNothing(ITR3.PartA_139_8A))
            {
                mskITRUpan.Text = ITR3.PartA_139_8A.PAN;
                txtITRUAssesseeName.Text = Strings.Trim(ITR3.PartA_139_8A.Name);
                txtITRUAdhaarNo.Text = ITR3.PartA_139_8A.AadhaarCardNo;
                txtITRUAdhaarId.Text = ITR3.PartA_139_8A.AadhaarEnrolmentId;
                // The comparison is case-sensitive, so only an exact "Y" gives "Yes". A lowercase
                // "y", a null or any other value gives "No".
                if (Operators.CompareString(ITR3.PartA_139_8A.PreviouslyFiledForThisAY, "Y", false) == 0)
                {
                    cboITRUAssyr.Text = "Yes";
                }
                else
                {
                    cboITRUAssyr.Text = "No";
                }

                if (!Information.IsNothing(ITR3.PartA_139_8A.PreviouslyFiledForThisAY_139_8A))
                {
                    cboITRUField139.SelectedIndex = unchecked((int)Math.Round(Conversions.ToDouble(ITR3.PartA_139_8A.PreviouslyFiledForThisAY_139_8A) - 1d));
                }

                if (!Information.IsNothing(ITR3.PartA_139_8A.Applicable_139_8A))
                {
                    cboITRUITRType.Text = ITR3.PartA_139_8A.Applicable_139_8A.ITRForm;
                    txtITRUAck.Text = ITR3.PartA_139_8A.Applicable_139_8A.AcknowledgementNo;
                    if (!Information.IsNothing(ITR3.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate))
                    {
                        // The stored date is parsed with ToDate and rewritten as dd/MM/yyyy for
                        // the masked box. A value ToDate cannot parse throws here.
                        mskITRUDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate), "dd/MM/yyyy");
                    }
                }

                if (Operators.CompareString(ITR3.PartA_139_8A.LaidOutIn_139_8A, "Y", false) == 0)
                {
                    cboITRUfill139.Text = "Yes";
                }
                else
                {
                    cboITRUfill139.Text = "No";
                }

                cboITRUpdatingInc.Text = ITR3.PartA_139_8A.ITRFormUpdatingInc;
                // i is a class-level counter shared by every loop in this method, so it is reset
                // to 0 before each sheet is filled from row 0.
                i = 0;
                if (ITR3.PartA_139_8A.UpdatingInc != null && ITR3.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls != null)
                {
                    foreach (var FilingRes in ITR3.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls)
                    {
                        // A row is added once i reaches the sheet's last row, so one blank row
                        // always stays below the data. Example: RowCount 1 and i 0 gives 2 rows,
                        // with row 0 filled.
                        if (i >= unchecked((int)Math.Round(sprITRUReasons_Sheet1.RowCount - 1d)))
                        {
                            sprITRUReasons_Sheet1.RowCount += 1;
                        }

                        sprITRUReasons_Sheet1.Cells[i, 0].Value = FilingRes.ReasonsForUpdatingIncome;
                        i += 1;
                    }
                }

                if (ITR3.PartA_139_8A.UpdatedReturnDuringPeriod != null && Operators.CompareString(ITR3.PartA_139_8A.UpdatedReturnDuringPeriod, "", false) != 0)
                {
                    cboITRUTaxReturn.SelectedIndex = unchecked((int)Math.Round(Conversions.ToDouble(ITR3.PartA_139_8A.UpdatedReturnDuringPeriod) - 1d));
                }

                if (ITR3.PartA_139_8A.RetrntoRedCarriedFL != null)
                {
                    if (ITR3.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation != null)
                    {
                        if (Operators.CompareString(ITR3.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation, "Y", false) == 0)
                        {
                            cboITRUTaxcredit.Text = "Yes";
                        }
                        else
                        {
                            cboITRUTaxcredit.Text = "No";
                        }
                    }
                }

                i = 0;
                // This block runs whenever RetrntoRedCarriedFL exists, even when
                // UnabsorbedDepreciation is null. A null compares equal to "", so the combo then
                // ends at "No" and overrides the block above.
                if (ITR3.PartA_139_8A.RetrntoRedCarriedFL != null)
                {
                    if (Operators.CompareString(ITR3.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation, "Y", false) == 0)
                    {
                        cboITRUTaxcredit.Text = "Yes";
                    }
                    else
                    {
                        cboITRUTaxcredit.Text = "No";
                    }

                    if (ITR3.PartA_139_8A.RetrntoRedCarriedFL.UDYear != null)
                    {
                        // Each unabsorbed-depreciation year fills one row: year in column 0,
                        // filed-effect flag in column 1, return type in column 2. Rows beyond
                        // those written keep their earlier contents.
                        foreach (var FilingRes in ITR3.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls)
                        {
                            if (i >= unchecked((int)Math.Round(sprITRUReturn_Sheet1.RowCount - 1d)))
                            {
                                sprITRUReturn_Sheet1.RowCount += 1;
                            }

                            sprITRUReturn_Sheet1.Cells[i, 0].Value = FilingRes.UnabsorbedDepreciationYear;
                            sprITRUReturn_Sheet1.Cells[i, 1].Value = FilingRes.ReturnFiledEffectFlg;
                            sprITRUReturn_Sheet1.Cells[i, 2].Value = FilingRes.ReturnType;
                            i += 1;
                        }
                    }
                }
            }

            if (!Information.IsNothing(ITR3.PartB_ATI))
            {
                if (!Information.IsNothing(ITR3.PartB_ATI.HeadOfInc))
                {
                    // Each head-of-income amount is normalised through Val and written back as
                    // plain number text, so a null head shows as "0".
                    txtITRUSal.Text = Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.HeadOfInc.Salaries));
                    txtITRUHP.Text = Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.HeadOfInc.IncomeFromHP));
                    txtITRUBP.Text = Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.HeadOfInc.IncomeFromBP));
                    txtITRUCG.Text = Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.HeadOfInc.IncomeFromCG));
                    txtITRUOS.Text = Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.HeadOfInc.IncomeFromOS));
                    txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.HeadOfInc.Total));
                }

                // These PartB_ATI totals are copied as stored and are not recomputed from the
                // heads above.
                txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.LatestTotInc));
                txtITRUTotIncPartBTI.Text = Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.UpdatedTotInc));
                txtITRUAmtPayable.Text = Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.AmtPayable));
                txtITRUAmtRefundable.Text = Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.AmtRefundable));
                txtITRUAmtPayableonLastValidRet.Text = Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.LastAmtPayable));
                txtITRURefundClaimed.Text = Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.Refund));
                txtITRURefundIssue.Text = Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.TotRefund));
                txtITRU234F.Text = Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.FeeIncUS234F));
                txtITRURegularSA.Text = Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.RegAssessementTAX));
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.AggrLiabilityRefund));
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.AggrLiabilityNoRefund));
                txtITRUAddiTaxLia.Text = Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.AddtnlIncTax));
                txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.NetPayable));
                txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.TaxUS140B));
                txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.TaxDue10_11));
                i = 0;
                if (ITR3.PartB_ATI.ScheduleIT1 != null && ITR3.PartB_ATI.ScheduleIT1.TaxPayment1 != null && ITR3.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments != null)
                {
                    foreach (var TaxPayment in ITR3.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments)
                    {
                        // The growth check counts rows that already hold data, not RowCount. While
                        // rows are filled in order, each payment adds one row. Example: a blank
                        // sheet with 5 rows ends with 8 rows after 3 payments.
                        if (i >= unchecked((int)Math.Round(sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1d)))
                        {
                            sprITRUTxPayment_Sheet1.RowCount += 1;
                        }

                        sprITRUTxPayment_Sheet1.Cells[i, 0].Text = TaxPayment.BSRCode;
                        // The deposit date is written only when IsDate accepts it. Otherwise the
                        // cell keeps whatever text it had.
                        if (Information.IsDate(TaxPayment.DateDep))
                        {
                            sprITRUTxPayment_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(TaxPayment.DateDep), "dd/MM/yyyy");
                        }

                        sprITRUTxPayment_Sheet1.Cells[i, 2].Value = TaxPayment.SrlNoOfChaln;
                        sprITRUTxPayment_Sheet1.Cells[i, 3].Text = Conversions.ToString(TaxPayment.Amt);
                        i += 1;
                    }
                }

                // Calls the sheet's change handler with null arguments so the totals that depend
                // on these payment rows are recomputed after the bulk fill.
                sprITRUTxPayment_Change(null, null);
                i = 0;
                if (ITR3.PartB_ATI.ScheduleIT2 != null && ITR3.PartB_ATI.ScheduleIT2.TaxPayment2 != null && ITR3.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments != null)
                {
                    foreach (var TaxPayment2In in ITR3.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments)
                    {
                        if (i >= unchecked((int)Math.Round(sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1d)))
                        {
                            sprITRUTxPayment2_Sheet1.RowCount += 1;
                        }

                        sprITRUTxPayment2_Sheet1.Cells[i, 0].Text = TaxPayment2In.BSRCode;
                        if (Information.IsDate(TaxPayment2In.DateDep))
                        {
                            sprITRUTxPayment2_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(TaxPayment2In.DateDep), "dd/MM/yyyy");
                        }

                        sprITRUTxPayment2_Sheet1.Cells[i, 2].Value = TaxPayment2In.SrlNoOfChaln;
                        sprITRUTxPayment2_Sheet1.Cells[i, 3].Text = Conversions.ToString(TaxPayment2In.Amt);
                        i += 1;
                    }
                }

                // Same recomputation for the second tax-payment sheet, run after all its rows are
                // written.
                sprITRUTxPayment2_Change(null, null);
                txtITRURelifamt.Text = Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.ReleifUS89));
            }

            // These fallbacks run after both sections and apply only to fields the JSON left
            // blank. They copy from the form's own identity fields.
            if (Operators.CompareString(mskITRUpan.Text, "", false) == 0)
            {
                mskITRUpan.Text = txtPAN.Text;
            }

            if (Operators.CompareString(txtITRUAssesseeName.Text, "", false) == 0)
            {
                // Each name part is trimmed and joined with single spaces, then the whole string
                // is trimmed. A missing middle name leaves two spaces inside: "A", "", "B" gives
                // "A  B".
                txtITRUAssesseeName.Text = Strings.Trim(Strings.Trim(txtFirstName.Text) + " " + Strings.Trim(txtMiddleName.Text) + " " + Strings.Trim(txtLastName.Text));
            }

            if (Operators.CompareString(txtITRUAdhaarNo.Text, "", false) == 0)
            {
                txtITRUAdhaarNo.Text = txtAadharNo.Text;
            }
        }

        /// <summary>
        /// Moves the shared details group box onto TabPage13 and shows it on top. ITRDetailsTag is
        /// set from column 5's Tag before ITRDetailsSheet runs, so that call sees the tag for this
        /// grid.
        /// </summary>
        private void sprESOP_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            TabPage13.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprESOP_Sheet1.Columns[5].Tag);
            ITRDetailsSheet();
        }

        /// <summary>
        /// Each row's column 7 becomes column 1 minus column 6, floored at 0, and the total adds up
        /// column 7 across the rows counted by NonEmptyRowCount. Example: 500 and 800 give -300,
        /// stored as 0.
        /// </summary>
        private void sprESOP_Change(object sender, ChangeEventArgs e)
        {
            txtTotalTaxAttributedAmt.Text = Conversions.ToString(0);
            var loopTo = unchecked((short)Math.Round(sprESOP_Sheet1.NonEmptyRowCount - 1d));
            for (short i = 0; i <= loopTo; i++)
            {
                // The difference is written through Text and then read back through Value for the
                // floor check and the total.
                sprESOP_Sheet1.Cells[i, 7].Text = Conversions.ToString(Conversion.Val(sprESOP_Sheet1.Cells[i, 1].Value) - Conversion.Val(sprESOP_Sheet1.Cells[i, 6].Value));
                if (Conversion.Val(sprESOP_Sheet1.Cells[i, 7].Value) < 0d)
                {
                    sprESOP_Sheet1.Cells[i, 7].Value = 0;
                }

                txtTotalTaxAttributedAmt.Text = Conversions.ToString(Conversion.Val(txtTotalTaxAttributedAmt.Text) + Conversion.Val(sprESOP_Sheet1.Cells[i, 7].Value));
            }
        }

        /// <summary>
        /// Column 9 is set to column 7 plus column 8 for each row. The four totals then add up
        /// columns 7 (cash), 8 (other), 9 (sum) and 10. Column 10 is summed as entered and is not
        /// computed here.
        /// </summary>
        private void spr80GD_Sheet1_CellChanged(object sender, SheetViewEventArgs e)
        {
            txtAmtDonationD.Text = Conversions.ToString(0);
            txtELgAmtDonationD.Text = Conversions.ToString(0);
            txtCashDonationd.Text = Conversions.ToString(0);
            txtOthDonationD.Text = Conversions.ToString(0);
            var loopTo = spr80GD_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
            {
                // Column 9 is written before it is added to the total, so the total always uses
                // the freshly computed row sum.
                spr80GD_Sheet1.Cells[i, 9].Value = Conversion.Val(spr80GD_Sheet1.Cells[i, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[i, 8].Value);
                txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[i, 7].Value));
                txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[i, 8].Value));
                txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 9].Value));
                txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 10].Value));
            }
        }

        /// <summary>
        /// Works like the 80GD handler with every column one place to the left: column 8 is set to
        /// column 6 plus column 7, and columns 6, 7, 8 and 9 feed the cash, other, total and
        /// eligible boxes.
        /// </summary>
        private void spr80GC_Sheet1_CellChanged(object sender, SheetViewEventArgs e)
        {
            txtAmtDonationC.Text = Conversions.ToString(0);
            txtELgAmtDonationC.Text = Conversions.ToString(0);
            txtCashDonationC.Text = Conversions.ToString(0);
            txtOthDonationC.Text = Conversions.ToString(0);
            var loopTo = spr80GC_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
            {
                spr80GC_Sheet1.Cells[i, 8].Value = Conversion.Val(spr80GC_Sheet1.Cells[i, 6].Value) + Conversion.Val(spr80GC_Sheet1.Cells[i, 7].Value);
                txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[i, 6].Value));
                txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[i, 7].Value));
                txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 8].Value));
                txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 9].Value));
            }
        }

        /// <summary>
        /// Same column layout and summing as the 80GC handler, feeding the B totals.
        /// </summary>
        private void spr80GB_Sheet1_CellChanged(object sender, SheetViewEventArgs e)
        {
            txtAmtDonationB.Text = Conversions.ToString(0);
            txtELgAmtDonationB.Text = Conversions.ToString(0);
            txtCashDonationB.Text = Conversions.ToString(0);
            txtOthDonationB.Text = Conversions.ToString(0);
            var loopTo = spr80GB_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
            {
                spr80GB_Sheet1.Cells[i, 8].Value = Conversion.Val(spr80GB_Sheet1.Cells[i, 6].Value) + Conversion.Val(spr80GB_Sheet1.Cells[i, 7].Value);
                txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[i, 6].Value));
                txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[i, 7].Value));
                txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 8].Value));
                txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 9].Value));
            }
        }

        /// <summary>
        /// Same column layout and summing as the 80GC handler, feeding the A totals. The row index
        /// here is a short cast from NonEmptyRowCount.
        /// </summary>
        private void spr80GA_Sheet1_CellChanged(object sender, SheetViewEventArgs e)
        {
            txtAmtDonationA.Text = Conversions.ToString(0);
            txtELgAmtDonationA.Text = Conversions.ToString(0);
            txtCashDonationA.Text = Conversions.ToString(0);
            txtOthDonationA.Text = Conversions.ToString(0);
            var loopTo = unchecked((short)Math.Round(spr80GA_Sheet1.NonEmptyRowCount - 1d));
            for (short i = 0; i <= loopTo; i++)
            {
                spr80GA_Sheet1.Cells[i, 8].Value = Conversion.Val(spr80GA_Sheet1.Cells[i, 6].Value) + Conversion.Val(spr80GA_Sheet1.Cells[i, 7].Value);
                txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[i, 6].Value));
                txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[i, 7].Value));
                txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[i, 8].Value));
                txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[i, 9].Value));
            }
        }

        /// <summary>
        /// Recomputes the head-of-income total from the five head boxes, and a blank box counts as
        /// 0. Example: 1000, "", 250, 0 and "" give "1250".
        /// </summary>
        private void txtITRUSal_TextChanged(object sender, EventArgs e)
        {
            txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(txtITRUSal.Text) + Conversion.Val(txtITRUHP.Text) + Conversion.Val(txtITRUBP.Text) + Conversion.Val(txtITRUCG.Text) + Conversion.Val(txtITRUOS.Text));
        }
    }
}
