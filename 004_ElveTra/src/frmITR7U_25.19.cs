/*
 * Fills the form's spread grids and total text boxes from a deserialized ITR-7 JSON object, one
 * schedule at a time. It covers accumulated amounts by year, deemed application, the IA and DA
 * yearly tables, and the Schedule J parts for corpus, loans, investments and voluntary
 * contributions. Each block first checks that the schedule object and, in most cases, its detail
 * list are non-null, then writes rows using the shared field i as the row cursor, adding grid rows
 * as needed. After a grid is filled, its _Change handler is called directly with null arguments
 * before the next schedule is loaded.
 */
using ElveTra;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using Newtonsoft.Json;
using BriteRex.API21;
using Microsoft.Office.Interop.Word;
using System.Diagnostics.Eventing.Reader;
using FarPoint.Win.Spread;
using MySql.Data.MySqlClient;
using System.Runtime.CompilerServices;


namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        private int i;

        // Import Schedules I, D, IA, DA and J
        private void ImportSchedule_I_J_K(ref ITR7U_25MainJson.ITR7Json ITR7)
        {

            // AmtAccumulatedDetail Schedule I
            if (!Information.IsNothing(ITR7.ITRScheduleI) && !Information.IsNothing(ITR7.ITRScheduleI.ScheduleI))
            {
                // The grid is set to seven rows before filling; the accumulation years 2019
                // through 2024 map to rows 0 to 5, so this loop never writes row 6.
                sprAmtAccumulatedDetail_Sheet1.RowCount = 7;
                foreach (var objScheduleI in ITR7.ITRScheduleI.ScheduleI)
                {
                    // Each entry's year is compared numerically against Conversion.Val of a year
                    // string, which yields the number itself, so 2021 selects row 2. Two entries
                    // for the same year land on the same row, and the later one overwrites the
                    // earlier.
                    var accymd = objScheduleI.AccumlatedYear;
                    if (accymd == (Conversion.Val("2019")))
                    {
                        i = 0;
                    }
                    else if (accymd == (Conversion.Val("2020")))
                    {
                        i = 1;
                    }
                    else if (accymd == (Conversion.Val("2021")))
                    {
                        i = 2;
                    }
                    else if (accymd == (Conversion.Val("2022")))
                    {
                        i = 3;
                    }
                    else if (accymd == (Conversion.Val("2023")))
                    {
                        i = 4;
                    }
                    else if (accymd == (Conversion.Val("2024")))
                    {
                        i = 5;
                    }
                    else
                    {
                        // Any year outside 2019 to 2024 gets the -1 marker, and its entry is
                        // skipped entirely.
                        i = -1;
                    }

                    if (i != -1)
                    {
                        // Columns 1 to 14 take the entry's fields in order and column 0 is not
                        // touched; only the purpose in column 2 is written as text, the rest as
                        // cell values.
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 1].Value = objScheduleI.AmountAccumlated;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 2].Text = objScheduleI.AccumulationPurpose;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 3].Value = objScheduleI.AmountAppliedPreviousYear;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 4].Value = objScheduleI.BalanceAfterPY;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 5].Value = objScheduleI.AmtTxdErlAssYr;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 6].Value = objScheduleI.BalAvailApp;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 7].Value = objScheduleI.AmountAppliedDuringYear;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 8].Value = objScheduleI.AmountAppliedDuringYearOtherPurpose;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 9].Value = objScheduleI.AmountCreditedTrust;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 10].Value = objScheduleI.BalanceAmount;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 11].Value = objScheduleI.AmountInvested;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 12].Value = objScheduleI.AmountInvestedInOtherMode;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 13].Value = objScheduleI.AmountNotUtilized;
                        sprAmtAccumulatedDetail_Sheet1.Cells[i, 14].Value = objScheduleI.AmountDeemedUs11;
                    }
                }
            }
            sprAmtAccumulatedDetail_Change(null, null);
            // Schdeule D
            if (!Information.IsNothing(ITR7.ITRScheduleD) && !Information.IsNothing(ITR7.ITRScheduleD.ScheduleD))
            {

                // Unlike Schedule I, Schedule D rows are written one after another from row 0, so
                // the grid order follows the order of the JSON list.
                i = 0;
                foreach (BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleDJson.ScheduleDJson obj3 in ITR7.ITRScheduleD.ScheduleD)
                {
                    // Growth rule used by most loops below: when the cursor reaches the last row,
                    // one row is added, so a spare row always follows the last written one.
                    // Example: with RowCount 3, i = 2 satisfies 2 >= 2, and RowCount becomes 4
                    // before row 2 is filled.
                    if ((i >= sprScheduleD_Sheet1.RowCount - 1))
                        sprScheduleD_Sheet1.RowCount += 1;
                    sprScheduleD_Sheet1.Cells[i, 0].Value = (obj3.AppliedYear);
                    // The previous-year amount is stored as text through Conversions.ToString, not
                    // as a numeric value like the columns around it.
                    sprScheduleD_Sheet1.Cells[i, 1].Text = Conversions.ToString(obj3.AmountAppliedPY);
                    sprScheduleD_Sheet1.Cells[i, 2].Value = (obj3.DeemedApplicationReason);
                    sprScheduleD_Sheet1.Cells[i, 3].Text = (obj3.ReasonDesc);
                    sprScheduleD_Sheet1.Cells[i, 4].Value = (obj3.OutOfDeemedAmtReqApp);
                    sprScheduleD_Sheet1.Cells[i, 5].Value = (obj3.AmtTxdErlAssYr);
                    sprScheduleD_Sheet1.Cells[i, 6].Value = (obj3.AmountToBeApplied);
                    sprScheduleD_Sheet1.Cells[i, 7].Value = (obj3.AmountAppliedCurrAY);
                    sprScheduleD_Sheet1.Cells[i, 8].Value = (obj3.AmountNotAppliedCurrAY);
                    sprScheduleD_Sheet1.Cells[i, 9].Value = (obj3.BalanceAmount);
                    i += 1;
                }
                // The totals are copied from the JSON totals rather than summed from the rows just
                // written.
                txtTotAmountAppliedPY.Text = Conversions.ToString(ITR7.ITRScheduleD.TotAmountAppliedPY);
                txtTotAmountToBeApplied.Text = Conversions.ToString(ITR7.ITRScheduleD.TotAmountToBeApplied);
                txtTotAmountAppliedCurrAY.Text = Conversions.ToString(ITR7.ITRScheduleD.TotAmountAppliedCurrAY);
                txtTotAmountNotAppliedCurrAY.Text = Conversions.ToString(ITR7.ITRScheduleD.TotAmountNotAppliedCurrAY);
                txtTotBalanceAmount.Text = Conversions.ToString(ITR7.ITRScheduleD.TotBalanceAmount);
            }

            sprScheduleD_Change(null, null);

            // IA and DA each hold one row per accumulation year, with one column per assessment
            // year and a row total. DA has an extra leading column for amounts before the listed
            // years, which shifts its later columns one place to the right.
            if (!Information.IsNothing(ITR7.ITRScheduleIA) && !Information.IsNothing(ITR7.ITRScheduleIA.YrOfAccDtls))
            {
                i = 0;
                foreach (ITR7U_25MainJson.ITR7Json.ITRScheduleIAJson.YrOfAccDtlsJson obj in ITR7.ITRScheduleIA.YrOfAccDtls)
                {
                    if ((i >= sprSchIA_Sheet1.RowCount - 1))
                        sprSchIA_Sheet1.RowCount += 1;
                    sprSchIA_Sheet1.Cells[i, 0].Value = (obj.YrOfAccumulationIA);
                    sprSchIA_Sheet1.Cells[i, 1].Value = (obj.AssYr21_22);
                    sprSchIA_Sheet1.Cells[i, 2].Value = (obj.AssYr22_23);
                    sprSchIA_Sheet1.Cells[i, 3].Value = (obj.AssYr23_24);
                    sprSchIA_Sheet1.Cells[i, 4].Value = (obj.AssYr24_25);
                    sprSchIA_Sheet1.Cells[i, 5].Value = (obj.Total);
                    i += 1;
                }
                // The grand total box is set only when IA data is present; otherwise this method
                // does not change it.
                txtTotIA.Text = Conversions.ToString(ITR7.ITRScheduleIA.GrandTotal);
            }
            // As with the earlier grids, the IA and DA handlers run after their blocks whether or
            // not any data was loaded.
            sprSchIA_Change(null, null);

            if (!Information.IsNothing(ITR7.ITRScheduleDA) && !Information.IsNothing(ITR7.ITRScheduleDA.YrOfAccumDtls))
            {
                i = 0;
                foreach (ITR7U_25MainJson.ITR7Json.ITRScheduleDAJson.YrOfAccumDtlsJson obj2 in ITR7.ITRScheduleDA.YrOfAccumDtls)
                {
                    if ((i >= sprSchDA_Sheet1.RowCount - 1))
                        sprSchDA_Sheet1.RowCount += 1;
                    sprSchDA_Sheet1.Cells[i, 0].Value = (obj2.YrOfAccumulationDA);
                    sprSchDA_Sheet1.Cells[i, 1].Value = (obj2.AssYrPriorToAY);
                    sprSchDA_Sheet1.Cells[i, 2].Value = (obj2.AssYr21_22);
                    sprSchDA_Sheet1.Cells[i, 3].Value = (obj2.AssYr22_23);
                    sprSchDA_Sheet1.Cells[i, 4].Value = (obj2.AssYr23_24);
                    sprSchDA_Sheet1.Cells[i, 5].Value = (obj2.AssYr24_25);
                    sprSchDA_Sheet1.Cells[i, 6].Value = (obj2.Total);
                    i += 1;
                }
                txtTotDA.Text = Conversions.ToString(ITR7.ITRScheduleDA.GrandTotal);
            }
            sprSchDA_Change(null, null);

            // Schedule J
            if (!Information.IsNothing(ITR7.ITRScheduleJ))
            {
                // Every Schedule J part sits inside the Schedule J null check, so when Schedule J
                // is missing none of these grids, totals or change handlers are touched.
                if (!Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJ_A1))
                {
                    // Here the cursor is reset before the detail null check, while later parts
                    // reset it inside that check; either way, writing starts at row 0.
                    i = 0;
                    if ((ITR7.ITRScheduleJ.ScheduleJ_A1.ScheduleJ_A1Dtls != null))
                    {
                        foreach (var obj in ITR7.ITRScheduleJ.ScheduleJ_A1.ScheduleJ_A1Dtls)
                        {
                            if (i >= sprSchKPartB_Sheet1.RowCount - 1)
                            {
                                sprSchKPartB_Sheet1.RowCount += 1;
                            }
                            // Part A1 rows go into the grid named for part B; only the corpus
                            // donation and the financial year are stored as values. The financial
                            // year is parsed with Conversion.Val, so a leading number is kept and
                            // a non-numeric string gives 0.
                            sprSchKPartB_Sheet1.Cells[i, 0].Value = obj.CorpusDonation;
                            sprSchKPartB_Sheet1.Cells[i, 1].Text = Conversions.ToString(obj.OpeningBlc);
                            sprSchKPartB_Sheet1.Cells[i, 2].Text = Conversions.ToString(obj.ReceivedCorpus);
                            sprSchKPartB_Sheet1.Cells[i, 3].Text = Conversions.ToString(obj.AppliedPY);
                            sprSchKPartB_Sheet1.Cells[i, 4].Text = Conversions.ToString(obj.AmtDepositedBack);
                            sprSchKPartB_Sheet1.Cells[i, 5].Text = Conversions.ToString(obj.TotAmtDepositedBack);
                            sprSchKPartB_Sheet1.Cells[i, 6].Value = Conversion.Val(obj.FinacialYr);
                            sprSchKPartB_Sheet1.Cells[i, 7].Text = Conversions.ToString(obj.ClosingBlc);
                            sprSchKPartB_Sheet1.Cells[i, 8].Text = Conversions.ToString(obj.Investment_11_5);
                            sprSchKPartB_Sheet1.Cells[i, 9].Text = Conversions.ToString(obj.AmtTxdAssYr22_23);
                            sprSchKPartB_Sheet1.Cells[i, 10].Text = Conversions.ToString(obj.Investment_11_5_Other);

                            i += 1;
                        }
                    }
                }
                // Runs whenever Schedule J exists, whether or not A1 or its details were present.
                sprSchKPartB_Change(null, null);
                if (!Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJ_A2))
                {
                    if ((ITR7.ITRScheduleJ.ScheduleJ_A2.ScheduleJ_A2Dtls != null))
                    {
                        i = 0;
                        foreach (var obj2 in ITR7.ITRScheduleJ.ScheduleJ_A2.ScheduleJ_A2Dtls)
                        {
                            if (i >= sprSchjA2_Sheet1.RowCount - 1)
                            {
                                sprSchjA2_Sheet1.RowCount += 1;
                            }
                            // Loan rows for part A2 are all written as cell values, and the
                            // financial year is again reduced to a number by Conversion.Val.
                            sprSchjA2_Sheet1.Cells[i, 0].Value = obj2.OpeningBlc;
                            sprSchjA2_Sheet1.Cells[i, 1].Value = obj2.LoanBorrow;
                            sprSchjA2_Sheet1.Cells[i, 2].Value = obj2.AppliedPY;
                            sprSchjA2_Sheet1.Cells[i, 3].Value = obj2.Repayment;
                            sprSchjA2_Sheet1.Cells[i, 4].Value = Conversion.Val(obj2.FinacialYr);
                            sprSchjA2_Sheet1.Cells[i, 5].Value = obj2.TotRepOfLoan;
                            sprSchjA2_Sheet1.Cells[i, 6].Value = obj2.ClosingBlc;

                            i += 1;
                        }
                    }
                }
                sprSchjA2_Change(null, null);
                if (!Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJUs11_5))
                {
                    if ((ITR7.ITRScheduleJ.ScheduleJUs11_5.ScheduleJUs11_5Dtls != null))
                    {
                        i = 0;
                        foreach (var obj3 in ITR7.ITRScheduleJ.ScheduleJUs11_5.ScheduleJUs11_5Dtls)
                        {
                            if (i >= sprschJB_Sheet1.RowCount - 1)
                            {
                                sprschJB_Sheet1.RowCount += 1;
                            }

                            // Only columns 0, 1 and 3 are filled for each investment; column 2 is
                            // not written here.
                            sprschJB_Sheet1.Cells[i, 0].Value = obj3.InvestementOutOff;
                            sprschJB_Sheet1.Cells[i, 1].Value = obj3.ModeOfInvestment;
                            sprschJB_Sheet1.Cells[i, 3].Value = obj3.AmtOfInvestment;

                            i += 1;
                        }
                    }
                }
                sprschJB_Change(null, null);
                if (!Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJUs13_3))
                {
                    if ((ITR7.ITRScheduleJ.ScheduleJUs13_3.ScheduleJUs13_3Dtls != null))
                    {
                        i = 0;
                        foreach (var obj4 in ITR7.ITRScheduleJ.ScheduleJUs13_3.ScheduleJUs13_3Dtls)
                        {
                            if (i >= sprSchKPartC_Sheet1.RowCount - 1)
                            {
                                sprSchKPartC_Sheet1.RowCount += 1;
                            }
                            // The company flag shows Yes only when the JSON value is exactly Y
                            // under a case-sensitive comparison. Any other value becomes No,
                            // including null, which CompareString treats as an empty string.
                            sprSchKPartC_Sheet1.Cells[i, 0].Text = obj4.NameAndAddress;
                            sprSchKPartC_Sheet1.Cells[i, 1].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(obj4.ConcernIsCompany, "Y", false) == 0, "Yes", "No"));
                            sprSchKPartC_Sheet1.Cells[i, 2].Text = Conversions.ToString(obj4.NoOfSharesHeld);
                            // The share class is written only when present, so a null leaves
                            // whatever the cell already held.
                            if(!Information.IsNothing(obj4.ClassOfSharesHeld)){
                                sprSchKPartC_Sheet1.Cells[i, 3].Text = obj4.ClassOfSharesHeld;
                            }
                            sprSchKPartC_Sheet1.Cells[i, 4].Value = obj4.NominalaValueOfInvestment;
                            sprSchKPartC_Sheet1.Cells[i, 5].Value = obj4.IncFromInvestment;
                            sprSchKPartC_Sheet1.Cells[i, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(obj4.PercentOfCapitalConcern, "Y", false) == 0, "Yes", "No"));

                            i += 1;
                        }
                    }
                    // These totals are inside the part check but outside the details check, so
                    // they are written even when the detail list is null.
                    txtSchKPartC.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalNoOfShares);
                    txtSchKPartC1.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalValueOfInvestment);
                    txtSchKPartC2.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalIncFromInvestment);
                }
                if (!Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJOtherInvstmts))
                {
                    if ((ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls != null))
                    {
                        i = 0;
                        foreach (var obj5 in ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls)
                        {
                            // Unlike the earlier loops, this growth test compares the list's
                            // Count, not the cursor, with the row count, so a row is added on
                            // every pass while Count >= RowCount - 1. Example: with Count 3 and
                            // RowCount 2, RowCount becomes 3, 4 and then 5 over the three passes.
                            if (ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls.Count >= sprSchKPartD_Sheet1.RowCount - 1)
                            {
                                sprSchKPartD_Sheet1.RowCount += 1;
                            }
                            sprSchKPartD_Sheet1.Cells[i, 0].Text = obj5.NameAndAddress;
                            // The same exact, case-sensitive Y test as in part C turns the company
                            // flag into Yes or No.
                            sprSchKPartD_Sheet1.Cells[i, 1].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(obj5.ConcernIsCompany, "Y", false) == 0, "Yes", "No"));
                            if(!Information.IsNothing(obj5.ClassOfSharesHeld)){
                                sprSchKPartD_Sheet1.Cells[i, 2].Text = obj5.ClassOfSharesHeld;
                            }
                            // In this grid the share class is in column 2 and the share count in
                            // column 3, the reverse of the part C grid.
                            sprSchKPartD_Sheet1.Cells[i, 3].Value = obj5.NoOfSharesHeld;
                            sprSchKPartD_Sheet1.Cells[i, 4].Value = obj5.NominalaValueOfInvestment;

                            i += 1;
                        }
                    }
                    // As in part C, these two totals come from the JSON and are set whenever the
                    // part object exists, even without details.
                    txtSchKPartD1.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.TotalNoOfShares);
                    txtSchKPartD2.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.TotalValueOfInvestment);
                }
                if (!Information.IsNothing(ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution))
                {
                    if ((ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls != null))
                    {
                        i = 0;
                        foreach (var obj6 in ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls)
                        {
                            // Uses the same Count-based growth test as part D, so rows are added
                            // on every pass while the list's Count is at least RowCount - 1.
                            if (ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls.Count >= sprSchKPartE_Sheet1.RowCount - 1)
                            {
                                sprSchKPartE_Sheet1.RowCount += 1;
                            }
                            sprSchKPartE_Sheet1.Cells[i, 0].Text = obj6.NameAndAddress;
                            // The contribution amounts are stored as numeric cell values, while
                            // the name and address go in as text.
                            sprSchKPartE_Sheet1.Cells[i, 1].Value = obj6.ValueOfContribution;
                            sprSchKPartE_Sheet1.Cells[i, 2].Value = obj6.ValueOfContributionObj;
                            sprSchKPartE_Sheet1.Cells[i, 3].Value = obj6.AmtInvestedUs11;
                            sprSchKPartE_Sheet1.Cells[i, 4].Value = obj6.BalIncUs11;

                            i += 1;
                        }
                    }
                    // The four totals are copied from the JSON whenever the voluntary contribution
                    // part exists, regardless of whether its detail list was present.
                    txtSchKPartE.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalValueOfContribution);
                    txtSchKPartE3.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalValOfContrbnAppdTwrdsObj);
                    txtSchKPartE1.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalAmtInvestedUs11);
                    txtSchKPartE2.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalBalIncUs11);
                }
            }
        }
    }
}
