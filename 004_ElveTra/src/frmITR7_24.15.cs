using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// The counter i used throughout is a member of the form, not a local. Each section sets it
        /// before use, and its last value stays on the form after this method returns.
        /// </summary>
        private void ImportSchedule_I_J_K(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
        {
            // Schedule I
            if (Information.IsNothing(ITR7.ITRScheduleI) == false && Information.IsNothing(ITR7.ITRScheduleI.ScheduleI) == false)
            {
                // The grid is fixed at seven rows before filling. Years 2018 to 2023 map to rows 0
                // to 5, so this loop never writes row 6. Rows are not cleared first, so a year
                // that is absent from the list keeps the values the row already had.
                sprAmtAccumulatedDetail_Sheet1.RowCount = 7;
                foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleIJson.ScheduleIJson xx in ITR7.ITRScheduleI.ScheduleI)
                {
                    {
                        var withBlock = xx;
                        // Maps the accumulation year to a fixed row: 2018 gives row 0, 2021 gives
                        // row 3 and 2023 gives row 5. Conversions.ToLong turns each literal into a
                        // long for the comparison. Any other year, for example 2017, sets i to -1
                        // and the entry is dropped. When two entries share a year, the later one
                        // overwrites the earlier one's row.
                        switch (withBlock.AccumlatedYear)
                        {
                            case var @case when @case == Conversions.ToLong("2018"):
                                {
                                    i = 0;
                                    break;
                                }

                            case var case1 when case1 == Conversions.ToLong("2019"):
                                {
                                    i = 1;
                                    break;
                                }

                            case var case2 when case2 == Conversions.ToLong("2020"):
                                {
                                    i = 2;
                                    break;
                                }

                            case var case3 when case3 == Conversions.ToLong("2021"):
                                {
                                    i = 3;
                                    break;
                                }

                            case var case4 when case4 == Conversions.ToLong("2022"):
                                {
                                    i = 4;
                                    break;
                                }

                            case var case5 when case5 == Conversions.ToLong("2023"):
                                {
                                    i = 5;
                                    break;
                                }

                            default:
                                {
                                    i = -1;
                                    break;
                                }
                        }
                        // Column 0 is not written here. Columns 1 to 14 take the entry's amounts,
                        // and the accumulation purpose goes into column 2 as text rather than as a
                        // value.
                        if (i != -1)
                        {
                            sprAmtAccumulatedDetail_Sheet1.Cells[i, 1].Value = withBlock.AmountAccumlated;
                            sprAmtAccumulatedDetail_Sheet1.Cells[i, 2].Text = withBlock.AccumulationPurpose;
                            sprAmtAccumulatedDetail_Sheet1.Cells[i, 3].Value = withBlock.AmountAppliedPreviousYear;
                            sprAmtAccumulatedDetail_Sheet1.Cells[i, 4].Value = withBlock.BalanceAfterPY;
                            sprAmtAccumulatedDetail_Sheet1.Cells[i, 5].Value = withBlock.AmtTxdErlAssYr;
                            sprAmtAccumulatedDetail_Sheet1.Cells[i, 6].Value = withBlock.BalAvailApp;
                            sprAmtAccumulatedDetail_Sheet1.Cells[i, 7].Value = withBlock.AmountAppliedDuringYear;
                            sprAmtAccumulatedDetail_Sheet1.Cells[i, 8].Value = withBlock.AmountAppliedDuringYearOtherPurpose;
                            sprAmtAccumulatedDetail_Sheet1.Cells[i, 9].Value = withBlock.AmountCreditedTrust;
                            sprAmtAccumulatedDetail_Sheet1.Cells[i, 10].Value = withBlock.BalanceAmount;
                            sprAmtAccumulatedDetail_Sheet1.Cells[i, 11].Value = withBlock.AmountInvested;
                            sprAmtAccumulatedDetail_Sheet1.Cells[i, 12].Value = withBlock.AmountInvestedInOtherMode;
                            sprAmtAccumulatedDetail_Sheet1.Cells[i, 13].Value = withBlock.AmountNotUtilized;
                            sprAmtAccumulatedDetail_Sheet1.Cells[i, 14].Value = withBlock.AmountDeemedUs11;
                        }
                    }
                }
            }
            sprAmtAccumulatedDetail_Change(null, null);


            // ScheduleD
            if (Information.IsNothing(ITR7.ITRScheduleD) == false && Information.IsNothing(ITR7.ITRScheduleD.ScheduleD) == false)
            {
                // Sequential fill: entry n goes to row n, starting at row 0.
                i = 0;
                foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleDJson.ScheduleDJson XX in ITR7.ITRScheduleD.ScheduleD)
                {
                    // Grows the grid so that a spare row always follows the one about to be
                    // written. Starting from RowCount 1: at i 0 the test 0 >= 0 raises it to 2,
                    // and at i 1 the test 1 >= 1 raises it to 3, so two entries leave three rows.
                    // A grid already taller than the list is never shrunk, and rows past the last
                    // entry keep their earlier contents.
                    if (i >= sprScheduleD_Sheet1.RowCount - 1)
                        sprScheduleD_Sheet1.RowCount += 1;
                    {
                        var withBlock = XX;
                        sprScheduleD_Sheet1.Cells[i, 0].Value = withBlock.AppliedYear;
                        // The previous-year amount is stored as converted text through
                        // Conversions.ToString, while the neighbouring amount columns are assigned
                        // as cell values.
                        sprScheduleD_Sheet1.Cells[i, 1].Text = Conversions.ToString(withBlock.AmountAppliedPY);
                        sprScheduleD_Sheet1.Cells[i, 2].Value = withBlock.DeemedApplicationReason;
                        sprScheduleD_Sheet1.Cells[i, 3].Text = withBlock.ReasonDesc;
                        sprScheduleD_Sheet1.Cells[i, 4].Value = withBlock.OutOfDeemedAmtReqApp;
                        sprScheduleD_Sheet1.Cells[i, 5].Value = withBlock.AmtTxdErlAssYr;
                        sprScheduleD_Sheet1.Cells[i, 6].Value = withBlock.AmountToBeApplied;
                        sprScheduleD_Sheet1.Cells[i, 7].Value = withBlock.AmountAppliedCurrAY;
                        sprScheduleD_Sheet1.Cells[i, 8].Value = withBlock.AmountNotAppliedCurrAY;
                        sprScheduleD_Sheet1.Cells[i, 9].Value = withBlock.BalanceAmount;
                        i += 1;
                    }
                }

                // The five totals come straight from the schedule object and are not summed from
                // the rows. They are set only inside the presence check, so when Schedule D is
                // missing these text boxes keep their old text.
                txtTotAmountAppliedPY.Text = Conversions.ToString(ITR7.ITRScheduleD.TotAmountAppliedPY);
                txtTotAmountToBeApplied.Text = Conversions.ToString(ITR7.ITRScheduleD.TotAmountToBeApplied);
                txtTotAmountAppliedCurrAY.Text = Conversions.ToString(ITR7.ITRScheduleD.TotAmountAppliedCurrAY);
                txtTotAmountNotAppliedCurrAY.Text = Conversions.ToString(ITR7.ITRScheduleD.TotAmountNotAppliedCurrAY);
                txtTotBalanceAmount.Text = Conversions.ToString(ITR7.ITRScheduleD.TotBalanceAmount);


            }
            // Called even when Schedule D was absent, so the handler always runs against the
            // grid's current contents.
            sprScheduleD_Change(null, null);

            // ScheduleIA
            if (Information.IsNothing(ITR7.ITRScheduleIA) == false && Information.IsNothing(ITR7.ITRScheduleIA.YrOfAccDtls) == false)
            {
                // One row per entry. The YrOfAccumulationIA value goes in column 0, the AssYr20_21
                // to AssYr23_24 amounts go in columns 1 to 4, and Total goes in column 5.
                i = 0;
                foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleIAJson.YrOfAccDtlsJson XX in ITR7.ITRScheduleIA.YrOfAccDtls)
                {
                    // Same growth rule as Schedule D: a spare row is kept after the row being
                    // written.
                    if (i >= sprSchIA_Sheet1.RowCount - 1)
                        sprSchIA_Sheet1.RowCount += 1;
                    {
                        var withBlock = XX;
                        sprSchIA_Sheet1.Cells[i, 0].Value = withBlock.YrOfAccumulationIA;
                        sprSchIA_Sheet1.Cells[i, 1].Value = withBlock.AssYr20_21;
                        sprSchIA_Sheet1.Cells[i, 2].Value = withBlock.AssYr21_22;
                        sprSchIA_Sheet1.Cells[i, 3].Value = withBlock.AssYr22_23;
                        sprSchIA_Sheet1.Cells[i, 4].Value = withBlock.AssYr23_24;
                        sprSchIA_Sheet1.Cells[i, 5].Value = withBlock.Total;
                        i += 1;
                    }
                }

                // GrandTotal is copied as sent, not computed from the grid.
                txtTotIA.Text = Conversions.ToString(ITR7.ITRScheduleIA.GrandTotal);
            }
            sprSchIA_Change(null, null);

            // ScheduleDA
            if (Information.IsNothing(ITR7.ITRScheduleDA) == false && Information.IsNothing(ITR7.ITRScheduleDA.YrOfAccumDtls) == false)
            {
                // Filled like Schedule IA, except that AssYrPriorToAY takes column 1. That shifts
                // the AssYr columns to 2 through 5 and puts Total in column 6.
                i = 0;
                foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleDAJson.YrOfAccumDtlsJson XX in ITR7.ITRScheduleDA.YrOfAccumDtls)
                {
                    // Same growth rule as the grids above.
                    if (i >= sprSchDA_Sheet1.RowCount - 1)
                        sprSchDA_Sheet1.RowCount += 1;
                    {
                        var withBlock = XX;
                        sprSchDA_Sheet1.Cells[i, 0].Value = withBlock.YrOfAccumulationDA;
                        sprSchDA_Sheet1.Cells[i, 1].Value = withBlock.AssYrPriorToAY;
                        sprSchDA_Sheet1.Cells[i, 2].Value = withBlock.AssYr20_21;
                        sprSchDA_Sheet1.Cells[i, 3].Value = withBlock.AssYr21_22;
                        sprSchDA_Sheet1.Cells[i, 4].Value = withBlock.AssYr22_23;
                        sprSchDA_Sheet1.Cells[i, 5].Value = withBlock.AssYr23_24;
                        sprSchDA_Sheet1.Cells[i, 6].Value = withBlock.Total;
                        i += 1;
                    }
                }

                // Set only when Schedule DA is present; otherwise the previous text stays.
                txtTotDA.Text = Conversions.ToString(ITR7.ITRScheduleDA.GrandTotal);
            }
            sprSchDA_Change(null, null);

            // Schedule K
            if (Information.IsNothing(ITR7.ITRScheduleJ) == false)
            {
                // Schedule J
                if (Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJ_A1) == false)
                {
                    // Everything from here on sits inside the ITRScheduleJ null check. When that
                    // object is null, none of the following grids or text boxes is filled and none
                    // of their change handlers runs, unlike the four sections above. The counter
                    // is cleared here and again just before the loop.
                    i = 0;
                    if (Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJ_A1.ScheduleJ_A1Dtls) == false)
                    {
                        i = 0;
                        foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A1Json.ScheduleJ_A1DtlsJson ZZ in ITR7.ITRScheduleJ.ScheduleJ_A1.ScheduleJ_A1Dtls)
                        {
                            // Keeps a spare row after the current one, as in the earlier grids.
                            if (i >= sprSchKPartB_Sheet1.RowCount - 1)
                                sprSchKPartB_Sheet1.RowCount += 1;
                            {
                                var withBlock = ZZ;
                                sprSchKPartB_Sheet1.Cells[i, 0].Value = withBlock.CorpusDonation;
                                // The amount columns are written as text via Conversions.ToString,
                                // while CorpusDonation and the year are assigned as cell values.
                                sprSchKPartB_Sheet1.Cells[i, 1].Text = Conversions.ToString(withBlock.OpeningBlc);
                                sprSchKPartB_Sheet1.Cells[i, 2].Text = Conversions.ToString(withBlock.ReceivedCorpus);
                                sprSchKPartB_Sheet1.Cells[i, 3].Text = Conversions.ToString(withBlock.AppliedPY);
                                sprSchKPartB_Sheet1.Cells[i, 4].Text = Conversions.ToString(withBlock.AmtDepositedBack);
                                sprSchKPartB_Sheet1.Cells[i, 5].Text = Conversions.ToString(withBlock.TotAmtDepositedBack);
                                // Conversion.Val reads the leading number from the FinacialYr
                                // string and skips spaces. For example, "2022" gives 2022, and a
                                // string that starts with no digits gives 0. The stored value is a
                                // Double.
                                sprSchKPartB_Sheet1.Cells[i, 6].Value = Conversion.Val(withBlock.FinacialYr);
                                sprSchKPartB_Sheet1.Cells[i, 7].Text = Conversions.ToString(withBlock.ClosingBlc);
                                sprSchKPartB_Sheet1.Cells[i, 8].Text = Conversions.ToString(withBlock.Investment_11_5);
                                sprSchKPartB_Sheet1.Cells[i, 9].Text = Conversions.ToString(withBlock.AmtTxdAssYr22_23);
                                sprSchKPartB_Sheet1.Cells[i, 10].Text = Conversions.ToString(withBlock.Investment_11_5_Other);
                                i += 1;
                            }
                        }
                    }
                }
                // Runs whenever ITRScheduleJ exists, even if ScheduleJ_A1 or its detail list is
                // null.
                sprSchKPartB_Change(null, null);
                if (Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJ_A2) == false)
                {
                    if (Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJ_A2.ScheduleJ_A2Dtls) == false)
                    {
                        i = 0;
                        foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A2Json.ScheduleJ_A2DtlsJson ZZ in ITR7.ITRScheduleJ.ScheduleJ_A2.ScheduleJ_A2Dtls)
                        {
                            // Same spare-row growth as above.
                            if (i >= sprSchjA2_Sheet1.RowCount - 1)
                                sprSchjA2_Sheet1.RowCount += 1;
                            {
                                var withBlock = ZZ;
                                sprSchjA2_Sheet1.Cells[i, 0].Value = withBlock.OpeningBlc;
                                sprSchjA2_Sheet1.Cells[i, 1].Value = withBlock.LoanBorrow;
                                sprSchjA2_Sheet1.Cells[i, 2].Value = withBlock.AppliedPY;
                                sprSchjA2_Sheet1.Cells[i, 3].Value = withBlock.Repayment;
                                // Converted with Conversion.Val as in the previous grid, so a
                                // non-numeric year is stored as 0.
                                sprSchjA2_Sheet1.Cells[i, 4].Value = Conversion.Val(withBlock.FinacialYr);
                                sprSchjA2_Sheet1.Cells[i, 5].Value = withBlock.TotRepOfLoan;
                                sprSchjA2_Sheet1.Cells[i, 6].Value = withBlock.ClosingBlc;
                                i += 1;
                            }
                        }
                    }
                }
                // Runs whenever ITRScheduleJ exists, regardless of whether ScheduleJ_A2 held any
                // details.
                sprSchjA2_Change(null, null);
                if (Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJUs11_5) == false)
                {
                    if (Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJUs11_5.ScheduleJUs11_5Dtls) == false)
                    {
                        i = 0;
                        foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs11_5Json.ScheduleJUs11_5DtlsJson ZZ in ITR7.ITRScheduleJ.ScheduleJUs11_5.ScheduleJUs11_5Dtls)
                        {
                            // Same spare-row growth as above.
                            if (i >= sprschJB_Sheet1.RowCount - 1)
                                sprschJB_Sheet1.RowCount += 1;
                            {
                                var withBlock = ZZ;
                                sprschJB_Sheet1.Cells[i, 0].Value = withBlock.InvestementOutOff;
                                sprschJB_Sheet1.Cells[i, 1].Value = withBlock.ModeOfInvestment;
                                // Column 2 is not written; the amount goes in column 3.
                                sprschJB_Sheet1.Cells[i, 3].Value = withBlock.AmtOfInvestment;
                                i += 1;
                            }
                        }
                    }
                }
                // This is the last change handler called. The grids for the share holdings, other
                // investments and voluntary contributions below get no handler call from this
                // method.
                sprschJB_Change(null, null);
                if (Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJUs13_3) == false)
                {
                    if (Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJUs13_3.ScheduleJUs13_3Dtls) == false)
                    {
                        i = 0;
                        foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs13_3Json.ScheduleJUs13_3DtlsJson ZZ in ITR7.ITRScheduleJ.ScheduleJUs13_3.ScheduleJUs13_3Dtls)
                        {
                            // Same spare-row growth as above.
                            if (i >= sprSchKPartC_Sheet1.RowCount - 1)
                                sprSchKPartC_Sheet1.RowCount += 1;
                            {
                                var withBlock = ZZ;
                                sprSchKPartC_Sheet1.Cells[i, 0].Text = withBlock.NameAndAddress;
                                // Shows "Yes" only when ConcernIsCompany is exactly "Y".
                                // CompareString is called with text comparison off, so the match
                                // is case-sensitive and "y" gives "No". A null value is compared
                                // as an empty string and also gives "No".
                                sprSchKPartC_Sheet1.Cells[i, 1].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(withBlock.ConcernIsCompany, "Y", false) == 0, "Yes", "No"));
                                sprSchKPartC_Sheet1.Cells[i, 2].Text = Conversions.ToString(withBlock.NoOfSharesHeld);
                                // ClassOfSharesHeld is written only when it is not null. A null
                                // leaves the cell's previous text in place.
                                if (Information.IsNothing(withBlock.ClassOfSharesHeld) == false)
                                {
                                    sprSchKPartC_Sheet1.Cells[i, 3].Text = withBlock.ClassOfSharesHeld;
                                }
                                sprSchKPartC_Sheet1.Cells[i, 4].Value = withBlock.NominalaValueOfInvestment;
                                sprSchKPartC_Sheet1.Cells[i, 5].Value = withBlock.IncFromInvestment;
                                // Same case-sensitive "Y" test as the company flag, applied here
                                // to PercentOfCapitalConcern.
                                sprSchKPartC_Sheet1.Cells[i, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(withBlock.PercentOfCapitalConcern, "Y", false) == 0, "Yes", "No"));
                                i += 1;
                            }
                        }
                    }
                    // These totals sit outside the details check, so they are set whenever
                    // ScheduleJUs13_3 exists, even if its detail list is null.
                    txtSchKPartC.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalNoOfShares);
                    txtSchKPartC1.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalValueOfInvestment);
                    txtSchKPartC2.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalIncFromInvestment);

                }

                if (Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJOtherInvstmts) == false)
                {
                    if (Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls) == false)
                    {
                        i = 0;
                        foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJOtherInvstmtsJson.ScheduleJOtherInvstmtsDtlsJson ZZ in ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls)
                        {
                            // Here the growth test compares the list's Count, not the row counter,
                            // so the grid gains one row on every pass while Count >= RowCount - 1.
                            // With three entries and RowCount 2: 3 >= 1 gives 3 rows, 3 >= 2 gives
                            // 4, and 3 >= 3 gives 5, ending with five rows. With RowCount 10 the
                            // grid never grows.
                            if (ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls.Count >= sprSchKPartD_Sheet1.RowCount - 1)
                                sprSchKPartD_Sheet1.RowCount += 1;
                            {
                                var withBlock = ZZ;
                                sprSchKPartD_Sheet1.Cells[i, 0].Text = withBlock.NameAndAddress;
                                sprSchKPartD_Sheet1.Cells[i, 1].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(withBlock.ConcernIsCompany, "Y", false) == 0, "Yes", "No"));
                                // Column order differs from the previous grid: the share class
                                // goes in column 2 and the share count in column 3. As there, a
                                // null class leaves the cell untouched.
                                if (Information.IsNothing(withBlock.ClassOfSharesHeld) == false)
                                {
                                    sprSchKPartD_Sheet1.Cells[i, 2].Text = withBlock.ClassOfSharesHeld;
                                }
                                sprSchKPartD_Sheet1.Cells[i, 3].Value = withBlock.NoOfSharesHeld;
                                sprSchKPartD_Sheet1.Cells[i, 4].Value = withBlock.NominalaValueOfInvestment;
                                i += 1;
                            }
                        }
                    }
                    // Set whenever ScheduleJOtherInvstmts exists, even with a null detail list.
                    txtSchKPartD1.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.TotalNoOfShares);
                    txtSchKPartD2.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.TotalValueOfInvestment);
                }
                if (Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution) == false)
                {
                    if (Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls) == false)
                    {
                        i = 0;
                        foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJVoluntaryContributionJson.ScheduleJVoluntaryContributionDtlsJson ZZ in ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls)
                        {
                            // Uses the same Count-based growth test as the previous grid. The grid
                            // keeps gaining a row on each pass until RowCount - 1 exceeds the
                            // list's Count.
                            if (ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls.Count >= sprSchKPartE_Sheet1.RowCount - 1)
                                sprSchKPartE_Sheet1.RowCount += 1;
                            {
                                var withBlock = ZZ;
                                sprSchKPartE_Sheet1.Cells[i, 0].Text = withBlock.NameAndAddress;
                                // Column 0 holds the name as text, and columns 1 to 4 take the
                                // four amounts as cell values.
                                sprSchKPartE_Sheet1.Cells[i, 1].Value = withBlock.ValueOfContribution;
                                sprSchKPartE_Sheet1.Cells[i, 2].Value = withBlock.ValueOfContributionObj;
                                sprSchKPartE_Sheet1.Cells[i, 3].Value = withBlock.AmtInvestedUs11;
                                sprSchKPartE_Sheet1.Cells[i, 4].Value = withBlock.BalIncUs11;
                                i += 1;
                            }
                        }
                    }
                    // The four totals are copied as sent whenever ScheduleJVoluntaryContribution
                    // exists, independent of whether any detail rows were loaded.
                    txtSchKPartE.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalValueOfContribution);
                    txtSchKPartE3.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalValOfContrbnAppdTwrdsObj);
                    txtSchKPartE1.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalAmtInvestedUs11);
                    txtSchKPartE2.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalBalIncUs11);
                }
            }
        }
    }
}
