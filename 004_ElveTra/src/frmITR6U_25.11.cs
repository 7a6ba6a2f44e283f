/*
 * Copies the advance tax, TDS, TCS and pass-through income schedules of a parsed ITR6 JSON object
 * into the form's spread sheets and total text boxes, one schedule after another. Each list
 * section resets a row counter and walks its JSON list in order. It grows its sheet as the counter
 * nears the last row and writes one row per entry. The pass-through section instead fans each
 * entry out into one row per nonzero income kind. The first four sections share a form-level
 * counter, i, so each resets it before use. The TDS3 and pass-through sheets' change handlers are
 * then called directly, so their edit logic also runs once on the imported data.
 */
#pragma warning disable 0162,0168,0219,0414
using System.Configuration.Assemblies;
using System.Data.Common;
using System.Data.SqlTypes;
using System.Drawing.Printing;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization.Formatters;
using System.Runtime.Serialization.Formatters.Binary;
using System.Runtime.Versioning;
using System.Security;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using System.Security.Permissions;
using System.Security.Policy;
using System.Timers;
using System.Windows.Forms;
using System.Xml.Schema;
using System.Xml.Serialization;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread.Model;
using DITR = BriteRex.API21.ITR6U_25MainJson.ITRJSon;



namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the grids without clearing them first: rows are overwritten from the top, and rows
        /// past the last imported entry keep whatever they held. A null schedule leaves its sheet
        /// and total untouched, though the two change handlers below still run. ITR6 is passed by
        /// reference but only read here. Some nested detail objects are read without a null check,
        /// for example TaxDeductCreditDtls, EmployerOrDeductorOrCollectDetl, CapitalGainsPTI and
        /// IncClmdPTI. If one of them is null, a NullReferenceException stops the import partway,
        /// and the sheets filled before that point keep their new rows.
        /// </summary>
        private void ImportScheduleIT_TDS2_TDS3_TCS_PTI(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // j is the output row in the PTI sheet. It is a short, so a checked increment past
            // 32767 throws OverflowException. It advances only when a row is actually written, not
            // once per JSON entry.
            short j;
            // m and n hold the business name and PAN of the current PTI entry, copied into columns
            // 1 and 2 of every row that entry produces.
            string m, n;

            // Advance Tax ScheduleIT
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleIT))
            {
                // i is a form-level int counter, not a local. The advance tax, TDS2, TDS3 and TCS
                // sections all reuse it, so each must zero it first; otherwise its rows would
                // start below the previous schedule's last row.
                i = 0;
                // When TaxPayment is null no rows are written, but the total at the end of this
                // block is still copied.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleIT.TaxPayment))
                {
                    // Entries are written in list order, one row each, starting at row 0.
                    foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleITJSon.TaxPaymentJSon TaxPaymentList in ITR6.ScheduleIT.TaxPayment)
                    {
                        // Grows the sheet one row at a time so that, when it starts with at least
                        // one row, a blank row always follows the row being written. Example: with
                        // RowCount 3, i = 0 and 1 pass; at i = 2 the test 2 >= 2 holds, RowCount
                        // becomes 4 and row 3 stays empty. With RowCount 0 the sheet grows to
                        // exactly the number of entries, with no spare row.
                        if (i >= sprAdvanceTax_Sheet1.RowCount - 1)
                        {
                            {
                                // The nested block and withBlock local keep the VB With form.
                                // withBlock is the same SheetView, so setting RowCount on it
                                // resizes sprAdvanceTax_Sheet1 itself.
                                FarPoint.Win.Spread.SheetView withBlock = this.sprAdvanceTax_Sheet1;
                                withBlock.RowCount = withBlock.RowCount + 1;
                            }
                        }
                        // A null PaymentType leaves column 0 as it was, so text from an earlier
                        // import or edit can remain in that cell.
                        if (!Microsoft.VisualBasic.Information.IsNothing(TaxPaymentList.PaymentType))
                        {
                            this.sprAdvanceTax_Sheet1.Cells[i, 0].Text = TaxPaymentList.PaymentType;
                        }
                        this.sprAdvanceTax_Sheet1.Cells[i, 1].Text = TaxPaymentList.BSRCode;
                        // IsDate accepts a DateTime or a string that converts to a date. Anything
                        // else, including null, blanks column 2, so ToDate is only reached when it
                        // can succeed.
                        if (Microsoft.VisualBasic.Information.IsDate(TaxPaymentList.DateDep))
                        {
                            // The date is reformatted as day, month and four-digit year, so the
                            // cell shows that layout whatever form DateDep had in the JSON.
                            this.sprAdvanceTax_Sheet1.Cells[i, 2].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(TaxPaymentList.DateDep), "dd/MM/yyyy");
                        }
                        else
                        {
                            // A missing or unparseable date clears the cell explicitly, unlike
                            // PaymentType, which is left as is.
                            this.sprAdvanceTax_Sheet1.Cells[i, 2].Text = "";
                        }
                        this.sprAdvanceTax_Sheet1.Cells[i, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TaxPaymentList.SrlNoOfChaln);
                        // Amt goes in through Value, not Text, so the cell receives the raw object
                        // and its cell type decides how it is shown.
                        this.sprAdvanceTax_Sheet1.Cells[i, 4].Value = TaxPaymentList.Amt;
                        // checked makes an int overflow throw OverflowException instead of
                        // wrapping to a negative row index.
                        i = checked(i + 1);
                    }
                }
                // The total comes straight from the JSON's TotalTaxPayments and is not summed from
                // the rows written above, so the two can differ if the file's figures disagree.
                txtTotalAdvanceTax.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleIT.TotalTaxPayments);
            }

            // TDS ScheduleTDS2
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleTDS2))
            {
                // Resets the shared counter so TDS2 entries start at row 0 of sprTDS16A_Sheet1.
                i = 0;
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleTDS2.TDSOthThanSalaryDtls))
                {
                    foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleTDS2JSon.TDSOthThanSalaryDtlsJSon TDSOthThanSalaryDtlsList in ITR6.ScheduleTDS2.TDSOthThanSalaryDtls)
                    {
                        // Same growth rule as the advance tax sheet: a spare row stays after the
                        // one being written when the sheet started with at least one row.
                        if (i >= sprTDS16A_Sheet1.RowCount - 1)
                        {
                            {
                                FarPoint.Win.Spread.SheetView withBlock1 = this.sprTDS16A_Sheet1;
                                withBlock1.RowCount = withBlock1.RowCount + 1;
                            }
                        }
                        // ConditionalCompareObjectEqual with false compares as binary text, so
                        // only an exact, case-sensitive "S" or "O" matches. A lowercase code, null
                        // or any other value blanks column 0. Matched codes are expanded to the
                        // display strings used in this column.
                        if (Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(TDSOthThanSalaryDtlsList.TDSCreditName, "S", false))
                        {
                            this.sprTDS16A_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if (Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(TDSOthThanSalaryDtlsList.TDSCreditName, "O", false))
                        {
                            this.sprTDS16A_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                        }
                        else
                        {
                            this.sprTDS16A_Sheet1.Cells[i, 0].Text = "";
                        }

                        // Columns 1 to 3 copy the other person's PAN and Aadhaar and the
                        // deductor's TAN as plain strings, with no format checks.
                        this.sprTDS16A_Sheet1.Cells[i, 1].Text = TDSOthThanSalaryDtlsList.PANofOtherPerson;
                        this.sprTDS16A_Sheet1.Cells[i, 2].Text = TDSOthThanSalaryDtlsList.AadhaarOfOtherPerson;

                        this.sprTDS16A_Sheet1.Cells[i, 3].Text = TDSOthThanSalaryDtlsList.TANOfDeductor;
                        // Val reads the leading number of the value and gives 0 for blank or
                        // non-numeric text. So a year of 0, blank or non-numeric leaves column 4
                        // unchanged. When Val is positive, the original value is written, not
                        // Val's result.
                        if (!Microsoft.VisualBasic.Information.IsNothing(TDSOthThanSalaryDtlsList.DeductedYr) && Microsoft.VisualBasic.Conversion.Val(TDSOthThanSalaryDtlsList.DeductedYr) > 0)
                        {
                            this.sprTDS16A_Sheet1.Cells[i, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSOthThanSalaryDtlsList.DeductedYr);
                        }
                        // Columns 5 to 12 hold the brought-forward amount, then the deducted
                        // figures and the claimed figures, each split into own hands, income and
                        // TDS parts, then the spouse or other person PAN. TaxDeductCreditDtls is
                        // read with no null check, so every entry must carry it.
                        this.sprTDS16A_Sheet1.Cells[i, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSOthThanSalaryDtlsList.BroughtFwdTDSAmt);
                        this.sprTDS16A_Sheet1.Cells[i, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSOthThanSalaryDtlsList.TaxDeductCreditDtls.TaxDeductedOwnHands);
                        this.sprTDS16A_Sheet1.Cells[i, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSOthThanSalaryDtlsList.TaxDeductCreditDtls.TaxDeductedIncome);
                        this.sprTDS16A_Sheet1.Cells[i, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSOthThanSalaryDtlsList.TaxDeductCreditDtls.TaxDeductedTDS);

                        this.sprTDS16A_Sheet1.Cells[i, 9].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSOthThanSalaryDtlsList.TaxDeductCreditDtls.TaxClaimedOwnHands);
                        this.sprTDS16A_Sheet1.Cells[i, 10].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSOthThanSalaryDtlsList.TaxDeductCreditDtls.TaxClaimedIncome);
                        this.sprTDS16A_Sheet1.Cells[i, 11].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSOthThanSalaryDtlsList.TaxDeductCreditDtls.TaxClaimedTDS);
                        this.sprTDS16A_Sheet1.Cells[i, 12].Text = TDSOthThanSalaryDtlsList.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;

                        this.sprTDS16A_Sheet1.Cells[i, 13].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSOthThanSalaryDtlsList.GrossAmount);
                        // HeadOfIncome and TDSSection (column 16) are set through Value rather
                        // than Text, so the raw JSON values go to the cells unconverted.
                        this.sprTDS16A_Sheet1.Cells[i, 14].Value = TDSOthThanSalaryDtlsList.HeadOfIncome;
                        this.sprTDS16A_Sheet1.Cells[i, 15].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSOthThanSalaryDtlsList.AmtCarriedFwd);
                        this.sprTDS16A_Sheet1.Cells[i, 16].Value = TDSOthThanSalaryDtlsList.TDSSection;
                        {
                            // The ref local aliases the field i, so incrementing withBlock2
                            // advances i itself. checked throws OverflowException rather than
                            // wrapping.
                            ref int withBlock2 = ref i;
                            withBlock2 = checked(withBlock2 + 1);
                        }
                    }
                }
                // Copied from TotalTDSonOthThanSals in the JSON, independent of the rows above,
                // and set even when the detail list is null.
                txtTDS16A.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleTDS2.TotalTDSonOthThanSals);
            }


            // TDS ScheduleTDS3
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleTDS3))
            {
                // Resets the shared counter for the TDS3 section, which writes to
                // sprTDS26QB_Sheet1.
                i = 0;
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleTDS3.TDS3onOthThanSalDtls))
                {
                    // DITR is the file's alias for the ITRJSon type, so this names its nested
                    // entry type through the short form.
                    foreach (DITR.TDS3onOthThanSalDtlsJSon TDS3onOthThanSalDtlsList in ITR6.ScheduleTDS3.TDS3onOthThanSalDtls)
                    {
                        // Same one-spare-row growth rule as the other list sheets.
                        if (i >= sprTDS26QB_Sheet1.RowCount - 1)
                        {
                            {
                                FarPoint.Win.Spread.SheetView withBlock3 = this.sprTDS26QB_Sheet1;
                                withBlock3.RowCount = withBlock3.RowCount + 1;
                            }
                        }

                        // Binary, case-sensitive match on the credit code. Anything other than "S"
                        // or "O" blanks column 0.
                        if (Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(TDS3onOthThanSalDtlsList.TDSCreditName, "S", false))
                        {
                            this.sprTDS26QB_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if (Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(TDS3onOthThanSalDtlsList.TDSCreditName, "O", false))
                        {
                            this.sprTDS26QB_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                        }
                        else
                        {
                            this.sprTDS26QB_Sheet1.Cells[i, 0].Text = "";
                        }

                        // This sheet has no deductor TAN column, as the TDS2 sheet does. Instead,
                        // columns 3 and 4 hold the buyer or tenant PAN and Aadhaar, so every later
                        // field sits one column further right than in that sheet.
                        this.sprTDS26QB_Sheet1.Cells[i, 1].Text = TDS3onOthThanSalDtlsList.PANofOtherPerson;
                        this.sprTDS26QB_Sheet1.Cells[i, 2].Text = TDS3onOthThanSalDtlsList.AadhaarOfOtherPerson;
                        this.sprTDS26QB_Sheet1.Cells[i, 3].Text = TDS3onOthThanSalDtlsList.PANOfBuyerTenant;
                        this.sprTDS26QB_Sheet1.Cells[i, 4].Text = TDS3onOthThanSalDtlsList.AadhaarOfBuyerTenant;
                        // Only a positive leading number, as read by Val, is copied into column 5.
                        // Otherwise that cell keeps its old content.
                        if (!Microsoft.VisualBasic.Information.IsNothing(TDS3onOthThanSalDtlsList.DeductedYr) && Microsoft.VisualBasic.Conversion.Val(TDS3onOthThanSalDtlsList.DeductedYr) > 0)
                        {
                            this.sprTDS26QB_Sheet1.Cells[i, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDS3onOthThanSalDtlsList.DeductedYr);
                        }
                        // TaxDeductCreditDtls is read without a null check here too, so each TDS3
                        // entry needs it.
                        this.sprTDS26QB_Sheet1.Cells[i, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDS3onOthThanSalDtlsList.BroughtFwdTDSAmt);
                        this.sprTDS26QB_Sheet1.Cells[i, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDS3onOthThanSalDtlsList.TaxDeductCreditDtls.TaxDeductedOwnHands);
                        this.sprTDS26QB_Sheet1.Cells[i, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDS3onOthThanSalDtlsList.TaxDeductCreditDtls.TaxDeductedIncome);
                        this.sprTDS26QB_Sheet1.Cells[i, 9].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDS3onOthThanSalDtlsList.TaxDeductCreditDtls.TaxClaimedTDS);

                        this.sprTDS26QB_Sheet1.Cells[i, 10].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDS3onOthThanSalDtlsList.TaxDeductCreditDtls.TaxClaimedOwnHands);
                        this.sprTDS26QB_Sheet1.Cells[i, 11].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDS3onOthThanSalDtlsList.TaxDeductCreditDtls.TaxClaimedIncome);
                        this.sprTDS26QB_Sheet1.Cells[i, 12].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDS3onOthThanSalDtlsList.TaxDeductCreditDtls.TaxClaimedTDS);
                        this.sprTDS26QB_Sheet1.Cells[i, 13].Text = TDS3onOthThanSalDtlsList.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;

                        // Columns 15 and 17 take HeadOfIncome and TDSSection through Value,
                        // unconverted.
                        this.sprTDS26QB_Sheet1.Cells[i, 14].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDS3onOthThanSalDtlsList.GrossAmount);
                        this.sprTDS26QB_Sheet1.Cells[i, 15].Value = TDS3onOthThanSalDtlsList.HeadOfIncome;
                        this.sprTDS26QB_Sheet1.Cells[i, 16].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDS3onOthThanSalDtlsList.AmtCarriedFwd);
                        this.sprTDS26QB_Sheet1.Cells[i, 17].Value = TDS3onOthThanSalDtlsList.TDSSection;
                        {
                            // Advances the field i through a ref alias, with overflow checking.
                            ref int withBlock4 = ref i;
                            withBlock4 = checked(withBlock4 + 1);
                        }
                    }
                }
                // Total copied from TotalTDS3OnOthThanSal in the JSON, set whether or not the
                // detail list was present.
                txtSellerTDS.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleTDS3.TotalTDS3OnOthThanSal);
            }
            // Invokes the TDS3 sheet's change handler directly with a new sender object and change
            // arguments for row 0, column 0 of a new SpreadView over sprTDS26QB. Whatever the
            // handler does after a cell edit therefore also runs once after import. It sits
            // outside the ScheduleTDS3 block, so it runs even when that schedule is absent.
            // GetObjectValue returns the new plain object unchanged.
            this.sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(this.sprTDS26QB), 0, 0));


            // TCS
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleTCS))
            {
                // Unlike the sections above, i is reset only when TCSDetails exists, and no total
                // text box is filled from ScheduleTCS here.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleTCS.TCSDetails))
                {
                    i = 0;
                    foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleTCSJson.TCSDetailsJson TCSDetailsList in ITR6.ScheduleTCS.TCSDetails)
                    {
                        // Same one-spare-row growth rule, on sprTCS_Sheet1.
                        if (i >= sprTCS_Sheet1.RowCount - 1)
                        {
                            {
                                FarPoint.Win.Spread.SheetView withBlock5 = this.sprTCS_Sheet1;
                                withBlock5.RowCount = withBlock5.RowCount + 1;
                            }
                        }


                        // The credit code sits in the nested EmployerOrDeductorOrCollectDetl
                        // object, which is read without a null check. There is no else branch, so
                        // any code other than an exact "S" or "O" leaves column 0 with its earlier
                        // text.
                        if (Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(TCSDetailsList.EmployerOrDeductorOrCollectDetl.TCSCreditName, "S", false))
                        {
                            this.sprTCS_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if (Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(TCSDetailsList.EmployerOrDeductorOrCollectDetl.TCSCreditName, "O", false))
                        {
                            this.sprTCS_Sheet1.Cells[i, 0].Text = "O - Other Person";
                        }

                        // Column 1 gets the TAN and column 2 the other person's PAN, both copied
                        // as given.
                        this.sprTCS_Sheet1.Cells[i, 1].Text = TCSDetailsList.EmployerOrDeductorOrCollectDetl.TAN;
                        this.sprTCS_Sheet1.Cells[i, 2].Text = TCSDetailsList.EmployerOrDeductorOrCollectDetl.PANofOtherPerson;


                        if (!Microsoft.VisualBasic.Information.IsNothing(TCSDetailsList.DeductedYr) && Microsoft.VisualBasic.Conversion.Val(TCSDetailsList.DeductedYr) > 0)
                        {
                            this.sprTCS_Sheet1.Cells[i, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TCSDetailsList.DeductedYr);
                        }

                        this.sprTCS_Sheet1.Cells[i, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TCSDetailsList.DeductedYr);
                        this.sprTCS_Sheet1.Cells[i, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TCSDetailsList.BroughtFwdTCSAmt);
                        // Columns 5 to 7 take, through Value, the current-year collected amounts
                        // for own and other hands and the amount claimed in own hands.
                        // TCSCurrFYDtls and TCSClaimedThisYearDtls are read without null checks.
                        this.sprTCS_Sheet1.Cells[i, 5].Value = TCSDetailsList.TCSCurrFYDtls.TCSAmtCollOwnHands;
                        this.sprTCS_Sheet1.Cells[i, 6].Value = TCSDetailsList.TCSCurrFYDtls.TCSAmtCollOthrHands;
                        this.sprTCS_Sheet1.Cells[i, 7].Value = TCSDetailsList.TCSClaimedThisYearDtls.TCSAmtCollOwnHands;
                        // The other-hands claim is optional: when it is null, columns 8 and 9 are
                        // left unchanged rather than cleared.
                        if (!Microsoft.VisualBasic.Information.IsNothing(TCSDetailsList.TCSClaimedThisYearDtls.TCSAmtCollOthrHands))
                        {
                            this.sprTCS_Sheet1.Cells[i, 8].Value = TCSDetailsList.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TaxClaimedTCS;
                            // Column 9 takes the other person's PAN as text, while column 8's
                            // amount goes in through Value.
                            this.sprTCS_Sheet1.Cells[i, 9].Text = TCSDetailsList.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfOthrPrsn;
                        }


                        // Column 10 gets AmtCarriedFwd through Value.
                        this.sprTCS_Sheet1.Cells[i, 10].Value = TCSDetailsList.AmtCarriedFwd;
                        {
                            // Advances the field i by reference, with overflow checking.
                            ref int withBlock6 = ref i;
                            withBlock6 = checked(withBlock6 + 1);
                        }
                    }
                }
            }

            // j is zeroed outside the SchedulePTI check and counts rows across all PTI entries,
            // since one entry may write several rows.
            j = 0;
            // Expands each PTI entry into one row per income kind whose amount is nonzero, in a
            // fixed order. The order is house property, STCG_Sec111A, STCG_Others, the two
            // long-term gain kinds, Sec23FBB, section B and section C exempt income, dividend,
            // then other income. An entry therefore yields from zero to ten rows. Each row repeats
            // the InvstmntCvrdUs115UA115UB value, business name and PAN in columns 0 to 2.
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.SchedulePTI))
            {
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.SchedulePTI.SchedulePTIDtls))
                {
                    foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson SchedulePTIDtlsList in ITR6.SchedulePTI.SchedulePTIDtls)
                    {
                        // Grows the sheet when j has reached RowCount, so row j exists even if the
                        // sheet started with no rows. The cast only widens j for the comparison.
                        if ((int)j >= sprPTI_Sheet1.RowCount)
                        {
                            {
                                FarPoint.Win.Spread.SheetView withBlock7 = this.sprPTI_Sheet1;
                                withBlock7.RowCount = withBlock7.RowCount + 1;
                            }
                        }
                        m = SchedulePTIDtlsList.BusinessName;
                        n = SchedulePTIDtlsList.BusinessPAN;
                        // A second check keeps a spare row after row j. Example: with RowCount 1
                        // and j = 0, the first test 0 >= 1 fails, this one 0 >= 0 passes, and
                        // RowCount becomes 2. Both checks run for every entry, so the sheet can
                        // grow even for an entry whose amounts are all zero and which writes no
                        // row.
                        if (j >= sprPTI_Sheet1.RowCount - 1)
                        {
                            {
                                FarPoint.Win.Spread.SheetView withBlock8 = this.sprPTI_Sheet1;
                                withBlock8.RowCount = withBlock8.RowCount + 1;
                            }
                        }

                        // The house property row is written only when IncFromHP exists and Val of
                        // its AmountOfInc is nonzero. A negative amount also counts, so losses get
                        // a row too.
                        if (!Microsoft.VisualBasic.Information.IsNothing(SchedulePTIDtlsList.IncFromHP) && Microsoft.VisualBasic.Conversion.Val(SchedulePTIDtlsList.IncFromHP.AmountOfInc) != 0)
                        {
                            // Column 0 takes InvstmntCvrdUs115UA115UB through Value. Columns 1 and
                            // 2 repeat the name and PAN captured above.
                            this.sprPTI_Sheet1.Cells[(int)j, 0].Value = SchedulePTIDtlsList.InvstmntCvrdUs115UA115UB;
                            this.sprPTI_Sheet1.Cells[(int)j, 1].Text = m;
                            this.sprPTI_Sheet1.Cells[(int)j, 2].Text = n;

                            // Column 3 labels the income kind with a fixed string. Column 4 is
                            // left alone for every kind except the section B and C exempt rows.
                            this.sprPTI_Sheet1.Cells[(int)j, 3].Text = "House Property";
                            this.sprPTI_Sheet1.Cells[(int)j, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.IncFromHP.AmountOfInc);
                            // Columns 6 to 8 take the current-year loss share, the net income or
                            // loss, and the TDS amount, converted to text.
                            this.sprPTI_Sheet1.Cells[(int)j, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.IncFromHP.CurrYrLossShareByInvstFund);
                            this.sprPTI_Sheet1.Cells[(int)j, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.IncFromHP.NetIncomeLoss);
                            this.sprPTI_Sheet1.Cells[(int)j, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.IncFromHP.TDSAmount);

                            // j advances only after a row is written, so the next kind writes to
                            // the following row.
                            j = checked((short)(j + 1));
                        }
                        if (!Microsoft.VisualBasic.Information.IsNothing(SchedulePTIDtlsList.CapitalGainsPTI.STCG_Sec111A) && Microsoft.VisualBasic.Conversion.Val(SchedulePTIDtlsList.CapitalGainsPTI.ShortTermCG.AmountOfInc) != 0)
                        {
                            // Each later kind repeats the one-spare-row growth check before
                            // writing, because the previous kind may have just moved j onto the
                            // last row.
                            if (j >= sprPTI_Sheet1.RowCount - 1)
                            {
                                {
                                    FarPoint.Win.Spread.SheetView withBlock9 = this.sprPTI_Sheet1;
                                    withBlock9.RowCount = withBlock9.RowCount + 1;
                                }
                            }
                            this.sprPTI_Sheet1.Cells[(int)j, 0].Value = SchedulePTIDtlsList.InvstmntCvrdUs115UA115UB;
                            this.sprPTI_Sheet1.Cells[(int)j, 1].Text = m;
                            this.sprPTI_Sheet1.Cells[(int)j, 2].Text = n;

                            this.sprPTI_Sheet1.Cells[(int)j, 3].Text = "STCG_Sec111A";
                            this.sprPTI_Sheet1.Cells[(int)j, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.CapitalGainsPTI.STCG_Sec111A.AmountOfInc);
                            this.sprPTI_Sheet1.Cells[(int)j, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund);
                            this.sprPTI_Sheet1.Cells[(int)j, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss);
                            this.sprPTI_Sheet1.Cells[(int)j, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.CapitalGainsPTI.STCG_Sec111A.TDSAmount);
                            j = checked((short)(j + 1));
                        }
                        // STCG_Others is written only when that object exists and Val of its
                        // AmountOfInc is nonzero.
                        if (!Microsoft.VisualBasic.Information.IsNothing(SchedulePTIDtlsList.CapitalGainsPTI.STCG_Others) && Microsoft.VisualBasic.Conversion.Val(SchedulePTIDtlsList.CapitalGainsPTI.STCG_Others.AmountOfInc) != 0)
                        {
                            if (j >= sprPTI_Sheet1.RowCount - 1)
                            {
                                {
                                    FarPoint.Win.Spread.SheetView withBlock10 = this.sprPTI_Sheet1;
                                    withBlock10.RowCount = withBlock10.RowCount + 1;
                                }
                            }

                            this.sprPTI_Sheet1.Cells[(int)j, 0].Value = SchedulePTIDtlsList.InvstmntCvrdUs115UA115UB;
                            this.sprPTI_Sheet1.Cells[(int)j, 1].Text = m;
                            this.sprPTI_Sheet1.Cells[(int)j, 2].Text = n;

                            this.sprPTI_Sheet1.Cells[(int)j, 3].Text = "STCG_Others";
                            this.sprPTI_Sheet1.Cells[(int)j, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.CapitalGainsPTI.STCG_Others.AmountOfInc);
                            this.sprPTI_Sheet1.Cells[(int)j, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund);
                            this.sprPTI_Sheet1.Cells[(int)j, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.CapitalGainsPTI.STCG_Others.NetIncomeLoss);
                            this.sprPTI_Sheet1.Cells[(int)j, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.CapitalGainsPTI.STCG_Others.TDSAmount);
                            j = checked((short)(j + 1));
                        }
                        // For both long-term kinds, the existence test and the amount test are
                        // split. The sheet may gain a row when the object exists, even if the
                        // amount is zero and nothing is written.
                        if (!Microsoft.VisualBasic.Information.IsNothing(SchedulePTIDtlsList.CapitalGainsPTI.LTCG_Sec112A))
                        {
                            if (j >= sprPTI_Sheet1.RowCount - 1)
                            {
                                {
                                    FarPoint.Win.Spread.SheetView withBlock11 = this.sprPTI_Sheet1;
                                    withBlock11.RowCount = withBlock11.RowCount + 1;
                                }
                            }

                            // A zero or non-numeric AmountOfInc skips the row without advancing j.
                            if (Microsoft.VisualBasic.Conversion.Val(SchedulePTIDtlsList.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc) != 0)
                            {
                                this.sprPTI_Sheet1.Cells[(int)j, 0].Value = SchedulePTIDtlsList.InvstmntCvrdUs115UA115UB;
                                this.sprPTI_Sheet1.Cells[(int)j, 1].Text = m;
                                this.sprPTI_Sheet1.Cells[(int)j, 2].Text = n;

                                this.sprPTI_Sheet1.Cells[(int)j, 3].Text = "LTCG_Sec112A";
                                this.sprPTI_Sheet1.Cells[(int)j, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc);
                                this.sprPTI_Sheet1.Cells[(int)j, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund);
                                this.sprPTI_Sheet1.Cells[(int)j, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss);
                                this.sprPTI_Sheet1.Cells[(int)j, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.CapitalGainsPTI.LTCG_Sec112A.TDSAmount);
                                j = checked((short)(j + 1));
                            }
                        }
                        // Same split test for LTCG_Others: the sheet grows when the object exists,
                        // but a row is written only for a nonzero amount.
                        if (!Microsoft.VisualBasic.Information.IsNothing(SchedulePTIDtlsList.CapitalGainsPTI.LTCG_Others))
                        {
                            if (j >= sprPTI_Sheet1.RowCount - 1)
                            {
                                {
                                    FarPoint.Win.Spread.SheetView withBlock12 = this.sprPTI_Sheet1;
                                    withBlock12.RowCount = withBlock12.RowCount + 1;
                                }
                            }

                            if (Microsoft.VisualBasic.Conversion.Val(SchedulePTIDtlsList.CapitalGainsPTI.LTCG_Others.AmountOfInc) != 0)
                            {
                                this.sprPTI_Sheet1.Cells[(int)j, 0].Value = SchedulePTIDtlsList.InvstmntCvrdUs115UA115UB;
                                this.sprPTI_Sheet1.Cells[(int)j, 1].Text = m;
                                this.sprPTI_Sheet1.Cells[(int)j, 2].Text = n;

                                this.sprPTI_Sheet1.Cells[(int)j, 3].Text = "LTCG_Sec112A";
                                this.sprPTI_Sheet1.Cells[(int)j, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.CapitalGainsPTI.LTCG_Others.AmountOfInc);
                                this.sprPTI_Sheet1.Cells[(int)j, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund);
                                this.sprPTI_Sheet1.Cells[(int)j, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.CapitalGainsPTI.LTCG_Others.NetIncomeLoss);
                                this.sprPTI_Sheet1.Cells[(int)j, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.CapitalGainsPTI.LTCG_Others.TDSAmount);

                                j = checked((short)(j + 1));
                            }
                        }
                        // IncClmdPTI is dereferenced without a null check, so each PTI entry needs
                        // it for this test and the two exempt-income tests below.
                        if (!Microsoft.VisualBasic.Information.IsNothing(SchedulePTIDtlsList.IncClmdPTI.Sec23FBB) && Microsoft.VisualBasic.Conversion.Val(SchedulePTIDtlsList.IncClmdPTI.Sec23FBB.AmountOfInc) != 0)
                        {
                            if (j >= sprPTI_Sheet1.RowCount - 1)
                            {
                                {
                                    FarPoint.Win.Spread.SheetView withBlock13 = this.sprPTI_Sheet1;
                                    withBlock13.RowCount = withBlock13.RowCount + 1;
                                }
                            }
                            this.sprPTI_Sheet1.Cells[(int)j, 0].Value = SchedulePTIDtlsList.InvstmntCvrdUs115UA115UB;
                            this.sprPTI_Sheet1.Cells[(int)j, 1].Text = m;
                            this.sprPTI_Sheet1.Cells[(int)j, 2].Text = n;

                            // This row kind writes no column 6, so that cell keeps whatever it
                            // held before.
                            this.sprPTI_Sheet1.Cells[(int)j, 3].Text = "Sec23FBB";
                            this.sprPTI_Sheet1.Cells[(int)j, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.IncClmdPTI.Sec23FBB.AmountOfInc);
                            this.sprPTI_Sheet1.Cells[(int)j, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.IncClmdPTI.Sec23FBB.NetIncomeLoss);
                            this.sprPTI_Sheet1.Cells[(int)j, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.IncClmdPTI.Sec23FBB.TDSAmount);

                            j = checked((short)(j + 1));
                        }
                        // The section B exempt row is gated on the amount inside its nested
                        // SecBCIncExmptDtl, and that inner object is read without its own null
                        // check.
                        if (!Microsoft.VisualBasic.Information.IsNothing(SchedulePTIDtlsList.IncClmdPTI.SecBIncExmptDtl) && Microsoft.VisualBasic.Conversion.Val(SchedulePTIDtlsList.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0)
                        {
                            if (j >= sprPTI_Sheet1.RowCount - 1)
                            {
                                {
                                    FarPoint.Win.Spread.SheetView withBlock14 = this.sprPTI_Sheet1;
                                    withBlock14.RowCount = withBlock14.RowCount + 1;
                                }
                            }

                            this.sprPTI_Sheet1.Cells[(int)j, 0].Value = SchedulePTIDtlsList.InvstmntCvrdUs115UA115UB;
                            this.sprPTI_Sheet1.Cells[(int)j, 1].Text = m;
                            this.sprPTI_Sheet1.Cells[(int)j, 2].Text = n;

                            this.sprPTI_Sheet1.Cells[(int)j, 3].Text = "SectionBIncomeExmptDetails";

                            // Column 4 gets SectionCode only for the section B and C exempt rows.
                            this.sprPTI_Sheet1.Cells[(int)j, 4].Text = SchedulePTIDtlsList.IncClmdPTI.SecBIncExmptDtl.SectionCode;
                            this.sprPTI_Sheet1.Cells[(int)j, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                            this.sprPTI_Sheet1.Cells[(int)j, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                            this.sprPTI_Sheet1.Cells[(int)j, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                            this.sprPTI_Sheet1.Cells[(int)j, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.TDSAmount);

                            j = checked((short)(j + 1));
                        }
                        // Same gate for section C, reading its own nested SecBCIncExmptDtl.
                        if (!Microsoft.VisualBasic.Information.IsNothing(SchedulePTIDtlsList.IncClmdPTI.SecCIncExmptDtl) && Microsoft.VisualBasic.Conversion.Val(SchedulePTIDtlsList.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0)
                        {
                            if (j >= sprPTI_Sheet1.RowCount - 1)
                            {
                                {
                                    FarPoint.Win.Spread.SheetView withBlock15 = this.sprPTI_Sheet1;
                                    withBlock15.RowCount = withBlock15.RowCount + 1;
                                }
                            }
                            this.sprPTI_Sheet1.Cells[(int)j, 0].Value = SchedulePTIDtlsList.InvstmntCvrdUs115UA115UB;
                            this.sprPTI_Sheet1.Cells[(int)j, 1].Text = m;
                            this.sprPTI_Sheet1.Cells[(int)j, 2].Text = n;

                            this.sprPTI_Sheet1.Cells[(int)j, 3].Text = "SectionCIncomeExmptDetails";

                            this.sprPTI_Sheet1.Cells[(int)j, 4].Text = SchedulePTIDtlsList.IncClmdPTI.SecCIncExmptDtl.SectionCode;
                            this.sprPTI_Sheet1.Cells[(int)j, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                            this.sprPTI_Sheet1.Cells[(int)j, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                            this.sprPTI_Sheet1.Cells[(int)j, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                            this.sprPTI_Sheet1.Cells[(int)j, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                            j = checked((short)(j + 1));
                        }
                        // OS_Dividend and OS_Others sit directly on the entry, not under
                        // CapitalGainsPTI or IncClmdPTI. Like Sec23FBB, their rows leave column 6
                        // unwritten.
                        if (!Microsoft.VisualBasic.Information.IsNothing(SchedulePTIDtlsList.OS_Dividend) && Microsoft.VisualBasic.Conversion.Val(SchedulePTIDtlsList.OS_Dividend.AmountOfInc) != 0)
                        {
                            if (j >= sprPTI_Sheet1.RowCount - 1)
                            {
                                {
                                    FarPoint.Win.Spread.SheetView withBlock16 = this.sprPTI_Sheet1;
                                    withBlock16.RowCount = withBlock16.RowCount + 1;
                                }
                            }
                            this.sprPTI_Sheet1.Cells[(int)j, 0].Value = SchedulePTIDtlsList.InvstmntCvrdUs115UA115UB;
                            this.sprPTI_Sheet1.Cells[(int)j, 1].Text = m;
                            this.sprPTI_Sheet1.Cells[(int)j, 2].Text = n;

                            this.sprPTI_Sheet1.Cells[(int)j, 3].Text = "Dividend";
                            this.sprPTI_Sheet1.Cells[(int)j, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.OS_Dividend.AmountOfInc);
                            this.sprPTI_Sheet1.Cells[(int)j, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.OS_Dividend.NetIncomeLoss);
                            this.sprPTI_Sheet1.Cells[(int)j, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.OS_Dividend.TDSAmount);
                            j = checked((short)(j + 1));
                        }
                        // Last kind checked. The loop then moves to the next PTI entry, with j
                        // pointing at the first unused row.
                        if (!Microsoft.VisualBasic.Information.IsNothing(SchedulePTIDtlsList.OS_Others) && Microsoft.VisualBasic.Conversion.Val(SchedulePTIDtlsList.OS_Others.AmountOfInc) != 0)
                        {
                            if (j >= sprPTI_Sheet1.RowCount - 1)
                            {
                                {
                                    FarPoint.Win.Spread.SheetView withBlock17 = this.sprPTI_Sheet1;
                                    withBlock17.RowCount = withBlock17.RowCount + 1;
                                }
                            }
                            this.sprPTI_Sheet1.Cells[(int)j, 0].Value = SchedulePTIDtlsList.InvstmntCvrdUs115UA115UB;
                            this.sprPTI_Sheet1.Cells[(int)j, 1].Text = m;
                            this.sprPTI_Sheet1.Cells[(int)j, 2].Text = n;

                            this.sprPTI_Sheet1.Cells[(int)j, 3].Text = "Others";
                            this.sprPTI_Sheet1.Cells[(int)j, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.OS_Others.AmountOfInc);
                            this.sprPTI_Sheet1.Cells[(int)j, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.OS_Others.NetIncomeLoss);
                            this.sprPTI_Sheet1.Cells[(int)j, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtlsList.OS_Others.TDSAmount);
                            j = checked((short)(j + 1));
                        }
                    }
                }
            }

            // Calls the PTI sheet's change handler with null sender and arguments, so it receives
            // null for both. It runs even when SchedulePTI is absent.
            sprPTI_Change(null, null);

        }

    }
}
