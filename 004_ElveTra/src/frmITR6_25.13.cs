/*
 * Copies the Schedule IT, TDS2, TDS3, TCS and PTI parts of an ITR6 return object into the form's
 * spreadsheet grids and total text boxes, with one grid row per entry. PTI is the exception: each
 * fund entry can fill several rows, one for each non-zero income kind. A schedule whose object is
 * null is skipped, so its grid and total box keep what they held. The form field i is the row
 * counter for the first four schedules, and PTI uses a local counter. After TDS3 and after PTI,
 * the matching sheet's change handler is called directly so that its work runs over the freshly
 * imported rows.
 */
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;
using Syncfusion.Pdf;
using Syncfusion.Pdf.Graphics;
using Microsoft.VisualBasic;
using ElveTra;
using static BriteRex.API21.ITR6_25MainJson;
using System.Security.Cryptography;
using Newtonsoft.Json.Linq;

namespace ElveTra
{
    public partial class frmITR6_25
    {
        /// <summary>
        /// ITR6 is taken by ref but only read here. Rows are written from the top of each sheet and
        /// none are removed, so rows that already sat below the imported ones keep their old
        /// contents. A cell the code skips for an entry, such as an empty year, also keeps its
        /// previous value rather than being cleared.
        /// </summary>
        private void ImportScheduleIT_TDS2_TDS3_TCS_PTI(ref ITRJSon.ITR6JSon ITR6)
        {

            // Schedule IT
            if (!Information.IsNothing(ITR6.ScheduleIT))
            {
                // i is not declared in this method, so it is state of the form shared by the IT,
                // TDS2, TDS3 and TCS loops; resetting it makes the advance-tax rows start at row
                // 0.
                i = 0;
                if (!Information.IsNothing(ITR6.ScheduleIT.TaxPayment))
                {
                    foreach (ITRJSon.ScheduleITJSon.TaxPaymentJSon objScheduleIT in ITR6.ScheduleIT.TaxPayment)
                    {
                        // When the row about to be written is the last row or beyond, one row is
                        // added, which keeps a blank row after the data. For example, with
                        // RowCount 3 and i = 2, 2 >= 2 grows the sheet to 4 and row 3 stays empty.
                        // With RowCount 0, i = 0 gives 0 >= -1, so the sheet grows to 1 with no
                        // spare row.
                        if (i >= sprAdvanceTax_Sheet1.RowCount - 1)
                            sprAdvanceTax_Sheet1.RowCount += 1;
                        // A null PaymentType leaves column 0 as it was instead of writing an empty
                        // string.
                        if (!Information.IsNothing(objScheduleIT.PaymentType))
                        {
                            sprAdvanceTax_Sheet1.Cells[i, 0].Text = objScheduleIT.PaymentType;
                        }
                        sprAdvanceTax_Sheet1.Cells[i, 1].Text = objScheduleIT.BSRCode;
                        // Any value that IsDate accepts is re-rendered as day/month/year with a
                        // four-digit year. Null or unparseable values blank the cell, so a date
                        // from an earlier import cannot linger in this column.
                        if (Information.IsDate(objScheduleIT.DateDep))
                        {
                            sprAdvanceTax_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(objScheduleIT.DateDep), "dd/MM/yyyy");
                        }
                        else
                        {
                            sprAdvanceTax_Sheet1.Cells[i, 2].Text = "";
                        }
                        sprAdvanceTax_Sheet1.Cells[i, 3].Text = Conversions.ToString(objScheduleIT.SrlNoOfChaln);
                        // The amount goes in through Value rather than Text, so the cell receives
                        // the object itself and the sheet's cell type decides how it is shown.
                        sprAdvanceTax_Sheet1.Cells[i, 4].Value = objScheduleIT.Amt;
                        // The checked increment throws OverflowException instead of wrapping to a
                        // negative row index.
                        i = checked(i + 1);
                    }
                }
                // The total comes straight from the JSON and is not summed from the rows. It is
                // set whenever ScheduleIT exists, even if TaxPayment is null and no rows were
                // written.
                txtTotalAdvanceTax.Text = Conversions.ToString(ITR6.ScheduleIT.TotalTaxPayments);
            }

