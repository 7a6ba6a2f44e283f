/*
 * Fills the Schedule OS part of this form from an ITR6 JSON object. ImportScheduleOS reads
 * ScheduleOS and copies each amount into its own text box with Conversions.ToString. It then fills
 * several grids in turn: other-income details, special-rate sources, pass-through sources, DTAA
 * treaty rows and a fixed accrual table. When ScheduleOS, or any nested block that has its own
 * null check, is null, that part is skipped and its controls keep what they showed before. Nothing
 * is cleared first, and the ref parameter is only read, never reassigned.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;

namespace ElveTra
{
	public partial class frmITR6U_25 : System.Windows.Forms.Form
	{
		#region "Import Schedule function"

		/// <summary>
		/// Copies the Schedule OS section of the return into this form's text boxes and grids. The
		/// controls and sheets must already exist, and the accrual sheet must already have its
		/// fixed rows, because that table is written by index and never grown.
		/// </summary>
		private void ImportScheduleOS(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
		{
			// Shared write index for the other-income, special-rate and pass-through grids. It is
			// set again before each grid, either to 0 or from the sheet's non-empty count.
			short RowIndex;

			// With no ScheduleOS the method does nothing, so every control keeps its earlier
			// content.
			if (!(ITR6.ScheduleOS == null))
			{
				{
					// withBlock is a short alias for ScheduleOS. Most values come from its
					// IncOthThanOwnRaceHorse child.
					var withBlock = ITR6.ScheduleOS;


					// Conversions.ToString follows Visual Basic conversion rules, so a
					// whole-number field holding 12500 appears as "12500".
					txtOtherGrossIncome.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate);
					txtDividendsIncome.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.DividendGross);
					txtDividendOthThan22e.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.DividendOthThan22e);
					txtDividend22e.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.Dividend22e);
					txtDividend22f.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.Dividend22f);
					txtInterestIncome.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.InterestGross);
					txtOSbnksaving.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.IntrstFrmSavingBank);
					txtOSTermDeposit.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit);
					txtOSTaxRefund.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund);
					txtOSPassInc.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.NatofPassThrghIncome);
					txtOSotherinterest.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.IntrstFrmOthers);
					txtRentalIncome.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs);
					// The Tot562x total and its four components are loaded as given. Nothing here
					// checks that the parts add up to the total.
					txtTot562x.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.Tot562x);
					txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x);
					txtimmovpropwithoutcons562x.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x);
					txtimmovpropinadeqcons562x.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x);
					txtanyotherpropwithoutcons562x.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x);
					txtanyotherpropinadeqcons562x.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x);
					txtOS562xii.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii);
					txtOSOthers.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.AnyOtherIncome);
					// Other-income rows are written from the top of sprOSOther_Sheet1, overwriting
					// whatever rows are already there.
					RowIndex = 0;
					if (!(withBlock.IncOthThanOwnRaceHorse.OthersInc == null))
					{
						foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.IncOthThanOwnRaceHorseJSon.OthersIncJson.OthersIncDtlOSJson itm in withBlock.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls)
						{
							// Growth rule: with RowCount 3, rows 0 and 1 are written directly. At
							// RowIndex 2 the test 2 >= 2 holds, so RowCount becomes 4 and row 2 is
							// written. As long as the sheet starts with at least one row, one
							// empty row always stays below the last entry.
							if (RowIndex >= sprOSOther_Sheet1.RowCount - 1)
							{
								// Add a new row
								sprOSOther_Sheet1.RowCount += 1;
							}
							// Column 0 takes the nature of income as a raw Value. Column 1 takes
							// the amount as display text.
							sprOSOther_Sheet1.Cells[RowIndex, 0].Value = itm.OthNatOfInc;
							sprOSOther_Sheet1.Cells[RowIndex, 1].Text = Conversions.ToString(itm.OthAmount);
							// Rounding RowIndex + 1d is only an increment, done in double and cast
							// back to short.
							RowIndex = (short)Math.Round(RowIndex + 1d);
						}
					}

					txtOSTotSI.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.IncChargeableSpecialRates);

					txtWinningFromLotteries.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB);
					txtWinningfromgame115BBJ.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ);
					txtOSTot115BBE.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.IncChrgblUs115BBE);
					// The amounts from 68 through 69D each map to their own text box, one to one.
					// No total is built from them here.
					txtOS68.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.CashCreditsUs68);
					txtOS69.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69);
					txtOS69A.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A);
					txtOS69B.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B);
					txtOS69C.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C);
					txtOS69D.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D);
					// OthersGross goes to txtIncChrgAtSpecialRate, and the grid filled below lists
					// the sources behind it.
					txtIncChrgAtSpecialRate.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.OthersGross);
					if (!(withBlock.IncOthThanOwnRaceHorse.OthersGrossDtls == null))
					{
						foreach (var itm in withBlock.IncOthThanOwnRaceHorse.OthersGrossDtls)
						{
							// Unlike the other grids, this one appends. The target row is read
							// from NonEmptyRowCount on every pass instead of from a counter, so
							// rows that already hold data are kept. RowIndex needs no increment,
							// provided the row just written counts as non-empty on the next pass.
							RowIndex = (short)sprOSSI_Sheet1.NonEmptyRowCount; // Get the row below the non-empty row
							if (RowIndex < 0)
							{
								RowIndex = 0; // Set RowIndex to 0 if no non-empty rows are found
							}
							// Same growth test as the other-income grid, applied to whichever row
							// NonEmptyRowCount chose.
							if (RowIndex >= sprOSSI_Sheet1.RowCount - 1)
							{
								// Add a new row
								sprOSSI_Sheet1.RowCount += 1;
							}
							sprOSSI_Sheet1.Cells[RowIndex, 0].Value = itm.SourceDescription;
							sprOSSI_Sheet1.Cells[RowIndex, 1].Text = Conversions.ToString(itm.SourceAmount);
						}
					}
					txtOS_SI_PassIncome.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate);
					// Pass-through rows start again at row 0 and overwrite existing rows, the same
					// as the other-income grid.
					RowIndex = 0;
					if (!(withBlock.IncOthThanOwnRaceHorse.PTIOthersGrossDtls == null))
					{
						foreach (var itm in withBlock.IncOthThanOwnRaceHorse.PTIOthersGrossDtls)
						{
							if (RowIndex >= sprOSPTI_Sheet1.RowCount - 1)
							{
								// Add a new row
								sprOSPTI_Sheet1.RowCount += 1;
							}
							sprOSPTI_Sheet1.Cells[RowIndex, 0].Value = itm.SourceDescription;
							// SourceAmount is assigned to Text directly, with no conversion, so
							// the cell shows it exactly as the model supplies it.
							sprOSPTI_Sheet1.Cells[RowIndex, 1].Text = itm.SourceAmount;
							RowIndex = (short)Math.Round(RowIndex + 1d);
						}
					}
					if (!(withBlock.IncOthThanOwnRaceHorse.IncChargblSplRateOS == null))
					{
						// Conversion.Val reads the leading number from the value and returns 0
						// when there is none. For example, "2500" shows as 2500 and "abc" shows as
						// 0.
						txtDTAA.Text = Conversions.ToString(Conversion.Val(withBlock.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs));
					}
					// i is a member of the form, not a local. Its final value, the number of DTAA
					// rows written, therefore stays set after this method returns.
					i = 0;
					// Both IncChargblSplRateOS and its NRIOsDTAA child must be present before the
					// treaty rows are read.
					if (!(withBlock.IncOthThanOwnRaceHorse.IncChargblSplRateOS == null) && !(withBlock.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA == null))
					{
						foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.NRIDTAADtlsSchOSJSon itm in withBlock.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS)
						{
							// Same growth rule as the grids above, keyed on i, and this grid also
							// starts at row 0.
							if (i >= sprOS2_Sheet1.RowCount - 1)
							{
								// Add a new row
								sprOS2_Sheet1.RowCount += 1;
							}
							// Each treaty row fills ten columns in order: amount, nature of
							// income, country name, country code, article, treaty rate,
							// certificate flag, section, Act rate and applicable rate.
							sprOS2_Sheet1.Cells[(i), 0].Text = Conversions.ToString(itm.DTAAamt);
							sprOS2_Sheet1.Cells[(i), 1].Text = itm.NatureOfIncome;
							sprOS2_Sheet1.Cells[(i), 2].Text = itm.CountryName;
							sprOS2_Sheet1.Cells[(i), 3].Text = itm.CountryCodeExcludingIndia;
							sprOS2_Sheet1.Cells[(i), 4].Text = itm.DTAAarticle;
							sprOS2_Sheet1.Cells[(i), 5].Text = Conversions.ToString(itm.RateAsPerTreaty);
							sprOS2_Sheet1.Cells[(i), 6].Text = itm.TaxRescertifiedFlag;
							// CompareString with false is a binary, case-sensitive match, so only
							// the exact text "5A1bB" is stored as "5A1bA". Any other section value
							// is copied unchanged, and a null compares as empty text and is copied
							// as null.
							if (Operators.CompareString(itm.SecITAct, "5A1bB", false) == 0)
							{
								sprOS2_Sheet1.Cells[(i), 7].Value = "5A1bA";
							}
							else
							{
								sprOS2_Sheet1.Cells[(i), 7].Value = itm.SecITAct;
							}
							sprOS2_Sheet1.Cells[(i), 8].Text = Conversions.ToString(itm.RateAsPerITAct);
							sprOS2_Sheet1.Cells[(i), 9].Text = Conversions.ToString(itm.ApplicableRate);
							i += 1;
						}
					}
					// Section 57 deductions (expenses, depreciation and their total) are read from
					// the Deductions child and shown as given.
					txtExpensesSec57.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.Deductions.Expenses);
					txtDepreciationSec57.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.Deductions.Depreciation);
					txtTotalSec57.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.Deductions.TotDeductions);
					txtOSDed58.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58);
					txtOSDed59.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.ProfitChargTaxUs59);
					// BalanceNoRaceHorse and TotOthSrcNoRaceHorse are taken as already computed in
					// the JSON. The form does not derive them here from the amounts above.
					txtIncomeFrmOthSrc.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.BalanceNoRaceHorse);
					txtOtherIncomeOthSource.Text = Conversions.ToString(withBlock.TotOthSrcNoRaceHorse);

					// Race-horse income is optional. When IncFromOwnHorse is null, its five text
					// boxes keep their earlier values.
					if (!(withBlock.IncFromOwnHorse == null))
					{
						txtReceiptRaceHorse.Text = Conversions.ToString(withBlock.IncFromOwnHorse.Receipts);
						txtDeductionSec57RaceHorse.Text = Conversions.ToString(withBlock.IncFromOwnHorse.DeductSec57);
						txtOSDed58RaceHor.Text = Conversions.ToString(withBlock.IncFromOwnHorse.AmtNotDeductibleUs58);
						txtOSDed59RaceHor.Text = Conversions.ToString(withBlock.IncFromOwnHorse.ProfitChargTaxUs59);
						txtBalanceRaceHorseIncome.Text = Conversions.ToString(withBlock.IncFromOwnHorse.BalanceOwnRaceHorse);
					}

					// Accrual table: each income type owns a fixed row, and columns 1 to 5 receive
					// its five DateRange buckets in date order. Column 0 is never written by this
					// method.
					if (!(withBlock.DividendIncUs115BBDA == null))
					{
						sprOSAccruDtls_Sheet1.Cells[(0), (1)].Text = Conversions.ToString(withBlock.DividendIncUs115BBDA.DateRange.Upto15Of6);
						sprOSAccruDtls_Sheet1.Cells[(0), (2)].Text = Conversions.ToString(withBlock.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9);
						sprOSAccruDtls_Sheet1.Cells[(0), (3)].Text = Conversions.ToString(withBlock.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12);
						sprOSAccruDtls_Sheet1.Cells[(0), (4)].Text = Conversions.ToString(withBlock.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3);
						sprOSAccruDtls_Sheet1.Cells[(0), (5)].Text = Conversions.ToString(withBlock.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3);
					}

					// Lottery winnings use row 0 and online games use row 1. Both are stored
					// through Value, so the cells hold the bucket values themselves rather than
					// converted strings.
					if (!(withBlock.IncFrmLottery == null))
					{
						sprOSAccruDtls_Sheet1.Cells[0, 1].Value = withBlock.IncFrmLottery.DateRange.Upto15Of6;
						sprOSAccruDtls_Sheet1.Cells[0, 2].Value = withBlock.IncFrmLottery.DateRange.Up16Of6To15Of9;
						sprOSAccruDtls_Sheet1.Cells[0, 3].Value = withBlock.IncFrmLottery.DateRange.Up16Of9To15Of12;
						sprOSAccruDtls_Sheet1.Cells[0, 4].Value = withBlock.IncFrmLottery.DateRange.Up16Of12To15Of3;
						sprOSAccruDtls_Sheet1.Cells[0, 5].Value = withBlock.IncFrmLottery.DateRange.Up16Of3To31Of3;
					}

					if (!(withBlock.IncFrmOnGames == null))
					{
						sprOSAccruDtls_Sheet1.Cells[1, 1].Value = withBlock.IncFrmOnGames.DateRange.Upto15Of6;
						sprOSAccruDtls_Sheet1.Cells[1, 2].Value = withBlock.IncFrmOnGames.DateRange.Up16Of6To15Of9;
						sprOSAccruDtls_Sheet1.Cells[1, 3].Value = withBlock.IncFrmOnGames.DateRange.Up16Of9To15Of12;
						sprOSAccruDtls_Sheet1.Cells[1, 4].Value = withBlock.IncFrmOnGames.DateRange.Up16Of12To15Of3;
						sprOSAccruDtls_Sheet1.Cells[1, 5].Value = withBlock.IncFrmOnGames.DateRange.Up16Of3To31Of3;
					}

					if (!(withBlock.DividendIncUs115BBDA == null))
					{
						sprOSAccruDtls_Sheet1.Cells[(2), (1)].Text = Conversions.ToString(withBlock.DividendIncUs115BBDA.DateRange.Upto15Of6);
						sprOSAccruDtls_Sheet1.Cells[(2), (2)].Text = Conversions.ToString(withBlock.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9);
						sprOSAccruDtls_Sheet1.Cells[(2), (3)].Text = Conversions.ToString(withBlock.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12);
						sprOSAccruDtls_Sheet1.Cells[(2), (4)].Text = Conversions.ToString(withBlock.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3);
						sprOSAccruDtls_Sheet1.Cells[(2), (5)].Text = Conversions.ToString(withBlock.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3);
					}

					// Rows 3 to 8 follow the same pattern, one per dividend category. A category
					// that is null leaves its row's previous cells as they were.
					if (!(withBlock.DividendIncUs115A1ai == null))
					{
						sprOSAccruDtls_Sheet1.Cells[3, 1].Value = withBlock.DividendIncUs115A1ai.DateRange.Upto15Of6;
						sprOSAccruDtls_Sheet1.Cells[3, 2].Value = withBlock.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9;
						sprOSAccruDtls_Sheet1.Cells[3, 3].Value = withBlock.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12;
						sprOSAccruDtls_Sheet1.Cells[3, 4].Value = withBlock.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3;
						sprOSAccruDtls_Sheet1.Cells[3, 5].Value = withBlock.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3;
					}

					if (!(withBlock.DividendIncUs115A1aA == null))
					{
						sprOSAccruDtls_Sheet1.Cells[4, 1].Value = withBlock.DividendIncUs115A1aA.DateRange.Upto15Of6;
						sprOSAccruDtls_Sheet1.Cells[4, 2].Value = withBlock.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9;
						sprOSAccruDtls_Sheet1.Cells[4, 3].Value = withBlock.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12;
						sprOSAccruDtls_Sheet1.Cells[4, 4].Value = withBlock.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3;
						sprOSAccruDtls_Sheet1.Cells[4, 5].Value = withBlock.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3;
					}

					if (!(withBlock.DividendIncUs115AC == null))
					{
						sprOSAccruDtls_Sheet1.Cells[5, 1].Value = withBlock.DividendIncUs115AC.DateRange.Upto15Of6;
						sprOSAccruDtls_Sheet1.Cells[5, 2].Value = withBlock.DividendIncUs115AC.DateRange.Up16Of6To15Of9;
						sprOSAccruDtls_Sheet1.Cells[5, 3].Value = withBlock.DividendIncUs115AC.DateRange.Up16Of9To15Of12;
						sprOSAccruDtls_Sheet1.Cells[5, 4].Value = withBlock.DividendIncUs115AC.DateRange.Up16Of12To15Of3;
						sprOSAccruDtls_Sheet1.Cells[5, 5].Value = withBlock.DividendIncUs115AC.DateRange.Up16Of3To31Of3;
					}

					if (!(withBlock.DividendIncUs115AD1iDiv == null))
					{
						sprOSAccruDtls_Sheet1.Cells[6, 1].Value = withBlock.DividendIncUs115AD1iDiv.DateRange.Upto15Of6;
						sprOSAccruDtls_Sheet1.Cells[6, 2].Value = withBlock.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9;
						sprOSAccruDtls_Sheet1.Cells[6, 3].Value = withBlock.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12;
						sprOSAccruDtls_Sheet1.Cells[6, 4].Value = withBlock.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3;
						sprOSAccruDtls_Sheet1.Cells[6, 5].Value = withBlock.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3;
					}

					if (!(withBlock.DividendIncUs115AD1IBd == null))
					{
						sprOSAccruDtls_Sheet1.Cells[(7), (1)].Value = withBlock.DividendIncUs115AD1IBd.DateRange.Upto15Of6;
						sprOSAccruDtls_Sheet1.Cells[(7), (2)].Value = withBlock.DividendIncUs115AD1IBd.DateRange.Up16Of6To15Of9;
						sprOSAccruDtls_Sheet1.Cells[(7), (3)].Value = withBlock.DividendIncUs115AD1IBd.DateRange.Up16Of9To15Of12;
						sprOSAccruDtls_Sheet1.Cells[(7), (4)].Value = withBlock.DividendIncUs115AD1IBd.DateRange.Up16Of12To15Of3;
						sprOSAccruDtls_Sheet1.Cells[(7), (5)].Value = withBlock.DividendIncUs115AD1IBd.DateRange.Up16Of3To31Of3;
					}

					if (!(withBlock.DividendDTAA == null))
					{
						sprOSAccruDtls_Sheet1.Cells[8, 1].Value = withBlock.DividendDTAA.DateRange.Upto15Of6;
						sprOSAccruDtls_Sheet1.Cells[8, 2].Value = withBlock.DividendDTAA.DateRange.Up16Of6To15Of9;
						sprOSAccruDtls_Sheet1.Cells[8, 3].Value = withBlock.DividendDTAA.DateRange.Up16Of9To15Of12;
						sprOSAccruDtls_Sheet1.Cells[8, 4].Value = withBlock.DividendDTAA.DateRange.Up16Of12To15Of3;
						sprOSAccruDtls_Sheet1.Cells[8, 5].Value = withBlock.DividendDTAA.DateRange.Up16Of3To31Of3;
					}

					// Row 9 is the last row this method writes. The accrual sheet therefore needs
					// at least ten rows beforehand, because this table is never grown.
					if (!(withBlock.DividendIncUs115BBDAaiii == null))
					{
						sprOSAccruDtls_Sheet1.Cells[9, 1].Value = withBlock.DividendIncUs115BBDAaiii.DateRange.Upto15Of6;
						sprOSAccruDtls_Sheet1.Cells[9, 2].Value = withBlock.DividendIncUs115BBDAaiii.DateRange.Up16Of6To15Of9;
						sprOSAccruDtls_Sheet1.Cells[9, 3].Value = withBlock.DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12;
						sprOSAccruDtls_Sheet1.Cells[9, 4].Value = withBlock.DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3;
						sprOSAccruDtls_Sheet1.Cells[9, 5].Value = withBlock.DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3;
					}

				}
			}

		}
		#endregion
	}
}
