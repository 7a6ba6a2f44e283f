/*
 * Copies tax-payment, TDS, TCS and pass-through-income schedules from a parsed return object into
 * five spreadsheet grids and three total text boxes on the form. The sections run in a fixed
 * order: advance-tax payments, TDS2, TDS3, TCS and then PTI. Each section is skipped when its
 * schedule object is null. The first four sections share the form field `i` as their row cursor
 * and reset it to 0 before use. PTI uses its own `short` counter instead. Two grid change handlers
 * are called directly with synthetic arguments once their grids are filled: after TDS3 and at the
 * very end.
 */
namespace ElveTra
{
	public partial class frmITR6_24 : global::System.Windows.Forms.Form
	{
		/// <summary>
		/// Fills the grids row by row from index 0, so each list item lands in the row matching its
		/// position in the list. Rows are added on demand and never removed or cleared here, so
		/// rows past the last one written keep whatever they held before. The `ref` parameter is
		/// only read in this method. The counter increments are `checked`, so they throw
		/// OverflowException at the type limit even inside the surrounding `unchecked` block.
		/// </summary>
		private void ImportScheduleIT_TDS2_TDS3_TCS_PTI(ref global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
		{
			// Row cursor for the PTI grid only. Because it is `short`, the checked increments
			// throw once it would pass 32767.
			short ptiRow;
			// Cached once per PTI entry and repeated on every row that entry produces.
			string BusinessName;
			string BusinessPAN;
			unchecked
			{
				// Information.IsNothing is true only for a null reference, so an absent schedule
				// leaves that grid and its total box untouched.
				if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleIT))
				{
					// `i` is a form field shared by all four list sections, so each section has to
					// reset it before writing its first row.
					this.i = 0;
					if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleIT.TaxPayment))
					{
						foreach (global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleITJSon.TaxPaymentJSon TaxPayment in ITR6.ScheduleIT.TaxPayment)
						{
							// Adds a row when the cursor reaches the last existing row, so one
							// spare row always stays below the row being written. Example: with
							// RowCount 5 and i = 4, 4 >= 4 grows the sheet to 6 rows, and row 4 is
							// then filled.
							if (this.i >= (sprAdvanceTax_Sheet1.RowCount - 1))
							{
								// Both locals refer to the same sheet, so the net effect is
								// RowCount += 1. The same pattern recurs in every grow block
								// below.
								global::FarPoint.Win.Spread.SheetView growSheet = this.sprAdvanceTax_Sheet1;
								global::FarPoint.Win.Spread.SheetView tmpSheet = this.sprAdvanceTax_Sheet1;
								growSheet.RowCount = tmpSheet.RowCount + 1;
							}
							// A null payment type leaves column 0 as it was. The other text
							// columns are written unconditionally.
							if (!global::Microsoft.VisualBasic.Information.IsNothing(TaxPayment.PaymentType))
							{
								sprAdvanceTax_Sheet1.Cells[this.i, 0].Text = TaxPayment.PaymentType;
							}
							sprAdvanceTax_Sheet1.Cells[this.i, 1].Text = TaxPayment.BSRCode;
							// Only text that IsDate accepts is reformatted to day/month/year.
							// Example: a value parsed as 15 June 2023 is shown as "15/06/2023".
							// Any other value blanks the cell instead of keeping old text.
							if (global::Microsoft.VisualBasic.Information.IsDate(TaxPayment.DateDep))
							{
								sprAdvanceTax_Sheet1.Cells[this.i, 2].Text = global::Microsoft.VisualBasic.Strings.Format(global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(TaxPayment.DateDep), "dd/MM/yyyy");
							}
							else
							{
								sprAdvanceTax_Sheet1.Cells[this.i, 2].Text = "";
							}
							sprAdvanceTax_Sheet1.Cells[this.i, 3].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TaxPayment.SrlNoOfChaln);
							// The amount goes in through Value rather than Text, so the cell
							// receives the object itself instead of a preformatted string.
							sprAdvanceTax_Sheet1.Cells[this.i, 4].Value = TaxPayment.Amt;
							this.i = checked(this.i + 1);
						}
					}
					// The total comes from the schedule's own total field, not from summing the
					// grid rows, and it is written even when the payment list is null.
					this.txtTotalAdvanceTax.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleIT.TotalTaxPayments);
				}
				if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleTDS2))
				{
					this.i = 0;
					if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleTDS2.TDSOthThanSalaryDtls))
					{
						foreach (global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleTDS2JSon.TDSOthThanSalaryDtlsJSon TDSOthThanSalaryDtls in ITR6.ScheduleTDS2.TDSOthThanSalaryDtls)
						{
							if (this.i >= (sprTDS16A_Sheet1.RowCount - 1))
							{
								global::FarPoint.Win.Spread.SheetView growSheet2 = this.sprTDS16A_Sheet1;
								global::FarPoint.Win.Spread.SheetView tmpSheet2 = this.sprTDS16A_Sheet1;
								growSheet2.RowCount = tmpSheet2.RowCount + 1;
							}
							// CompareString with `false` is a binary, case-sensitive comparison,
							// so only an exact uppercase "S" or "O" maps to a label. Anything
							// else, including lowercase or empty, clears column 0.
							if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TDSOthThanSalaryDtls.TDSCreditName, "S", false) == 0)
							{
								sprTDS16A_Sheet1.Cells[this.i, 0].Text = "S - Self";
							}
							else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TDSOthThanSalaryDtls.TDSCreditName, "O", false) == 0)
							{
								sprTDS16A_Sheet1.Cells[this.i, 0].Text = "O - Other PAN";
							}
							else
							{
								sprTDS16A_Sheet1.Cells[this.i, 0].Text = "";
							}
							sprTDS16A_Sheet1.Cells[this.i, 1].Text = TDSOthThanSalaryDtls.PANofOtherPerson;
							sprTDS16A_Sheet1.Cells[this.i, 2].Text = TDSOthThanSalaryDtls.AadhaarOfOtherPerson;
							sprTDS16A_Sheet1.Cells[this.i, 3].Text = TDSOthThanSalaryDtls.TANOfDeductor;
							// Val reads the leading number of the text. Example: "2022" gives 2022
							// and is shown, while a null, "0" or non-numeric year leaves column 4
							// unchanged.
							if (!global::Microsoft.VisualBasic.Information.IsNothing(TDSOthThanSalaryDtls.DeductedYr) && global::Microsoft.VisualBasic.Conversion.Val(TDSOthThanSalaryDtls.DeductedYr) > 0.0)
							{
								sprTDS16A_Sheet1.Cells[this.i, 4].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSOthThanSalaryDtls.DeductedYr);
							}
							sprTDS16A_Sheet1.Cells[this.i, 5].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSOthThanSalaryDtls.BroughtFwdTDSAmt);
							// These six columns read a nested credit-details object, so each item
							// is expected to carry a non-null TaxDeductCreditDtls.
							sprTDS16A_Sheet1.Cells[this.i, 6].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxDeductedOwnHands);
							sprTDS16A_Sheet1.Cells[this.i, 7].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxDeductedIncome);
							sprTDS16A_Sheet1.Cells[this.i, 8].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxDeductedTDS);
							sprTDS16A_Sheet1.Cells[this.i, 9].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxClaimedOwnHands);
							sprTDS16A_Sheet1.Cells[this.i, 10].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxClaimedIncome);
							sprTDS16A_Sheet1.Cells[this.i, 11].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxClaimedTDS);
							sprTDS16A_Sheet1.Cells[this.i, 12].Text = TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
							sprTDS16A_Sheet1.Cells[this.i, 13].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSOthThanSalaryDtls.GrossAmount);
							// Head of income is assigned through Value, unlike its neighbours, so
							// the cell's own type decides how the raw value is displayed.
							sprTDS16A_Sheet1.Cells[this.i, 14].Value = TDSOthThanSalaryDtls.HeadOfIncome;
							sprTDS16A_Sheet1.Cells[this.i, 15].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSOthThanSalaryDtls.AmtCarriedFwd);
							this.i = checked(this.i + 1);
						}
					}
					// The TDS2 total is taken directly from the schedule field and is written even
					// when the detail list is null.
					this.txtTDS16A.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleTDS2.TotalTDSonOthThanSals);
				}
				// TDS3 follows the same layout as TDS2, shifted one column right from column 3
				// onward because of the added buyer/tenant PAN and Aadhaar columns.
				if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleTDS3))
				{
					this.i = 0;
					if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleTDS3.TDS3onOthThanSalDtls))
					{
						foreach (global::BriteRex.API21.ITR6_24MainJson.ITRJSon.TDS3onOthThanSalDtlsJSon TDS3onOthThanSalDtls in ITR6.ScheduleTDS3.TDS3onOthThanSalDtls)
						{
							if (this.i >= (sprTDS26QB_Sheet1.RowCount - 1))
							{
								global::FarPoint.Win.Spread.SheetView growSheet3 = this.sprTDS26QB_Sheet1;
								global::FarPoint.Win.Spread.SheetView tmpSheet3 = this.sprTDS26QB_Sheet1;
								growSheet3.RowCount = tmpSheet3.RowCount + 1;
							}
							// Same case-sensitive S/O mapping as the TDS2 grid, with any other
							// value clearing column 0.
							if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TDS3onOthThanSalDtls.TDSCreditName, "S", false) == 0)
							{
								sprTDS26QB_Sheet1.Cells[this.i, 0].Text = "S - Self";
							}
							else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TDS3onOthThanSalDtls.TDSCreditName, "O", false) == 0)
							{
								sprTDS26QB_Sheet1.Cells[this.i, 0].Text = "O - Other PAN";
							}
							else
							{
								sprTDS26QB_Sheet1.Cells[this.i, 0].Text = "";
							}
							sprTDS26QB_Sheet1.Cells[this.i, 1].Text = TDS3onOthThanSalDtls.PANofOtherPerson;
							sprTDS26QB_Sheet1.Cells[this.i, 2].Text = TDS3onOthThanSalDtls.AadhaarOfOtherPerson;
							sprTDS26QB_Sheet1.Cells[this.i, 3].Text = TDS3onOthThanSalDtls.PANOfBuyerTenant;
							sprTDS26QB_Sheet1.Cells[this.i, 4].Text = TDS3onOthThanSalDtls.AadhaarOfBuyerTenant;
							// The year goes to column 5 only when Val yields a positive number.
							// Otherwise the column keeps its previous text.
							if (!global::Microsoft.VisualBasic.Information.IsNothing(TDS3onOthThanSalDtls.DeductedYr) && global::Microsoft.VisualBasic.Conversion.Val(TDS3onOthThanSalDtls.DeductedYr) > 0.0)
							{
								sprTDS26QB_Sheet1.Cells[this.i, 5].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDS3onOthThanSalDtls.DeductedYr);
							}
							sprTDS26QB_Sheet1.Cells[this.i, 6].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDS3onOthThanSalDtls.BroughtFwdTDSAmt);
							sprTDS26QB_Sheet1.Cells[this.i, 7].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxDeductedOwnHands);
							sprTDS26QB_Sheet1.Cells[this.i, 8].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxDeductedIncome);
							sprTDS26QB_Sheet1.Cells[this.i, 9].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxDeductedTDS);
							sprTDS26QB_Sheet1.Cells[this.i, 10].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedOwnHands);
							sprTDS26QB_Sheet1.Cells[this.i, 11].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedIncome);
							sprTDS26QB_Sheet1.Cells[this.i, 12].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedTDS);
							sprTDS26QB_Sheet1.Cells[this.i, 13].Text = TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
							sprTDS26QB_Sheet1.Cells[this.i, 14].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDS3onOthThanSalDtls.GrossAmount);
							sprTDS26QB_Sheet1.Cells[this.i, 15].Value = TDS3onOthThanSalDtls.HeadOfIncome;
							sprTDS26QB_Sheet1.Cells[this.i, 16].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDS3onOthThanSalDtls.AmtCarriedFwd);
							this.i = checked(this.i + 1);
						}
					}
					this.txtSellerTDS.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR6.ScheduleTDS3.TotalTDS3OnOthThanSal);
				}
				// Runs the TDS3 grid's change handler directly with a fresh SpreadView and cell
				// 0,0 as the changed position. It sits outside the ScheduleTDS3 check, so it runs
				// even when that schedule is absent.
				this.sprTDS26QB_Change(new object(), new global::FarPoint.Win.Spread.ChangeEventArgs(new global::FarPoint.Win.Spread.SpreadView(this.sprTDS26QB), 0, 0));
				// Both the TCS schedule and its detail list must be present. Unlike the sections
				// above, there is no separate total text box here.
				if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleTCS) && !global::Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleTCS.TCSDetails))
				{
					this.i = 0;
					foreach (global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleTCSJson.TCSDetailsJson TCSDetails in ITR6.ScheduleTCS.TCSDetails)
					{
						if (this.i >= (sprTCS_Sheet1.RowCount - 1))
						{
							global::FarPoint.Win.Spread.SheetView growSheet4 = this.sprTCS_Sheet1;
							global::FarPoint.Win.Spread.SheetView tmpSheet4 = this.sprTCS_Sheet1;
							growSheet4.RowCount = tmpSheet4.RowCount + 1;
						}
						// Only "S" and "O" are handled, and there is no else branch, so any other
						// credit name leaves column 0 holding whatever text it had.
						if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TCSDetails.EmployerOrDeductorOrCollectDetl.TCSCreditName, "S", false) == 0)
						{
							sprTCS_Sheet1.Cells[this.i, 0].Text = "S - Self";
						}
						else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TCSDetails.EmployerOrDeductorOrCollectDetl.TCSCreditName, "O", false) == 0)
						{
							sprTCS_Sheet1.Cells[this.i, 0].Text = "O - Other Person";
						}
						// The TAN and PAN come from the nested EmployerOrDeductorOrCollectDetl
						// object, which is dereferenced without a null check.
						sprTCS_Sheet1.Cells[this.i, 1].Text = TCSDetails.EmployerOrDeductorOrCollectDetl.TAN;
						sprTCS_Sheet1.Cells[this.i, 2].Text = TCSDetails.EmployerOrDeductorOrCollectDetl.PANofOtherPerson;
						if (!global::Microsoft.VisualBasic.Information.IsNothing(TCSDetails.DeductedYr) && global::Microsoft.VisualBasic.Conversion.Val(TCSDetails.DeductedYr) > 0.0)
						{
							sprTCS_Sheet1.Cells[this.i, 3].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TCSDetails.DeductedYr);
						}
						// This write runs for every item whether or not the preceding Val test
						// passed, so column 3 ends up holding the converted year text either way.
						sprTCS_Sheet1.Cells[this.i, 3].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TCSDetails.DeductedYr);
						sprTCS_Sheet1.Cells[this.i, 4].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TCSDetails.BroughtFwdTCSAmt);
						// The collected and claimed amounts go in through Value, so the cells
						// receive the numbers themselves rather than formatted text.
						sprTCS_Sheet1.Cells[this.i, 5].Value = TCSDetails.TCSCurrFYDtls.TCSAmtCollOwnHands;
						sprTCS_Sheet1.Cells[this.i, 6].Value = TCSDetails.TCSCurrFYDtls.TCSAmtCollOthrHands;
						sprTCS_Sheet1.Cells[this.i, 7].Value = TCSDetails.TCSClaimedThisYearDtls.TCSAmtCollOwnHands;
						// The other-hands claim is optional. When it is null, columns 8 and 9 are
						// not written and keep their earlier contents.
						if (!global::Microsoft.VisualBasic.Information.IsNothing(TCSDetails.TCSClaimedThisYearDtls.TCSAmtCollOthrHands))
						{
							sprTCS_Sheet1.Cells[this.i, 8].Value = TCSDetails.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TaxClaimedTCS;
							sprTCS_Sheet1.Cells[this.i, 9].Text = TCSDetails.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfOthrPrsn;
						}
						sprTCS_Sheet1.Cells[this.i, 10].Value = TCSDetails.AmtCarriedFwd;
						this.i = checked(this.i + 1);
					}
				}
				// Starts PTI at row 0. This counter is independent of `i`, so it is unaffected by
				// the row counts of the earlier grids.
				ptiRow = 0;
				if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR6.SchedulePTI) && !global::Microsoft.VisualBasic.Information.IsNothing(ITR6.SchedulePTI.SchedulePTIDtls))
				{
					// Each PTI entry can produce several grid rows, one per income category whose
					// amount is non-zero. Example: an entry with house property 1000 and dividend
					// 500 writes two rows and moves ptiRow from 0 to 2.
					foreach (global::BriteRex.API21.ITR6_24MainJson.ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson SchedulePTIDtls in ITR6.SchedulePTI.SchedulePTIDtls)
					{
						// This first check grows the sheet only when ptiRow has run past the last
						// row. The check below then keeps one spare row, so a fresh entry can add
						// up to two rows here.
						if (ptiRow >= sprPTI_Sheet1.RowCount)
						{
							global::FarPoint.Win.Spread.SheetView growSheet5 = this.sprPTI_Sheet1;
							global::FarPoint.Win.Spread.SheetView tmpSheet5 = this.sprPTI_Sheet1;
							growSheet5.RowCount = tmpSheet5.RowCount + 1;
						}
						BusinessName = SchedulePTIDtls.BusinessName;
						BusinessPAN = SchedulePTIDtls.BusinessPAN;
						// This check guards the house-property row, which has no grow check of its
						// own.
						if (ptiRow >= (sprPTI_Sheet1.RowCount - 1))
						{
							global::FarPoint.Win.Spread.SheetView growSheet6 = this.sprPTI_Sheet1;
							global::FarPoint.Win.Spread.SheetView tmpSheet6 = this.sprPTI_Sheet1;
							growSheet6.RowCount = tmpSheet6.RowCount + 1;
						}
						// Val(...) != 0 admits negative amounts, so a loss still gets its own row.
						// Only a zero amount is skipped.
						if (!global::Microsoft.VisualBasic.Information.IsNothing(SchedulePTIDtls.IncFromHP) && global::Microsoft.VisualBasic.Conversion.Val(SchedulePTIDtls.IncFromHP.AmountOfInc) != 0.0)
						{
							// Column layout shared by every PTI row: 0 investment flag, 1 business
							// name, 2 business PAN, 3 category label, 5 income, 6 current-year
							// loss share, 7 net income or loss, 8 TDS. Column 4 is filled only by
							// the Section B and C exempt rows.
							sprPTI_Sheet1.Cells[ptiRow, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[ptiRow, 1].Text = BusinessName;
							sprPTI_Sheet1.Cells[ptiRow, 2].Text = BusinessPAN;
							sprPTI_Sheet1.Cells[ptiRow, 3].Text = "House Property";
							sprPTI_Sheet1.Cells[ptiRow, 5].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.IncFromHP.AmountOfInc);
							sprPTI_Sheet1.Cells[ptiRow, 6].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.IncFromHP.CurrYrLossShareByInvstFund);
							sprPTI_Sheet1.Cells[ptiRow, 7].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.IncFromHP.NetIncomeLoss);
							sprPTI_Sheet1.Cells[ptiRow, 8].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.IncFromHP.TDSAmount);
							ptiRow = checked((short)(ptiRow + 1));
						}
						// This condition tests that STCG_Sec111A is non-null but reads its amount
						// from ShortTermCG, while the cells below are filled from STCG_Sec111A.
						// Both objects are dereferenced here.
						if (!global::Microsoft.VisualBasic.Information.IsNothing(SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A) && global::Microsoft.VisualBasic.Conversion.Val(SchedulePTIDtls.CapitalGainsPTI.ShortTermCG.AmountOfInc) != 0.0)
						{
							// Every category block after the first repeats the spare-row check
							// before writing, because ptiRow may have advanced in the block just
							// above.
							if (ptiRow >= (sprPTI_Sheet1.RowCount - 1))
							{
								global::FarPoint.Win.Spread.SheetView growSheet7 = this.sprPTI_Sheet1;
								global::FarPoint.Win.Spread.SheetView tmpSheet7 = this.sprPTI_Sheet1;
								growSheet7.RowCount = tmpSheet7.RowCount + 1;
							}
							sprPTI_Sheet1.Cells[ptiRow, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[ptiRow, 1].Text = BusinessName;
							sprPTI_Sheet1.Cells[ptiRow, 2].Text = BusinessPAN;
							sprPTI_Sheet1.Cells[ptiRow, 3].Text = "STCG_Sec111A";
							sprPTI_Sheet1.Cells[ptiRow, 5].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.AmountOfInc);
							sprPTI_Sheet1.Cells[ptiRow, 6].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund);
							sprPTI_Sheet1.Cells[ptiRow, 7].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss);
							sprPTI_Sheet1.Cells[ptiRow, 8].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.TDSAmount);
							ptiRow = checked((short)(ptiRow + 1));
						}
						// Non-null STCG_Others with a non-zero amount adds a row labelled
						// "STCG_Others".
						if (!global::Microsoft.VisualBasic.Information.IsNothing(SchedulePTIDtls.CapitalGainsPTI.STCG_Others) && global::Microsoft.VisualBasic.Conversion.Val(SchedulePTIDtls.CapitalGainsPTI.STCG_Others.AmountOfInc) != 0.0)
						{
							if (ptiRow >= (sprPTI_Sheet1.RowCount - 1))
							{
								global::FarPoint.Win.Spread.SheetView growSheet8 = this.sprPTI_Sheet1;
								global::FarPoint.Win.Spread.SheetView tmpSheet8 = this.sprPTI_Sheet1;
								growSheet8.RowCount = tmpSheet8.RowCount + 1;
							}
							sprPTI_Sheet1.Cells[ptiRow, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[ptiRow, 1].Text = BusinessName;
							sprPTI_Sheet1.Cells[ptiRow, 2].Text = BusinessPAN;
							sprPTI_Sheet1.Cells[ptiRow, 3].Text = "STCG_Others";
							sprPTI_Sheet1.Cells[ptiRow, 5].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Others.AmountOfInc);
							sprPTI_Sheet1.Cells[ptiRow, 6].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund);
							sprPTI_Sheet1.Cells[ptiRow, 7].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Others.NetIncomeLoss);
							sprPTI_Sheet1.Cells[ptiRow, 8].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Others.TDSAmount);
							ptiRow = checked((short)(ptiRow + 1));
						}
						// For both long-term blocks the grow check runs as soon as the object is
						// non-null, before the amount test. A zero amount can therefore still
						// extend the sheet without writing a row.
						if (!global::Microsoft.VisualBasic.Information.IsNothing(SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A))
						{
							if (ptiRow >= (sprPTI_Sheet1.RowCount - 1))
							{
								global::FarPoint.Win.Spread.SheetView growSheet9 = this.sprPTI_Sheet1;
								global::FarPoint.Win.Spread.SheetView tmpSheet9 = this.sprPTI_Sheet1;
								growSheet9.RowCount = tmpSheet9.RowCount + 1;
							}
							if (global::Microsoft.VisualBasic.Conversion.Val(SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc) != 0.0)
							{
								sprPTI_Sheet1.Cells[ptiRow, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
								sprPTI_Sheet1.Cells[ptiRow, 1].Text = BusinessName;
								sprPTI_Sheet1.Cells[ptiRow, 2].Text = BusinessPAN;
								sprPTI_Sheet1.Cells[ptiRow, 3].Text = "LTCG_Sec112A";
								sprPTI_Sheet1.Cells[ptiRow, 5].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc);
								sprPTI_Sheet1.Cells[ptiRow, 6].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund);
								sprPTI_Sheet1.Cells[ptiRow, 7].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss);
								sprPTI_Sheet1.Cells[ptiRow, 8].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.TDSAmount);
								ptiRow = checked((short)(ptiRow + 1));
							}
						}
						// Same two-step null-then-amount test as the block above, with values read
						// from LTCG_Others.
						if (!global::Microsoft.VisualBasic.Information.IsNothing(SchedulePTIDtls.CapitalGainsPTI.LTCG_Others))
						{
							if (ptiRow >= (sprPTI_Sheet1.RowCount - 1))
							{
								global::FarPoint.Win.Spread.SheetView growSheet10 = this.sprPTI_Sheet1;
								global::FarPoint.Win.Spread.SheetView tmpSheet10 = this.sprPTI_Sheet1;
								growSheet10.RowCount = tmpSheet10.RowCount + 1;
							}
							if (global::Microsoft.VisualBasic.Conversion.Val(SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.AmountOfInc) != 0.0)
							{
								sprPTI_Sheet1.Cells[ptiRow, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
								sprPTI_Sheet1.Cells[ptiRow, 1].Text = BusinessName;
								sprPTI_Sheet1.Cells[ptiRow, 2].Text = BusinessPAN;
								// The category label written here is "LTCG_Sec112A", the same text
								// as the block above, so column 3 alone does not tell these two
								// row kinds apart.
								sprPTI_Sheet1.Cells[ptiRow, 3].Text = "LTCG_Sec112A";
								sprPTI_Sheet1.Cells[ptiRow, 5].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.AmountOfInc);
								sprPTI_Sheet1.Cells[ptiRow, 6].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund);
								sprPTI_Sheet1.Cells[ptiRow, 7].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.NetIncomeLoss);
								sprPTI_Sheet1.Cells[ptiRow, 8].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.TDSAmount);
								ptiRow = checked((short)(ptiRow + 1));
							}
						}
						// Reads IncClmdPTI without a null check on it. Only Sec23FBB itself is
						// tested.
						if (!global::Microsoft.VisualBasic.Information.IsNothing(SchedulePTIDtls.IncClmdPTI.Sec23FBB) && global::Microsoft.VisualBasic.Conversion.Val(SchedulePTIDtls.IncClmdPTI.Sec23FBB.AmountOfInc) != 0.0)
						{
							if (ptiRow >= (sprPTI_Sheet1.RowCount - 1))
							{
								global::FarPoint.Win.Spread.SheetView growSheet11 = this.sprPTI_Sheet1;
								global::FarPoint.Win.Spread.SheetView tmpSheet11 = this.sprPTI_Sheet1;
								growSheet11.RowCount = tmpSheet11.RowCount + 1;
							}
							sprPTI_Sheet1.Cells[ptiRow, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[ptiRow, 1].Text = BusinessName;
							sprPTI_Sheet1.Cells[ptiRow, 2].Text = BusinessPAN;
							sprPTI_Sheet1.Cells[ptiRow, 3].Text = "Sec23FBB";
							sprPTI_Sheet1.Cells[ptiRow, 5].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.IncClmdPTI.Sec23FBB.AmountOfInc);
							// Column 6 is not written for this category, so it keeps any earlier
							// text in that row.
							sprPTI_Sheet1.Cells[ptiRow, 7].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.IncClmdPTI.Sec23FBB.NetIncomeLoss);
							sprPTI_Sheet1.Cells[ptiRow, 8].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.IncClmdPTI.Sec23FBB.TDSAmount);
							ptiRow = checked((short)(ptiRow + 1));
						}
						// The amount sits one level deeper, in SecBCIncExmptDtl, which is
						// dereferenced without its own null check.
						if (!global::Microsoft.VisualBasic.Information.IsNothing(SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl) && global::Microsoft.VisualBasic.Conversion.Val(SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0.0)
						{
							if (ptiRow >= (sprPTI_Sheet1.RowCount - 1))
							{
								global::FarPoint.Win.Spread.SheetView growSheet12 = this.sprPTI_Sheet1;
								global::FarPoint.Win.Spread.SheetView tmpSheet12 = this.sprPTI_Sheet1;
								growSheet12.RowCount = tmpSheet12.RowCount + 1;
							}
							sprPTI_Sheet1.Cells[ptiRow, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[ptiRow, 1].Text = BusinessName;
							sprPTI_Sheet1.Cells[ptiRow, 2].Text = BusinessPAN;
							sprPTI_Sheet1.Cells[ptiRow, 3].Text = "SectionBIncomeExmptDetails";
							// Column 4 is used only by the two exempt-income categories, to carry
							// the section code.
							sprPTI_Sheet1.Cells[ptiRow, 4].Text = SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SectionCode;
							sprPTI_Sheet1.Cells[ptiRow, 5].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
							// Column 6 receives AmountOfInc again rather than a loss-share value,
							// so columns 5 and 6 show the same figure for this category.
							sprPTI_Sheet1.Cells[ptiRow, 6].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
							sprPTI_Sheet1.Cells[ptiRow, 7].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
							sprPTI_Sheet1.Cells[ptiRow, 8].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
							ptiRow = checked((short)(ptiRow + 1));
						}
						// Mirrors the Section B block, reading from SecCIncExmptDtl and its nested
						// SecBCIncExmptDtl.
						if (!global::Microsoft.VisualBasic.Information.IsNothing(SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl) && global::Microsoft.VisualBasic.Conversion.Val(SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0.0)
						{
							if (ptiRow >= (sprPTI_Sheet1.RowCount - 1))
							{
								global::FarPoint.Win.Spread.SheetView growSheet13 = this.sprPTI_Sheet1;
								global::FarPoint.Win.Spread.SheetView tmpSheet13 = this.sprPTI_Sheet1;
								growSheet13.RowCount = tmpSheet13.RowCount + 1;
							}
							sprPTI_Sheet1.Cells[ptiRow, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[ptiRow, 1].Text = BusinessName;
							sprPTI_Sheet1.Cells[ptiRow, 2].Text = BusinessPAN;
							sprPTI_Sheet1.Cells[ptiRow, 3].Text = "SectionCIncomeExmptDetails";
							sprPTI_Sheet1.Cells[ptiRow, 4].Text = SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SectionCode;
							sprPTI_Sheet1.Cells[ptiRow, 5].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
							// As in the Section B row, columns 5 and 6 both receive AmountOfInc.
							sprPTI_Sheet1.Cells[ptiRow, 6].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
							sprPTI_Sheet1.Cells[ptiRow, 7].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
							sprPTI_Sheet1.Cells[ptiRow, 8].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
							ptiRow = checked((short)(ptiRow + 1));
						}
						// Dividend rows write columns 5, 7 and 8 only. Column 6 keeps its prior
						// contents.
						if (!global::Microsoft.VisualBasic.Information.IsNothing(SchedulePTIDtls.OS_Dividend) && global::Microsoft.VisualBasic.Conversion.Val(SchedulePTIDtls.OS_Dividend.AmountOfInc) != 0.0)
						{
							if (ptiRow >= (sprPTI_Sheet1.RowCount - 1))
							{
								global::FarPoint.Win.Spread.SheetView growSheet14 = this.sprPTI_Sheet1;
								global::FarPoint.Win.Spread.SheetView tmpSheet14 = this.sprPTI_Sheet1;
								growSheet14.RowCount = tmpSheet14.RowCount + 1;
							}
							sprPTI_Sheet1.Cells[ptiRow, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[ptiRow, 1].Text = BusinessName;
							sprPTI_Sheet1.Cells[ptiRow, 2].Text = BusinessPAN;
							sprPTI_Sheet1.Cells[ptiRow, 3].Text = "Dividend";
							sprPTI_Sheet1.Cells[ptiRow, 5].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.OS_Dividend.AmountOfInc);
							sprPTI_Sheet1.Cells[ptiRow, 7].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.OS_Dividend.NetIncomeLoss);
							sprPTI_Sheet1.Cells[ptiRow, 8].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.OS_Dividend.TDSAmount);
							ptiRow = checked((short)(ptiRow + 1));
						}
						// The last category, labelled "Others". It also leaves column 6 unwritten.
						if (!global::Microsoft.VisualBasic.Information.IsNothing(SchedulePTIDtls.OS_Others) && global::Microsoft.VisualBasic.Conversion.Val(SchedulePTIDtls.OS_Others.AmountOfInc) != 0.0)
						{
							if (ptiRow >= (sprPTI_Sheet1.RowCount - 1))
							{
								global::FarPoint.Win.Spread.SheetView growSheet15 = this.sprPTI_Sheet1;
								global::FarPoint.Win.Spread.SheetView tmpSheet15 = this.sprPTI_Sheet1;
								growSheet15.RowCount = tmpSheet15.RowCount + 1;
							}
							sprPTI_Sheet1.Cells[ptiRow, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[ptiRow, 1].Text = BusinessName;
							sprPTI_Sheet1.Cells[ptiRow, 2].Text = BusinessPAN;
							sprPTI_Sheet1.Cells[ptiRow, 3].Text = "Others";
							sprPTI_Sheet1.Cells[ptiRow, 5].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.OS_Others.AmountOfInc);
							sprPTI_Sheet1.Cells[ptiRow, 7].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.OS_Others.NetIncomeLoss);
							sprPTI_Sheet1.Cells[ptiRow, 8].Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(SchedulePTIDtls.OS_Others.TDSAmount);
							ptiRow = checked((short)(ptiRow + 1));
						}
					}
				}
				// Called with a null sender and null event args, so the handler has to accept
				// nulls. It runs even when no PTI data was loaded.
				this.sprPTI_Change(null, null);
			}
		}
	}
}
