/*
 * Copies schedules I, D, IA, DA and the parts of schedule J from a parsed ITR7 return object into
 * this form's grids and total text boxes, with one region per schedule. Each region checks its
 * container and its detail list for null, walks the list writing one item per grid row, and then
 * calls that grid's change handler with null arguments. The form-level field i is the row cursor
 * that every region shares, so each region sets it before its loop. The source object is only
 * read; nothing is written back to it.
 */
namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// A null section or list is skipped without error, and an empty list writes nothing. In
        /// most regions the handler call that follows the region still runs. Rows that a grid
        /// already holds beyond the number of imported items are not cleared here, so they keep
        /// their earlier contents.
        /// </summary>
        private void ImportSchedule_I_J_K(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
        {
            // _with4 is just another name for ITR7; every region reads its sections through it.
            var _with4 = ITR7;

            #region Import SCH IEA

            // Because || short-circuits, ScheduleI.ScheduleI is only read when ITRScheduleI is
            // non-null. If either one is null, the whole section is skipped.
            if (!(Microsoft.VisualBasic.Information.IsNothing((_with4.ITRScheduleI)) || Microsoft.VisualBasic.Information.IsNothing((_with4.ITRScheduleI.ScheduleI))))
            {
                // Setting the row count to seven gives rows 0 to 5 for the years 2018 to 2023,
                // plus a row 6 that this loop never writes. This only happens when the schedule is
                // present, so an absent schedule leaves the grid's row count as it was.
                sprAmtAccumulatedDetail_Sheet1.RowCount = 7;
                foreach (var _with5 in _with4.ITRScheduleI.ScheduleI)
                {
                    // Each year string is converted to a long and compared with AccumlatedYear,
                    // which gives every year a fixed row: 2018 goes to row 0, 2021 to row 3 and
                    // 2023 to row 5. Two items with the same year land on the same row, and the
                    // later one overwrites the earlier.
                    switch (_with5.AccumlatedYear)
                    {
                        case var @case when @case == Microsoft.VisualBasic.CompilerServices.Conversions.ToLong("2018"):
                            {
                                i = 0;
                                break;
                            }

                        case var case1 when case1 == Microsoft.VisualBasic.CompilerServices.Conversions.ToLong("2019"):
                            {
                                i = 1;
                                break;
                            }

                        case var case2 when case2 == Microsoft.VisualBasic.CompilerServices.Conversions.ToLong("2020"):
                            {
                                i = 2;
                                break;
                            }

                        case var case3 when case3 == Microsoft.VisualBasic.CompilerServices.Conversions.ToLong("2021"):
                            {
                                i = 3;
                                break;
                            }

                        case var case4 when case4 == Microsoft.VisualBasic.CompilerServices.Conversions.ToLong("2022"):
                            {
                                i = 4;
                                break;
                            }

                        case var case5 when case5 == Microsoft.VisualBasic.CompilerServices.Conversions.ToLong("2023"):
                            {
                                i = 5;
                                break;
                            }

                        // Any year outside 2018 to 2023 sets i to -1. The guard below then drops
                        // that item without touching the grid.
                        default:
                            {
                                i = -1;
                                break;
                            }
                    }

                    if (i != -1)
                    {
                        var _with6 = sprAmtAccumulatedDetail_Sheet1;
                        // Column 0 is not written here. Columns 1 to 14 take the item's fields in
                        // the order shown, and only column 2 is set through Text instead of Value.
                        _with6.Cells[i, 1].Value = _with5.AmountAccumlated;
                        _with6.Cells[i, 2].Text = _with5.AccumulationPurpose;
                        _with6.Cells[i, 3].Value = _with5.AmountAppliedPreviousYear;
                        _with6.Cells[i, 4].Value = _with5.BalanceAfterPY;
                        _with6.Cells[i, 5].Value = _with5.AmtTxdErlAssYr;
                        _with6.Cells[i, 6].Value = _with5.BalAvailApp;
                        _with6.Cells[i, 7].Value = _with5.AmountAppliedDuringYear;
                        _with6.Cells[i, 8].Value = _with5.AmountAppliedDuringYearOtherPurpose;
                        _with6.Cells[i, 9].Value = _with5.AmountCreditedTrust;
                        _with6.Cells[i, 10].Value = _with5.BalanceAmount;
                        _with6.Cells[i, 11].Value = _with5.AmountInvested;
                        _with6.Cells[i, 12].Value = _with5.AmountInvestedInOtherMode;
                        _with6.Cells[i, 13].Value = _with5.AmountNotUtilized;
                        _with6.Cells[i, 14].Value = _with5.AmountDeemedUs11;
                    }
                }
            }

            sprAmtAccumulatedDetail_Change(null, null);

            #endregion

            #region Schedule D

            if (!(Microsoft.VisualBasic.Information.IsNothing((_with4.ITRScheduleD)) || Microsoft.VisualBasic.Information.IsNothing((_with4.ITRScheduleD.ScheduleD))))
            {
                i = 0;
                foreach (var _with7 in _with4.ITRScheduleD.ScheduleD)
                {
                    var _with8 = sprScheduleD_Sheet1;
                    // Grows the sheet one row at a time so there is always at least one row after
                    // the row being written. For example, with RowCount 1: i=0 gives 0>=0, so
                    // RowCount becomes 2 and row 0 is filled; i=1 gives 1>=1, so RowCount becomes
                    // 3. With RowCount 5 and three items, no growth happens and rows 0 to 2 are
                    // filled.
                    if (i >= _with8.RowCount - 1)
                        _with8.RowCount += 1;
                    _with8.Cells[i, 0].Value = _with7.AppliedYear;
                    // AmountAppliedPY is placed in the cell as text through Conversions.ToString,
                    // while the neighbouring amount cells take the raw value.
                    _with8.Cells[i, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with7.AmountAppliedPY);
                    _with8.Cells[i, 2].Value = _with7.DeemedApplicationReason;
                    _with8.Cells[i, 3].Text = _with7.ReasonDesc;
                    _with8.Cells[i, 4].Value = _with7.OutOfDeemedAmtReqApp;
                    _with8.Cells[i, 5].Value = _with7.AmtTxdErlAssYr;
                    _with8.Cells[i, 6].Value = _with7.AmountToBeApplied;
                    _with8.Cells[i, 7].Value = _with7.AmountAppliedCurrAY;
                    _with8.Cells[i, 8].Value = _with7.AmountNotAppliedCurrAY;
                    _with8.Cells[i, 9].Value = _with7.BalanceAmount;
                    i += 1;
                }

                // The five totals are copied from the source object, not summed from the grid
                // rows. They are written only when both schedule D and its list are present;
                // otherwise the text boxes keep their earlier values.
                txtTotAmountAppliedPY.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with4.ITRScheduleD.TotAmountAppliedPY);
                txtTotAmountToBeApplied.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with4.ITRScheduleD.TotAmountToBeApplied);
                txtTotAmountAppliedCurrAY.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with4.ITRScheduleD.TotAmountAppliedCurrAY);
                txtTotAmountNotAppliedCurrAY.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with4.ITRScheduleD.TotAmountNotAppliedCurrAY);
                txtTotBalanceAmount.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with4.ITRScheduleD.TotBalanceAmount);
            }

            sprScheduleD_Change(null, null);

            #endregion

            #region Schedule_IA

            // Schedule IA uses the same pattern: column 0 holds the year of accumulation, columns
            // 1 to 4 hold one value per assessment year, and column 5 holds the total taken from
            // the source.
            if (!(Microsoft.VisualBasic.Information.IsNothing((_with4.ITRScheduleIA)) || Microsoft.VisualBasic.Information.IsNothing((_with4.ITRScheduleIA.YrOfAccDtls))))
            {
                i = 0;
                foreach (var _with9 in _with4.ITRScheduleIA.YrOfAccDtls)
                {
                    var _with10 = sprSchIA_Sheet1;
                    if (i >= _with10.RowCount - 1)
                        _with10.RowCount += 1;
                    _with10.Cells[i, 0].Value = _with9.YrOfAccumulationIA;
                    _with10.Cells[i, 1].Value = _with9.AssYr20_21;
                    _with10.Cells[i, 2].Value = _with9.AssYr21_22;
                    _with10.Cells[i, 3].Value = _with9.AssYr22_23;
                    _with10.Cells[i, 4].Value = _with9.AssYr23_24;
                    _with10.Cells[i, 5].Value = _with9.Total;
                    i += 1;
                }
            }

            sprSchIA_Change(null, null);


            #endregion

            #region Schedule_DA

            // Schedule DA has an extra column for assessment years prior to the current one,
            // placed before the four yearly columns. That shifts Total to column 6, one place to
            // the right of its position in the IA grid.
            if (!(Microsoft.VisualBasic.Information.IsNothing((_with4.ITRScheduleDA)) || Microsoft.VisualBasic.Information.IsNothing((_with4.ITRScheduleDA.YrOfAccumDtls))))
            {
                i = 0;
                foreach (var _with11 in _with4.ITRScheduleDA.YrOfAccumDtls)
                {
                    var _with12 = sprSchDA_Sheet1;
                    if (i >= _with12.RowCount - 1)
                        _with12.RowCount += 1;
                    _with12.Cells[i, 0].Value = _with11.YrOfAccumulationDA;
                    _with12.Cells[i, 1].Value = _with11.AssYrPriorToAY;
                    _with12.Cells[i, 2].Value = _with11.AssYr20_21;
                    _with12.Cells[i, 3].Value = _with11.AssYr21_22;
                    _with12.Cells[i, 4].Value = _with11.AssYr22_23;
                    _with12.Cells[i, 5].Value = _with11.AssYr23_24;
                    _with12.Cells[i, 6].Value = _with11.Total;
                    i += 1;
                }
            }

            sprSchDA_Change(null, null);


            #endregion

            #region Schedule_J

            #region Schedule_A1

            // All schedule J regions sit inside this check. When ITRScheduleJ is null, none of
            // their grids or text boxes are touched and, unlike the earlier regions, none of their
            // change handlers run.
            if (!(Microsoft.VisualBasic.Information.IsNothing((_with4.ITRScheduleJ))))
            {
                if (!(Microsoft.VisualBasic.Information.IsNothing((_with4.ITRScheduleJ.ScheduleJ_A1))))
                {
                    i = 0;
                    if (!(Microsoft.VisualBasic.Information.IsNothing((_with4.ITRScheduleJ.ScheduleJ_A1.ScheduleJ_A1Dtls))))
                    {
                        i = 0;
                        foreach (var _with13 in _with4.ITRScheduleJ.ScheduleJ_A1.ScheduleJ_A1Dtls)
                        {
                            // Part A1 of schedule J fills sprSchKPartB_Sheet1, and most of its
                            // amounts go in as text through Conversions.ToString.
                            var _with14 = sprSchKPartB_Sheet1;
                            if (i >= _with14.RowCount - 1)
                                _with14.RowCount += 1;
                            _with14.Cells[i, 0].Value = _with13.CorpusDonation;
                            _with14.Cells[i, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with13.OpeningBlc);
                            _with14.Cells[i, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with13.ReceivedCorpus);
                            _with14.Cells[i, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with13.AppliedPY);
                            _with14.Cells[i, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with13.AmtDepositedBack);
                            _with14.Cells[i, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with13.TotAmtDepositedBack);
                            // Conversion.Val reads the leading numeric part of its argument and
                            // returns a double. Text that starts with 2022 followed by a
                            // non-numeric character yields 2022, and text with no leading number
                            // yields 0.
                            _with14.Cells[i, 6].Value = (Microsoft.VisualBasic.Conversion.Val(_with13.FinacialYr));
                            _with14.Cells[i, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with13.ClosingBlc);
                            _with14.Cells[i, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with13.Investment_11_5);
                            _with14.Cells[i, 9].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with13.AmtTxdAssYr22_23);
                            _with14.Cells[i, 10].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with13.Investment_11_5_Other);
                            i += 1;
                        }
                    }
                }

                // Runs whenever ITRScheduleJ exists, even if ScheduleJ_A1 or its detail list is
                // null.
                sprSchKPartB_Change(null, null);


                #endregion

                #region Schedule_A2

                if (!(Microsoft.VisualBasic.Information.IsNothing((_with4.ITRScheduleJ.ScheduleJ_A2))))
                {
                    if (!(Microsoft.VisualBasic.Information.IsNothing((_with4.ITRScheduleJ.ScheduleJ_A2.ScheduleJ_A2Dtls))))
                    {
                        i = 0;
                        foreach (var _with15 in _with4.ITRScheduleJ.ScheduleJ_A2.ScheduleJ_A2Dtls)
                        {
                            var _with16 = sprSchjA2_Sheet1;
                            if (i >= _with16.RowCount - 1)
                                _with16.RowCount += 1;
                            _with16.Cells[i, 0].Value = _with15.OpeningBlc;
                            _with16.Cells[i, 1].Value = _with15.LoanBorrow;
                            _with16.Cells[i, 2].Value = _with15.AppliedPY;
                            _with16.Cells[i, 3].Value = _with15.Repayment;
                            // The financial year again goes through Val, so a non-numeric year
                            // becomes 0 in column 4.
                            _with16.Cells[i, 4].Value = (Microsoft.VisualBasic.Conversion.Val(_with15.FinacialYr));
                            _with16.Cells[i, 5].Value = _with15.TotRepOfLoan;
                            _with16.Cells[i, 6].Value = _with15.ClosingBlc;
                            i += 1;
                        }
                    }
                }

                sprSchjA2_Change(null, null);


                #endregion

                #region Schedule_11_5

                if (!(Microsoft.VisualBasic.Information.IsNothing((_with4.ITRScheduleJ.ScheduleJUs11_5))))
                {
                    if (!(Microsoft.VisualBasic.Information.IsNothing((_with4.ITRScheduleJ.ScheduleJUs11_5.ScheduleJUs11_5Dtls))))
                    {
                        i = 0;
                        foreach (var _with17 in _with4.ITRScheduleJ.ScheduleJUs11_5.ScheduleJUs11_5Dtls)
                        {
                            // Only columns 0, 1 and 3 are filled. Column 2 is not written here and
                            // keeps whatever it held before.
                            var _with18 = sprschJB_Sheet1;
                            if (i >= _with18.RowCount - 1)
                                _with18.RowCount += 1;
                            _with18.Cells[i, 0].Value = _with17.InvestementOutOff;
                            _with18.Cells[i, 1].Value = _with17.ModeOfInvestment;
                            _with18.Cells[i, 3].Value = _with17.AmtOfInvestment;
                            i += 1;
                        }
                    }
                }

                // As with the other schedule J parts, this handler runs as long as ITRScheduleJ
                // exists, whether or not the 11(5) section or its list is present.
                sprschJB_Change(null, null);


                #endregion

                #region Schedule_13_3

                if (!(Microsoft.VisualBasic.Information.IsNothing((_with4.ITRScheduleJ.ScheduleJUs13_3))))
                {
                    if (!(Microsoft.VisualBasic.Information.IsNothing((_with4.ITRScheduleJ.ScheduleJUs13_3.ScheduleJUs13_3Dtls))))
                    {
                        i = 0;
                        foreach (var _with19 in _with4.ITRScheduleJ.ScheduleJUs13_3.ScheduleJUs13_3Dtls)
                        {
                            var _with20 = sprSchKPartC_Sheet1;
                            if (i >= _with20.RowCount - 1)
                                _with20.RowCount += 1;
                            _with20.Cells[i, 0].Text = _with19.NameAndAddress;
                            // CompareString with false does a case-sensitive comparison that
                            // treats null as an empty string. So "Y" shows as Yes, while "y", "N",
                            // an empty value or null all show as No. IIf returns an object, which
                            // is then converted to text.
                            _with20.Cells[i, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Interaction.IIf(Microsoft.VisualBasic.CompilerServices.Operators.CompareString(_with19.ConcernIsCompany, "Y", false) == 0, "Yes", "No"));
                            _with20.Cells[i, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with19.NoOfSharesHeld);
                            // When ClassOfSharesHeld is null, the cell is left unwritten and keeps
                            // its earlier text instead of being cleared.
                            if (!Microsoft.VisualBasic.Information.IsNothing((_with19.ClassOfSharesHeld)))
                            {
                                _with20.Cells[i, 3].Text = _with19.ClassOfSharesHeld;
                            }

                            _with20.Cells[i, 4].Value = _with19.NominalaValueOfInvestment;
                            _with20.Cells[i, 5].Value = _with19.IncFromInvestment;
                            _with20.Cells[i, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Interaction.IIf(Microsoft.VisualBasic.CompilerServices.Operators.CompareString(_with19.PercentOfCapitalConcern, "Y", false) == 0, "Yes", "No"));
                            i += 1;
                        }
                    }

                    // These three totals are written whenever ScheduleJUs13_3 exists, even when
                    // its detail list is null. No change handler is called for this grid in this
                    // method.
                    txtSchKPartC.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with4.ITRScheduleJ.ScheduleJUs13_3.TotalNoOfShares);
                    txtSchKPartC1.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with4.ITRScheduleJ.ScheduleJUs13_3.TotalValueOfInvestment);
                    txtSchKPartC2.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with4.ITRScheduleJ.ScheduleJUs13_3.TotalIncFromInvestment);
                }


                #endregion

                #region Schedule_J_OtherInvstmt

                if (!(Microsoft.VisualBasic.Information.IsNothing((_with4.ITRScheduleJ.ScheduleJOtherInvstmts))))
                {
                    if (!(Microsoft.VisualBasic.Information.IsNothing((_with4.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls))))
                    {
                        i = 0;
                        foreach (var _with21 in _with4.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls)
                        {
                            var _with22 = sprSchKPartD_Sheet1;
                            if (i >= _with22.RowCount - 1)
                                _with22.RowCount += 1;
                            _with22.Cells[i, 0].Text = _with21.NameAndAddress;
                            // Same case-sensitive Y test as in the 13(3) grid: only an exact "Y"
                            // gives Yes.
                            _with22.Cells[i, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Interaction.IIf(Microsoft.VisualBasic.CompilerServices.Operators.CompareString(_with21.ConcernIsCompany, "Y", false) == 0, "Yes", "No"));
                            // A null class of shares leaves column 2 unwritten, as in the 13(3)
                            // region.
                            if (!Microsoft.VisualBasic.Information.IsNothing((_with21.ClassOfSharesHeld)))
                            {
                                _with22.Cells[i, 2].Text = _with21.ClassOfSharesHeld;
                            }

                            _with22.Cells[i, 3].Value = _with21.NoOfSharesHeld;
                            _with22.Cells[i, 4].Value = _with21.NominalaValueOfInvestment;
                            i += 1;
                        }
                    }

                    // Two totals come from the source whenever ScheduleJOtherInvstmts exists,
                    // whether or not its detail list was present.
                    txtSchKPartD1.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with4.ITRScheduleJ.ScheduleJOtherInvstmts.TotalNoOfShares);
                    txtSchKPartD2.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with4.ITRScheduleJ.ScheduleJOtherInvstmts.TotalValueOfInvestment);
                }


                #endregion

                #region Schedule_J_VoluntaryContribution

                if (!(Microsoft.VisualBasic.Information.IsNothing((_with4.ITRScheduleJ.ScheduleJVoluntaryContribution))))
                {
                    if (!(Microsoft.VisualBasic.Information.IsNothing((_with4.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls))))
                    {
                        i = 0;
                        foreach (var _with23 in _with4.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls)
                        {
                            // Each voluntary contribution row holds the name and address as text
                            // and four amounts as values, in columns 0 to 4.
                            var _with24 = sprSchKPartE_Sheet1;
                            if (i >= _with24.RowCount - 1)
                                _with24.RowCount += 1;
                            _with24.Cells[i, 0].Text = _with23.NameAndAddress;
                            _with24.Cells[i, 1].Value = _with23.ValueOfContribution;
                            _with24.Cells[i, 2].Value = _with23.ValueOfContributionObj;
                            _with24.Cells[i, 3].Value = _with23.AmtInvestedUs11;
                            _with24.Cells[i, 4].Value = _with23.BalIncUs11;
                            i += 1;
                        }
                    }

                    // The text box suffixes do not follow the field order. The total applied
                    // towards objects goes to txtSchKPartE3, and the invested and balance totals
                    // go to E1 and E2. All four are written only when the voluntary contribution
                    // section exists.
                    txtSchKPartE.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with4.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalValueOfContribution);
                    txtSchKPartE3.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with4.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalValOfContrbnAppdTwrdsObj);
                    txtSchKPartE1.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with4.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalAmtInvestedUs11);
                    txtSchKPartE2.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(_with4.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalBalIncUs11);
                }
            }

            #endregion

            #endregion
        }

    }
}
