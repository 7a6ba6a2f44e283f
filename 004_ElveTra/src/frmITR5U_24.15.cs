/*
 * Copies a deserialized updated-return (ITR5) JSON object into this form's controls. Part A fills
 * text boxes, combo boxes and two grids, and Part B fills amount text boxes and two tax payment
 * grids. The grid loops share the counter field i, which is set back to 0 before each grid so rows
 * start at the top. Each payment grid's change handler is called directly once its rows are
 * written. A null Part A or Part B object skips that whole section and leaves its controls
 * unchanged.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        #region ImportScript

        /// <summary>
        /// The object is read and never replaced. Each block checks its own section for null, so a
        /// partly filled JSON loads only the sections it has and leaves the other controls as they
        /// were.
        /// </summary>
        private void ImportITRU(ref BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
        {
            // Part - A
            if (ITR5.PartA_139_8A != null)
            {
                mskITRUpan.Text = ITR5.PartA_139_8A.PAN;
                txtITRUAssesseeName.Text = Strings.Trim(ITR5.PartA_139_8A.Name);
                // Only the exact string "Y" selects Yes, and any other value, null included,
                // selects No.
                if (ITR5.PartA_139_8A.PreviouslyFiledForThisAY == "Y")
                {
                    cboITRUAssyr.Text = "Yes";
                }
                else
                {
                    cboITRUAssyr.Text = "No";
                }

                if (ITR5.PartA_139_8A.PreviouslyFiledForThisAY_139_8A != null)
                {
                    cboITRUField139.SelectedIndex = checked((int)Math.Round(Conversions.ToDouble(ITR5.PartA_139_8A.PreviouslyFiledForThisAY_139_8A) - 1d));
                }

                if (ITR5.PartA_139_8A.Applicable_139_8A != null)
                {
                    cboITRUITRType.Text = ITR5.PartA_139_8A.Applicable_139_8A.ITRForm;
                    txtITRUAck.Text = ITR5.PartA_139_8A.Applicable_139_8A.AcknowledgementNo;
                    if (ITR5.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate != null)
                    {
                        // The stored date is parsed and rewritten as day/month/year for the masked
                        // box, so a value read as 31 July 2021 shows as 31/07/2021.
                        mskITRUDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate), @"dd/MM/yyyy");
                    }
                }

                if (ITR5.PartA_139_8A.LaidOutIn_139_8A == "Y")
                {
                    cboITRUfill139.Text = "Yes";
                }
                else
                {
                    cboITRUfill139.Text = "No";
                }

                cboITRUpdatingInc.Text = ITR5.PartA_139_8A.ITRFormUpdatingInc;
                // Starts the reasons grid at row 0, since i still holds whatever the previous fill
                // left in it.
                i = 0;
                if (ITR5.PartA_139_8A.UpdatingInc != null)
                {
                    if (ITR5.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls != null)
                    {
                        foreach (var ReasonsForUpdatingIncDtls in ITR5.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls)
                        {
                            // The grid grows by one row once i reaches its last row, so a row
                            // stays free after the data. With RowCount 3, entries 0 and 1 fit, and
                            // at i = 2 the count rises to 4 before the write.
                            if (i >= sprITRUReasons_Sheet1.RowCount - 1)
                                sprITRUReasons_Sheet1.RowCount = sprITRUReasons_Sheet1.RowCount + 1;
                            sprITRUReasons_Sheet1.Cells[i, 0].Value = ReasonsForUpdatingIncDtls.ReasonsForUpdatingIncome;
                            i += 1;
                        }
                    }

                    if (ITR5.PartA_139_8A.UpdatingInc.DIN != null)
                    {
                        txtDINNo.Text = ITR5.PartA_139_8A.UpdatingInc.DIN;
                    }

                    if (ITR5.PartA_139_8A.UpdatingInc.DateofNotice != null)
                    {
                        // The notice date is converted like the original filing date and is set
                        // only when present, so an earlier value stays in the box when it is
                        // missing.
                        mskDate148.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_139_8A.UpdatingInc.DateofNotice), @"dd/MM/yyyy");
                    }
                }

                // Both null and empty strings are skipped here, because an empty string would fail
                // the numeric conversion. The same minus-one mapping then turns the code into a
                // combo index.
                if (ITR5.PartA_139_8A.UpdatedReturnDuringPeriod != null && ITR5.PartA_139_8A.UpdatedReturnDuringPeriod != "")
                {
                    cboITRUTaxReturn.SelectedIndex = checked((int)Math.Round(Conversions.ToDouble(ITR5.PartA_139_8A.UpdatedReturnDuringPeriod) - 1d));
                }

                if (ITR5.PartA_139_8A.RetrntoRedCarriedFL != null && ITR5.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation != null)
                {
                    // Only "Y" gives Yes. This block runs only when the flag itself is not null.
                    if (ITR5.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation == "Y")
                    {
                        cboITRUTaxcredit.Text = "Yes";
                    }
                    else
                    {
                        cboITRUTaxcredit.Text = "No";
                    }
                }
                // Reset Counter
                i = 0;
                // With RetrntoRedCarriedFL present, this block sets the combo again without
                // checking the flag, so a null flag ends as No.
                if (ITR5.PartA_139_8A.RetrntoRedCarriedFL != null)
                {
                    if (ITR5.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation == "Y")
                    {
                        cboITRUTaxcredit.Text = "Yes";
                    }
                    else
                    {
                        cboITRUTaxcredit.Text = "No";
                    }

                    if (ITR5.PartA_139_8A.RetrntoRedCarriedFL.UDYear != null)
                    {
                        // Each unabsorbed-depreciation entry fills one row: year in column 0,
                        // return-filed flag in column 1, return type in column 2. Rows grow under
                        // the same spare-row rule as the reasons grid.
                        foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson UnabsorbedDepreciationYearDtls in ITR5.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls)
                        {
                            if (i >= sprITRUReturn_Sheet1.RowCount - 1)
                                sprITRUReturn_Sheet1.RowCount = sprITRUReturn_Sheet1.RowCount + 1;
                            sprITRUReturn_Sheet1.Cells[i, 0].Value = UnabsorbedDepreciationYearDtls.UnabsorbedDepreciationYear;
                            sprITRUReturn_Sheet1.Cells[i, 1].Value = UnabsorbedDepreciationYearDtls.ReturnFiledEffectFlg;
                            sprITRUReturn_Sheet1.Cells[i, 2].Value = UnabsorbedDepreciationYearDtls.ReturnType;
                            i += 1;
                        }
                    }
                }
            }

            if (ITR5.PartB_ATI != null)
            {
                if (ITR5.PartB_ATI.HeadOfInc != null)
                {
                    // Conversion.Val reads the leading number in the value's text form, so text
                    // that does not start with a number shows as 0 rather than throwing.
                    txtITRUHP.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_ATI.HeadOfInc.IncomeFromHP));
                    txtITRUBP.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_ATI.HeadOfInc.IncomeFromBP));
                    txtITRUCG.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_ATI.HeadOfInc.IncomeFromCG));
                    txtITRUOS.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_ATI.HeadOfInc.IncomeFromOS));
                    txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_ATI.HeadOfInc.Total));
                }

                // Each Part B total below goes through Val and back to a string, so every box gets
                // a plain number, with 0 where nothing parses.
                txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_ATI.LatestTotInc));
                txtITRUTotIncPartBTI.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_ATI.UpdatedTotInc));
                txtITRUAmtPayable.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_ATI.AmtPayable));
                txtITRUAmtRefundable.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_ATI.AmtRefundable));
                txtITRUAmtPayableonLastValidRet.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_ATI.LastAmtPayable));
                txtITRURefundClaimed.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_ATI.Refund));
                txtITRURefundIssue.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_ATI.TotRefund));
                txtITRU234F.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_ATI.FeeIncUS234F));
                txtITRURegularSA.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_ATI.RegAssessementTAX));
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_ATI.AggrLiabilityRefund));
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_ATI.AggrLiabilityNoRefund));
                txtITRUAddiTaxLia.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_ATI.AddtnlIncTax));
                txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_ATI.NetPayable));
                txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_ATI.TaxUS140B));
                txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_ATI.TaxDue10_11));

                i = 0;
                if (ITR5.PartB_ATI.ScheduleIT1 != null)
                {
                    if (ITR5.PartB_ATI.ScheduleIT1.TaxPayment1 != null)
                    {
                        if (ITR5.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments != null)
                        {
                            foreach (var TaxPayments in ITR5.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments)
                            {
                                // Growth here compares i with the count of rows that already hold
                                // data, not the total row count. On an empty sheet,
                                // NonEmptyRowCount is 0, so i = 0 passes the test against -1 and a
                                // row is added before the first write.
                                if (i >= sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1)
                                    sprITRUTxPayment_Sheet1.RowCount = sprITRUTxPayment_Sheet1.RowCount + 1;
                                sprITRUTxPayment_Sheet1.Cells[i, 0].Text = TaxPayments.BSRCode;
                                // The deposit date is written only when IsDate accepts it.
                                // Otherwise column 1 of that row keeps its previous text.
                                if (Information.IsDate(TaxPayments.DateDep))
                                {
                                    sprITRUTxPayment_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(TaxPayments.DateDep), @"dd/MM/yyyy");
                                }

                                sprITRUTxPayment_Sheet1.Cells[i, 2].Value = TaxPayments.SrlNoOfChaln;
                                // The amount is written as text through Conversions.ToString,
                                // unlike the challan serial number, which is stored as a raw cell
                                // value.
                                sprITRUTxPayment_Sheet1.Cells[i, 3].Text = Conversions.ToString(TaxPayments.Amt);
                                i += 1;
                            }
                        }
                    }
                }

                // The change handler is run by hand, with null sender and event arguments, so any
                // work it does on the grid's rows happens after the whole first payment schedule
                // is loaded.
                sprITRUTxPayment_Change(null, null);

                // Resets the counter so the second payment grid fills from row 0.
                i = 0;
                if (ITR5.PartB_ATI.ScheduleIT2 != null)
                {
                    if (ITR5.PartB_ATI.ScheduleIT2.TaxPayment2 != null)
                    {
                        if (ITR5.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments != null)
                        {
                            foreach (var TaxPayments in ITR5.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments)
                            {
                                // Rows grow under the same non-empty-row rule as the first payment
                                // grid.
                                if (i >= sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1)
                                    sprITRUTxPayment2_Sheet1.RowCount = sprITRUTxPayment2_Sheet1.RowCount + 1;
                                sprITRUTxPayment2_Sheet1.Cells[i, 0].Text = TaxPayments.BSRCode;
                                if (Information.IsDate(TaxPayments.DateDep))
                                {
                                    sprITRUTxPayment2_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(TaxPayments.DateDep), @"dd/MM/yyyy");
                                }

                                sprITRUTxPayment2_Sheet1.Cells[i, 2].Value = TaxPayments.SrlNoOfChaln;
                                sprITRUTxPayment2_Sheet1.Cells[i, 3].Text = Conversions.ToString(TaxPayments.Amt);
                                i += 1;
                            }
                        }
                    }
                }

                // Runs the second grid's change handler once its rows are loaded, with the same
                // null arguments as the first.
                sprITRUTxPayment2_Change(null, null);
            }
        }
        #endregion
    }
}
