/*
 * Copies the advance-tax, TDS, TCS and pass-through income schedules of an already parsed ITR6
 * JSON object into the form's spreadsheet grids and total boxes. A single import method walks each
 * schedule in turn and skips any schedule that is absent. It writes one grid row per JSON entry
 * and grows the sheet as it goes, so a blank row stays below the data. Schedule PTI is the
 * exception: each detail entry can produce several rows, one for each income kind with a nonzero
 * amount. After the TDS3 grid and the PTI grid are filled, their change handlers are called
 * directly, so whatever they compute from the grid runs on the imported rows.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;
using System.Runtime.CompilerServices;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleITJSon;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleTDS2JSon;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleTCSJson;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon.SchedulePTIJson;

namespace ElveTra
{
    public partial class frmITR6U_24
    {
        /// <summary>
        /// Expects a deserialized object. Each schedule has its own null test, so a missing
        /// schedule leaves its grid and total box as they were. Rows are written from index 0 over
        /// whatever the grid already held. Rows beyond the imported count are not cleared here, so
        /// an earlier, longer import leaves its extra rows in place.
        /// </summary>
        private void ImportScheduleIT_TDS2_TDS3_TCS_PTI(ref ITR6JSon ITR6)
        {
            // Row cursor for the PTI grid only; the other four grids share the i cursor instead.
            short dd;
            // Hold the current PTI detail's name and PAN, so that every row the detail produces
            // repeats the same two values in columns 1 and 2.
            string BusinessName, BusinessPAN;
            if (!Information.IsNothing(ITR6.ScheduleIT))
            {
                // Reset the row cursor so advance-tax entries are written from the first grid row,
                // even if an earlier section moved it.
                i = 0;
                if (!Information.IsNothing(ITR6.ScheduleIT.TaxPayment))
                {
                    // One grid row per tax payment, in the order the JSON lists them.
                    foreach (TaxPaymentJSon ScheduleIT in ITR6.ScheduleIT.TaxPayment)
                    {
                        // Grows the sheet by one row whenever the row about to be filled is the
                        // last one, so one spare row always stays below the data. Example: with
                        // RowCount 3 and i at 2, the test 2 >= 2 adds a row and RowCount becomes
                        // 4; row 2 is then filled and row 3 stays empty.
                        if (i >= sprAdvanceTax_Sheet1.RowCount - 1)
                        {
                            // add new rows only if needed
                            sprAdvanceTax_Sheet1.RowCount = sprAdvanceTax_Sheet1.RowCount + 1;
                        }
                        // A null payment type leaves column 0 as it was, rather than writing empty
                        // text over it.
                        if (!Information.IsNothing(ScheduleIT.PaymentType))
                        {
                            sprAdvanceTax_Sheet1.Cells[i, 0].Text = ScheduleIT.PaymentType;
                        }
                        sprAdvanceTax_Sheet1.Cells[i, 1].Text = ScheduleIT.BSRCode;
                        // IsDate accepts any string that VB can parse as a date. Such values are
                        // shown as two-digit day, two-digit month and four-digit year separated by
                        // slashes. Anything unparseable, including null, blanks the cell, so a
                        // stale date from an earlier import is not left behind.
                        if (Information.IsDate(ScheduleIT.DateDep))
                        {
                            sprAdvanceTax_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(ScheduleIT.DateDep), "dd/MM/yyyy");
                        }
                        else
                        {
                            sprAdvanceTax_Sheet1.Cells[i, 2].Text = "";
                        }
                        // The challan serial number goes through Conversions.ToString, so a
                        // numeric value appears as its plain digits.
                        sprAdvanceTax_Sheet1.Cells[i, 3].Text = Conversions.ToString(ScheduleIT.SrlNoOfChaln);
                        // The amount is set through Value, so the cell receives the number itself
                        // rather than text to be parsed.
                        sprAdvanceTax_Sheet1.Cells[i, 4].Value = ScheduleIT.Amt;
                        // The checked context makes an overflowing counter throw OverflowException
                        // instead of wrapping to a negative row index.
                        i = checked(i + 1);
                    }
                }
                // The total comes from the JSON's own field and is not summed from the rows. A
                // file whose total disagrees with its entries therefore shows both exactly as
                // given.
                txtTotalAdvanceTax.Text = Conversions.ToString(ITR6.ScheduleIT.TotalTaxPayments);
            }

            // TDS on income other than salary follows the same pattern: the cursor goes back to 0
            // and each entry gets one row.
            if (!Information.IsNothing(ITR6.ScheduleTDS2))
            {
                i = 0;
                if (!Information.IsNothing(ITR6.ScheduleTDS2.TDSOthThanSalaryDtls))
                {
                    foreach (TDSOthThanSalaryDtlsJSon ScheduleTDS2 in ITR6.ScheduleTDS2.TDSOthThanSalaryDtls)
                    {
                        // The same growth rule as the advance-tax grid keeps one empty row below
                        // the last entry.
                        if (i >= sprTDS16A_Sheet1.RowCount - 1)
                        {
                            // add new rows only if needed
                            sprTDS16A_Sheet1.RowCount = sprTDS16A_Sheet1.RowCount + 1;
                        }
                        // Passing false to CompareString makes it a case-sensitive binary
                        // comparison, so only an upper-case S or O is recognised. VB compares a
                        // null string as empty, so a missing code falls through to the blank
                        // branch.
                        if (Operators.CompareString(ScheduleTDS2.TDSCreditName, "S", false) == 0)
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if (Operators.CompareString(ScheduleTDS2.TDSCreditName, "O", false) == 0)
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                        }
                        else
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "";
                        }
                        // PAN and Aadhaar of the other person are copied as-is, so null values
                        // give empty cells.
                        sprTDS16A_Sheet1.Cells[i, 1].Text = ScheduleTDS2.PANofOtherPerson;
                        sprTDS16A_Sheet1.Cells[i, 2].Text = ScheduleTDS2.AadhaarOfOtherPerson;
                        sprTDS16A_Sheet1.Cells[i, 3].Text = ScheduleTDS2.TANOfDeductor;
                        // Val reads only the leading number of the year. A missing, zero or
                        // non-numeric year therefore leaves column 4 untouched instead of showing
                        // 0.
                        if (!Information.IsNothing(ScheduleTDS2.DeductedYr) && Conversion.Val(ScheduleTDS2.DeductedYr) > 0.0)
                        {
                            sprTDS16A_Sheet1.Cells[i, 4].Text = Conversions.ToString(ScheduleTDS2.DeductedYr);
                        }
                        sprTDS16A_Sheet1.Cells[i, 5].Text = Conversions.ToString(ScheduleTDS2.BroughtFwdTDSAmt);
                        // TaxDeductCreditDtls is read without a null test, so every TDS2 entry is
                        // expected to carry it. Columns 6 to 8 hold the deducted figures, 9 to 11
                        // the claimed ones and 12 the other PAN.
                        sprTDS16A_Sheet1.Cells[i, 6].Text = Conversions.ToString(ScheduleTDS2.TaxDeductCreditDtls.TaxDeductedOwnHands);
                        sprTDS16A_Sheet1.Cells[i, 7].Text = Conversions.ToString(ScheduleTDS2.TaxDeductCreditDtls.TaxDeductedIncome);
                        sprTDS16A_Sheet1.Cells[i, 8].Text = Conversions.ToString(ScheduleTDS2.TaxDeductCreditDtls.TaxDeductedTDS);
                        sprTDS16A_Sheet1.Cells[i, 9].Text = Conversions.ToString(ScheduleTDS2.TaxDeductCreditDtls.TaxClaimedOwnHands);
                        sprTDS16A_Sheet1.Cells[i, 10].Text = Conversions.ToString(ScheduleTDS2.TaxDeductCreditDtls.TaxClaimedIncome);
                        sprTDS16A_Sheet1.Cells[i, 11].Text = Conversions.ToString(ScheduleTDS2.TaxDeductCreditDtls.TaxClaimedTDS);
                        sprTDS16A_Sheet1.Cells[i, 12].Text = ScheduleTDS2.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
                        sprTDS16A_Sheet1.Cells[i, 13].Text = Conversions.ToString(ScheduleTDS2.GrossAmount);
                        // Head of income is assigned through Value, unlike the Text writes around
                        // it, so the cell's type receives the raw code.
                        sprTDS16A_Sheet1.Cells[i, 14].Value = ScheduleTDS2.HeadOfIncome;
                        sprTDS16A_Sheet1.Cells[i, 15].Text = Conversions.ToString(ScheduleTDS2.AmtCarriedFwd);
                        i += 1;
                    }
                }
                // As with advance tax, the box shows the total stated in the JSON rather than a
                // sum of the rows.
                txtTDS16A.Text = Conversions.ToString(ITR6.ScheduleTDS2.TotalTDSonOthThanSals);
            }

            // TDS3 entries fill the 26QB grid. Its columns sit one to the right of the TDS2
            // layout, because buyer or tenant PAN and Aadhaar take columns 3 and 4 where TDS2 has
            // only the deductor TAN.
            if ( !Information.IsNothing(ITR6.ScheduleTDS3))
            {
                i = 0;
                if (!Information.IsNothing(ITR6.ScheduleTDS3.TDS3onOthThanSalDtls))
                {
                    // The cursor was reset above, so these rows also start at row 0 of their own
                    // grid.
                    foreach (TDS3onOthThanSalDtlsJSon ScheduleTDS3 in ITR6.ScheduleTDS3.TDS3onOthThanSalDtls)
                    {
                        if (i >= sprTDS26QB_Sheet1.RowCount - 1)
                        {
                            // add new rows only if needed
                            sprTDS26QB_Sheet1.RowCount = sprTDS26QB_Sheet1.RowCount + 1;
                        }
                        // The same case-sensitive S/O mapping as TDS2; any other or missing code
                        // blanks column 0.
                        if (Operators.CompareString(ScheduleTDS3.TDSCreditName, "S", false) == 0)
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if (Operators.CompareString(ScheduleTDS3.TDSCreditName, "O", false) == 0)
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                        }
                        else
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "";
                        }
                        sprTDS26QB_Sheet1.Cells[i, 1].Text = ScheduleTDS3.PANofOtherPerson;
                        sprTDS26QB_Sheet1.Cells[i, 2].Text = ScheduleTDS3.AadhaarOfOtherPerson;
                        sprTDS26QB_Sheet1.Cells[i, 3].Text = ScheduleTDS3.PANOfBuyerTenant;
                        sprTDS26QB_Sheet1.Cells[i, 4].Text = ScheduleTDS3.AadhaarOfBuyerTenant;
                        // The year goes into column 5 here, and only when Val finds a positive
                        // number in it.
                        if (!Information.IsNothing(ScheduleTDS3.DeductedYr) && Conversion.Val(ScheduleTDS3.DeductedYr) > 0.0)
                        {
                            sprTDS26QB_Sheet1.Cells[i, 5].Text = Conversions.ToString(ScheduleTDS3.DeductedYr);
                        }
                        sprTDS26QB_Sheet1.Cells[i, 6].Text = Conversions.ToString(ScheduleTDS3.BroughtFwdTDSAmt);
                        sprTDS26QB_Sheet1.Cells[i, 7].Text = Conversions.ToString(ScheduleTDS3.TaxDeductCreditDtls.TaxDeductedOwnHands);
                        sprTDS26QB_Sheet1.Cells[i, 8].Text = Conversions.ToString(ScheduleTDS3.TaxDeductCreditDtls.TaxDeductedIncome);
                        sprTDS26QB_Sheet1.Cells[i, 9].Text = Conversions.ToString(ScheduleTDS3.TaxDeductCreditDtls.TaxClaimedTDS);
                        sprTDS26QB_Sheet1.Cells[i, 10].Text = Conversions.ToString(ScheduleTDS3.TaxDeductCreditDtls.TaxClaimedOwnHands);
                        sprTDS26QB_Sheet1.Cells[i, 11].Text = Conversions.ToString(ScheduleTDS3.TaxDeductCreditDtls.TaxClaimedIncome);
                        sprTDS26QB_Sheet1.Cells[i, 12].Text = Conversions.ToString(ScheduleTDS3.TaxDeductCreditDtls.TaxClaimedTDS);
                        sprTDS26QB_Sheet1.Cells[i, 13].Text = ScheduleTDS3.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
                        sprTDS26QB_Sheet1.Cells[i, 14].Text = Conversions.ToString(ScheduleTDS3.GrossAmount);
                        sprTDS26QB_Sheet1.Cells[i, 15].Value = ScheduleTDS3.HeadOfIncome;
                        // The carried-forward amount fills the last column, 16.
                        sprTDS26QB_Sheet1.Cells[i, 16].Text = Conversions.ToString(ScheduleTDS3.AmtCarriedFwd);
                        i += 1;
                    }
                }
                // The total box again takes the JSON's stated total.
                txtSellerTDS.Text = Conversions.ToString(ITR6.ScheduleTDS3.TotalTDS3OnOthThanSal);
            }
            // Runs the 26QB grid's change handler once, with a new placeholder object as sender
            // and change arguments for cell (0,0). The call sits outside the TDS3 null test, so it
            // happens even when no TDS3 schedule was imported. Anything the handler derives from
            // the grid then reflects the rows just written.
            sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0));
            // TCS is skipped unless both the schedule and its detail list exist. Here the cursor
            // reset sits inside that combined test, while the sections above reset it before
            // checking their lists.
            if (!Information.IsNothing(ITR6.ScheduleTCS) && !Information.IsNothing(ITR6.ScheduleTCS.TCSDetails))
            {
                i = 0;
                // One row per TCS detail; there is no total box for this schedule in this method.
                foreach (TCSDetailsJson ScheduleTCS in ITR6.ScheduleTCS.TCSDetails)
                {
                    if (i >= sprTCS_Sheet1.RowCount - 1)
                    {
                        // add new rows only if needed
                        sprTCS_Sheet1.RowCount = sprTCS_Sheet1.RowCount + 1;
                    }
                    // Unlike the TDS grids, a code other than S or O writes nothing here, so
                    // column 0 keeps whatever that row held before. The O label reads Other Person
                    // rather than Other PAN.
                    if (Operators.CompareString(ScheduleTCS.EmployerOrDeductorOrCollectDetl.TCSCreditName, "S", false) == 0)
                    {
                        sprTCS_Sheet1.Cells[i, 0].Text = "S - Self";
                    }
                    else if (Operators.CompareString(ScheduleTCS.EmployerOrDeductorOrCollectDetl.TCSCreditName, "O", false) == 0)
                    {
                        sprTCS_Sheet1.Cells[i, 0].Text = "O - Other Person";
                    }
                    // EmployerOrDeductorOrCollectDetl, TCSCurrFYDtls and TCSClaimedThisYearDtls
                    // are dereferenced without null tests, so each TCS entry must carry all three.
                    sprTCS_Sheet1.Cells[i, 1].Text = ScheduleTCS.EmployerOrDeductorOrCollectDetl.TAN;
                    sprTCS_Sheet1.Cells[i, 2].Text = ScheduleTCS.EmployerOrDeductorOrCollectDetl.PANofOtherPerson;
                    if (!Information.IsNothing(ScheduleTCS.DeductedYr) && Conversion.Val(ScheduleTCS.DeductedYr) > 0.0)
                    {
                        sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(ScheduleTCS.DeductedYr);
                    }
                    sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(ScheduleTCS.DeductedYr);
                    // The brought-forward amount is written as text, while the amounts that follow
                    // go in through Value as raw numbers.
                    sprTCS_Sheet1.Cells[i, 4].Text = Conversions.ToString(ScheduleTCS.BroughtFwdTCSAmt);
                    sprTCS_Sheet1.Cells[i, 5].Value = ScheduleTCS.TCSCurrFYDtls.TCSAmtCollOwnHands;
                    sprTCS_Sheet1.Cells[i, 6].Value = ScheduleTCS.TCSCurrFYDtls.TCSAmtCollOthrHands;
                    sprTCS_Sheet1.Cells[i, 7].Value = ScheduleTCS.TCSClaimedThisYearDtls.TCSAmtCollOwnHands;
                    // Columns 8 and 9 are written only when other-hands claim details exist.
                    // Otherwise they keep their earlier contents.
                    if (!Information.IsNothing(ScheduleTCS.TCSClaimedThisYearDtls.TCSAmtCollOthrHands))
                    {
                        sprTCS_Sheet1.Cells[i, 8].Value = ScheduleTCS.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TaxClaimedTCS;
                        sprTCS_Sheet1.Cells[i, 9].Text = ScheduleTCS.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfOthrPrsn;
                    }
                    // The carried-forward amount goes into column 10 on every TCS row.
                    sprTCS_Sheet1.Cells[i, 10].Value = ScheduleTCS.AmtCarriedFwd;
                    i += 1;
                }
            }
            // PTI rows are indexed by dd from 0. The cursor advances only when a row is actually
            // written, so a single detail may add no rows or several.
            dd = 0;
            if (!Information.IsNothing(ITR6.SchedulePTI) && !Information.IsNothing(ITR6.SchedulePTI.SchedulePTIDtls))
            {
                foreach (SchedulePTIDtlsJson SchedulePTIDtl in ITR6.SchedulePTI.SchedulePTIDtls)
                {
                    // The sheet grows if dd has reached RowCount, and the check just below,
                    // against RowCount - 1, may add another row. Example: with RowCount 2 and dd
                    // at 2, the first check makes it 3 and the second (2 >= 2) makes it 4, leaving
                    // spare rows below the write position.
                    if (dd >= sprPTI_Sheet1.RowCount)
                    {
                        // add new rows only if needed
                        sprPTI_Sheet1.RowCount = sprPTI_Sheet1.RowCount + 1;
                    }
                    BusinessName = SchedulePTIDtl.BusinessName;
                    BusinessPAN = SchedulePTIDtl.BusinessPAN;
                    // dynamic_inclusion_of_new_rows
                    if (dd >= sprPTI_Sheet1.RowCount - 1)
                    {
                        sprPTI_Sheet1.RowCount = sprPTI_Sheet1.RowCount + 1;
                    }
                    // Each income kind becomes its own row only when Val of its amount is nonzero.
                    // Negative amounts, which are losses, still produce a row, while zero or blank
                    // amounts are skipped. Example: a detail with house-property income 5000 and
                    // dividend 2000 yields two rows, labelled House Property and Dividend, and
                    // both carry the same name and PAN.
                    if (!Information.IsNothing(SchedulePTIDtl.IncFromHP) && Conversion.Val(SchedulePTIDtl.IncFromHP.AmountOfInc) != 0.0)
                    {
                        // Layout shared by every PTI row: 0 holds the 115UA/115UB flag, 1 the
                        // name, 2 the PAN, 3 the income label, 4 the section code (exemption rows
                        // only), 5 the amount, 6 the current-year loss share, 7 the net income or
                        // loss, and 8 the TDS.
                        sprPTI_Sheet1.Cells[dd, 0].Value = SchedulePTIDtl.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[dd, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[dd, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[dd, 3].Text = "House Property";
                        sprPTI_Sheet1.Cells[dd, 5].Text = Conversions.ToString(SchedulePTIDtl.IncFromHP.AmountOfInc);
                        sprPTI_Sheet1.Cells[dd, 6].Text = Conversions.ToString(SchedulePTIDtl.IncFromHP.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[dd, 7].Text = Conversions.ToString(SchedulePTIDtl.IncFromHP.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[dd, 8].Text = Conversions.ToString(SchedulePTIDtl.IncFromHP.TDSAmount);
                        // Advance only after a row is filled, so the next income kind of this
                        // detail lands on the following row.
                        dd += 1;
                    }

                    // CapitalGainsPTI is read without a null test, so each detail must carry it.
                    // This row is written when STCG_Sec111A is present and the ShortTermCG amount
                    // is nonzero.
                    if (!Information.IsNothing(SchedulePTIDtl.CapitalGainsPTI.STCG_Sec111A) && Conversion.Val(SchedulePTIDtl.CapitalGainsPTI.ShortTermCG.AmountOfInc) != 0.0)
                    {
                        // dynamic_inclusion_of_new_rows
                        if (dd >= sprPTI_Sheet1.RowCount - 1)
                        {
                            sprPTI_Sheet1.RowCount = sprPTI_Sheet1.RowCount + 1;
                        }
                        sprPTI_Sheet1.Cells[dd, 0].Value = SchedulePTIDtl.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[dd, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[dd, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[dd, 3].Text = "STCG_Sec111A";
                        sprPTI_Sheet1.Cells[dd, 5].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.STCG_Sec111A.AmountOfInc);
                        sprPTI_Sheet1.Cells[dd, 6].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[dd, 7].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[dd, 8].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.STCG_Sec111A.TDSAmount);
                        dd += 1;
                    }
                    // Other short-term gains test their own amount, and the row is labelled
                    // STCG_Others.
                    if (!Information.IsNothing(SchedulePTIDtl.CapitalGainsPTI.STCG_Others) && Conversion.Val(SchedulePTIDtl.CapitalGainsPTI.STCG_Others.AmountOfInc) != 0.0)
                    {
                        // dynamic_inclusion_of_new_rows
                        if (dd >= sprPTI_Sheet1.RowCount - 1)
                        {
                            sprPTI_Sheet1.RowCount = sprPTI_Sheet1.RowCount + 1;
                        }
                        sprPTI_Sheet1.Cells[dd, 0].Value = SchedulePTIDtl.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[dd, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[dd, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[dd, 3].Text = "STCG_Others";
                        sprPTI_Sheet1.Cells[dd, 5].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.STCG_Others.AmountOfInc);
                        sprPTI_Sheet1.Cells[dd, 6].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[dd, 7].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.STCG_Others.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[dd, 8].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.STCG_Others.TDSAmount);
                        dd += 1;
                    }
                    // In the two long-term blocks the sheet may grow before the amount is checked.
                    // A zero amount can therefore still add a spare row without advancing dd.
                    if (!Information.IsNothing(SchedulePTIDtl.CapitalGainsPTI.LTCG_Sec112A))
                    {
                        if (dd >= sprPTI_Sheet1.RowCount - 1)
                        {
                            // add new rows only if needed
                            sprPTI_Sheet1.RowCount = sprPTI_Sheet1.RowCount + 1;
                        }
                        if (Conversion.Val(SchedulePTIDtl.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc) != 0.0)
                        {
                            sprPTI_Sheet1.Cells[dd, 0].Value = SchedulePTIDtl.InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[dd, 1].Text = BusinessName;
                            sprPTI_Sheet1.Cells[dd, 2].Text = BusinessPAN;
                            sprPTI_Sheet1.Cells[dd, 3].Text = "LTCG_Sec112A";
                            sprPTI_Sheet1.Cells[dd, 5].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc);
                            sprPTI_Sheet1.Cells[dd, 6].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[dd, 7].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[dd, 8].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.LTCG_Sec112A.TDSAmount);
                            dd += 1;
                        }
                    }
                    if (!Information.IsNothing(SchedulePTIDtl.CapitalGainsPTI.LTCG_Others))
                    {
                        if (dd >= sprPTI_Sheet1.RowCount - 1)
                        {
                            // add new rows only if needed
                            sprPTI_Sheet1.RowCount = sprPTI_Sheet1.RowCount + 1;
                        }
                        if (Conversion.Val(SchedulePTIDtl.CapitalGainsPTI.LTCG_Others.AmountOfInc) != 0.0)
                        {
                            sprPTI_Sheet1.Cells[dd, 0].Value = SchedulePTIDtl.InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[dd, 1].Text = BusinessName;
                            sprPTI_Sheet1.Cells[dd, 2].Text = BusinessPAN;
                            sprPTI_Sheet1.Cells[dd, 3].Text = "LTCG_Sec112A";
                            sprPTI_Sheet1.Cells[dd, 5].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.LTCG_Others.AmountOfInc);
                            sprPTI_Sheet1.Cells[dd, 6].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[dd, 7].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.LTCG_Others.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[dd, 8].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.LTCG_Others.TDSAmount);
                            dd += 1;
                        }
                    }
                    // IncClmdPTI is also read without a null test. Sec23FBB rows leave column 6
                    // unwritten; only the amount, net figure and TDS are copied.
                    if (!Information.IsNothing(SchedulePTIDtl.IncClmdPTI.Sec23FBB) && Conversion.Val(SchedulePTIDtl.IncClmdPTI.Sec23FBB.AmountOfInc) != 0.0)
                    {
                        // dynamic_inclusion_of_new_rows
                        if (dd >= sprPTI_Sheet1.RowCount - 1)
                        {
                            sprPTI_Sheet1.RowCount = sprPTI_Sheet1.RowCount + 1;
                        }
                        sprPTI_Sheet1.Cells[dd, 0].Value = SchedulePTIDtl.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[dd, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[dd, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[dd, 3].Text = "Sec23FBB";
                        sprPTI_Sheet1.Cells[dd, 5].Text = Conversions.ToString(SchedulePTIDtl.IncClmdPTI.Sec23FBB.AmountOfInc);
                        sprPTI_Sheet1.Cells[dd, 7].Text = Conversions.ToString(SchedulePTIDtl.IncClmdPTI.Sec23FBB.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[dd, 8].Text = Conversions.ToString(SchedulePTIDtl.IncClmdPTI.Sec23FBB.TDSAmount);
                        dd += 1;
                    }
                    // The B and C exemption rows are the only ones that fill column 4, using the
                    // section code from the detail. They write AmountOfInc into both column 5 and
                    // column 6.
                    if (!Information.IsNothing(SchedulePTIDtl.IncClmdPTI.SecBIncExmptDtl) && Conversion.Val(SchedulePTIDtl.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0.0)
                    {
                        // dynamic_inclusion_of_new_rows
                        if (dd >= sprPTI_Sheet1.RowCount - 1)
                        {
                            sprPTI_Sheet1.RowCount = sprPTI_Sheet1.RowCount + 1;
                        }
                        sprPTI_Sheet1.Cells[dd, 0].Value = SchedulePTIDtl.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[dd, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[dd, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[dd, 3].Text = "SectionBIncomeExmptDetails";
                        sprPTI_Sheet1.Cells[dd, 4].Text = SchedulePTIDtl.IncClmdPTI.SecBIncExmptDtl.SectionCode;
                        sprPTI_Sheet1.Cells[dd, 5].Text = Conversions.ToString(SchedulePTIDtl.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        sprPTI_Sheet1.Cells[dd, 6].Text = Conversions.ToString(SchedulePTIDtl.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        sprPTI_Sheet1.Cells[dd, 7].Text = Conversions.ToString(SchedulePTIDtl.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[dd, 8].Text = Conversions.ToString(SchedulePTIDtl.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                        dd += 1;
                    }
                    // The C exemption row follows the same pattern, reading its figures from
                    // SecCIncExmptDtl.SecBCIncExmptDtl.
                    if (!Information.IsNothing(SchedulePTIDtl.IncClmdPTI.SecCIncExmptDtl) && Conversion.Val(SchedulePTIDtl.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0.0)
                    {
                        // dynamic_inclusion_of_new_rows
                        if (dd >= sprPTI_Sheet1.RowCount - 1)
                        {
                            sprPTI_Sheet1.RowCount = sprPTI_Sheet1.RowCount + 1;
                        }
                        sprPTI_Sheet1.Cells[dd, 0].Value = SchedulePTIDtl.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[dd, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[dd, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[dd, 3].Text = "SectionCIncomeExmptDetails";
                        sprPTI_Sheet1.Cells[dd, 4].Text = SchedulePTIDtl.IncClmdPTI.SecCIncExmptDtl.SectionCode;
                        sprPTI_Sheet1.Cells[dd, 5].Text = Conversions.ToString(SchedulePTIDtl.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        sprPTI_Sheet1.Cells[dd, 6].Text = Conversions.ToString(SchedulePTIDtl.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        sprPTI_Sheet1.Cells[dd, 7].Text = Conversions.ToString(SchedulePTIDtl.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[dd, 8].Text = Conversions.ToString(SchedulePTIDtl.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                        dd += 1;
                    }
                    // Dividend rows, like the Sec23FBB rows, skip column 6.
                    if (!Information.IsNothing(SchedulePTIDtl.OS_Dividend) && Conversion.Val(SchedulePTIDtl.OS_Dividend.AmountOfInc) != 0.0)
                    {
                        // dynamic_inclusion_of_new_rows
                        if (dd >= sprPTI_Sheet1.RowCount - 1)
                        {
                            sprPTI_Sheet1.RowCount = sprPTI_Sheet1.RowCount + 1;
                        }
                        sprPTI_Sheet1.Cells[dd, 0].Value = SchedulePTIDtl.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[dd, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[dd, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[dd, 3].Text = "Dividend";
                        sprPTI_Sheet1.Cells[dd, 5].Text = Conversions.ToString(SchedulePTIDtl.OS_Dividend.AmountOfInc);
                        sprPTI_Sheet1.Cells[dd, 7].Text = Conversions.ToString(SchedulePTIDtl.OS_Dividend.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[dd, 8].Text = Conversions.ToString(SchedulePTIDtl.OS_Dividend.TDSAmount);
                        dd += 1;
                    }
                    // The other-sources row is the last kind checked for each detail, so it always
                    // follows any dividend row from the same detail.
                    if (!Information.IsNothing(SchedulePTIDtl.OS_Others) && Conversion.Val(SchedulePTIDtl.OS_Others.AmountOfInc) != 0.0)
                    {
                        // dynamic_inclusion_of_new_rows
                        if (dd >= sprPTI_Sheet1.RowCount - 1)
                        {
                            sprPTI_Sheet1.RowCount = sprPTI_Sheet1.RowCount + 1;
                        }
                        sprPTI_Sheet1.Cells[dd, 0].Value = SchedulePTIDtl.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[dd, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[dd, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[dd, 3].Text = "Others";
                        sprPTI_Sheet1.Cells[dd, 5].Text = Conversions.ToString(SchedulePTIDtl.OS_Others.AmountOfInc);
                        sprPTI_Sheet1.Cells[dd, 7].Text = Conversions.ToString(SchedulePTIDtl.OS_Others.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[dd, 8].Text = Conversions.ToString(SchedulePTIDtl.OS_Others.TDSAmount);
                        dd += 1;
                    }
                }
            }
            // Calls the PTI grid's change handler directly, with null sender and arguments,
            // whether or not any PTI data was imported, so the handler must cope with nulls.
            // Anything it derives from the grid then reflects the new rows.
            sprPTI_Change(null, null);
        }
    }
}
