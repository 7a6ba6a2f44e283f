/*
 * Builds the Schedule I, IA, D, DA and J sections of an ITR7 return object from the form's
 * spreadsheet grids and total text boxes. GenerateSchedule_I_D_J reads each grid from row 0 to
 * NonEmptyRowCount - 1 and turns each row into a new detail object added to a fresh list. After
 * each grid it copies that section's totals from text boxes, not from sums of the rows. Numbers go
 * through Conversion.Val and Math.Round into long, so blank or non-numeric cells become 0. Each
 * section object is replaced on every call, and the loop counters i and j are declared outside the
 * method, so they are shared with the rest of the form.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using Newtonsoft.Json;
using global::System.Net;
using ElvaTec;
using Newtonsoft.Json.Linq;
using Microsoft.Office.Interop.Word;
using static BriteRex.API21.ITR7U_24MainJson;
using System.Net.NetworkInformation;
using System.Security.Cryptography;
using System.Net.Sockets;
using FarPoint.Win.Spread.CellType;
using System.Drawing.Printing;


namespace ElveTra
{
	public partial class frmITR7U_24 : System.Windows.Forms.Form
	{


		/// <summary>
		/// Fills the sections of ITR7 in place, one after another. Each section object is created
		/// before its list and totals are set, because every later assignment goes through it.
		/// Nothing is returned; the caller reads the result from the ITR7 it passed in.
		/// </summary>
		private void GenerateSchedule_I_D_J(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
		{

			ITR7.ITRScheduleI = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleIJson();
			// The non-short-circuit | evaluates every Val call, and the test covers txtAccumulate2
			// and txtAccumulate4 through txtAccumulate13. When all of them are zero, the ScheduleI
			// list is never created and stays unset, while the totals below are still written.
			if(Conversion.Val(txtAccumulate2.Text) != 0 | Conversion.Val(txtAccumulate4.Text) != 0 | Conversion.Val(txtAccumulate5.Text) != 0 | Conversion.Val(txtAccumulate6.Text) != 0 | Conversion.Val(txtAccumulate7.Text) != 0 | Conversion.Val(txtAccumulate8.Text) != 0 | Conversion.Val(txtAccumulate9.Text) != 0 | Conversion.Val(txtAccumulate10.Text) != 0 | Conversion.Val(txtAccumulate11.Text) != 0 | Conversion.Val(txtAccumulate12.Text) != 0 | Conversion.Val(txtAccumulate13.Text) != 0)
			{
				// This is the only detail list in the method created under a condition. Every
				// other list is always created, so an empty grid gives an empty list there rather
				// than none.
				ITR7.ITRScheduleI.ScheduleI = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleIJson.ScheduleIJson>();
				// When the grid has no data, loopTo is -1 and the loop body never runs. The shared
				// counter i is left at the last value it reached.
				int loopTo = sprAmtAccumulatedDetail_Sheet1.NonEmptyRowCount - 1;
				for (i = 0; i <= loopTo; i++)
				{
					BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleIJson.ScheduleIJson ScheduleI = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleIJson.ScheduleIJson();
					// The year is read in one of two ways. Trimmed text longer than five
					// characters keeps only the leading number of its first four characters, so
					// "2019-20" becomes 2019. Shorter text goes straight to Conversions.ToLong, so
					// it must be a number. IIf evaluates both branches before choosing one.
					ScheduleI.AccumlatedYear = Conversions.ToLong(Interaction.IIf(sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text.Trim().Length > 5, Conversion.Val(Strings.Left(sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text, 4)), sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text));
					// Val reads only the leading number of the value, and empty input gives 0.
					// Math.Round uses banker's rounding before the cast, so 2.5 becomes 2 and 3.5
					// becomes 4.
					ScheduleI.AmountAccumlated = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 1].Value));
					// The purpose is taken as the cell's displayed text with no trimming, unlike
					// the numeric columns, which go through Val.
					ScheduleI.AccumulationPurpose = sprAmtAccumulatedDetail_Sheet1.Cells[i, 2].Text;
					ScheduleI.AmountAppliedPreviousYear = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 3].Value));
					ScheduleI.BalanceAfterPY = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 4].Value));
					ScheduleI.AmtTxdErlAssYr = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 5].Value));
					ScheduleI.BalAvailApp = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 6].Value));
					ScheduleI.AmountAppliedDuringYear = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 7].Value));
					ScheduleI.AmountAppliedDuringYearOtherPurpose = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 8].Value));
					ScheduleI.AmountCreditedTrust = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 9].Value));
					ScheduleI.BalanceAmount = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 10].Value));
					ScheduleI.AmountInvested = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 11].Value));
					ScheduleI.AmountInvestedInOtherMode = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 12].Value));
					ScheduleI.AmountNotUtilized = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 13].Value));
					ScheduleI.AmountDeemedUs11 = (long)Math.Round(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 14].Value));

					// Rows are added in grid order, so the list order matches the on-screen row
					// order.
					ITR7.ITRScheduleI.ScheduleI.Add(ScheduleI);
				}


			}
			// The totals come from the summary text boxes as displayed. Nothing here checks them
			// against the rows added above.
			ITR7.ITRScheduleI.TotAmountAccumlated = (long)Math.Round(Conversion.Val(txtAccumulate2.Text));
			ITR7.ITRScheduleI.TotAmountAppliedPreviousYear = (long)Math.Round(Conversion.Val(txtAccumulate4.Text));
			ITR7.ITRScheduleI.TotBalanceAfterPY = (long)Math.Round(Conversion.Val(txtAccumulate5.Text));
			ITR7.ITRScheduleI.TotAmtTxdErlAssYr = (long)Math.Round(Conversion.Val(txtAccumulate6.Text));
			ITR7.ITRScheduleI.TotBalAvailApp = (long)Math.Round(Conversion.Val(txtAccumulate7.Text));
			ITR7.ITRScheduleI.TotAmountAppliedDuringYear = (long)Math.Round(Conversion.Val(txtAccumulate8.Text));
			ITR7.ITRScheduleI.TotAmountAppliedDuringYearOtherPurpose = (long)Math.Round(Conversion.Val(txtAccumulate9.Text));
			ITR7.ITRScheduleI.TotAmountCreditedTrust = (long)Math.Round(Conversion.Val(txtAccumulate10.Text));
			ITR7.ITRScheduleI.TotBalanceAmount = (long)Math.Round(Conversion.Val(txtAccumulate11.Text));
			ITR7.ITRScheduleI.TotAmountInvested = (long)Math.Round(Conversion.Val(txtAccumulate12.Text));
			ITR7.ITRScheduleI.TotAmountInvestedInOtherMode = (long)Math.Round(Conversion.Val(txtAccumulate13.Text));
			ITR7.ITRScheduleI.TotAmountNotUtilized = (long)Math.Round(Conversion.Val(txtAccumulate14.Text));
			ITR7.ITRScheduleI.TotAmountDeemedUs11 = (long)Math.Round(Conversion.Val(txtAccumulate15.Text));


			ITR7.ITRScheduleIA = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleIAJson();
			ITR7.ITRScheduleIA.YrOfAccDtls = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleIAJson.YrOfAccDtlsJson>();
			int loopTo1 = sprSchIA_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= loopTo1; i++)
			{
				BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleIAJson.YrOfAccDtlsJson YrOfAccDtls = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleIAJson.YrOfAccDtlsJson();
				YrOfAccDtls.YrOfAccumulationIA = Conversions.ToString(sprSchIA_Sheet1.Cells[i, 0].Value);
				YrOfAccDtls.AssYr20_21 = (long)Math.Round(Conversion.Val(sprSchIA_Sheet1.Cells[i, 1].Value));
				YrOfAccDtls.AssYr21_22 = (long)Math.Round(Conversion.Val(sprSchIA_Sheet1.Cells[i, 2].Value));
				YrOfAccDtls.AssYr22_23 = (long)Math.Round(Conversion.Val(sprSchIA_Sheet1.Cells[i, 3].Value));
				YrOfAccDtls.AssYr23_24 = (long)Math.Round(Conversion.Val(sprSchIA_Sheet1.Cells[i, 4].Value));
				// The row total is read from column 5 of the grid, not added up from the four year
				// columns.
				YrOfAccDtls.Total = (long)Math.Round(Conversion.Val(sprSchIA_Sheet1.Cells[i, 5].Value));
				ITR7.ITRScheduleIA.YrOfAccDtls.Add(YrOfAccDtls);
			}
			// The grand total is the txtTotIA text box value, rounded to a long in the same way as
			// the cells.
			ITR7.ITRScheduleIA.GrandTotal = (long)Math.Round(Conversion.Val(txtTotIA.Text));


			// Schedule D is recreated on each call, and the list on the next step must exist
			// before the loop adds to it.
			ITR7.ITRScheduleD = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleDJson();


			ITR7.ITRScheduleD.ScheduleD = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleDJson.ScheduleDJson>();

			int loopTo2 = sprScheduleD_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= loopTo2; i++)
			{
				BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleDJson.ScheduleDJson ScheduleD = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleDJson.ScheduleDJson();
				// The applied year and the deemed-application reason are stored as text, taken
				// from the cell values.
				ScheduleD.AppliedYear = Conversions.ToString(sprScheduleD_Sheet1.Cells[i, 0].Value);
				ScheduleD.AmountAppliedPY = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 1].Value));
				ScheduleD.DeemedApplicationReason = Conversions.ToString(sprScheduleD_Sheet1.Cells[i, 2].Value);
				ScheduleD.ReasonDesc = sprScheduleD_Sheet1.Cells[i, 3].Text;
				// These two columns are read from the cell's displayed Text instead of its Value,
				// so any display formatting in the grid reaches Val.
				ScheduleD.OutOfDeemedAmtReqApp = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 4].Text));
				ScheduleD.AmtTxdErlAssYr = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 5].Text));
				ScheduleD.AmountToBeApplied = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 6].Value));
				ScheduleD.AmountAppliedCurrAY = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 7].Value));
				ScheduleD.AmountNotAppliedCurrAY = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 8].Value));
				ScheduleD.BalanceAmount = (long)Math.Round(Conversion.Val(sprScheduleD_Sheet1.Cells[i, 9].Value));
				ITR7.ITRScheduleD.ScheduleD.Add(ScheduleD);
			}

			// The Schedule D totals come from separately named text boxes, and each is rounded to
			// a long.
			ITR7.ITRScheduleD.TotAmountAppliedPY = (long)Math.Round(Conversion.Val(txtTotAmountAppliedPY.Text));
			ITR7.ITRScheduleD.TotOutOfDeemedAmtReqApp = (long)Math.Round(Conversion.Val(txtoutofdeemed.Text));
			ITR7.ITRScheduleD.TotAmtTxdErlAssYr = (long)Math.Round(Conversion.Val(txtAmtEalierAY.Text));
			ITR7.ITRScheduleD.TotAmountToBeApplied = (long)Math.Round(Conversion.Val(txtTotAmountToBeApplied.Text));
			ITR7.ITRScheduleD.TotAmountAppliedCurrAY = (long)Math.Round(Conversion.Val(txtTotAmountAppliedCurrAY.Text));
			ITR7.ITRScheduleD.TotAmountNotAppliedCurrAY = (long)Math.Round(Conversion.Val(txtTotAmountNotAppliedCurrAY.Text));
			ITR7.ITRScheduleD.TotBalanceAmount = (long)Math.Round(Conversion.Val(txtTotBalanceAmount.Text));


			// Schedule DA follows the same pattern as IA, plus one extra column for years before
			// the listed ones.
			ITR7.ITRScheduleDA = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleDAJson();
			ITR7.ITRScheduleDA.YrOfAccumDtls = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleDAJson.YrOfAccumDtlsJson>();
			int loopTo3 = sprSchDA_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= loopTo3; i++)
			{
				BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleDAJson.YrOfAccumDtlsJson YrOfAccumDtls = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleDAJson.YrOfAccumDtlsJson();
				// The accumulation year is kept as the cell value converted to text.
				YrOfAccumDtls.YrOfAccumulationDA = Conversions.ToString(sprSchDA_Sheet1.Cells[i, 0].Value);
				YrOfAccumDtls.AssYrPriorToAY = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 1].Value));
				YrOfAccumDtls.AssYr20_21 = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 2].Value));
				YrOfAccumDtls.AssYr21_22 = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 3].Value));
				YrOfAccumDtls.AssYr22_23 = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 4].Value));
				YrOfAccumDtls.AssYr23_24 = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 5].Value));
				YrOfAccumDtls.Total = (long)Math.Round(Conversion.Val(sprSchDA_Sheet1.Cells[i, 6].Value));
				ITR7.ITRScheduleDA.YrOfAccumDtls.Add(YrOfAccumDtls);
			}
			// The DA grand total is taken from txtTotDA and is not derived from the rows.
			ITR7.ITRScheduleDA.GrandTotal = (long)Math.Round(Conversion.Val(txtTotDA.Text));

			// The Schedule J container must exist before any of its parts are assigned below, or
			// the first part assignment would fail on a null reference.
			ITR7.ITRScheduleJ = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson();


			/////// Schedule J Part A1

			ITR7.ITRScheduleJ.ScheduleJ_A1 = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A1Json();
			ITR7.ITRScheduleJ.ScheduleJ_A1.ScheduleJ_A1Dtls = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A1Json.ScheduleJ_A1DtlsJson>();
			// Part A1 rows are read from the sprSchKPartB grid; the grid name and the section name
			// do not match.
			int loopTo4 = sprSchKPartB_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= loopTo4; i++)
			{
				BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A1Json.ScheduleJ_A1DtlsJson ScheduleJ_A1 = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A1Json.ScheduleJ_A1DtlsJson();
				// The corpus-donation label and the financial year (column 6) stay as text. All
				// other columns become rounded longs.
				ScheduleJ_A1.CorpusDonation = Conversions.ToString(sprSchKPartB_Sheet1.Cells[i, 0].Value);
				ScheduleJ_A1.OpeningBlc = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 1].Value));
				ScheduleJ_A1.ReceivedCorpus = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 2].Value));
				ScheduleJ_A1.AppliedPY = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 3].Value));
				ScheduleJ_A1.AmtDepositedBack = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 4].Value));
				ScheduleJ_A1.TotAmtDepositedBack = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 5].Value));
				ScheduleJ_A1.FinacialYr = Conversions.ToString(sprSchKPartB_Sheet1.Cells[i, 6].Value);
				ScheduleJ_A1.ClosingBlc = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 7].Value));
				ScheduleJ_A1.Investment_11_5 = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 8].Value));
				ScheduleJ_A1.AmtTxdAssYr22_23 = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 9].Value));
				ScheduleJ_A1.Investment_11_5_Other = (long)Math.Round(Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 10].Value));
				ITR7.ITRScheduleJ.ScheduleJ_A1.ScheduleJ_A1Dtls.Add(ScheduleJ_A1);}
			// The A1 totals come from text boxes; txtAmtTaxed supplies the taxed-amount total.
			ITR7.ITRScheduleJ.ScheduleJ_A1.TotOpeningBlc = (long)Math.Round(Conversion.Val(txtTotOpeningBlc.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A1.TotReceivedCorpus = (long)Math.Round(Conversion.Val(txtTotReceivedCorpus.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A1.TotReceivedCorpus = (long)Math.Round(Conversion.Val(txtTotReceivedCorpus.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A1.TotAppliedPY = (long)Math.Round(Conversion.Val(txtTotAppliedPY.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A1.TotAmtDepositedBack = (long)Math.Round(Conversion.Val(txtTotAmtDepositedBack.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A1.TotClosingBlc = (long)Math.Round(Conversion.Val(txtTotClosingBlc.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A1.TotInvestment_11_5 = (long)Math.Round(Conversion.Val(txtTotInvestment_11_5.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A1.TotAmtTxdAssYr22_23 = (long)Math.Round(Conversion.Val(txtAmtTaxed.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A1.TotInvestment_11_5_Other = (long)Math.Round(Conversion.Val(txtTotInvestment_11_5_Other.Text));


			//////// Schedule J Part A2 


			ITR7.ITRScheduleJ.ScheduleJ_A2 = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A2Json();
			ITR7.ITRScheduleJ.ScheduleJ_A2.ScheduleJ_A2Dtls = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A2Json.ScheduleJ_A2DtlsJson>();
			// Part A2 reads the sprSchjA2 grid; its first column is the opening balance, with no
			// label column before it.
			int loopTo5 = sprSchjA2_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= loopTo5; i++)
			{
				BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A2Json.ScheduleJ_A2DtlsJson ScheduleJ_A2 = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A2Json.ScheduleJ_A2DtlsJson();
				ScheduleJ_A2.OpeningBlc = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 0].Value));
				ScheduleJ_A2.LoanBorrow = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 1].Value));
				ScheduleJ_A2.AppliedPY = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 2].Value));
				ScheduleJ_A2.Repayment = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 3].Value));
				// The financial year is the only text column in an A2 row.
				ScheduleJ_A2.FinacialYr = Conversions.ToString(sprSchjA2_Sheet1.Cells[i, 4].Value);
				ScheduleJ_A2.TotRepOfLoan = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 5].Value));
				ScheduleJ_A2.ClosingBlc = (long)Math.Round(Conversion.Val(sprSchjA2_Sheet1.Cells[i, 6].Value));
					ITR7.ITRScheduleJ.ScheduleJ_A2.ScheduleJ_A2Dtls.Add(ScheduleJ_A2);}
			// The A2 totals each come from a txtA2 text box and are rounded to longs.
			ITR7.ITRScheduleJ.ScheduleJ_A2.TotOpeningBlc = (long)Math.Round(Conversion.Val(txtA2TotOpeningBlc.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A2.TotLoanBorrow = (long)Math.Round(Conversion.Val(txtA2TotLoanBorrow.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A2.TotAppliedPY = (long)Math.Round(Conversion.Val(txtA2TotAppliedPY.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A2.TotRepayment = (long)Math.Round(Conversion.Val(txtA2TotRepayment.Text));
			// The loan-repayment total is filled from txtA2TotClosingBlc, and the closing-balance
			// total from txtA2TotInvestment_11_5.
			ITR7.ITRScheduleJ.ScheduleJ_A2.TotTotRepOfLoan = (long)Math.Round(Conversion.Val(txtA2TotClosingBlc.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A2.TotClosingBlc = (long)Math.Round(Conversion.Val(txtA2TotInvestment_11_5.Text));


			ITR7.ITRScheduleJ.ScheduleJUs11_5 = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs11_5Json();
			ITR7.ITRScheduleJ.ScheduleJUs11_5.ScheduleJUs11_5Dtls = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs11_5Json.ScheduleJUs11_5DtlsJson>();
			// The section-11(5) investment rows come from sprschJB, and this loop counts with the
			// shared j instead of i.
			int loopTo6 = sprschJB_Sheet1.NonEmptyRowCount - 1;
			for (j = 0; j <= loopTo6; j++)
			{
				BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs11_5Json.ScheduleJUs11_5DtlsJson ScheduleJUs11_5 = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs11_5Json.ScheduleJUs11_5DtlsJson();
				ScheduleJUs11_5.InvestementOutOff = Conversions.ToString(sprschJB_Sheet1.Cells[j, 0].Value);
				ScheduleJUs11_5.ModeOfInvestment = Conversions.ToString(sprschJB_Sheet1.Cells[j, 1].Value);
				// The amount comes from column 3; column 2 of this grid is not read at all.
				ScheduleJUs11_5.AmtOfInvestment = (long)Math.Round(Conversion.Val(sprschJB_Sheet1.Cells[j, 3].Value));
				ITR7.ITRScheduleJ.ScheduleJUs11_5.ScheduleJUs11_5Dtls.Add(ScheduleJUs11_5);}
			// The investment total comes from txtSchJBTot, not from the amounts collected above.
			ITR7.ITRScheduleJ.ScheduleJUs11_5.TotalInvestmentAmt = (long)Math.Round(Conversion.Val(txtSchJBTot.Text));


			ITR7.ITRScheduleJ.ScheduleJUs13_3 = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs13_3Json();
			ITR7.ITRScheduleJ.ScheduleJUs13_3.ScheduleJUs13_3Dtls = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs13_3Json.ScheduleJUs13_3DtlsJson>();
			// The section-13(3) rows are read from sprSchKPartC, again counting with the shared j.
			int loopTo7 = sprSchKPartC_Sheet1.NonEmptyRowCount - 1;
			for (j = 0; j <= loopTo7; j++)
			{
				BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs13_3Json.ScheduleJUs13_3DtlsJson ScheduleJUs13_3 = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs13_3Json.ScheduleJUs13_3DtlsJson();
				// Name and class of shares are trimmed text. The company flag and the capital
				// percentage are kept as the raw cell value turned to text.
				ScheduleJUs13_3.NameAndAddress = Strings.Trim(sprSchKPartC_Sheet1.Cells[j, 0].Text);
				ScheduleJUs13_3.ConcernIsCompany = Conversions.ToString(sprSchKPartC_Sheet1.Cells[j, 1].Value);
				// Here the double from Val passes through text before Conversions.ToLong turns it
				// into a long, unlike the direct Math.Round cast used in the earlier sections.
				ScheduleJUs13_3.NoOfSharesHeld = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartC_Sheet1.Cells[j, 2].Value)));
				ScheduleJUs13_3.ClassOfSharesHeld = Strings.Trim(sprSchKPartC_Sheet1.Cells[j, 3].Text);
				ScheduleJUs13_3.NominalaValueOfInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartC_Sheet1.Cells[j, 4].Value)));
				ScheduleJUs13_3.IncFromInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartC_Sheet1.Cells[j, 5].Value)));
				ScheduleJUs13_3.PercentOfCapitalConcern = Conversions.ToString(sprSchKPartC_Sheet1.Cells[j, 6].Value);
				ITR7.ITRScheduleJ.ScheduleJUs13_3.ScheduleJUs13_3Dtls.Add(ScheduleJUs13_3);
			}
			// The three Part C totals come from txtSchKPartC, txtSchKPartC1 and txtSchKPartC2,
			// converted in the same way as the cells.
			ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalNoOfShares = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartC.Text)));
			ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalValueOfInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartC1.Text)));
			ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalIncFromInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartC2.Text)));


			ITR7.ITRScheduleJ.ScheduleJOtherInvstmts = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJOtherInvstmtsJson();
			ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJOtherInvstmtsJson.ScheduleJOtherInvstmtsDtlsJson>();
			int loopTo8 = sprSchKPartD_Sheet1.NonEmptyRowCount - 1;
			// This loop uses a local row counter, so it leaves the shared i and j untouched.
			for (int row = 0; row <= loopTo8; row++)
			{
				BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJOtherInvstmtsJson.ScheduleJOtherInvstmtsDtlsJson ScheduleJOtherInvstmts = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJOtherInvstmtsJson.ScheduleJOtherInvstmtsDtlsJson();
				ScheduleJOtherInvstmts.NameAndAddress = Strings.Trim(sprSchKPartD_Sheet1.Cells[row, 0].Text);
				ScheduleJOtherInvstmts.ConcernIsCompany = Conversions.ToString(sprSchKPartD_Sheet1.Cells[row, 1].Value);
				// In this grid the share count is in column 3 and the share class in column 2, the
				// reverse of the Part C layout.
				ScheduleJOtherInvstmts.NoOfSharesHeld = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartD_Sheet1.Cells[row, 3].Value)));
				ScheduleJOtherInvstmts.ClassOfSharesHeld = Strings.Trim(sprSchKPartD_Sheet1.Cells[row, 2].Text);
				ScheduleJOtherInvstmts.NominalaValueOfInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartD_Sheet1.Cells[row, 4].Value)));
				ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls.Add(ScheduleJOtherInvstmts);
			}
			// Only two totals are set for other investments: the share count from txtSchKPartD1
			// and the value from txtSchKPartD2.
			ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.TotalNoOfShares = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartD1.Text)));
			ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.TotalValueOfInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartD2.Text)));


			ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJVoluntaryContributionJson();
			ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJVoluntaryContributionJson.ScheduleJVoluntaryContributionDtlsJson>();
			// The voluntary-contribution rows come from sprSchKPartE, read with its own local row
			// counter.
			int loopTo9 = sprSchKPartE_Sheet1.NonEmptyRowCount - 1;
			for (int row = 0; row <= loopTo9; row++)
			{
				BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJVoluntaryContributionJson.ScheduleJVoluntaryContributionDtlsJson ScheduleJVoluntaryContribution = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleJJson.ScheduleJVoluntaryContributionJson.ScheduleJVoluntaryContributionDtlsJson();
				ScheduleJVoluntaryContribution.NameAndAddress = Strings.Trim(sprSchKPartE_Sheet1.Cells[row, 0].Text);
				// Columns 1 to 4 hold contribution value, value applied to objects, amount
				// invested and balance, each converted through Val and text into a long.
				ScheduleJVoluntaryContribution.ValueOfContribution = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartE_Sheet1.Cells[row, 1].Value)));
				ScheduleJVoluntaryContribution.ValueOfContributionObj = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartE_Sheet1.Cells[row, 2].Value)));
				ScheduleJVoluntaryContribution.AmtInvestedUs11 = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartE_Sheet1.Cells[row, 3].Value)));
				ScheduleJVoluntaryContribution.BalIncUs11 = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchKPartE_Sheet1.Cells[row, 4].Value)));
				ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls.Add(ScheduleJVoluntaryContribution);
			}
			// The contribution totals map to the text boxes out of order: the applied-to-objects
			// total comes from txtSchKPartE3, while the invested and balance totals use
			// txtSchKPartE1 and txtSchKPartE2.
			ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalValueOfContribution = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartE.Text)));
			ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalValOfContrbnAppdTwrdsObj = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartE3.Text)));
			ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalAmtInvestedUs11 = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartE1.Text)));
			ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalBalIncUs11 = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSchKPartE2.Text)));
		}
	}
}
