/*
 * Copies the Schedule OS part of a deserialized ITR7 return object into this form's controls:
 * scalar amounts go into text boxes, and repeating detail lists go into FarPoint spread sheets.
 * ImportScheduleOS reads from the object and writes only to the form, so the object is left as it
 * was. Each branch is guarded by a null check on its sub-object, and a missing sub-object leaves
 * its controls as they were. The list loops share one row counter, which is reset to 0 before each
 * list, so the order of the loops does not matter to the rows each one writes.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win;
using BriteRex.API21;
using Newtonsoft.Json;

namespace ElveTra
{
	public partial class frmITR7_25 : System.Windows.Forms.Form
	{
		

				/// <summary>
				/// ITR7 is passed by ref, but the method only reads through it and never reassigns
				/// it. Nothing is cleared first, so re-importing a shorter list leaves the earlier
				/// import's extra rows and values in the sheets.
				/// </summary>
				private void ImportScheduleOS(ref ITR7_25MainJson.ITR7Json ITR7)
				{
					// Without Schedule OS, the method returns without touching any control.
					if ((ITR7.ScheduleOS is object))
					{
						// This block fills the non-race-horse income section. If the block is
						// skipped, the overall total further down is still written.
						if ((ITR7.ScheduleOS.IncOthThanOwnRaceHorse is object))
						{
							this.txtOtherGrossIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate);
							this.txtDividendsIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross);
							this.txtDividend22e.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e);
							this.txtDividend22f.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22f);
							this.txtDividendOthThan22e.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e);
							this.txtInterestIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross);

							// These are the separate interest components shown beside the gross
							// interest amount above. The method only copies them and does not
							// check that they add up to it.
							this.txtOSbnksaving.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank);
							this.txtOSTermDeposit.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit);
							this.txtOSTaxRefund.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund);
							this.txtOSPassInc.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome);
							this.txtOSotherinterest.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers);


							// The 562x fields are copied one to one into their own text boxes, and
							// the total is taken from the JSON rather than summed here.
							this.txtRentalIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs);
							this.txtTot562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x);
							this.txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x);
							this.txtimmovpropwithoutcons562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x);
							this.txtimmovpropinadeqcons562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x);
							this.txtanyotherpropwithoutcons562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x);
							this.txtanyotherpropinadeqcons562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x);
							this.txtOSIncDisallwnExmpUs10.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncDisallwnExmpUs10);
							this.txtOSOthers.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome);

							// Both the container and its detail list must be present before any
							// row of the other-income sheet is written.
							if ((ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc is object))
							{
								if ((ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls is object))
								{
									// Row counter for the sheet being filled; each detail goes
									// into row i, then i moves on by one.
									i = 0;
									foreach (var OtherIncDtl in ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls)
									{
										// The test compares the list's Count, not i, against
										// RowCount - 1, and adds one row for every item while it
										// holds. Example: with Count 3 and RowCount 2, the rows
										// grow 2 to 3 to 4 to 5 over three passes, leaving rows 0
										// to 2 for data. With RowCount 10, no row is added.
										if (ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Count >= (this.sprOSOther_Sheet1.RowCount - 1))
										{
											this.sprOSOther_Sheet1.RowCount += 1;
										}
										this.sprOSOther_Sheet1.Cells[i, 0].Value = OtherIncDtl.OthNatOfInc;
										this.sprOSOther_Sheet1.Cells[i, 1].Value = OtherIncDtl.OthAmount;
										i += 1;
									}
								}
							}
							// These scalars for income at special rates and the 68 to 69D amounts
							// are written whether or not the detail lists above or below exist.
							this.txtOSTotSI.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates);
							this.txtWinningFromLotteries.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB);
							this.txtOSTot115BBE.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE);
							this.txtOS68.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68);
							this.txtOS69.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69);
							this.txtOS69A.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A);
							this.txtOS69B.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B);
							this.txtOS69C.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C);
							this.txtOS69D.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D);
							this.txtIncChrgAtSpecialRate.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross);

							// The special-rate detail list fills sprOSSI in the same way as the
							// other-income sheet: the description goes in column 0 and the amount
							// in column 1.
							if ((ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls is object))
							{
								i = 0;
								foreach (var OIncDtl in ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls)
								{
									// Growth works as at the other-income sheet. It keeps adding
									// rows until RowCount exceeds Count + 1, so every index from 0
									// to Count - 1 exists before it is written.
									if (ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Count >= (this.sprOSSI_Sheet1.RowCount - 1))
									{
										this.sprOSSI_Sheet1.RowCount += 1;
									}
									this.sprOSSI_Sheet1.Cells[i, 0].Value = OIncDtl.SourceDescription;
									this.sprOSSI_Sheet1.Cells[i, 1].Value = OIncDtl.SourceAmount;
									i += 1;
								}
							}
							// The pass-through income total is set even when its detail list is
							// absent.
							this.txtOS_SI_PassIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate);
							if ((ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls is object))
							{
								i = 0;
								foreach (var pIncDtl in ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls)
								{
									// Unlike the other loops, this one grows the sheet from the
									// current index. A row is added only when i reaches the last
									// row, so one spare row stays at the bottom. Example: with
									// RowCount 2, i 0 adds nothing; i 1 meets 1 >= 1, and RowCount
									// becomes 3 before row 1 is written.
									if ((i >= (this.sprOSPTI_Sheet1.RowCount - 1)))
									{
										this.sprOSPTI_Sheet1.RowCount += 1;
									}
									this.sprOSPTI_Sheet1.Cells[i, 0].Value = pIncDtl.SourceDescription;
									this.sprOSPTI_Sheet1.Cells[i, 1].Value = pIncDtl.SourceAmount;
									i += 1;
								}
							}
							// The DTAA total and its rows are shown only when both
							// IncChargblSplRateOS and NRIOsDTAA are present. If NRIOsDTAA is
							// missing, txtDTAA is not written even though the total is on the
							// outer object.
							if ((ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS is object))
							{
								if ((ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA is object))
								{
									// The total comes from the outer special-rate object, not from
									// adding up the DTAA rows below.
									this.txtDTAA.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalOSGrossChargblSplRate);
									if ((ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS is object))
									{
										i = 0;
										foreach (var DTAAIncDtl in ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS)
										{
											// Same Count-based growth as the other-income sheet,
											// applied to the ten-column DTAA sheet sprOS2.
											if ((ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Count >= (this.sprOS2_Sheet1.RowCount - 1)))
											{
												this.sprOS2_Sheet1.RowCount += 1;
											}
											// Numeric amounts and rates go into Value, while the
											// descriptive and code fields go into Text.
											this.sprOS2_Sheet1.Cells[i, 0].Value = DTAAIncDtl.DTAAamt;
											this.sprOS2_Sheet1.Cells[i, 1].Text = DTAAIncDtl.NatureOfIncome;
											this.sprOS2_Sheet1.Cells[i, 2].Text = DTAAIncDtl.countryname;
											this.sprOS2_Sheet1.Cells[i, 3].Text = DTAAIncDtl.CountryCode;
											this.sprOS2_Sheet1.Cells[i, 4].Text = DTAAIncDtl.DTAAarticle;
											this.sprOS2_Sheet1.Cells[i, 5].Value = DTAAIncDtl.RateAsPerTreaty;
											// A null flag leaves column 6 unchanged for that row
											// instead of writing "No".
											if ((DTAAIncDtl.TaxRescertifiedFlag is object))
											{
												// CompareString with false compares
												// case-sensitively, so only an exact "Y" shows
												// "Yes". Every other non-null value, including "y",
												// shows "No".
												this.sprOS2_Sheet1.Cells[i, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(DTAAIncDtl.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
											}
											this.sprOS2_Sheet1.Cells[i, 7].Value = DTAAIncDtl.ItemNoincl;
											if ((DTAAIncDtl.ItemNoincl is object))
											{
												this.sprOS2_Sheet1.Cells[i, 7].Value = DTAAIncDtl.ItemNoincl;
											}
											// Columns 8 and 9 hold the Income Tax Act rate and the
											// applicable rate, alongside the treaty rate in column
											// 5.
											this.sprOS2_Sheet1.Cells[i, 8].Value = DTAAIncDtl.RateAsPerITAct;
											this.sprOS2_Sheet1.Cells[i, 9].Value = DTAAIncDtl.ApplicableRate;

											i += 1;
										}
									}
								}
							}

							// The four section 57 deduction amounts and their total are copied
							// only when Deductions exists. The total is taken as given and not
							// recomputed from the parts.
							if ((ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions is object))
							{
								this.txtExpensesSec57.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses);

								this.txtDepreciationSec57.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation);

								this.txtUsrIntExp57.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57);
								this.txtIntExp57.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57);
								this.txtTotalSec57.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions);

							}
							// These fields come from the outer income object, so they are filled
							// even when Deductions is null.
							this.txtOSDed58.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58);
							this.txtOSDed59.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59);
							this.txtIncomeFrmOthSrc.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse);
						}

						// This total sits outside the IncOthThanOwnRaceHorse check, so it is
						// written whenever Schedule OS exists.
						this.txtOtherIncomeOthSource.Text = Conversions.ToString(ITR7.ScheduleOS.TotOthSrcNoRaceHorse);




						// The race-horse block is separate and has its own null guard. Its balance
						// is copied, not computed from receipts minus deductions.
						if ((ITR7.ScheduleOS.IncFromOwnHorse is object))
						{
							this.txtReceiptRaceHorse.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.Receipts);
							this.txtDeductionSec57RaceHorse.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.DeductSec57);
							this.txtOSDed58RaceHor.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58);
							this.txtOSDed59RaceHor.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59);
							this.txtBalanceRaceHorseIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse);
						}




						// The accrual sheet uses a fixed layout: each income category owns one row
						// (0 for lottery through 8 for the last dividend category), and columns 1
						// to 5 hold the five period buckets in date order. Column 0 is never
						// written here. A category counts only when both it and its DateRange
						// exist; otherwise its row is left as it was.
						if ((ITR7.ScheduleOS.IncFrmLottery is object) && (ITR7.ScheduleOS.IncFrmLottery.DateRange is object))
						{
							this.sprOSAccruDtls_Sheet1.Cells[0, 1].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6;
							this.sprOSAccruDtls_Sheet1.Cells[0, 2].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9;
							this.sprOSAccruDtls_Sheet1.Cells[0, 3].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12;
							this.sprOSAccruDtls_Sheet1.Cells[0, 4].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3;
							this.sprOSAccruDtls_Sheet1.Cells[0, 5].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3;
						}
						// Row 1 holds online-games income, filled from the same five DateRange
						// buckets.
						if ((ITR7.ScheduleOS.IncFrmOnGames is object) && (ITR7.ScheduleOS.IncFrmOnGames.DateRange is object))
						{
							this.sprOSAccruDtls_Sheet1.Cells[1, 1].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6;
							this.sprOSAccruDtls_Sheet1.Cells[1, 2].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of6To15Of9;
							this.sprOSAccruDtls_Sheet1.Cells[1, 3].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12;
							this.sprOSAccruDtls_Sheet1.Cells[1, 4].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3;
							this.sprOSAccruDtls_Sheet1.Cells[1, 5].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3;
						}
						// Rows 2 to 8 repeat the same five-column copy for each dividend category.
						// The row number is what ties a category to its place on the sheet, so
						// reordering these blocks would swap rows.
						if ((ITR7.ScheduleOS.DividendIncUs115BBDA is object) && (ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange is object))
						{
							this.sprOSAccruDtls_Sheet1.Cells[2, 1].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6;
							this.sprOSAccruDtls_Sheet1.Cells[2, 2].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9;
							this.sprOSAccruDtls_Sheet1.Cells[2, 3].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12;
							this.sprOSAccruDtls_Sheet1.Cells[2, 4].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3;
							this.sprOSAccruDtls_Sheet1.Cells[2, 5].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3;
						}
						if ((ITR7.ScheduleOS.DividendIncUs115A1ai is object) && (ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange is object))
						{
							this.sprOSAccruDtls_Sheet1.Cells[3, 1].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6;
							this.sprOSAccruDtls_Sheet1.Cells[3, 2].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9;
							this.sprOSAccruDtls_Sheet1.Cells[3, 3].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12;
							this.sprOSAccruDtls_Sheet1.Cells[3, 4].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3;
							this.sprOSAccruDtls_Sheet1.Cells[3, 5].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3;
						}
						if ((ITR7.ScheduleOS.DividendIncUs115A1aA is object) && (ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange is object))
						{
							this.sprOSAccruDtls_Sheet1.Cells[4, 1].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6;
							this.sprOSAccruDtls_Sheet1.Cells[4, 2].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9;
							this.sprOSAccruDtls_Sheet1.Cells[4, 3].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12;
							this.sprOSAccruDtls_Sheet1.Cells[4, 4].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3;
							this.sprOSAccruDtls_Sheet1.Cells[4, 5].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3;
						}
						if ((ITR7.ScheduleOS.DividendIncUs115AC is object) && (ITR7.ScheduleOS.DividendIncUs115AC.DateRange is object))
						{
							this.sprOSAccruDtls_Sheet1.Cells[5, 1].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6;
							this.sprOSAccruDtls_Sheet1.Cells[5, 2].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9;
							this.sprOSAccruDtls_Sheet1.Cells[5, 3].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12;
							this.sprOSAccruDtls_Sheet1.Cells[5, 4].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3;
							this.sprOSAccruDtls_Sheet1.Cells[5, 5].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3;
						}
						if ((ITR7.ScheduleOS.DividendIncUs115AD1iDiv is object) && (ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange is object))
						{
							this.sprOSAccruDtls_Sheet1.Cells[6, 1].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Upto15Of6;
							this.sprOSAccruDtls_Sheet1.Cells[6, 2].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9;
							this.sprOSAccruDtls_Sheet1.Cells[6, 3].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12;
							this.sprOSAccruDtls_Sheet1.Cells[6, 4].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3;
							this.sprOSAccruDtls_Sheet1.Cells[6, 5].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3;
						}
						if ((ITR7.ScheduleOS.DividendDTAA is object) && (ITR7.ScheduleOS.DividendDTAA.DateRange is object))
						{
							this.sprOSAccruDtls_Sheet1.Cells[7, 1].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Upto15Of6;
							this.sprOSAccruDtls_Sheet1.Cells[7, 2].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9;
							this.sprOSAccruDtls_Sheet1.Cells[7, 3].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12;
							this.sprOSAccruDtls_Sheet1.Cells[7, 4].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3;
							this.sprOSAccruDtls_Sheet1.Cells[7, 5].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3;
						}
						// Last fixed row (8). No rows are added to the accrual sheet, so it must
						// already have at least nine rows.
						if ((ITR7.ScheduleOS.DividendIncUs115BBDAaiii is object) && (ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange is object))
						{
							this.sprOSAccruDtls_Sheet1.Cells[8, 1].Value = ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of6;
							this.sprOSAccruDtls_Sheet1.Cells[8, 2].Value = ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of6To15Of9;
							this.sprOSAccruDtls_Sheet1.Cells[8, 3].Value = ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12;
							this.sprOSAccruDtls_Sheet1.Cells[8, 4].Value = ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3;
							this.sprOSAccruDtls_Sheet1.Cells[8, 5].Value = ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3;
						}

					}
				}
	}
}
