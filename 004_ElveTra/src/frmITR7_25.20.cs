/*
 * Copies the schedules of a deserialized ITR7 JSON object into the form's FarPoint spread grids
 * and total text boxes. It runs in a fixed order: Schedule I, D, IA and DA, then the Schedule J
 * sub-parts (A1, A2, investments under 11(5), 13(3), other investments and voluntary
 * contributions). After each block it calls that grid's Change handler with null sender and
 * arguments. The class-level field i serves as the shared row cursor and is reset before each
 * list. Any section, or list within it, that is null is skipped. Cells the JSON does not supply
 * keep whatever they already held.
 */
using System;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex.API21;
using ElveTra;




namespace ElveTra
{
	public partial class frmITR7_25 : System.Windows.Forms.Form
	{

		/// <summary>
		/// Fills the grids from ITR7, which is passed by ref but only read here. Each list is
		/// written row by row from row 0.
		/// </summary>
		private void ImportSchedule_I_J_K(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
		{
			if (!(ITR7.ITRScheduleI == null) && !(ITR7.ITRScheduleI.ScheduleI == null))
			{
				sprAmtAccumulatedDetail_Sheet1.RowCount = 7;
				foreach (var item in ITR7.ITRScheduleI.ScheduleI)
				{
					long accumlatedYear = item.AccumlatedYear;
					// Each Conversion.Val call on a year string, once rounded and cast, gives that
					// year as a long, so years 2019 to 2024 map to rows 0 to 5. For example, an
					// AccumlatedYear of 2021 sets i to 2, so that item fills row 2. Any other year
					// gives -1 and the item is dropped. Two items with the same year write the
					// same row, and the later one wins.
					if (accumlatedYear == (long)Math.Round(Conversion.Val("2019")))
						i = 0;
					else if (accumlatedYear == (long)Math.Round(Conversion.Val("2020")))
						i = 1;
					else if (accumlatedYear == (long)Math.Round(Conversion.Val("2021")))
						i = 2;
					else if (accumlatedYear == (long)Math.Round(Conversion.Val("2022")))
						i = 3;
					else if (accumlatedYear == (long)Math.Round(Conversion.Val("2023")))
						i = 4;
					else if (accumlatedYear == (long)Math.Round(Conversion.Val("2024")))
						i = 5;
					else
						i = -1;
					if (i != -1)
					{
						// Only columns 1 to 14 are written, so column 0 keeps its existing
						// content. The purpose goes in as Text, while the amounts go in as Value.
						sprAmtAccumulatedDetail_Sheet1.Cells[i, 1].Value = item.AmountAccumlated;
						sprAmtAccumulatedDetail_Sheet1.Cells[i, 2].Text = item.AccumulationPurpose;
						sprAmtAccumulatedDetail_Sheet1.Cells[i, 3].Value = item.AmountAppliedPreviousYear;
						sprAmtAccumulatedDetail_Sheet1.Cells[i, 4].Value = item.BalanceAfterPY;
						sprAmtAccumulatedDetail_Sheet1.Cells[i, 5].Value = item.AmtTxdErlAssYr;
						sprAmtAccumulatedDetail_Sheet1.Cells[i, 6].Value = item.BalAvailApp;
						sprAmtAccumulatedDetail_Sheet1.Cells[i, 7].Value = item.AmountAppliedDuringYear;
						sprAmtAccumulatedDetail_Sheet1.Cells[i, 8].Value = item.AmountAppliedDuringYearOtherPurpose;
						sprAmtAccumulatedDetail_Sheet1.Cells[i, 9].Value = item.AmountCreditedTrust;
						sprAmtAccumulatedDetail_Sheet1.Cells[i, 10].Value = item.BalanceAmount;
						sprAmtAccumulatedDetail_Sheet1.Cells[i, 11].Value = item.AmountInvested;
						sprAmtAccumulatedDetail_Sheet1.Cells[i, 12].Value = item.AmountInvestedInOtherMode;
						sprAmtAccumulatedDetail_Sheet1.Cells[i, 13].Value = item.AmountNotUtilized;
						sprAmtAccumulatedDetail_Sheet1.Cells[i, 14].Value = item.AmountDeemedUs11;
					}
				}
			}

			sprAmtAccumulatedDetail_Change(null, null);

			if (!(ITR7.ITRScheduleD == null) && !(ITR7.ITRScheduleD.ScheduleD == null))
			{
				i = 0;
				foreach (var ScheduleD in ITR7.ITRScheduleD.ScheduleD)
				{
					// A row is added once i reaches the last row, which keeps one spare row after
					// the filled ones. For example, with RowCount 3 and i = 2, the test 2 >= 2
					// raises RowCount to 4; row 2 is then filled and row 3 stays blank.
					if (i >= sprScheduleD_Sheet1.RowCount - 1)
						sprScheduleD_Sheet1.RowCount += 1;
					sprScheduleD_Sheet1.Cells[i, 0].Value = ScheduleD.AppliedYear;
					sprScheduleD_Sheet1.Cells[i, 1].Text = Conversions.ToString(ScheduleD.AmountAppliedPY);
					sprScheduleD_Sheet1.Cells[i, 2].Value = ScheduleD.DeemedApplicationReason;
					sprScheduleD_Sheet1.Cells[i, 3].Text = ScheduleD.ReasonDesc;
					sprScheduleD_Sheet1.Cells[i, 4].Value = ScheduleD.OutOfDeemedAmtReqApp;
					sprScheduleD_Sheet1.Cells[i, 5].Value = ScheduleD.AmtTxdErlAssYr;
					sprScheduleD_Sheet1.Cells[i, 6].Value = ScheduleD.AmountToBeApplied;
					sprScheduleD_Sheet1.Cells[i, 7].Value = ScheduleD.AmountAppliedCurrAY;
					sprScheduleD_Sheet1.Cells[i, 8].Value = ScheduleD.AmountNotAppliedCurrAY;
					sprScheduleD_Sheet1.Cells[i, 9].Value = ScheduleD.BalanceAmount;
					i += 1;
				}
				// These totals are copied from the JSON as given. They are not summed from the
				// rows written above.
				txtTotAmountAppliedPY.Text = Conversions.ToString(ITR7.ITRScheduleD.TotAmountAppliedPY);
				txtTotAmountToBeApplied.Text = Conversions.ToString(ITR7.ITRScheduleD.TotAmountToBeApplied);
				txtTotAmountAppliedCurrAY.Text = Conversions.ToString(ITR7.ITRScheduleD.TotAmountAppliedCurrAY);
				txtTotAmountNotAppliedCurrAY.Text = Conversions.ToString(ITR7.ITRScheduleD.TotAmountNotAppliedCurrAY);
				txtTotBalanceAmount.Text = Conversions.ToString(ITR7.ITRScheduleD.TotBalanceAmount);
			}

			// This call follows the same pattern as Schedule I: it runs whether or not Schedule D
			// data was present.
			sprScheduleD_Change(null, null);

			if (!(ITR7.ITRScheduleIA == null) && !(ITR7.ITRScheduleIA.YrOfAccDtls == null))
			{
				i = 0;
				foreach (var YrOfAccDtls in ITR7.ITRScheduleIA.YrOfAccDtls)
				{
					if (i >= sprSchIA_Sheet1.RowCount - 1)
						sprSchIA_Sheet1.RowCount += 1;
					// Column 0 holds the year of accumulation. Columns 1 to 4 hold one amount per
					// assessment year, and column 5 holds the row total from the JSON.
					sprSchIA_Sheet1.Cells[i, 0].Value = YrOfAccDtls.YrOfAccumulationIA;
					sprSchIA_Sheet1.Cells[i, 1].Value = YrOfAccDtls.AssYr21_22;
					sprSchIA_Sheet1.Cells[i, 2].Value = YrOfAccDtls.AssYr22_23;
					sprSchIA_Sheet1.Cells[i, 3].Value = YrOfAccDtls.AssYr23_24;
					sprSchIA_Sheet1.Cells[i, 4].Value = YrOfAccDtls.AssYr24_25;
					sprSchIA_Sheet1.Cells[i, 5].Value = YrOfAccDtls.Total;
					i += 1;
				}
				// The grand total is taken from the JSON rather than computed from the IA rows.
				txtTotIA.Text = Conversions.ToString(ITR7.ITRScheduleIA.GrandTotal);
			}

			sprSchIA_Change(null, null);
			if (!(ITR7.ITRScheduleDA == null) && !(ITR7.ITRScheduleDA.YrOfAccumDtls == null))
			{
				i = 0;
				foreach (var YrOfAccumDtls in ITR7.ITRScheduleDA.YrOfAccumDtls)
				{
					if (i >= sprSchDA_Sheet1.RowCount - 1)
						sprSchDA_Sheet1.RowCount += 1;
					// The DA grid has one more amount column than IA, for the years before the
					// listed assessment years. That shifts the later columns right by one.
					sprSchDA_Sheet1.Cells[i, 0].Value = YrOfAccumDtls.YrOfAccumulationDA;
					sprSchDA_Sheet1.Cells[i, 1].Value = YrOfAccumDtls.AssYrPriorToAY;
					sprSchDA_Sheet1.Cells[i, 2].Value = YrOfAccumDtls.AssYr21_22;
					sprSchDA_Sheet1.Cells[i, 3].Value = YrOfAccumDtls.AssYr22_23;
					sprSchDA_Sheet1.Cells[i, 4].Value = YrOfAccumDtls.AssYr23_24;
					sprSchDA_Sheet1.Cells[i, 5].Value = YrOfAccumDtls.AssYr24_25;
					sprSchDA_Sheet1.Cells[i, 6].Value = YrOfAccumDtls.Total;
					i += 1;
				}
				txtTotDA.Text = Conversions.ToString(ITR7.ITRScheduleDA.GrandTotal);
			}

			sprSchDA_Change(null, null);
			// Every Schedule J block, including its Change handler calls, sits inside this check.
			// If ITRScheduleJ is null, none of those grids or handlers are touched.
			if (!(ITR7.ITRScheduleJ == null))
			{
				if (!(ITR7.ITRScheduleJ.ScheduleJ_A1 == null))
				{
					i = 0;
					if (!(ITR7.ITRScheduleJ.ScheduleJ_A1.ScheduleJ_A1Dtls == null))
					{
						i = 0;
						foreach (var ScheduleJ_A1 in ITR7.ITRScheduleJ.ScheduleJ_A1.ScheduleJ_A1Dtls)
						{
							if (i >= sprSchKPartB_Sheet1.RowCount - 1)
								sprSchKPartB_Sheet1.RowCount += 1;
							// Trim removes only leading and trailing parentheses. For example,
							// "(a)" becomes "a", while "a (b) c" is unchanged.
							sprSchKPartB_Sheet1.Cells[i, 0].Value = ScheduleJ_A1.CorpusDonation.Trim('(', ')');
							sprSchKPartB_Sheet1.Cells[i, 1].Text = Conversions.ToString(ScheduleJ_A1.OpeningBlc);
							sprSchKPartB_Sheet1.Cells[i, 2].Text = Conversions.ToString(ScheduleJ_A1.ReceivedCorpus);
							sprSchKPartB_Sheet1.Cells[i, 3].Text = Conversions.ToString(ScheduleJ_A1.AppliedPY);
							sprSchKPartB_Sheet1.Cells[i, 4].Text = Conversions.ToString(ScheduleJ_A1.AmtDepositedBack);
							sprSchKPartB_Sheet1.Cells[i, 5].Text = Conversions.ToString(ScheduleJ_A1.TotAmtDepositedBack);
							// Conversion.Val reads the leading number of the financial year text
							// and stops at the first character it cannot parse. For example,
							// "2022-23" becomes 2022.
							sprSchKPartB_Sheet1.Cells[i, 6].Value = Conversion.Val(ScheduleJ_A1.FinacialYr);
							sprSchKPartB_Sheet1.Cells[i, 7].Text = Conversions.ToString(ScheduleJ_A1.ClosingBlc);
							sprSchKPartB_Sheet1.Cells[i, 8].Text = Conversions.ToString(ScheduleJ_A1.Investment_11_5);
							sprSchKPartB_Sheet1.Cells[i, 9].Text = Conversions.ToString(ScheduleJ_A1.AmtTxdAssYr22_23);
							sprSchKPartB_Sheet1.Cells[i, 10].Text = Conversions.ToString(ScheduleJ_A1.Investment_11_5_Other);

							i += 1;
						}
					}

				}

				// This runs whenever Schedule J exists, even if A1 or its details are null.
				sprSchKPartB_Change(null, null);
				if (!(ITR7.ITRScheduleJ.ScheduleJ_A2 == null) && !(ITR7.ITRScheduleJ.ScheduleJ_A2.ScheduleJ_A2Dtls == null))
				{
					i = 0;
					foreach (var ScheduleJ_A2 in ITR7.ITRScheduleJ.ScheduleJ_A2.ScheduleJ_A2Dtls)
					{
						if (i >= sprSchjA2_Sheet1.RowCount - 1)
							sprSchjA2_Sheet1.RowCount += 1;
						sprSchjA2_Sheet1.Cells[i, 0].Value = ScheduleJ_A2.OpeningBlc;
						sprSchjA2_Sheet1.Cells[i, 1].Value = ScheduleJ_A2.LoanBorrow;
						sprSchjA2_Sheet1.Cells[i, 2].Value = ScheduleJ_A2.AppliedPY;
						sprSchjA2_Sheet1.Cells[i, 3].Value = ScheduleJ_A2.Repayment;
						// The financial year is parsed with Val in the same way as in the A1 grid,
						// so only its leading number is stored.
						sprSchjA2_Sheet1.Cells[i, 4].Value = Conversion.Val(ScheduleJ_A2.FinacialYr);
						sprSchjA2_Sheet1.Cells[i, 5].Value = ScheduleJ_A2.TotRepOfLoan;
						sprSchjA2_Sheet1.Cells[i, 6].Value = ScheduleJ_A2.ClosingBlc;
						i += 1;
					}
				}

				sprSchjA2_Change(null, null);

				if (!(ITR7.ITRScheduleJ.ScheduleJUs11_5 == null) && !(ITR7.ITRScheduleJ.ScheduleJUs11_5.ScheduleJUs11_5Dtls == null))
				{
					i = 0;
					foreach (var ScheduleJUs11_5 in ITR7.ITRScheduleJ.ScheduleJUs11_5.ScheduleJUs11_5Dtls)
					{
						if (i >= sprschJB_Sheet1.RowCount - 1)
							sprschJB_Sheet1.RowCount += 1;
						sprschJB_Sheet1.Cells[i, 0].Value = ScheduleJUs11_5.InvestementOutOff.Trim('(', ')');
						sprschJB_Sheet1.Cells[i, 1].Value = ScheduleJUs11_5.ModeOfInvestment.Trim('(', ')');
						// Column 2 of this grid is skipped and keeps whatever it held.
						sprschJB_Sheet1.Cells[i, 3].Value = ScheduleJUs11_5.AmtOfInvestment;
						i += 1;
					}
				}

				sprschJB_Change(null, null);
				if (!(ITR7.ITRScheduleJ.ScheduleJUs13_3 == null))
				{
					if (!(ITR7.ITRScheduleJ.ScheduleJUs13_3.ScheduleJUs13_3Dtls == null))
					{
						i = 0;
						foreach (var ScheduleJUs13_3 in ITR7.ITRScheduleJ.ScheduleJUs13_3.ScheduleJUs13_3Dtls)
						{
							if (i >= sprSchKPartC_Sheet1.RowCount - 1)
								sprSchKPartC_Sheet1.RowCount += 1;
							sprSchKPartC_Sheet1.Cells[i, 0].Text = ScheduleJUs13_3.NameAndAddress;
							// CompareString with textCompare false is a binary comparison. So only
							// an exact "Y" shows "Yes"; "y", other text or null show "No".
							sprSchKPartC_Sheet1.Cells[i, 1].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ScheduleJUs13_3.ConcernIsCompany, "Y", false) == 0, "Yes", "No"));
							sprSchKPartC_Sheet1.Cells[i, 2].Text = Conversions.ToString(ScheduleJUs13_3.NoOfSharesHeld);
							// A null share class leaves the cell as it was instead of writing an
							// empty value.
							if (!(ScheduleJUs13_3.ClassOfSharesHeld == null))
							{
								sprSchKPartC_Sheet1.Cells[i, 3].Text = ScheduleJUs13_3.ClassOfSharesHeld;
							}
							sprSchKPartC_Sheet1.Cells[i, 4].Value = ScheduleJUs13_3.NominalaValueOfInvestment;
							sprSchKPartC_Sheet1.Cells[i, 5].Value = ScheduleJUs13_3.IncFromInvestment;
							sprSchKPartC_Sheet1.Cells[i, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ScheduleJUs13_3.PercentOfCapitalConcern, "Y", false) == 0, "Yes", "No"));
							i += 1;
						}
					}
					// These three totals are written whenever the 13(3) block exists, even when
					// its detail list is null.
					txtSchKPartC.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalNoOfShares);
					txtSchKPartC1.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalValueOfInvestment);
					txtSchKPartC2.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalIncFromInvestment);
				}

				if (!(ITR7.ITRScheduleJ.ScheduleJOtherInvstmts == null))
				{
					if (!(ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls == null))
					{
						i = 0;
						foreach (var ScheduleJOtherInvstmtsDtls in ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls)
						{
							if (ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls.Count >= sprSchKPartD_Sheet1.RowCount - 1)
								sprSchKPartD_Sheet1.RowCount += 1;
							sprSchKPartD_Sheet1.Cells[i, 0].Text = ScheduleJOtherInvstmtsDtls.NameAndAddress;
							// The same exact-"Y" rule as in the 13(3) grid decides between "Yes"
							// and "No".
							sprSchKPartD_Sheet1.Cells[i, 1].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ScheduleJOtherInvstmtsDtls.ConcernIsCompany, "Y", false) == 0, "Yes", "No"));
							if (!(ScheduleJOtherInvstmtsDtls.ClassOfSharesHeld == null))
							{
								sprSchKPartD_Sheet1.Cells[i, 2].Text = ScheduleJOtherInvstmtsDtls.ClassOfSharesHeld;
							}
							sprSchKPartD_Sheet1.Cells[i, 3].Value = ScheduleJOtherInvstmtsDtls.NoOfSharesHeld;
							sprSchKPartD_Sheet1.Cells[i, 4].Value = ScheduleJOtherInvstmtsDtls.NominalaValueOfInvestment;
							i += 1;
						}
					}
					// Only share count and investment value totals are shown for other
					// investments. No income total is written.
					txtSchKPartD1.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.TotalNoOfShares);
					txtSchKPartD2.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.TotalValueOfInvestment);
				}

				if (!(ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution == null))
				{
					if (!(ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls == null))
					{
						i = 0;
						foreach (var ScheduleJVoluntaryContributionDtls in ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls)
						{
							if (ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls.Count >= sprSchKPartE_Sheet1.RowCount - 1)
								sprSchKPartE_Sheet1.RowCount += 1;
							sprSchKPartE_Sheet1.Cells[i, 0].Text = ScheduleJVoluntaryContributionDtls.NameAndAddress;
							sprSchKPartE_Sheet1.Cells[i, 1].Value = ScheduleJVoluntaryContributionDtls.ValueOfContribution;
							sprSchKPartE_Sheet1.Cells[i, 2].Value = ScheduleJVoluntaryContributionDtls.ValueOfContributionObj;
							sprSchKPartE_Sheet1.Cells[i, 3].Value = ScheduleJVoluntaryContributionDtls.AmtInvestedUs11;
							sprSchKPartE_Sheet1.Cells[i, 4].Value = ScheduleJVoluntaryContributionDtls.BalIncUs11;
							i += 1;
						}
					}
					// These four totals are copied from the JSON and written even when the
					// contribution detail list is null.
					txtSchKPartE.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalValueOfContribution);
					txtSchKPartE3.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalValOfContrbnAppdTwrdsObj);
					txtSchKPartE1.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalAmtInvestedUs11);
					txtSchKPartE2.Text = Conversions.ToString(ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalBalIncUs11);
				}
			}
		}
	}
}
