namespace ElveTra
{
	public partial class frmITR7_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Replaces the ITRScheduleI, ITRScheduleIA, ITRScheduleD, ITRScheduleDA and ITRScheduleJ
		/// members of ITR7 with newly built objects, so a second call starts from fresh lists and
		/// does not append rows twice. Other members of ITR7 are not touched. The method only reads
		/// the grids and text boxes, so they must already hold their final values when it runs.
		/// </summary>
		private void GenerateSchedule_I_D_J(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
		{
			// Schedule I
			ITR7.ITRScheduleI = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleIJson();
			if ((Microsoft.VisualBasic.Conversion.Val(txtAccumulate2.Text) != 0.0) | (Microsoft.VisualBasic.Conversion.Val(txtAccumulate4.Text) != 0.0) | (Microsoft.VisualBasic.Conversion.Val(txtAccumulate5.Text) != 0.0) | (Microsoft.VisualBasic.Conversion.Val(txtAccumulate6.Text) != 0.0) | (Microsoft.VisualBasic.Conversion.Val(txtAccumulate7.Text) != 0.0) | (Microsoft.VisualBasic.Conversion.Val(txtAccumulate8.Text) != 0.0) | (Microsoft.VisualBasic.Conversion.Val(txtAccumulate9.Text) != 0.0) | (Microsoft.VisualBasic.Conversion.Val(txtAccumulate10.Text) != 0.0) | (Microsoft.VisualBasic.Conversion.Val(txtAccumulate11.Text) != 0.0) | (Microsoft.VisualBasic.Conversion.Val(txtAccumulate12.Text) != 0.0) | (Microsoft.VisualBasic.Conversion.Val(txtAccumulate13.Text) != 0.0))
			{
				// The list is created only inside the guard, so code reading ScheduleI must allow
				// for it not having been set by this method.
				ITR7.ITRScheduleI.ScheduleI = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleIJson.ScheduleIJson>();
				// The last row index read is NonEmptyRowCount minus one. With no filled rows this
				// is -1, so the loop body never runs and the list stays empty. Rows are taken by
				// position from row 0, so only the first NonEmptyRowCount rows of the sheet are
				// read.
				int tempForEndVar = sprAmtAccumulatedDetail_Sheet1.NonEmptyRowCount - 1;
				// i is not declared in this method, so this loop and the later ones overwrite a
				// member shared with the rest of the class.
				for (i = 0; i <= tempForEndVar; i++)
				{
					BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleIJson.ScheduleIJson ScheduleI = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleIJson.ScheduleIJson();
					// When the trimmed year text is longer than five characters, only its first
					// four characters go through Val, so "2021-22" gives 2021. Shorter text such
					// as "2021" is handed to ToLong unchanged. IIf evaluates both branches before
					// choosing, so the Left and Val call runs for every row.
					ScheduleI.AccumlatedYear = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.Interaction.IIf(sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text.Trim().Length > 5, Microsoft.VisualBasic.Conversion.Val(Microsoft.VisualBasic.Strings.Left(sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text, 4)), sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text));
					// Val reads the cell Value as a number, giving 0 for text with no leading
					// digits. Math.Round then rounds halves to the nearest even value, so 10.5
					// becomes 10 and 11.5 becomes 12, before the cast to long.
					ScheduleI.AmountAccumlated = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 1].Value));
					// The purpose is copied from the cell's display Text without trimming.
					ScheduleI.AccumulationPurpose = sprAmtAccumulatedDetail_Sheet1.Cells[i, 2].Text;
					ScheduleI.AmountAppliedPreviousYear = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 3].Value));
					ScheduleI.BalanceAfterPY = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 4].Value));
					ScheduleI.AmtTxdErlAssYr = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 5].Value));
					ScheduleI.BalAvailApp = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 6].Value));
					ScheduleI.AmountAppliedDuringYear = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 7].Value));
					ScheduleI.AmountAppliedDuringYearOtherPurpose = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 8].Value));
					ScheduleI.AmountCreditedTrust = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 9].Value));
					ScheduleI.BalanceAmount = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 10].Value));
					ScheduleI.AmountInvested = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 11].Value));
					ScheduleI.AmountInvestedInOtherMode = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 12].Value));
					ScheduleI.AmountNotUtilized = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 13].Value));
					ScheduleI.AmountDeemedUs11 = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 14].Value));
					// Rows are added in sheet order, so the list keeps the order of the grid.
					ITR7.ITRScheduleI.ScheduleI.Add(ScheduleI);
				}
			}
			// The totals are copied from text boxes, not summed from the rows, and they are set
			// whether or not the row list was built. Nothing here checks that they agree with the
			// rows.
			ITR7.ITRScheduleI.TotAmountAccumlated = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtAccumulate2.Text));
			ITR7.ITRScheduleI.TotAmountAppliedPreviousYear = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtAccumulate4.Text));
			ITR7.ITRScheduleI.TotBalanceAfterPY = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtAccumulate5.Text));
			ITR7.ITRScheduleI.TotAmtTxdErlAssYr = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtAccumulate6.Text));
			ITR7.ITRScheduleI.TotBalAvailApp = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtAccumulate7.Text));
			ITR7.ITRScheduleI.TotAmountAppliedDuringYear = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtAccumulate8.Text));
			ITR7.ITRScheduleI.TotAmountAppliedDuringYearOtherPurpose = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtAccumulate9.Text));
			ITR7.ITRScheduleI.TotAmountCreditedTrust = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtAccumulate10.Text));
			ITR7.ITRScheduleI.TotBalanceAmount = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtAccumulate11.Text));
			ITR7.ITRScheduleI.TotAmountInvested = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtAccumulate12.Text));
			ITR7.ITRScheduleI.TotAmountInvestedInOtherMode = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtAccumulate13.Text));
			// txtAccumulate14 and txtAccumulate15 supply totals but are not among the boxes tested
			// before the row loop.
			ITR7.ITRScheduleI.TotAmountNotUtilized = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtAccumulate14.Text));
			ITR7.ITRScheduleI.TotAmountDeemedUs11 = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtAccumulate15.Text));

			// Schedule IA
			ITR7.ITRScheduleIA = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleIAJson();
			// Unlike Schedule I, this schedule and every later one always gets a list, which is
			// empty when its sheet has no filled rows.
			ITR7.ITRScheduleIA.YrOfAccDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleIAJson.YrOfAccDtlsJson>();
			int tempForEndVar2 = sprSchIA_Sheet1.NonEmptyRowCount - 1;
			// Same row range rule as above: rows 0 to NonEmptyRowCount minus one, reusing the
			// shared counter i.
			for (i = 0; i <= tempForEndVar2; i++)
			{
				BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleIAJson.YrOfAccDtlsJson YrOfAccDtls = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleIAJson.YrOfAccDtlsJson();
				// The year of accumulation stays text, converted from the cell Value with the VB
				// ToString conversion rather than parsed as a number.
				YrOfAccDtls.YrOfAccumulationIA = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(sprSchIA_Sheet1.Cells[i, 0].Value);
				// Columns 1 to 4 hold one amount per assessment year in the order of the AssYr
				// fields. Column 5 holds the row total, which is read from the sheet rather than
				// added up here.
				YrOfAccDtls.AssYr21_22 = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchIA_Sheet1.Cells[i, 1].Value));
				YrOfAccDtls.AssYr22_23 = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchIA_Sheet1.Cells[i, 2].Value));
				YrOfAccDtls.AssYr23_24 = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchIA_Sheet1.Cells[i, 3].Value));
				YrOfAccDtls.AssYr24_25 = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchIA_Sheet1.Cells[i, 4].Value));
				YrOfAccDtls.Total = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchIA_Sheet1.Cells[i, 5].Value));
				ITR7.ITRScheduleIA.YrOfAccDtls.Add(YrOfAccDtls);
			}
			// The grand total comes from txtTotIA, not from the Total values of the rows.
			ITR7.ITRScheduleIA.GrandTotal = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtTotIA.Text));
			// Schedule D
			ITR7.ITRScheduleD = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleDJson();
			// Each Schedule D row maps sheet columns 0 through 9 to one detail object. The year,
			// reason code and reason description stay text, and the rest become rounded whole
			// amounts.
			ITR7.ITRScheduleD.ScheduleD = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleDJson.ScheduleDJson>();
			int tempForEndVar3 = sprScheduleD_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= tempForEndVar3; i++)
			{
				BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleDJson.ScheduleDJson ScheduleD = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleDJson.ScheduleDJson();
				ScheduleD.AppliedYear = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(sprScheduleD_Sheet1.Cells[i, 0].Value);
				ScheduleD.AmountAppliedPY = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprScheduleD_Sheet1.Cells[i, 1].Value));
				// The reason code comes from the cell Value, while the description on the next
				// line comes from the cell's display Text.
				ScheduleD.DeemedApplicationReason = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(sprScheduleD_Sheet1.Cells[i, 2].Value);
				ScheduleD.ReasonDesc = sprScheduleD_Sheet1.Cells[i, 3].Text;
				// These two amounts are parsed from the display Text instead of the Value. Val
				// stops at the first character it cannot read as part of a number, so the result
				// depends on how the cell shows its value.
				ScheduleD.OutOfDeemedAmtReqApp = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprScheduleD_Sheet1.Cells[i, 4].Text));
				ScheduleD.AmtTxdErlAssYr = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprScheduleD_Sheet1.Cells[i, 5].Text));
				ScheduleD.AmountToBeApplied = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprScheduleD_Sheet1.Cells[i, 6].Value));
				ScheduleD.AmountAppliedCurrAY = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprScheduleD_Sheet1.Cells[i, 7].Value));
				ScheduleD.AmountNotAppliedCurrAY = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprScheduleD_Sheet1.Cells[i, 8].Value));
				ScheduleD.BalanceAmount = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprScheduleD_Sheet1.Cells[i, 9].Value));
				ITR7.ITRScheduleD.ScheduleD.Add(ScheduleD);
			}
			// Each total comes from its own text box, and box names do not always follow field
			// names. For example, TotOutOfDeemedAmtReqApp reads txtoutofdeemed and
			// TotAmtTxdErlAssYr reads txtAmtEalierAY.
			ITR7.ITRScheduleD.TotAmountAppliedPY = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtTotAmountAppliedPY.Text));
			ITR7.ITRScheduleD.TotOutOfDeemedAmtReqApp = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtoutofdeemed.Text));
			ITR7.ITRScheduleD.TotAmtTxdErlAssYr = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtAmtEalierAY.Text));
			ITR7.ITRScheduleD.TotAmountToBeApplied = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtTotAmountToBeApplied.Text));
			ITR7.ITRScheduleD.TotAmountAppliedCurrAY = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtTotAmountAppliedCurrAY.Text));
			ITR7.ITRScheduleD.TotAmountNotAppliedCurrAY = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtTotAmountNotAppliedCurrAY.Text));
			ITR7.ITRScheduleD.TotBalanceAmount = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtTotBalanceAmount.Text));

			// Schedule DA
			ITR7.ITRScheduleDA = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleDAJson();
			// Schedule DA has one more amount column than IA. Column 1 fills AssYrPriorToAY, which
			// shifts the per-year amounts to columns 2 through 5 and the row total to column 6.
			ITR7.ITRScheduleDA.YrOfAccumDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleDAJson.YrOfAccumDtlsJson>();
			int tempForEndVar4 = sprSchDA_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= tempForEndVar4; i++)
			{
				BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleDAJson.YrOfAccumDtlsJson YrOfAccumDtlsOBJ = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleDAJson.YrOfAccumDtlsJson();
				// As in IA, the year stays text taken from the cell Value.
				YrOfAccumDtlsOBJ.YrOfAccumulationDA = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(sprSchDA_Sheet1.Cells[i, 0].Value);
				YrOfAccumDtlsOBJ.AssYrPriorToAY = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchDA_Sheet1.Cells[i, 1].Value));
				YrOfAccumDtlsOBJ.AssYr21_22 = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchDA_Sheet1.Cells[i, 2].Value));
				YrOfAccumDtlsOBJ.AssYr22_23 = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchDA_Sheet1.Cells[i, 3].Value));
				YrOfAccumDtlsOBJ.AssYr23_24 = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchDA_Sheet1.Cells[i, 4].Value));
				YrOfAccumDtlsOBJ.AssYr24_25 = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchDA_Sheet1.Cells[i, 5].Value));
				YrOfAccumDtlsOBJ.Total = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchDA_Sheet1.Cells[i, 6].Value));
				ITR7.ITRScheduleDA.YrOfAccumDtls.Add(YrOfAccumDtlsOBJ);
			}
			// As with IA, the grand total is read from its own box, txtTotDA, and not computed
			// from the rows.
			ITR7.ITRScheduleDA.GrandTotal = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtTotDA.Text));

			// Schedule J
			ITR7.ITRScheduleJ = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson();

			// A. Donation
			ITR7.ITRScheduleJ.ScheduleJ_A1 = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A1Json();
			// The Part A1 rows are read from the sprSchKPartB sheet, using eleven columns per row.
			ITR7.ITRScheduleJ.ScheduleJ_A1.ScheduleJ_A1Dtls = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A1Json.ScheduleJ_A1DtlsJson>();
			int tempForEndVar5 = sprSchKPartB_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= tempForEndVar5; i++)
			{
				BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A1Json.ScheduleJ_A1DtlsJson ScheduleJ_A1Dtls = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A1Json.ScheduleJ_A1DtlsJson();
				// Columns 0 and 6, the corpus donation and the financial year, stay text. The
				// other nine columns become rounded amounts.
				ScheduleJ_A1Dtls.CorpusDonation = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(sprSchKPartB_Sheet1.Cells[i, 0].Value);
				ScheduleJ_A1Dtls.OpeningBlc = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 1].Value));
				ScheduleJ_A1Dtls.ReceivedCorpus = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 2].Value));
				ScheduleJ_A1Dtls.AppliedPY = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 3].Value));
				ScheduleJ_A1Dtls.AmtDepositedBack = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 4].Value));
				ScheduleJ_A1Dtls.TotAmtDepositedBack = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 5].Value));
				ScheduleJ_A1Dtls.FinacialYr = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(sprSchKPartB_Sheet1.Cells[i, 6].Value);
				ScheduleJ_A1Dtls.ClosingBlc = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 7].Value));
				// Columns 8 to 10 fill Investment_11_5, AmtTxdAssYr22_23 and Investment_11_5_Other
				// in that order.
				ScheduleJ_A1Dtls.Investment_11_5 = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 8].Value));
				ScheduleJ_A1Dtls.AmtTxdAssYr22_23 = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 9].Value));
				ScheduleJ_A1Dtls.Investment_11_5_Other = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchKPartB_Sheet1.Cells[i, 10].Value));
				ITR7.ITRScheduleJ.ScheduleJ_A1.ScheduleJ_A1Dtls.Add(ScheduleJ_A1Dtls);
			}
			// The A1 totals come from text boxes. TotAmtTxdAssYr22_23 is read from txtAmtTaxed,
			// whose name differs from the field name.
			ITR7.ITRScheduleJ.ScheduleJ_A1.TotOpeningBlc = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtTotOpeningBlc.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A1.TotReceivedCorpus = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtTotReceivedCorpus.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A1.TotReceivedCorpus = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtTotReceivedCorpus.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A1.TotAppliedPY = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtTotAppliedPY.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A1.TotAmtDepositedBack = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtTotAmtDepositedBack.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A1.TotClosingBlc = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtTotClosingBlc.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A1.TotInvestment_11_5 = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtTotInvestment_11_5.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A1.TotAmtTxdAssYr22_23 = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtAmtTaxed.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A1.TotInvestment_11_5_Other = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtTotInvestment_11_5_Other.Text));

			// Schedule J – Part-A2
			ITR7.ITRScheduleJ.ScheduleJ_A2 = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A2Json();
			// Part A2 rows come from sprSchjA2 with seven columns. Only column 4, the financial
			// year, stays text.
			ITR7.ITRScheduleJ.ScheduleJ_A2.ScheduleJ_A2Dtls = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A2Json.ScheduleJ_A2DtlsJson>();
			int tempForEndVar6 = sprSchjA2_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= tempForEndVar6; i++)
			{
				BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A2Json.ScheduleJ_A2DtlsJson ScheduleJ_A2Dtls = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJ_A2Json.ScheduleJ_A2DtlsJson();
				// Column 0 is already an amount here, since A2 rows have no leading text column
				// like A1.
				ScheduleJ_A2Dtls.OpeningBlc = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchjA2_Sheet1.Cells[i, 0].Value));
				ScheduleJ_A2Dtls.LoanBorrow = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchjA2_Sheet1.Cells[i, 1].Value));
				ScheduleJ_A2Dtls.AppliedPY = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchjA2_Sheet1.Cells[i, 2].Value));
				ScheduleJ_A2Dtls.Repayment = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchjA2_Sheet1.Cells[i, 3].Value));
				ScheduleJ_A2Dtls.FinacialYr = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(sprSchjA2_Sheet1.Cells[i, 4].Value);
				ScheduleJ_A2Dtls.TotRepOfLoan = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchjA2_Sheet1.Cells[i, 5].Value));
				ScheduleJ_A2Dtls.ClosingBlc = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprSchjA2_Sheet1.Cells[i, 6].Value));
				ITR7.ITRScheduleJ.ScheduleJ_A2.ScheduleJ_A2Dtls.Add(ScheduleJ_A2Dtls);
			}
			// The A2 totals are copied from the txtA2 boxes. TotTotRepOfLoan reads
			// txtA2TotClosingBlc, and TotClosingBlc reads txtA2TotInvestment_11_5.
			ITR7.ITRScheduleJ.ScheduleJ_A2.TotOpeningBlc = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtA2TotOpeningBlc.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A2.TotLoanBorrow = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtA2TotLoanBorrow.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A2.TotAppliedPY = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtA2TotAppliedPY.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A2.TotRepayment = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtA2TotRepayment.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A2.TotTotRepOfLoan = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtA2TotClosingBlc.Text));
			ITR7.ITRScheduleJ.ScheduleJ_A2.TotClosingBlc = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtA2TotInvestment_11_5.Text));

			// Schedule J - B
			ITR7.ITRScheduleJ.ScheduleJUs11_5 = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs11_5Json();
			// Part B rows come from sprschJB. Columns 0 and 1 give the investment source and mode
			// as text, column 3 gives the amount, and column 2 is not read.
			ITR7.ITRScheduleJ.ScheduleJUs11_5.ScheduleJUs11_5Dtls = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs11_5Json.ScheduleJUs11_5DtlsJson>();
			int tempForEndVar7 = sprschJB_Sheet1.NonEmptyRowCount - 1;
			// This loop and the Part C loop count with j instead of i. Like i, j is declared
			// outside this method, so its value is overwritten.
			for (j = 0; j <= tempForEndVar7; j++)
			{
				BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs11_5Json.ScheduleJUs11_5DtlsJson ScheduleJUs11_5Dtls = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs11_5Json.ScheduleJUs11_5DtlsJson();
				ScheduleJUs11_5Dtls.InvestementOutOff = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(sprschJB_Sheet1.Cells[j, 0].Value);
				ScheduleJUs11_5Dtls.ModeOfInvestment = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(sprschJB_Sheet1.Cells[j, 1].Value);
				ScheduleJUs11_5Dtls.AmtOfInvestment = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprschJB_Sheet1.Cells[j, 3].Value));
				ITR7.ITRScheduleJ.ScheduleJUs11_5.ScheduleJUs11_5Dtls.Add(ScheduleJUs11_5Dtls);
			}
			// The Part B total comes from txtSchJBTot and is not computed from the row amounts.
			ITR7.ITRScheduleJ.ScheduleJUs11_5.TotalInvestmentAmt = (long) System.Math.Round(Microsoft.VisualBasic.Conversion.Val(txtSchJBTot.Text));


			// Schedule J - C

			ITR7.ITRScheduleJ.ScheduleJUs13_3 = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs13_3Json();
			// Part C rows come from sprSchKPartC and use seven columns, 0 through 6.
			ITR7.ITRScheduleJ.ScheduleJUs13_3.ScheduleJUs13_3Dtls = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs13_3Json.ScheduleJUs13_3DtlsJson>();
			int tempForEndVar8 = sprSchKPartC_Sheet1.NonEmptyRowCount - 1;
			for (j = 0; j <= tempForEndVar8; j++)
			{
				BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs13_3Json.ScheduleJUs13_3DtlsJson ScheduleJUs13_3Dtls = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJUs13_3Json.ScheduleJUs13_3DtlsJson();
				// The name and the share class are trimmed display Text. The company flag and
				// capital percentage keep the cell Value as text with no numeric check.
				ScheduleJUs13_3Dtls.NameAndAddress = Microsoft.VisualBasic.Strings.Trim(sprSchKPartC_Sheet1.Cells[j, 0].Text);
				ScheduleJUs13_3Dtls.ConcernIsCompany = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(sprSchKPartC_Sheet1.Cells[j, 1].Value);
				// From here on, counts and amounts pass through Val, then to text, then to long
				// with ToLong, instead of the Math.Round cast used above. A cell with no leading
				// number still ends as 0.
				ScheduleJUs13_3Dtls.NoOfSharesHeld = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchKPartC_Sheet1.Cells[j, 2].Value)));
				ScheduleJUs13_3Dtls.ClassOfSharesHeld = Microsoft.VisualBasic.Strings.Trim(sprSchKPartC_Sheet1.Cells[j, 3].Text);
				ScheduleJUs13_3Dtls.NominalaValueOfInvestment = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchKPartC_Sheet1.Cells[j, 4].Value)));
				ScheduleJUs13_3Dtls.IncFromInvestment = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchKPartC_Sheet1.Cells[j, 5].Value)));
				ScheduleJUs13_3Dtls.PercentOfCapitalConcern = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(sprSchKPartC_Sheet1.Cells[j, 6].Value);
				ITR7.ITRScheduleJ.ScheduleJUs13_3.ScheduleJUs13_3Dtls.Add(ScheduleJUs13_3Dtls);
			}
			// The three Part C totals are read from txtSchKPartC, txtSchKPartC1 and txtSchKPartC2
			// through the same Val, text and long chain.
			ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalNoOfShares = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtSchKPartC.Text)));
			ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalValueOfInvestment = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtSchKPartC1.Text)));
			ITR7.ITRScheduleJ.ScheduleJUs13_3.TotalIncFromInvestment = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtSchKPartC2.Text)));

			// Schedule J - D

			ITR7.ITRScheduleJ.ScheduleJOtherInvstmts = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJOtherInvstmtsJson();
			// Part D reads sprSchKPartD with a different column layout from Part C. Share class is
			// column 2, number of shares is column 3 and nominal value is column 4, and there are
			// no income or percentage columns.
			ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJOtherInvstmtsJson.ScheduleJOtherInvstmtsDtlsJson>();
			int tempForEndVar9 = sprSchKPartD_Sheet1.NonEmptyRowCount - 1;
			// row is local to each of the last two loops, so they leave the shared counters i and
			// j unchanged.
			for (int row = 0; row <= tempForEndVar9; row++)
			{
				BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJOtherInvstmtsJson.ScheduleJOtherInvstmtsDtlsJson ScheduleJOtherInvstmtsDtls = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJOtherInvstmtsJson.ScheduleJOtherInvstmtsDtlsJson();
				// Name and address are trimmed as in Part C. The company flag is kept as the cell
				// Value in text form.
				ScheduleJOtherInvstmtsDtls.NameAndAddress = Microsoft.VisualBasic.Strings.Trim(sprSchKPartD_Sheet1.Cells[row, 0].Text);
				ScheduleJOtherInvstmtsDtls.ConcernIsCompany = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(sprSchKPartD_Sheet1.Cells[row, 1].Value);
				ScheduleJOtherInvstmtsDtls.NoOfSharesHeld = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchKPartD_Sheet1.Cells[row, 3].Value)));
				ScheduleJOtherInvstmtsDtls.ClassOfSharesHeld = Microsoft.VisualBasic.Strings.Trim(sprSchKPartD_Sheet1.Cells[row, 2].Text);
				ScheduleJOtherInvstmtsDtls.NominalaValueOfInvestment = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchKPartD_Sheet1.Cells[row, 4].Value)));
				ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.ScheduleJOtherInvstmtsDtls.Add(ScheduleJOtherInvstmtsDtls);
			}
			// Part D totals come from txtSchKPartD1 for the share count and txtSchKPartD2 for the
			// value.
			ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.TotalNoOfShares = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtSchKPartD1.Text)));
			ITR7.ITRScheduleJ.ScheduleJOtherInvstmts.TotalValueOfInvestment = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtSchKPartD2.Text)));

			// Schedule J - E
			ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJVoluntaryContributionJson();
			// Part E reads five columns from sprSchKPartE: the trimmed name and address in column
			// 0, then four amounts in columns 1 to 4.
			ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJVoluntaryContributionJson.ScheduleJVoluntaryContributionDtlsJson>();
			int tempForEndVar10 = sprSchKPartE_Sheet1.NonEmptyRowCount - 1;
			for (int row = 0; row <= tempForEndVar10; row++)
			{
				BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJVoluntaryContributionJson.ScheduleJVoluntaryContributionDtlsJson ScheduleJVoluntaryContributionDtls = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ITRScheduleJJson.ScheduleJVoluntaryContributionJson.ScheduleJVoluntaryContributionDtlsJson();
				ScheduleJVoluntaryContributionDtls.NameAndAddress = Microsoft.VisualBasic.Strings.Trim(sprSchKPartE_Sheet1.Cells[row, 0].Text);
				ScheduleJVoluntaryContributionDtls.ValueOfContribution = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchKPartE_Sheet1.Cells[row, 1].Value)));
				// Column 2 fills ValueOfContributionObj, column 3 fills AmtInvestedUs11 and column
				// 4 fills BalIncUs11, each through the Val, text and long chain.
				ScheduleJVoluntaryContributionDtls.ValueOfContributionObj = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchKPartE_Sheet1.Cells[row, 2].Value)));
				ScheduleJVoluntaryContributionDtls.AmtInvestedUs11 = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchKPartE_Sheet1.Cells[row, 3].Value)));
				ScheduleJVoluntaryContributionDtls.BalIncUs11 = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprSchKPartE_Sheet1.Cells[row, 4].Value)));
				ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.ScheduleJVoluntaryContributionDtls.Add(ScheduleJVoluntaryContributionDtls);
			}
			// The box suffixes do not follow field order: TotalValueOfContribution reads
			// txtSchKPartE, TotalValOfContrbnAppdTwrdsObj reads E3, TotalAmtInvestedUs11 reads E1
			// and TotalBalIncUs11 reads E2.
			ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalValueOfContribution = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtSchKPartE.Text)));
			ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalValOfContrbnAppdTwrdsObj = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtSchKPartE3.Text)));
			ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalAmtInvestedUs11 = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtSchKPartE1.Text)));
			ITR7.ITRScheduleJ.ScheduleJVoluntaryContribution.TotalBalIncUs11 = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtSchKPartE2.Text)));
		}
	}
}
