/*
 * Copies a previously saved return object into the updated-return controls and grids of the form,
 * and recalculates derived columns and totals when grid cells or the salary box change. ImportITRU
 * walks the PartA_139_8A and PartB_ATI sections, skipping any that are null. It then calls the two
 * payment-sheet change handlers so their results reflect the imported rows. Last, it fills PAN,
 * name and Aadhaar from the form's other fields where the import left them empty. Row positions
 * for every grid go through the shared class field i, which is reset to 0 before each grid is
 * filled.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR3U_24MainJson.ITRJSon.PartA_139_8AJson.UpdatingIncJson;
using static BriteRex.API21.ITR3U_24MainJson.ITRJSon.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// The object is passed by ref, but it is only read here; nothing is assigned back to ITR3.
        /// The order matters: header fields, then the reasons and depreciation grids, then amounts,
        /// then the payment sheets, and the fallback copies come last so they see what the import
        /// produced.
        /// </summary>
        private void ImportITRU(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if (Information.IsNothing(ITR3.PartA_139_8A) == false)
            {
                mskITRUpan.Text = ITR3.PartA_139_8A.PAN;
                // Trimmed so that short names are imported correctly.
                txtITRUAssesseeName.Text = Strings.Trim(ITR3.PartA_139_8A.Name);
                txtITRUAdhaarNo.Text = ITR3.PartA_139_8A.AadhaarCardNo;
                txtITRUAdhaarId.Text = ITR3.PartA_139_8A.AadhaarEnrolmentId;
                // CompareString with false compares as binary text, so only an exact upper-case
                // "Y" selects "Yes". Lower-case "y", null or any other value all select "No".
                if (Operators.CompareString(ITR3.PartA_139_8A.PreviouslyFiledForThisAY, "Y", false) == 0)
                {
                    cboITRUAssyr.Text = "Yes";
                }
                else
                {
                    cboITRUAssyr.Text = "No";
                }

                if (Information.IsNothing(ITR3.PartA_139_8A.PreviouslyFiledForThisAY_139_8A) == false)
                {
                    // The stored code is 1-based and SelectedIndex is 0-based, so "2" becomes
                    // index 1. The check excludes only null, so the value must be numeric and must
                    // map to an existing item, or the conversion or assignment throws.
                    cboITRUField139.SelectedIndex = checked((int)Math.Round(Conversions.ToDouble(ITR3.PartA_139_8A.PreviouslyFiledForThisAY_139_8A) - 1));
                }

                if (Information.IsNothing(ITR3.PartA_139_8A.Applicable_139_8A) == false)
                {
                    cboITRUITRType.Text = ITR3.PartA_139_8A.Applicable_139_8A.ITRForm;
                    txtITRUAck.Text = ITR3.PartA_139_8A.Applicable_139_8A.AcknowledgementNo;
                    // The date is parsed with the current culture and redisplayed as dd/MM/yyyy to
                    // match the masked box; a null date leaves the box as it was.
                    if (Information.IsNothing(ITR3.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate) == false)
                        mskITRUDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate), "dd/MM/yyyy");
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
                // i is a field rather than a local, so each grid fill must reset it first, as is
                // done again before each later grid.
                i = 0;
                if (Information.IsNothing(ITR3.PartA_139_8A.UpdatingInc) == false)
                {
                    if (Information.IsNothing(ITR3.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls) == false)
                    {
                        foreach (ReasonsForUpdatingIncDtlsJson UpdatingIncDtls in ITR3.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls)
                        {
                            // The grid grows only when the index reaches its last row, which keeps
                            // one blank row below the imported ones. Trace with RowCount 3 and
                            // three reasons: rows 0 and 1 fit, at i = 2 the count becomes 4, row 2
                            // is written and row 3 stays blank.
                            if (i >= sprITRUReasons_Sheet1.RowCount - 1)
                            {
                                sprITRUReasons_Sheet1.RowCount += 1;
                            }

                            sprITRUReasons_Sheet1.Cells[i, 0].Value = UpdatingIncDtls.ReasonsForUpdatingIncome;
                            i += 1;
                        }
                    }

                    txtDINNo.Text = ITR3.PartA_139_8A.UpdatingInc.DIN;
                    if (Information.IsNothing(ITR3.PartA_139_8A.UpdatingInc.DateofNotice) == false)
                    {
                        mskDate148.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_139_8A.UpdatingInc.DateofNotice), "dd/MM/yyyy");
                    }
                }

                // Unlike the field handled above, an empty string is also skipped here, so only a
                // non-empty numeric code reaches the 1-based to 0-based conversion.
                if (Information.IsNothing(ITR3.PartA_139_8A.UpdatedReturnDuringPeriod) == false && Operators.CompareString(ITR3.PartA_139_8A.UpdatedReturnDuringPeriod, "", false) != 0)
                {
                    cboITRUTaxReturn.SelectedIndex = checked((int)Math.Round(Conversions.ToDouble(ITR3.PartA_139_8A.UpdatedReturnDuringPeriod) - 1));
                }

                if (Information.IsNothing(ITR3.PartA_139_8A.RetrntoRedCarriedFL) == false && Information.IsNothing(ITR3.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation) == false)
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

                i = 0;
                // Whenever RetrntoRedCarriedFL is present the combo is set here. A null flag
                // compares unequal to "Y", so it shows "No".
                if (Information.IsNothing(ITR3.PartA_139_8A.RetrntoRedCarriedFL) == false)
                {
                    if (Operators.CompareString(ITR3.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation, "Y", false) == 0)
                    {
                        cboITRUTaxcredit.Text = "Yes";
                    }
                    else
                    {
                        cboITRUTaxcredit.Text = "No";
                    }

                    if (Information.IsNothing(ITR3.PartA_139_8A.RetrntoRedCarriedFL.UDYear) == false)
                    {
                        // Each year entry fills one row, using the same grow-by-one rule as the
                        // reasons grid: column 0 the year, 1 the filed-effect flag, 2 the return
                        // type.
                        foreach (UnabsorbedDepreciationYearDtlsJson UDYear in ITR3.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls)
                        {
                            if (i >= sprITRUReturn_Sheet1.RowCount - 1)
                            {
                                sprITRUReturn_Sheet1.RowCount += 1;
                            }

                            sprITRUReturn_Sheet1.Cells[i, 0].Value = UDYear.UnabsorbedDepreciationYear;
                            sprITRUReturn_Sheet1.Cells[i, 1].Value = UDYear.ReturnFiledEffectFlg;
                            sprITRUReturn_Sheet1.Cells[i, 2].Value = UDYear.ReturnType;
                            i += 1;
                        }
                    }
                }
            }

            if (Information.IsNothing(ITR3.PartB_ATI) == false)
            {
                if (Information.IsNothing(ITR3.PartB_ATI.HeadOfInc) == false)
                {
                    // Conversion.Val reads only the leading number, so non-numeric text gives 0
                    // and "1500abc" gives 1500. Converting back to a string shows every amount in
                    // plain numeric form.
                    txtITRUSal.Text = unchecked(Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.HeadOfInc.Salaries)));
                    txtITRUHP.Text = unchecked(Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.HeadOfInc.IncomeFromHP)));
                    txtITRUBP.Text = unchecked(Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.HeadOfInc.IncomeFromBP)));
                    txtITRUCG.Text = unchecked(Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.HeadOfInc.IncomeFromCG)));
                    txtITRUOS.Text = unchecked(Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.HeadOfInc.IncomeFromOS)));
                    // The imported total is written after the salary box. If
                    // txtITRUSal_TextChanged fires for the salary assignment and rebuilds the
                    // total from the heads, this line still overwrites it with the stored total.
                    txtITRUTotHead.Text = unchecked(Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.HeadOfInc.Total)));
                }

                txtITRUtotInconLastValidRet.Text = unchecked(Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.LatestTotInc)));
                txtITRUTotIncPartBTI.Text = unchecked(Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.UpdatedTotInc)));
                txtITRUAmtPayable.Text = unchecked(Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.AmtPayable)));
                txtITRUAmtRefundable.Text = unchecked(Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.AmtRefundable)));
                txtITRUAmtPayableonLastValidRet.Text = unchecked(Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.LastAmtPayable)));
                txtITRURefundClaimed.Text = unchecked(Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.Refund)));
                txtITRURefundIssue.Text = unchecked(Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.TotRefund)));
                txtITRU234F.Text = unchecked(Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.FeeIncUS234F)));
                txtITRURegularSA.Text = unchecked(Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.RegAssessementTAX)));
                txtITRUAggTaxLiaRefundIssue.Text = unchecked(Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.AggrLiabilityRefund)));
                txtITRUAggTaxLiaRefundNotIssue.Text = unchecked(Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.AggrLiabilityNoRefund)));
                txtITRUAddiTaxLia.Text = unchecked(Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.AddtnlIncTax)));
                txtITRUNetAmtPayable.Text = unchecked(Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.NetPayable)));
                txtITRUTax140B.Text = unchecked(Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.TaxUS140B)));
                txtITRUTaxDue.Text = unchecked(Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.TaxDue10_11)));

                // This sheet's growth test uses NonEmptyRowCount, the count up to the last row
                // holding data, rather than RowCount. After row i is written that count is i + 1,
                // so each following payment also adds a row. On an empty five-row sheet, three
                // payments leave RowCount at 8.
                i = 0;
                if (Information.IsNothing(ITR3.PartB_ATI.ScheduleIT1) == false && Information.IsNothing(ITR3.PartB_ATI.ScheduleIT1.TaxPayment1) == false && Information.IsNothing(ITR3.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments) == false)
                {
                    foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson ITRUPayments in ITR3.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments)
                    {
                        if (i >= sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1)
                        {
                            sprITRUTxPayment_Sheet1.RowCount += 1;
                        }

                        sprITRUTxPayment_Sheet1.Cells[i, 0].Text = ITRUPayments.BSRCode;
                        // The date cell is written only when IsDate accepts the value, so an
                        // unparsable date leaves whatever the cell already held.
                        if (Information.IsDate(ITRUPayments.DateDep))
                        {
                            sprITRUTxPayment_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(ITRUPayments.DateDep), "dd/MM/yyyy");
                        }

                        sprITRUTxPayment_Sheet1.Cells[i, 2].Value = ITRUPayments.SrlNoOfChaln;
                        sprITRUTxPayment_Sheet1.Cells[i, 3].Text = unchecked(Conversions.ToString(ITRUPayments.Amt));
                        i += 1;
                    }
                }

                // The handler is called directly with null sender and arguments once every row is
                // in place, so it must not dereference either of them.
                sprITRUTxPayment_Change(null, null);

                i = 0;
                if (Information.IsNothing(ITR3.PartB_ATI.ScheduleIT2) == false && Information.IsNothing(ITR3.PartB_ATI.ScheduleIT2.TaxPayment2) == false && Information.IsNothing(ITR3.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments) == false)
                {
                    // Same layout and growth rule as the first payment sheet: BSR code, deposit
                    // date, challan serial number and amount in columns 0 to 3.
                    foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson ITRUPayments in ITR3.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments)
                    {
                        if (i >= sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1)
                        {
                            sprITRUTxPayment2_Sheet1.RowCount += 1;
                        }

                        sprITRUTxPayment2_Sheet1.Cells[i, 0].Text = ITRUPayments.BSRCode;
                        if (Information.IsDate(ITRUPayments.DateDep))
                        {
                            sprITRUTxPayment2_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(ITRUPayments.DateDep), "dd/MM/yyyy");
                        }

                        sprITRUTxPayment2_Sheet1.Cells[i, 2].Value = ITRUPayments.SrlNoOfChaln;
                        sprITRUTxPayment2_Sheet1.Cells[i, 3].Text = unchecked(Conversions.ToString(ITRUPayments.Amt));
                        i += 1;
                    }
                }

                // Called only after the second sheet is fully filled, for the same reason as the
                // first sheet's handler.
                sprITRUTxPayment2_Change(null, null);
                txtITRURelifamt.Text = unchecked(Conversions.ToString(Conversion.Val(ITR3.PartB_ATI.ReleifUS89)));
            }

            // These fallbacks run whether or not the import sections existed, and they change only
            // boxes that are still empty.
            if (Operators.CompareString(mskITRUpan.Text, "", false) == 0)
            {
                mskITRUpan.Text = txtPAN.Text;
            }

            if (Operators.CompareString(txtITRUAssesseeName.Text, "", false) == 0)
            {
                // Each part is trimmed and the parts are joined with single spaces, and the outer
                // Trim removes edge spaces left by an empty first or last name. A missing middle
                // name still leaves two spaces inside: "A", "", "B" gives "A  B".
                txtITRUAssesseeName.Text = Strings.Trim(Strings.Trim(txtFirstName.Text) + " " + Strings.Trim(txtMiddleName.Text) + " " + Strings.Trim(txtLastName.Text));
            }

            if (Operators.CompareString(txtITRUAdhaarNo.Text, "", false) == 0)
            {
                txtITRUAdhaarNo.Text = txtAadharNo.Text;
            }
        } //ImportITRU

        /// <summary>
        /// Controls.Add moves the shared group box into TabPage13, and BringToFront keeps it above
        /// that tab's other controls. ITRDetailsTag is set from column 5's tag before
        /// ITRDetailsSheet is called, so that call can read it.
        /// </summary>
        private void sprESOP_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            TabPage13.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprESOP_Sheet1.Columns[5].Tag);
            ITRDetailsSheet();
        }

        private void sprESOP_Change(object sender, ChangeEventArgs e)
        {
            // The total box is reset to 0 first because the loop adds each row's balance onto its
            // current text.
            int row;
            txtTotalTaxAttributedAmt.Text = unchecked(Conversions.ToString(0));
            // Balance = total amount - tax paid; a negative balance is shown as 0. The balances are totalled.
            var loopTo = unchecked((short)(sprESOP_Sheet1.NonEmptyRowCount - 1));
            // The bound is NonEmptyRowCount - 1 narrowed to short, so an empty sheet gives -1 and
            // the loop does not run, leaving the total at 0. Trace: a row with 1000 in column 1
            // and 1200 in column 6 gives -200, shown as 0, and a second row of 500 less 0 brings
            // the total to 500.
            for (row = 0; row <= loopTo; row++)
            {
                sprESOP_Sheet1.Cells[row, 7].Text = unchecked(Conversions.ToString(Conversion.Val(sprESOP_Sheet1.Cells[row, 1].Value) - Conversion.Val(sprESOP_Sheet1.Cells[row, 6].Value)));
                if (Conversion.Val(sprESOP_Sheet1.Cells[row, 7].Value) < 0)
                {
                    sprESOP_Sheet1.Cells[row, 7].Value = 0;
                }

                txtTotalTaxAttributedAmt.Text = unchecked(Conversions.ToString(Conversion.Val(txtTotalTaxAttributedAmt.Text) + Conversion.Val(sprESOP_Sheet1.Cells[row, 7].Value)));
            }
        }

        /// <summary>
        /// Per row, column 9 is computed as column 7 plus column 8. The four totals are reset to 0
        /// and then accumulated: column 7 into the cash total, column 8 into other, column 9 into
        /// the amount total, and column 10 (not computed here) into the eligible total.
        /// </summary>
        private void spr80GD_Sheet1_CellChanged(object sender, SheetViewEventArgs e)
        {
            txtAmtDonationD.Text = unchecked(Conversions.ToString(0));
            txtELgAmtDonationD.Text = unchecked(Conversions.ToString(0));
            txtCashDonationd.Text = unchecked(Conversions.ToString(0));
            txtOthDonationD.Text = unchecked(Conversions.ToString(0));
            long row;
            var loopTo = spr80GD_Sheet1.NonEmptyRowCount - 1;
            for (row = 0L; row <= loopTo; row++)
            {
                // Column 9 is written before it is added, so the amount total always includes this
                // row's fresh sum. Cash 2000 and other 3000 give 5000 for the row.
                spr80GD_Sheet1.Cells[(int)row, 9].Value = Conversion.Val(spr80GD_Sheet1.Cells[(int)row, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[(int)row, 8].Value);
                // Operators.AddObject adds the running total, parsed with Val, to the raw cell
                // value. Each total therefore grows one row at a time from the 0 set above.
                txtCashDonationd.Text = unchecked(Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[(int)row, 7].Value)));
                txtOthDonationD.Text = unchecked(Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[(int)row, 8].Value)));
                txtAmtDonationD.Text = unchecked(Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[(int)row, 9].Value)));
                txtELgAmtDonationD.Text = unchecked(Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[(int)row, 10].Value)));
            }
        }

        /// <summary>
        /// Same rule as the other donation sheets, one column to the left: cash in 6, other in 7,
        /// their sum written to 8, and eligible read from 9.
        /// </summary>
        private void spr80GC_Sheet1_CellChanged(object sender, SheetViewEventArgs e)
        {
            txtAmtDonationC.Text = unchecked(Conversions.ToString(0));
            txtELgAmtDonationC.Text = unchecked(Conversions.ToString(0));
            txtCashDonationC.Text = unchecked(Conversions.ToString(0));
            txtOthDonationC.Text = unchecked(Conversions.ToString(0));
            long row;
            var loopTo = spr80GC_Sheet1.NonEmptyRowCount - 1;
            for (row = 0L; row <= loopTo; row++)
            {
                // Cash 1000 and other 0 give 1000 in column 8, which is then added to the amount
                // total for this sheet.
                spr80GC_Sheet1.Cells[(int)row, 8].Value = Conversion.Val(spr80GC_Sheet1.Cells[(int)row, 6].Value) + Conversion.Val(spr80GC_Sheet1.Cells[(int)row, 7].Value);
                txtCashDonationC.Text = unchecked(Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[(int)row, 6].Value)));
                txtOthDonationC.Text = unchecked(Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[(int)row, 7].Value)));
                txtAmtDonationC.Text = unchecked(Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[(int)row, 8].Value)));
                txtELgAmtDonationC.Text = unchecked(Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[(int)row, 9].Value)));
            }
        }

        /// <summary>
        /// Same layout as the sheet handled above: cash 6, other 7, computed sum 8, eligible 9,
        /// with the four totals reset before the loop.
        /// </summary>
        private void spr80GB_Sheet1_CellChanged(object sender, SheetViewEventArgs e)
        {
            txtAmtDonationB.Text = unchecked(Conversions.ToString(0));
            txtELgAmtDonationB.Text = unchecked(Conversions.ToString(0));
            txtCashDonationB.Text = unchecked(Conversions.ToString(0));
            txtOthDonationB.Text = unchecked(Conversions.ToString(0));
            long row;
            var loopTo = spr80GB_Sheet1.NonEmptyRowCount - 1;
            for (row = 0L; row <= loopTo; row++)
            {
                spr80GB_Sheet1.Cells[(int)row, 8].Value = Conversion.Val(spr80GB_Sheet1.Cells[(int)row, 6].Value) + Conversion.Val(spr80GB_Sheet1.Cells[(int)row, 7].Value);
                txtCashDonationB.Text = unchecked(Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[(int)row, 6].Value)));
                txtOthDonationB.Text = unchecked(Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[(int)row, 7].Value)));
                txtAmtDonationB.Text = unchecked(Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[(int)row, 8].Value)));
                txtELgAmtDonationB.Text = unchecked(Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[(int)row, 9].Value)));
            }
        }

        /// <summary>
        /// The row index is short and the bound is narrowed to short, so an empty sheet gives -1
        /// and all four totals stay 0.
        /// </summary>
        private void spr80GA_Sheet1_CellChanged(object sender, SheetViewEventArgs e)
        {
            short row;
            txtAmtDonationA.Text = unchecked(Conversions.ToString(0));
            txtELgAmtDonationA.Text = unchecked(Conversions.ToString(0));
            txtCashDonationA.Text = unchecked(Conversions.ToString(0));
            txtOthDonationA.Text = unchecked(Conversions.ToString(0));
            var loopTo = unchecked((short)(spr80GA_Sheet1.NonEmptyRowCount - 1));
            for (row = 0; row <= loopTo; row++)
            {
                // The row sum is stored in column 8 before the totals read it. Cash 500 and other
                // 250 give 750 for the row.
                spr80GA_Sheet1.Cells[row, 8].Value = Conversion.Val(spr80GA_Sheet1.Cells[row, 6].Value) + Conversion.Val(spr80GA_Sheet1.Cells[row, 7].Value);
                txtCashDonationA.Text = unchecked(Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[row, 6].Value)));
                txtOthDonationA.Text = unchecked(Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[row, 7].Value)));
                txtAmtDonationA.Text = unchecked(Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[row, 8].Value)));
                txtELgAmtDonationA.Text = unchecked(Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[row, 9].Value)));
            }
        }

        /// <summary>
        /// The total is rebuilt from all five head boxes each time, not adjusted by the change, so
        /// it stays consistent however many edits come first. Salary 100000, house property 0,
        /// business 25000, capital gains 0 and other sources 5000 give 130000.
        /// </summary>
        private void txtITRUSal_TextChanged(object sender, EventArgs e)
        {
            txtITRUTotHead.Text = unchecked(Conversions.ToString(Conversion.Val(txtITRUSal.Text) + Conversion.Val(txtITRUHP.Text) + Conversion.Val(txtITRUBP.Text) + Conversion.Val(txtITRUCG.Text) + Conversion.Val(txtITRUOS.Text)));
        }
    }
}
