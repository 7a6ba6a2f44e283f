/*
 * Moves the updated-return section of the form to and from the JSON model. GenerateITRU copies
 * text boxes, combo boxes and three grids into a PartA_139_8A and PartB_ATI object graph.
 * ImportITRU writes such a graph back into the same controls, part by part, in much the same
 * order. Dates go out as year-month-day text and come back as day/month/year, Yes/No combos become
 * Y/N, and coded combos travel as their leading code. Both methods use the form's field i as their
 * grid loop counter, which is why import resets it to zero before each grid.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Builds PartA_139_8A and PartB_ATI afresh on the passed model, replacing any earlier
        /// instances, so calling it twice gives the same graph from the same screen state. Optional
        /// sub-objects are created only when their controls hold data.
        /// </summary>
        private void GenerateITRU(ref ITR7U_24MainJson.ITR7Json ITR7)
        {
                    ITR7.PartA_139_8A = new ITR7U_24MainJson.ITR7Json.PartA_139_8AJson();
                    ITR7.PartA_139_8A.PAN = mskITRUpan.Text;
                    ITR7.PartA_139_8A.Name = Strings.Trim(txtITRUAssesseeName.Text);
                    ITR7.PartA_139_8A.AadhaarCardNo = txtITRUAdhaarNo.Text;
                    ITR7.PartA_139_8A.AadhaarEnrolmentId = txtITRUAdhaarId.Text;
                    // The assessment year is fixed here rather than read from a control, so every
                    // generated file carries the same year.
                    ITR7.PartA_139_8A.AssessmentYear = "2024";
                    // CompareString with false is a case-sensitive binary compare, so only the
                    // exact text "Yes" gives "Y". For example, "yes", "YES" or an empty combo all
                    // give "N".
                    ITR7.PartA_139_8A.PreviouslyFiledForThisAY = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUAssyr.Text, "Yes", false) == 0, "Y", "N"));
                    // Only the code before the first dash is kept. For example, "2-Some text"
                    // becomes "2". An empty combo gives an empty string, because splitting ""
                    // yields one empty element.
                    ITR7.PartA_139_8A.PreviouslyFiledForThisAY_139_8A = cboITRUField139.Text.Split('-')[0];
                    // The block holding the earlier return's form type, acknowledgement and filing
                    // date is built only when this combo has a selection; otherwise
                    // Applicable_139_8A stays null.
                    if (Operators.CompareString(cboITRUField139.Text, "", false) != 0)
                    {
                        ITR7.PartA_139_8A.Applicable_139_8A = new ITR7U_24MainJson.ITR7Json.PartA_139_8AJson.Applicable_139_8AJson();
                        ITR7.PartA_139_8A.Applicable_139_8A.ITRForm = cboITRUITRType.Text;
                        ITR7.PartA_139_8A.Applicable_139_8A.AcknowledgementNo = txtITRUAck.Text;
                        // If the masked date box does not parse as a date, for instance when it is
                        // left blank, OrigRetFiledDate is simply not set rather than written as an
                        // invalid value.
                        if (Information.IsDate(mskITRUDate.Text))
                        {
                            ITR7.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate = Strings.Format(Conversions.ToDate(mskITRUDate.Text), "yyyy-MM-dd");
                        }
                    }

                    ITR7.PartA_139_8A.LaidOutIn_139_8A = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUfill139.Text, "Yes", false) == 0, "Y", "N"));
                    // The form type for the updated income is also fixed here, independent of any
                    // combo.
                    ITR7.PartA_139_8A.ITRFormUpdatingInc = "ITR7";
                    // Reasons are read from column 0 of the first NonEmptyRowCount rows. When the
                    // grid has no non-empty rows, UpdatingInc is not created here.
                    if (sprITRUReasons_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR7.PartA_139_8A.UpdatingInc = new ITR7U_24MainJson.ITR7Json.PartA_139_8AJson.UpdatingIncJson();
                        ITR7.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls = new List<ITR7U_24MainJson.ITR7Json.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson>();
                        // The upper bound is computed once before the loop, so the loop runs
                        // exactly NonEmptyRowCount times with i going 0 to count-1. The checked
                        // block raises OverflowException instead of wrapping.
                        var loopTo = checked(sprITRUReasons_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            var reasonsForUpdatingIncDtlsJson = new ITR7U_24MainJson.ITR7Json.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson();
                            reasonsForUpdatingIncDtlsJson.ReasonsForUpdatingIncome = Conversions.ToString(sprITRUReasons_Sheet1.Cells[i, 0].Value);
                            ITR7.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls.Add(reasonsForUpdatingIncDtlsJson);
                        }
                    }

                    // The notice details are assigned into the UpdatingInc object that was created
                    // in the reasons block above.
                    ITR7.PartA_139_8A.UpdatingInc.DIN = txtDINNo.Text;
                    // As with the filing date, an unparseable notice date leaves DateofNotice
                    // unset.
                    if (Information.IsDate(mskDate148.Text))
                    {
                        ITR7.PartA_139_8A.UpdatingInc.DateofNotice = Strings.Format(Conversions.ToDate(mskDate148.Text), "yyyy-MM-dd");
                    }

                    // Same dash-split rule as the 139 field: the leading code of the selected
                    // period text is stored, or an empty string when nothing is selected.
                    ITR7.PartA_139_8A.UpdatedReturnDuringPeriod = cboITRUTaxReturn.Text.Split('-')[0];
                    ITR7.PartB_ATI = new ITR7U_24MainJson.ITR7Json.PartB_ATIJson();
                    ITR7.PartB_ATI.HeadOfInc = new ITR7U_24MainJson.ITR7Json.PartB_ATIJson.HeadOfIncJson();
                    // Each amount goes through the same steps. Val reads the leading numeric part
                    // of the text, Math.Round uses banker's rounding, and the checked cast throws
                    // OverflowException outside the long range. For example, "1250.5" gives 1250,
                    // "1251.5" gives 1252, and "abc" gives 0.
                    ITR7.PartB_ATI.HeadOfInc.IncomeFromHP = checked((long)Math.Round(Conversion.Val(txtITRUHP.Text)));
                    ITR7.PartB_ATI.HeadOfInc.IncomeFromBP = checked((long)Math.Round(Conversion.Val(txtITRUBP.Text)));
                    ITR7.PartB_ATI.HeadOfInc.IncomeFromCG = checked((long)Math.Round(Conversion.Val(txtITRUCG.Text)));
                    ITR7.PartB_ATI.HeadOfInc.IncomeFromOS = checked((long)Math.Round(Conversion.Val(txtITRUOS.Text)));
                    // The head total is taken from its own box, not summed from the four heads
                    // above, so it is whatever the screen shows.
                    ITR7.PartB_ATI.HeadOfInc.Total = checked((long)Math.Round(Conversion.Val(txtITRUTotHead.Text)));
                    ITR7.PartB_ATI.LatestTotInc = checked((long)Math.Round(Conversion.Val(txtITRUtotInconLastValidRet.Text)));
                    ITR7.PartB_ATI.UpdatedTotInc = checked((long)Math.Round(Conversion.Val(txtITRUTotIncPartBTI.Text)));
                    ITR7.PartB_ATI.AmtPayable = checked((long)Math.Round(Conversion.Val(txtITRUAmtPayable.Text)));
                    ITR7.PartB_ATI.AmtRefundable = checked((long)Math.Round(Conversion.Val(txtITRUAmtRefundable.Text)));
                    ITR7.PartB_ATI.LastAmtPayable = checked((long)Math.Round(Conversion.Val(txtITRUAmtPayableonLastValidRet.Text)));
                    ITR7.PartB_ATI.Refund = checked((long)Math.Round(Conversion.Val(txtITRURefundClaimed.Text)));
                    ITR7.PartB_ATI.TotRefund = checked((long)Math.Round(Conversion.Val(txtITRURefundIssue.Text)));
                    ITR7.PartB_ATI.FeeIncUS234F = checked((long)Math.Round(Conversion.Val(txtITRU234F.Text)));
                    ITR7.PartB_ATI.RegAssessementTAX = checked((long)Math.Round(Conversion.Val(txtITRURegularSA.Text)));
                    ITR7.PartB_ATI.AggrLiabilityRefund = checked((long)Math.Round(Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text)));
                    ITR7.PartB_ATI.AggrLiabilityNoRefund = checked((long)Math.Round(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text)));
                    ITR7.PartB_ATI.AddtnlIncTax = checked((long)Math.Round(Conversion.Val(txtITRUAddiTaxLia.Text)));
                    ITR7.PartB_ATI.NetPayable = checked((long)Math.Round(Conversion.Val(txtITRUNetAmtPayable.Text)));
                    ITR7.PartB_ATI.TaxUS140B = checked((long)Math.Round(Conversion.Val(txtITRUTax140B.Text)));
                    ITR7.PartB_ATI.TaxDue10_11 = checked((long)Math.Round(Conversion.Val(txtITRUTaxDue.Text)));
                    // Schedule IT1 is emitted only when its payments grid has at least one
                    // non-empty row; otherwise ScheduleIT1 stays null.
                    if (sprITRUTxPayment_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR7.PartB_ATI.ScheduleIT1 = new ITR7U_24MainJson.ITR7Json.PartB_ATIJson.ScheduleIT1Json();
                        ITR7.PartB_ATI.ScheduleIT1.TaxPayment1 = new ITR7U_24MainJson.ITR7Json.PartB_ATIJson.ScheduleIT1Json.TaxPayment1Json();
                        ITR7.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments = new List<ITR7U_24MainJson.ITR7Json.PartB_ATIJson.TaxPaymentsJson>();
                        var loopTo1 = checked(sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo1; i++)
                        {
                            var taxPaymentsJson = new ITR7U_24MainJson.ITR7Json.PartB_ATIJson.TaxPaymentsJson();
                            // Serial numbers are one-based row positions, so the third row gets
                            // slno 3. The value goes through a string and back to long, which
                            // gives the same number.
                            taxPaymentsJson.slno = Conversions.ToLong(checked(i + 1).ToString());
                            // A blank BSR cell is written as "0": IIf returns the integer 0, which
                            // ToString turns into "0". Any non-blank text is passed through
                            // unchanged.
                            taxPaymentsJson.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprITRUTxPayment_Sheet1.Cells[i, 0].Text, "", false) == 0, 0, sprITRUTxPayment_Sheet1.Cells[i, 0].Text));
                            // Rows whose date cell does not parse keep DateDep unset.
                            if (Information.IsDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text))
                            {
                                taxPaymentsJson.DateDep = Strings.Format(Conversions.ToDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                            }

                            taxPaymentsJson.SrlNoOfChaln = Conversions.ToLong(sprITRUTxPayment_Sheet1.Cells[i, 2].Value);
                            // The amount cell is converted the same way as the text boxes: Val of
                            // the cell value, then rounded to a whole number.
                            taxPaymentsJson.Amt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRUTxPayment_Sheet1.Cells[i, 3].Value))));
                            ITR7.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments.Add(taxPaymentsJson);
                        }

                        // The schedule total comes from a separate text box, not from adding the
                        // row amounts collected in this loop.
                        ITR7.PartB_ATI.ScheduleIT1.Total = checked((long)Math.Round(Conversion.Val(txtITRU140B.Text)));
                    }

                    // Schedule IT2 repeats the IT1 steps with the second payments grid and its own
                    // total box.
                    if (sprITRUTxPayment2_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR7.PartB_ATI.ScheduleIT2 = new ITR7U_24MainJson.ITR7Json.PartB_ATIJson.ScheduleIT2Json();
                        ITR7.PartB_ATI.ScheduleIT2.TaxPayment2 = new ITR7U_24MainJson.ITR7Json.PartB_ATIJson.ScheduleIT2Json.TaxPayment2Json();
                        ITR7.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments = new List<ITR7U_24MainJson.ITR7Json.PartB_ATIJson.TaxPaymentsJson>();
                        var loopTo2 = checked(sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo2; i++)
                        {
                            var taxPaymentsJson = new ITR7U_24MainJson.ITR7Json.PartB_ATIJson.TaxPaymentsJson();
                            taxPaymentsJson.slno = Conversions.ToLong(checked(i + 1).ToString());
                            taxPaymentsJson.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprITRUTxPayment2_Sheet1.Cells[i, 0].Text, "", false) == 0, 0, sprITRUTxPayment2_Sheet1.Cells[i, 0].Text));
                            if (Information.IsDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text))
                            {
                                taxPaymentsJson.DateDep = Strings.Format(Conversions.ToDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                            }

                            taxPaymentsJson.SrlNoOfChaln = Conversions.ToLong(sprITRUTxPayment2_Sheet1.Cells[i, 2].Value);
                            // Here the amount cell is converted directly with Conversions.ToLong
                            // instead of going through Val and rounding as in IT1.
                            taxPaymentsJson.Amt = Conversions.ToLong(sprITRUTxPayment2_Sheet1.Cells[i, 3].Value);
                            ITR7.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments.Add(taxPaymentsJson);
                        }

                        ITR7.PartB_ATI.ScheduleIT2.Total = checked((long)Math.Round(Conversion.Val(txtITRU140B2.Text)));
                    }
        }

        /// <summary>
        /// Pushes a loaded model back into the controls. Each part and sub-object is checked for
        /// null first, so a part missing from the model leaves the matching controls as they were.
        /// </summary>
        private void ImportITRU(ref ITR7U_24MainJson.ITR7Json ITR7)
        {
                    if (!Information.IsNothing(ITR7.PartA_139_8A))
                    {
                        mskITRUpan.Text = ITR7.PartA_139_8A.PAN;
                        txtITRUAssesseeName.Text = Strings.Trim(ITR7.PartA_139_8A.Name);
                        txtITRUAdhaarNo.Text = ITR7.PartA_139_8A.AadhaarCardNo;
                        txtITRUAdhaarId.Text = ITR7.PartA_139_8A.AadhaarEnrolmentId;
                        // Only an exact, case-sensitive "Y" shows "Yes". Any other value,
                        // including a missing one (CompareString treats null as empty), shows
                        // "No".
                        if (Operators.CompareString(ITR7.PartA_139_8A.PreviouslyFiledForThisAY, "Y", false) == 0)
                        {
                            cboITRUAssyr.Text = "Yes";
                        }
                        else
                        {
                            cboITRUAssyr.Text = "No";
                        }

                        if (!Information.IsNothing(ITR7.PartA_139_8A.PreviouslyFiledForThisAY_139_8A))
                        {
                            // Reverses the export's dash split by treating the code as a one-based
                            // position in the combo. For example, code "3" selects index 2, so the
                            // combo items must stay in code order.
                            cboITRUField139.SelectedIndex = checked((int)Math.Round(Conversions.ToDouble(ITR7.PartA_139_8A.PreviouslyFiledForThisAY_139_8A) - 1d));
                        }

                        if (!Information.IsNothing(ITR7.PartA_139_8A.Applicable_139_8A))
                        {
                            cboITRUITRType.Text = ITR7.PartA_139_8A.Applicable_139_8A.ITRForm;
                            txtITRUAck.Text = ITR7.PartA_139_8A.Applicable_139_8A.AcknowledgementNo;
                            if (!Information.IsNothing(ITR7.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate))
                            {
                                // The stored year-month-day date is reformatted to day/month/year
                                // for the masked box. For example, "2023-07-05" shows as
                                // "05/07/2023".
                                mskITRUDate.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate), "dd/MM/yyyy");
                            }
                        }

                        if (Operators.CompareString(ITR7.PartA_139_8A.LaidOutIn_139_8A, "Y", false) == 0)
                        {
                            cboITRUfill139.Text = "Yes";
                        }
                        else
                        {
                            cboITRUfill139.Text = "No";
                        }

                        cboITRUpdatingInc.Text = ITR7.PartA_139_8A.ITRFormUpdatingInc;
                        // The field i is shared with other code, so it is reset before it is used
                        // as the row index for the reasons grid.
                        i = 0;
                        if (!Information.IsNothing(ITR7.PartA_139_8A.UpdatingInc))
                        {
                            if (!Information.IsNothing(ITR7.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls))
                            {
                                foreach (ITR7U_24MainJson.ITR7Json.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson reasonsForUpdatingIncDtlsJson in ITR7.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls)
                                {
                                    // When the next row to fill reaches the last existing row, one
                                    // row is added first. For example, with RowCount 3, rows 0 and
                                    // 1 are filled directly, and at i = 2 the grid grows to 4 rows
                                    // before row 2 is written, leaving a blank last row.
                                    if (i >= checked(sprITRUReasons_Sheet1.RowCount - 1))
                                    {
                                        sprITRUReasons_Sheet1.RowCount = checked(sprITRUReasons_Sheet1.RowCount + 1);
                                    }

                                    sprITRUReasons_Sheet1.Cells[i, 0].Value = reasonsForUpdatingIncDtlsJson.ReasonsForUpdatingIncome;
                                    checked { i++; }
                                }
                            }

                            if (!Information.IsNothing(ITR7.PartA_139_8A.UpdatingInc.DIN))
                            {
                                txtDINNo.Text = ITR7.PartA_139_8A.UpdatingInc.DIN;
                            }

                            if (!Information.IsNothing(ITR7.PartA_139_8A.UpdatingInc.DateofNotice))
                            {
                                mskDate148.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_139_8A.UpdatingInc.DateofNotice), "dd/MM/yyyy");
                            }
                        }

                        // Unlike the 139 code above, this also skips an empty string, because
                        // converting "" to a double would fail.
                        if (!Information.IsNothing(ITR7.PartA_139_8A.UpdatedReturnDuringPeriod) && Operators.CompareString(ITR7.PartA_139_8A.UpdatedReturnDuringPeriod, "", false) != 0)
                        {
                            cboITRUTaxReturn.SelectedIndex = checked((int)Math.Round(Conversions.ToDouble(ITR7.PartA_139_8A.UpdatedReturnDuringPeriod) - 1d));
                        }
                    }

                    if (!Information.IsNothing(ITR7.PartB_ATI))
                    {
                        if (!Information.IsNothing(ITR7.PartB_ATI.HeadOfInc))
                        {
                            // Each long is passed through Val and ToString, so the box shows a
                            // plain number such as 150000 with no separators or decimals.
                            txtITRUHP.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.HeadOfInc.IncomeFromHP));
                            txtITRUBP.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.HeadOfInc.IncomeFromBP));
                            txtITRUCG.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.HeadOfInc.IncomeFromCG));
                            txtITRUOS.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.HeadOfInc.IncomeFromOS));
                            txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.HeadOfInc.Total));
                        }

                        txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.LatestTotInc));
                        txtITRUTotIncPartBTI.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.UpdatedTotInc));
                        txtITRUAmtPayable.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.AmtPayable));
                        txtITRUAmtRefundable.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.AmtRefundable));
                        txtITRUAmtPayableonLastValidRet.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.LastAmtPayable));
                        txtITRURefundClaimed.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.Refund));
                        txtITRURefundIssue.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.TotRefund));
                        txtITRU234F.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.FeeIncUS234F));
                        txtITRURegularSA.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.RegAssessementTAX));
                        txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.AggrLiabilityRefund));
                        txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.AggrLiabilityNoRefund));
                        txtITRUAddiTaxLia.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.AddtnlIncTax));
                        txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.NetPayable));
                        txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.TaxUS140B));
                        txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.TaxDue10_11));
                        // i is reset again because the reasons loop above may have left it at the
                        // number of reasons.
                        i = 0;
                        if (!Information.IsNothing(ITR7.PartB_ATI.ScheduleIT1) && !Information.IsNothing(ITR7.PartB_ATI.ScheduleIT1.TaxPayment1) && !Information.IsNothing(ITR7.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments))
                        {
                            foreach (ITR7U_24MainJson.ITR7Json.PartB_ATIJson.TaxPaymentsJson taxPaymentsJson in ITR7.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments)
                            {
                                // Growth here is measured against the grid's non-empty row count
                                // rather than its total RowCount. A row is added whenever the
                                // index reaches one less than that count.
                                if (i >= checked(sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1))
                                {
                                    sprITRUTxPayment_Sheet1.RowCount = checked(sprITRUTxPayment_Sheet1.RowCount + 1);
                                }

                                // The BSR code is written as text exactly as stored, so an
                                // exported blank that became "0" comes back as "0".
                                sprITRUTxPayment_Sheet1.Cells[i, 0].Text = taxPaymentsJson.BSRCode;
                                // Payment dates that do not parse are left out, keeping whatever
                                // that cell already held.
                                if (Information.IsDate(taxPaymentsJson.DateDep))
                                {
                                    sprITRUTxPayment_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(taxPaymentsJson.DateDep), "dd/MM/yyyy");
                                }

                                sprITRUTxPayment_Sheet1.Cells[i, 2].Value = taxPaymentsJson.SrlNoOfChaln;
                                sprITRUTxPayment_Sheet1.Cells[i, 3].Text = Conversions.ToString(taxPaymentsJson.Amt);
                                checked { i++; }
                            }
                        }

                        // The grid's change handler is run once, with null sender and arguments,
                        // after all IT1 rows are written. Whatever that handler derives from the
                        // rows then works from the complete imported list. The handler must
                        // tolerate null arguments.
                        sprITRUTxPayment_Change(null, null);
                        // The counter is reset so the IT2 rows start at the first row of their own
                        // grid.
                        i = 0;
                        if (!Information.IsNothing(ITR7.PartB_ATI.ScheduleIT2) && !Information.IsNothing(ITR7.PartB_ATI.ScheduleIT2.TaxPayment2) && !Information.IsNothing(ITR7.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments))
                        {
                            foreach (ITR7U_24MainJson.ITR7Json.PartB_ATIJson.TaxPaymentsJson taxPaymentsJson in ITR7.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments)
                            {
                                if (i >= checked(sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1))
                                {
                                    sprITRUTxPayment2_Sheet1.RowCount = checked(sprITRUTxPayment2_Sheet1.RowCount + 1);
                                }

                                sprITRUTxPayment2_Sheet1.Cells[i, 0].Text = taxPaymentsJson.BSRCode;
                                if (Information.IsDate(taxPaymentsJson.DateDep))
                                {
                                    sprITRUTxPayment2_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(taxPaymentsJson.DateDep), "dd/MM/yyyy");
                                }

                                sprITRUTxPayment2_Sheet1.Cells[i, 2].Value = taxPaymentsJson.SrlNoOfChaln;
                                sprITRUTxPayment2_Sheet1.Cells[i, 3].Text = Conversions.ToString(taxPaymentsJson.Amt);
                                checked { i++; }
                            }
                        }

                        // As with IT1, the second grid's change handler is called directly once
                        // its rows are in place.
                        sprITRUTxPayment2_Change(null, null);
                    }
        }
    }
}