            // Schedule TDS2 
            if (!Information.IsNothing(ITR6.ScheduleTDS2))
            {
                // The counter is reset so the TDS2 rows start at the top of their own sheet,
                // independent of how many advance-tax rows were written.
                i = 0;
                if (!Information.IsNothing(ITR6.ScheduleTDS2.TDSOthThanSalaryDtls))
                {
                    foreach (ITRJSon.ScheduleTDS2JSon.TDSOthThanSalaryDtlsJSon objScheduleTDS in ITR6.ScheduleTDS2.TDSOthThanSalaryDtls)
                    {
                        if (i >= sprTDS16A_Sheet1.RowCount - 1)
                            sprTDS16A_Sheet1.RowCount += 1;
                        // Because of ?? "", a null credit name compares equal to neither code.
                        // Only "S" and "O" get a label, and null or any other value blanks column
                        // 0.
                        if ((objScheduleTDS.TDSCreditName ?? "") == "S")
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if ((objScheduleTDS.TDSCreditName ?? "") == "O")
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                        }
                        else
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "";
                        }
                        sprTDS16A_Sheet1.Cells[i, 1].Text = objScheduleTDS.PANofOtherPerson;
                        sprTDS16A_Sheet1.Cells[i, 2].Text = objScheduleTDS.AadhaarOfOtherPerson;
                        sprTDS16A_Sheet1.Cells[i, 3].Text = objScheduleTDS.TANOfDeductor;
                        // Conversion.Val reads the leading number of the value's text and gives 0
                        // for empty or non-numeric text. A null, zero or non-numeric year
                        // therefore leaves column 4 untouched.
                        if (!Information.IsNothing(objScheduleTDS.DeductedYr) && Conversion.Val(objScheduleTDS.DeductedYr) > 0)
                        {
                            sprTDS16A_Sheet1.Cells[i, 4].Text = Conversions.ToString(objScheduleTDS.DeductedYr);
                        }
                        sprTDS16A_Sheet1.Cells[i, 5].Text = Conversions.ToString(objScheduleTDS.BroughtFwdTDSAmt);
                        // TaxDeductCreditDtls is read without a null test. An entry lacking it
                        // raises NullReferenceException, and the import stops with the earlier
                        // sheets already filled.
                        sprTDS16A_Sheet1.Cells[i, 6].Text = Conversions.ToString(objScheduleTDS.TaxDeductCreditDtls.TaxDeductedOwnHands);
                        sprTDS16A_Sheet1.Cells[i, 7].Text = Conversions.ToString(objScheduleTDS.TaxDeductCreditDtls.TaxDeductedIncome);
                        sprTDS16A_Sheet1.Cells[i, 8].Text = Conversions.ToString(objScheduleTDS.TaxDeductCreditDtls.TaxDeductedTDS);
                        sprTDS16A_Sheet1.Cells[i, 9].Text = Conversions.ToString(objScheduleTDS.TaxDeductCreditDtls.TaxClaimedOwnHands);
                        sprTDS16A_Sheet1.Cells[i, 10].Text = Conversions.ToString(objScheduleTDS.TaxDeductCreditDtls.TaxClaimedIncome);
                        sprTDS16A_Sheet1.Cells[i, 11].Text = Conversions.ToString(objScheduleTDS.TaxDeductCreditDtls.TaxClaimedTDS);
                        sprTDS16A_Sheet1.Cells[i, 12].Text = objScheduleTDS.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
                        sprTDS16A_Sheet1.Cells[i, 13].Text = Conversions.ToString(objScheduleTDS.GrossAmount);
                        // Head of income, and the section in column 16, are assigned through Value
                        // rather than Text, the same way as the advance-tax amount.
                        sprTDS16A_Sheet1.Cells[i, 14].Value = objScheduleTDS.HeadOfIncome;
                        sprTDS16A_Sheet1.Cells[i, 15].Text = Conversions.ToString(objScheduleTDS.AmtCarriedFwd);
                        sprTDS16A_Sheet1.Cells[i, 16].Value = objScheduleTDS.TDSSection;
                        i = checked(i + 1);
                    }
                }
                // As with advance tax, the TDS2 total is the JSON's own figure, not a sum of the
                // rows.
                txtTDS16A.Text = Conversions.ToString(ITR6.ScheduleTDS2.TotalTDSonOthThanSals);
            }

            // Schedule TDS3
            if (!Information.IsNothing(ITR6.ScheduleTDS3))
            {
                // The counter is reset again, so TDS3 rows start at row 0 of their own sheet.
                i = 0;
                if (!Information.IsNothing(ITR6.ScheduleTDS3.TDS3onOthThanSalDtls))
                {
                    foreach (ITRJSon.TDS3onOthThanSalDtlsJSon objScheduleTDS3 in ITR6.ScheduleTDS3.TDS3onOthThanSalDtls)
                    {
                        if (i >= sprTDS26QB_Sheet1.RowCount - 1)
                            sprTDS26QB_Sheet1.RowCount += 1;
                        if ((objScheduleTDS3.TDSCreditName ?? "") == "S")
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if ((objScheduleTDS3.TDSCreditName ?? "") == "O")
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                        }
                        else
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "";
                        }
                        sprTDS26QB_Sheet1.Cells[i, 1].Text = objScheduleTDS3.PANofOtherPerson;
                        sprTDS26QB_Sheet1.Cells[i, 2].Text = objScheduleTDS3.AadhaarOfOtherPerson;
                        // The buyer/tenant PAN and Aadhaar take columns 3 and 4, and this sheet
                        // has no TAN column. Every later field is therefore one column to the
                        // right of its TDS2 counterpart; the spouse/other PAN, for example, is
                        // column 13 here and column 12 there.
                        sprTDS26QB_Sheet1.Cells[i, 3].Text = objScheduleTDS3.PANOfBuyerTenant;
                        sprTDS26QB_Sheet1.Cells[i, 4].Text = objScheduleTDS3.AadhaarOfBuyerTenant;
                        // The same year rule as TDS2 applies: the year is written to column 5 only
                        // when Val gives a positive number.
                        if (!Information.IsNothing(objScheduleTDS3.DeductedYr) && Conversion.Val(objScheduleTDS3.DeductedYr) > 0)
                        {
                            sprTDS26QB_Sheet1.Cells[i, 5].Text = Conversions.ToString(objScheduleTDS3.DeductedYr);
                        }
                        sprTDS26QB_Sheet1.Cells[i, 6].Text = Conversions.ToString(objScheduleTDS3.BroughtFwdTDSAmt);
                        sprTDS26QB_Sheet1.Cells[i, 7].Text = Conversions.ToString(objScheduleTDS3.TaxDeductCreditDtls.TaxDeductedOwnHands);
                        sprTDS26QB_Sheet1.Cells[i, 8].Text = Conversions.ToString(objScheduleTDS3.TaxDeductCreditDtls.TaxDeductedIncome);
                        sprTDS26QB_Sheet1.Cells[i, 9].Text = Conversions.ToString(objScheduleTDS3.TaxDeductCreditDtls.TaxClaimedTDS);
                        sprTDS26QB_Sheet1.Cells[i, 10].Text = Conversions.ToString(objScheduleTDS3.TaxDeductCreditDtls.TaxClaimedOwnHands);
                        sprTDS26QB_Sheet1.Cells[i, 11].Text = Conversions.ToString(objScheduleTDS3.TaxDeductCreditDtls.TaxClaimedIncome);
                        sprTDS26QB_Sheet1.Cells[i, 12].Text = Conversions.ToString(objScheduleTDS3.TaxDeductCreditDtls.TaxClaimedTDS);
                        sprTDS26QB_Sheet1.Cells[i, 13].Text = objScheduleTDS3.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
                        sprTDS26QB_Sheet1.Cells[i, 14].Text = Conversions.ToString(objScheduleTDS3.GrossAmount);
                        sprTDS26QB_Sheet1.Cells[i, 15].Value = objScheduleTDS3.HeadOfIncome;
                        sprTDS26QB_Sheet1.Cells[i, 16].Text = Conversions.ToString(objScheduleTDS3.AmtCarriedFwd);
                        sprTDS26QB_Sheet1.Cells[i, 17].Value = objScheduleTDS3.TDSSection;
                        i = checked(i + 1);
                    }
                }
                // This total is copied from the JSON and is set only when ScheduleTDS3 exists.
                txtSellerTDS.Text = Conversions.ToString(ITR6.ScheduleTDS3.TotalTDS3OnOthThanSal);
            }

            // The TDS3 sheet's change handler is invoked directly, as if cell (0,0) had been
            // edited, with a new plain object as sender. It runs even when ScheduleTDS3 was null,
            // so whatever the handler derives is recomputed from the sheet's current rows either
            // way.
            sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));

            // Schedule TCS
            if (!Information.IsNothing(ITR6.ScheduleTCS))
            {
                // Unlike the earlier schedules, i is reset only inside the TCSDetails test. A
                // ScheduleTCS with a null list writes nothing and leaves i at the TDS3 count.
                if (!Information.IsNothing(ITR6.ScheduleTCS.TCSDetails))
                {
                    i = 0;
                    foreach (ITRJSon.ScheduleTCSJson.TCSDetailsJson objScheduleTCS in ITR6.ScheduleTCS.TCSDetails)
                    {
                        if (i >= sprTCS_Sheet1.RowCount - 1)
                            sprTCS_Sheet1.RowCount += 1;
                        // EmployerOrDeductorOrCollectDetl is read without a null test. There is no
                        // else branch here, so a code other than "S" or "O" leaves column 0 with
                        // its previous text instead of blanking it, as the TDS sheets do.
                        if ((objScheduleTCS.EmployerOrDeductorOrCollectDetl.TCSCreditName ?? "") == "S")
                        {
                            sprTCS_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if ((objScheduleTCS.EmployerOrDeductorOrCollectDetl.TCSCreditName ?? "") == "O")
                        {
                            sprTCS_Sheet1.Cells[i, 0].Text = "O - Other Person";
                        }
                        sprTCS_Sheet1.Cells[i, 1].Text = objScheduleTCS.EmployerOrDeductorOrCollectDetl.TAN;
                        sprTCS_Sheet1.Cells[i, 2].Text = objScheduleTCS.EmployerOrDeductorOrCollectDetl.PANofOtherPerson;
                        if (!Information.IsNothing(objScheduleTCS.DeductedYr) && Conversion.Val(objScheduleTCS.DeductedYr) > 0)
                        {
                            sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(objScheduleTCS.DeductedYr);
                        }
                        sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(objScheduleTCS.DeductedYr);
                        sprTCS_Sheet1.Cells[i, 4].Text = Conversions.ToString(objScheduleTCS.BroughtFwdTCSAmt);
                        // Columns 5 and 6 hold the current-year amounts collected in own and other
                        // hands. Column 7 holds the amount claimed this year in own hands. Both
                        // detail objects are read without null tests.
                        sprTCS_Sheet1.Cells[i, 5].Value = objScheduleTCS.TCSCurrFYDtls.TCSAmtCollOwnHands;
                        sprTCS_Sheet1.Cells[i, 6].Value = objScheduleTCS.TCSCurrFYDtls.TCSAmtCollOthrHands;
                        sprTCS_Sheet1.Cells[i, 7].Value = objScheduleTCS.TCSClaimedThisYearDtls.TCSAmtCollOwnHands;
                        // The other-hands claim is optional. When it is null, columns 8 and 9 keep
                        // their previous contents, but the row is still counted.
                        if (!Information.IsNothing(objScheduleTCS.TCSClaimedThisYearDtls.TCSAmtCollOthrHands))
                        {
                            sprTCS_Sheet1.Cells[i, 8].Value = objScheduleTCS.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TaxClaimedTCS;
                            sprTCS_Sheet1.Cells[i, 9].Text = objScheduleTCS.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfOthrPrsn;
                        }
                        // The carried-forward amount is written through Value, the same as the
                        // other amount columns of this sheet.
                        sprTCS_Sheet1.Cells[i, 10].Value = objScheduleTCS.AmtCarriedFwd;
                        i = checked(i + 1);
                    }
                }
            }

            // Schedule PTI
            var n = default(short);
            // n is a local short starting at 0 and is not reset per fund entry, so rows from
            // successive entries stack one after another. One entry can produce up to ten rows,
            // one for each non-zero income kind tested below.
            if (!Information.IsNothing(ITR6.SchedulePTI))
            {
                if (!Information.IsNothing(ITR6.SchedulePTI.SchedulePTIDtls))
                {
                    foreach (ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson objSchedulePTI in ITR6.SchedulePTI.SchedulePTIDtls)
                    {
                        // Two growth checks run before any row is written. With RowCount 0 and n =
                        // 0, the first check (n >= RowCount) grows the sheet to 1. The second (n
                        // >= RowCount - 1) then grows it to 2, leaving a spare row even for an
                        // empty sheet.
                        if (n >= sprPTI_Sheet1.RowCount)
                            sprPTI_Sheet1.RowCount += 1;
                        // The fund name and PAN are read once per entry and repeated in columns 1
                        // and 2 of every row made from it, so each row identifies its fund on its
                        // own.
                        string txtBusinessName = objSchedulePTI.BusinessName;
                        string txtBusinessPan = objSchedulePTI.BusinessPAN;
                        if (n >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        // IncomeFrmHP
                        if (!Information.IsNothing(objSchedulePTI.IncFromHP) && Conversion.Val(objSchedulePTI.IncFromHP.AmountOfInc) != 0)
                        {
                            // The house-property row relies on the growth checks above and has
                            // none of its own. Val != 0 means that losses are imported as well: an
                            // amount of -5000 gives a row, while 0, null-text or non-numeric text
                            // gives none.
                            sprPTI_Sheet1.Cells[n, 0].Value = objSchedulePTI.InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[n, 1].Text = txtBusinessName;
                            sprPTI_Sheet1.Cells[n, 2].Text = txtBusinessPan;
                            // Column 3 holds a fixed label naming the income kind. Each later
                            // block writes its own label.
                            sprPTI_Sheet1.Cells[n, 3].Text = "House Property";
                            sprPTI_Sheet1.Cells[n, 5].Text = Conversions.ToString(objSchedulePTI.IncFromHP.AmountOfInc);
                            sprPTI_Sheet1.Cells[n, 6].Text = Conversions.ToString(objSchedulePTI.IncFromHP.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[n, 7].Text = Conversions.ToString(objSchedulePTI.IncFromHP.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[n, 8].Text = Conversions.ToString(objSchedulePTI.IncFromHP.TDSAmount);
                            // n advances only when a row is actually written, so skipped income
                            // kinds leave no blank rows between the written ones.
                            n = checked((short)(n + 1));
                        }
                        // Capital Gains Section
                        if (!Information.IsNothing(objSchedulePTI.CapitalGainsPTI.STCG_Sec111A) && Conversion.Val(objSchedulePTI.CapitalGainsPTI.ShortTermCG.AmountOfInc) != 0)
                        {
                            if (n >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            // Capital-gains rows use the same layout as house property. Column 5
                            // is the income amount, 6 the current-year loss share, 7 the net
                            // income or loss and 8 the TDS amount; column 4 is not written.
                            sprPTI_Sheet1.Cells[n, 0].Value = objSchedulePTI.InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[n, 1].Text = txtBusinessName;
                            sprPTI_Sheet1.Cells[n, 2].Text = txtBusinessPan;
                            sprPTI_Sheet1.Cells[n, 3].Text = "STCG_Sec111A";
                            sprPTI_Sheet1.Cells[n, 5].Text = Conversions.ToString(objSchedulePTI.CapitalGainsPTI.STCG_Sec111A.AmountOfInc);
                            sprPTI_Sheet1.Cells[n, 6].Text = Conversions.ToString(objSchedulePTI.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[n, 7].Text = Conversions.ToString(objSchedulePTI.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[n, 8].Text = Conversions.ToString(objSchedulePTI.CapitalGainsPTI.STCG_Sec111A.TDSAmount);
                            n = checked((short)(n + 1));
                        }

                        if (!Information.IsNothing(objSchedulePTI.CapitalGainsPTI.STCG_Others) && Conversion.Val(objSchedulePTI.CapitalGainsPTI.STCG_Others.AmountOfInc) != 0)
                        {
                            if (n >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            sprPTI_Sheet1.Cells[n, 0].Value = objSchedulePTI.InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[n, 1].Text = txtBusinessName;
                            sprPTI_Sheet1.Cells[n, 2].Text = txtBusinessPan;
                            sprPTI_Sheet1.Cells[n, 3].Text = "STCG_Others";
                            sprPTI_Sheet1.Cells[n, 5].Text = Conversions.ToString(objSchedulePTI.CapitalGainsPTI.STCG_Others.AmountOfInc);
                            sprPTI_Sheet1.Cells[n, 6].Text = Conversions.ToString(objSchedulePTI.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[n, 7].Text = Conversions.ToString(objSchedulePTI.CapitalGainsPTI.STCG_Others.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[n, 8].Text = Conversions.ToString(objSchedulePTI.CapitalGainsPTI.STCG_Others.TDSAmount);
                            n = checked((short)(n + 1));
                        }

                        // The growth check here runs before the amount test. A zero LTCG amount
                        // can therefore still add a row without advancing n: with RowCount 3 and n
                        // = 2, the sheet grows to 4 and n stays 2.
                        if (!Information.IsNothing(objSchedulePTI.CapitalGainsPTI.LTCG_Sec112A))
                        {
                            if (n >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            // Only a non-zero amount writes the row and advances n, which matches
                            // the other income kinds.
                            if (Conversion.Val(objSchedulePTI.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc) != 0)
                            {
                                sprPTI_Sheet1.Cells[n, 0].Value = objSchedulePTI.InvstmntCvrdUs115UA115UB;
                                sprPTI_Sheet1.Cells[n, 1].Text = txtBusinessName;
                                sprPTI_Sheet1.Cells[n, 2].Text = txtBusinessPan;
                                sprPTI_Sheet1.Cells[n, 3].Text = "LTCG_Sec112A";
                                sprPTI_Sheet1.Cells[n, 5].Text = Conversions.ToString(objSchedulePTI.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc);
                                sprPTI_Sheet1.Cells[n, 6].Text = Conversions.ToString(objSchedulePTI.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund);
                                sprPTI_Sheet1.Cells[n, 7].Text = Conversions.ToString(objSchedulePTI.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss);
                                sprPTI_Sheet1.Cells[n, 8].Text = Conversions.ToString(objSchedulePTI.CapitalGainsPTI.LTCG_Sec112A.TDSAmount);
                                n = checked((short)(n + 1));
                            }
                        }
                        // The same order applies as for section 112A: the sheet may grow first,
                        // and a row is written only for a non-zero amount.
                        if (!Information.IsNothing(objSchedulePTI.CapitalGainsPTI.LTCG_Others))
                        {
                            if (n >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            if (Conversion.Val(objSchedulePTI.CapitalGainsPTI.LTCG_Others.AmountOfInc) != 0)
                            {
                                sprPTI_Sheet1.Cells[n, 0].Value = objSchedulePTI.InvstmntCvrdUs115UA115UB;
                                sprPTI_Sheet1.Cells[n, 1].Text = txtBusinessName;
                                sprPTI_Sheet1.Cells[n, 2].Text = txtBusinessPan;
                                sprPTI_Sheet1.Cells[n, 3].Text = "LTCG_Others";
                                sprPTI_Sheet1.Cells[n, 5].Text = Conversions.ToString(objSchedulePTI.CapitalGainsPTI.LTCG_Others.AmountOfInc);
                                sprPTI_Sheet1.Cells[n, 6].Text = Conversions.ToString(objSchedulePTI.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund);
                                sprPTI_Sheet1.Cells[n, 7].Text = Conversions.ToString(objSchedulePTI.CapitalGainsPTI.LTCG_Others.NetIncomeLoss);
                                sprPTI_Sheet1.Cells[n, 8].Text = Conversions.ToString(objSchedulePTI.CapitalGainsPTI.LTCG_Others.TDSAmount);
                                n = checked((short)(n + 1));
                            }
                        }
                        // Inc Claimed u/s
                        if (!Information.IsNothing(objSchedulePTI.IncClmdPTI.Sec23FBB) && Conversion.Val(objSchedulePTI.IncClmdPTI.Sec23FBB.AmountOfInc) != 0)
                        {
                            if (n >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            // Sec23FBB rows set no section code in column 4 and no loss share in
                            // column 6, so those cells keep whatever they held before.
                            sprPTI_Sheet1.Cells[n, 0].Value = objSchedulePTI.InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[n, 1].Text = txtBusinessName;
                            sprPTI_Sheet1.Cells[n, 2].Text = txtBusinessPan;
                            sprPTI_Sheet1.Cells[n, 3].Text = "Sec23FBB";
                            sprPTI_Sheet1.Cells[n, 5].Text = Conversions.ToString(objSchedulePTI.IncClmdPTI.Sec23FBB.AmountOfInc);
                            sprPTI_Sheet1.Cells[n, 7].Text = Conversions.ToString(objSchedulePTI.IncClmdPTI.Sec23FBB.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[n, 8].Text = Conversions.ToString(objSchedulePTI.IncClmdPTI.Sec23FBB.TDSAmount);
                            n = checked((short)(n + 1));
                        }

                        // The outer object must be non-null and the nested detail's amount
                        // non-zero. The nested SecBCIncExmptDtl itself is read without its own
                        // null test.
                        if (!Information.IsNothing(objSchedulePTI.IncClmdPTI.SecBIncExmptDtl) && Conversion.Val(objSchedulePTI.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0)
                        {
                            if (n >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            sprPTI_Sheet1.Cells[n, 0].Value = objSchedulePTI.InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[n, 1].Text = txtBusinessName;
                            sprPTI_Sheet1.Cells[n, 2].Text = txtBusinessPan;
                            sprPTI_Sheet1.Cells[n, 3].Text = "SectionBIncomeExmptDetails";
                            // Column 4 holds the section code only on the section B and section C
                            // rows. On these rows column 6 receives the amount of income a second
                            // time, not a loss share.
                            sprPTI_Sheet1.Cells[n, 4].Text = objSchedulePTI.IncClmdPTI.SecBIncExmptDtl.SectionCode;
                            sprPTI_Sheet1.Cells[n, 5].Text = Conversions.ToString(objSchedulePTI.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                            sprPTI_Sheet1.Cells[n, 6].Text = Conversions.ToString(objSchedulePTI.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                            sprPTI_Sheet1.Cells[n, 7].Text = Conversions.ToString(objSchedulePTI.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[n, 8].Text = Conversions.ToString(objSchedulePTI.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                            n = checked((short)(n + 1));
                        }
                        // This uses the same shape as the section B block, with the nested detail
                        // read under the outer object. Only the label in column 3 and the source
                        // object differ.
                        if (!Information.IsNothing(objSchedulePTI.IncClmdPTI.SecCIncExmptDtl) && Conversion.Val(objSchedulePTI.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0)
                        {
                            if (n >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            sprPTI_Sheet1.Cells[n, 0].Value = objSchedulePTI.InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[n, 1].Text = txtBusinessName;
                            sprPTI_Sheet1.Cells[n, 2].Text = txtBusinessPan;
                            sprPTI_Sheet1.Cells[n, 3].Text = "SectionCIncomeExmptDetails";
                            sprPTI_Sheet1.Cells[n, 4].Text = objSchedulePTI.IncClmdPTI.SecCIncExmptDtl.SectionCode;
                            sprPTI_Sheet1.Cells[n, 5].Text = Conversions.ToString(objSchedulePTI.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                            sprPTI_Sheet1.Cells[n, 6].Text = Conversions.ToString(objSchedulePTI.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                            sprPTI_Sheet1.Cells[n, 7].Text = Conversions.ToString(objSchedulePTI.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[n, 8].Text = Conversions.ToString(objSchedulePTI.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                            n = checked((short)(n + 1));
                        }

                        // Other Sources Section
                        if (!Information.IsNothing(objSchedulePTI.OS_Dividend) && Conversion.Val(objSchedulePTI.OS_Dividend.AmountOfInc) != 0)
                        {
                            // Other-sources rows grow the sheet before writing, exactly as the
                            // capital-gains and exemption blocks do.
                            if (n >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            sprPTI_Sheet1.Cells[n, 0].Value = objSchedulePTI.InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[n, 1].Text = txtBusinessName;
                            sprPTI_Sheet1.Cells[n, 2].Text = txtBusinessPan;
                            // Dividend and other-sources rows write neither column 4 nor column 6.
                            // Only the amount, the net figure and the TDS amount land in columns
                            // 5, 7 and 8.
                            sprPTI_Sheet1.Cells[n, 3].Text = "Dividend";
                            sprPTI_Sheet1.Cells[n, 5].Text = Conversions.ToString(objSchedulePTI.OS_Dividend.AmountOfInc);
                            sprPTI_Sheet1.Cells[n, 7].Text = Conversions.ToString(objSchedulePTI.OS_Dividend.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[n, 8].Text = Conversions.ToString(objSchedulePTI.OS_Dividend.TDSAmount);
                            n = checked((short)(n + 1));
                        }

                        // This block uses the same non-zero test as the others, so a zero
                        // OS_Others amount leaves no row and does not advance n.
                        if (!Information.IsNothing(objSchedulePTI.OS_Others) && Conversion.Val(objSchedulePTI.OS_Others.AmountOfInc) != 0)
                        {
                            if (n >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            sprPTI_Sheet1.Cells[n, 0].Value = objSchedulePTI.InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[n, 1].Text = txtBusinessName;
                            sprPTI_Sheet1.Cells[n, 2].Text = txtBusinessPan;
                            sprPTI_Sheet1.Cells[n, 3].Text = "Others";
                            sprPTI_Sheet1.Cells[n, 5].Text = Conversions.ToString(objSchedulePTI.OS_Others.AmountOfInc);
                            sprPTI_Sheet1.Cells[n, 7].Text = Conversions.ToString(objSchedulePTI.OS_Others.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[n, 8].Text = Conversions.ToString(objSchedulePTI.OS_Others.TDSAmount);
                            n = checked((short)(n + 1));
                        }
                    }
                }
            }

            // The PTI change handler is called with a null sender and null event args, even when
            // no PTI data was imported. Any change to that handler must keep it working without
            // either argument.
            sprPTI_Change(null, null);
        }
    }
}
