/*
 * Copies the capital-gains schedule of a parsed return object into this form's text boxes and
 * spreadsheet grids so it can be shown and edited on screen. ImportScheduleCG walks down the
 * object in one pass. It fills the chargeable total first, then four lists of deduction claims
 * that each fill their own grid row by row. After those come the current-year loss set-off matrix
 * and a table of gains split over five periods. Each section is guarded by a null check on its
 * parent object, and the four deduction-grid change handlers run at the end, after every grid has
 * been written.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;
using static BriteRex.API21.ITR6U_25MainJson;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleCGJSon;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleCGJSon.DeducClaimInfoJSon;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6U_25 : Form
	{
		/// <summary>
		/// The method reads only through ITR6 and never assigns the parameter, so the caller's
		/// variable is left unchanged. Nothing is cleared before writing. Rows and cells this
		/// import does not reach keep whatever text they already held, so a caller that wants an
		/// empty screen must reset the grids before calling.
		/// </summary>
		private void ImportScheduleCG(ref ITR6JSon ITR6)
		{
			// When the whole schedule is missing, every section below is skipped and all controls
			// keep their current text, but the four change handlers at the end still run.
			if (!Information.IsNothing(ITR6.ScheduleCG))
			{
				// Only this value goes through Conversion.Val, which reads the leading numeric
				// part of its input, skips spaces and returns a Double. For example, "1 500abc"
				// gives 1500, and text with no leading digits gives 0. Every other field in this
				// method is passed straight to Conversions.ToString without that parsing.
				txtTotalCG.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCG.IncChargeableHeadCapGain));
				// The claim grids and the total-claim box are filled only when this block exists.
				// A missing block leaves all four deduction grids and txtTotalDeductClaim as they
				// were.
				if (!Information.IsNothing(ITR6.ScheduleCG.DeducClaimInfo))
				{
					// Each of the four claim lists is optional on its own. A null list skips its
					// grid entirely, while an empty list runs no iterations but still sets the
					// counter back to 0.
					if (!Information.IsNothing(ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D))
					{
						// The same counter i is the row index for all four lists, so it is reset
						// to 0 before each loop. Without the reset, the next grid would start
						// writing at the row number where the previous loop stopped, leaving blank
						// rows above.
						i = 0;
						// Column layout for this grid: 0 DateofAcquisition, 1
						// CostofNewLandBuilding, 2 DateofPurchase, 3 AmtDeposited, 4 AmtDeducted,
						// 5 DepositDate, 6 AccountNo, 7 IFSC. Items are written in list order, one
						// row per item, starting at row 0.
						foreach (DeducClaimDtlsUs54DJson item in ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D)
						{
							// checked makes the integer steps inside this block throw
							// OverflowException instead of silently wrapping around. This covers
							// i++, RowCount++ and the RowCount - 1 in the growth test.
							checked
							{
								// Grows the sheet one row at a time so that, once rows exist, a
								// blank row stays below the last filled one. Example: with
								// RowCount 3, items at i = 0 and 1 fit as they are. At i = 2 the
								// test 2 >= 2 holds, so RowCount becomes 4, row 2 is filled and
								// row 3 stays empty. A sheet that already has more rows than items
								// is never shrunk.
								if (i >= sprCGDeduction54D_Sheet1.RowCount - 1)
								{
									sprCGDeduction54D_Sheet1.RowCount++;
								}
								// A null date skips its cell, so the cell keeps its previous text
								// rather than being blanked.
								if (!Information.IsNothing(item.DateofAcquisition))
								{
									// Conversions.ToDate turns the value into a DateTime and
									// throws InvalidCastException if it cannot. That ends the
									// method partway, with earlier rows already written and the
									// handlers at the end not run. The format puts the day first.
									// In .NET custom formats the slash is the current culture's
									// date separator, so it may appear as another character on
									// some systems.
									sprCGDeduction54D_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(item.DateofAcquisition), "dd/MM/yyyy");
								}
								// Amount fields have no null check and are written exactly as
								// Conversions.ToString renders them, with no Val parsing or number
								// formatting.
								sprCGDeduction54D_Sheet1.Cells[i, 1].Text = Conversions.ToString(item.CostofNewLandBuilding);
								if (!Information.IsNothing(item.DateofPurchase))
								{
									sprCGDeduction54D_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(item.DateofPurchase), "dd/MM/yyyy");
								}
								sprCGDeduction54D_Sheet1.Cells[i, 3].Text = Conversions.ToString(item.AmtDeposited);
								sprCGDeduction54D_Sheet1.Cells[i, 4].Text = Conversions.ToString(item.AmtDeducted);
								if (!Information.IsNothing(item.DepositDate))
								{
									sprCGDeduction54D_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(item.DepositDate), "dd/MM/yyyy");
								}
								// AccountNo and IFSC are assigned directly as strings, with no
								// conversion.
								sprCGDeduction54D_Sheet1.Cells[i, 6].Text = item.AccountNo;
								sprCGDeduction54D_Sheet1.Cells[i, 7].Text = item.IFSC;
								// The index advances only here, after every cell of the row has
								// been written, so the next item goes to the next row.
								i++;
							}
						}
					}
					// This list follows the same reset, growth and checked pattern as the one
					// above, but writes to its own four-column grid.
					if (!Information.IsNothing(ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC))
					{
						i = 0;
						// This grid has only four columns: 0 DateofTransfer, 1 AmtInvested, 2
						// DateofInvestment, 3 AmtDeducted. There are no deposit, account or IFSC
						// columns.
						foreach (DeducClaimDtlsUs54ECJson item in ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC)
						{
							checked
							{
								if (i >= sprCGDeduction54EC_Sheet1.RowCount - 1)
								{
									// sheetView refers to the same sheet object as
									// sprCGDeduction54EC_Sheet1, so this increment grows that grid
									// exactly as the direct form does in the other three loops.
									FarPoint.Win.Spread.SheetView sheetView = sprCGDeduction54EC_Sheet1;
									sheetView.RowCount++;
								}
								if (!Information.IsNothing(item.DateofTransfer))
								{
									sprCGDeduction54EC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(item.DateofTransfer), "dd/MM/yyyy");
								}
								sprCGDeduction54EC_Sheet1.Cells[i, 1].Text = Conversions.ToString(item.AmtInvested);
								if (!Information.IsNothing(item.DateofInvestment))
								{
									sprCGDeduction54EC_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(item.DateofInvestment), "dd/MM/yyyy");
								}
								sprCGDeduction54EC_Sheet1.Cells[i, 3].Text = Conversions.ToString(item.AmtDeducted);
								i++;
							}
						}
					}
					// Mirrors the first list's loop, with DateofTransfer in column 0 and
					// CostofNewAsset in column 1. Columns 2 to 7 match the first grid's layout.
					if (!Information.IsNothing(ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G))
					{
						i = 0;
						foreach (DeducClaimDtlsUs54GJson item in ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G)
						{
							checked
							{
								if (i >= sprCGDeduction54G_Sheet1.RowCount - 1)
								{
									sprCGDeduction54G_Sheet1.RowCount++;
								}
								if (!Information.IsNothing(item.DateofTransfer))
								{
									sprCGDeduction54G_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(item.DateofTransfer), "dd/MM/yyyy");
								}
								sprCGDeduction54G_Sheet1.Cells[i, 1].Text = Conversions.ToString(item.CostofNewAsset);
								if (!Information.IsNothing(item.DateofPurchase))
								{
									sprCGDeduction54G_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(item.DateofPurchase), "dd/MM/yyyy");
								}
								sprCGDeduction54G_Sheet1.Cells[i, 3].Text = Conversions.ToString(item.AmtDeposited);
								sprCGDeduction54G_Sheet1.Cells[i, 4].Text = Conversions.ToString(item.AmtDeducted);
								if (!Information.IsNothing(item.DepositDate))
								{
									sprCGDeduction54G_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(item.DepositDate), "dd/MM/yyyy");
								}
								sprCGDeduction54G_Sheet1.Cells[i, 6].Text = item.AccountNo;
								sprCGDeduction54G_Sheet1.Cells[i, 7].Text = item.IFSC;
								i++;
							}
						}
					}
					// Same fields, same eight-column layout and same growth rule as the list just
					// above, written to its own grid.
					if (!Information.IsNothing(ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA))
					{
						i = 0;
						foreach (DeducClaimDtlsUs54GAJson item in ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA)
						{
							checked
							{
								if (i >= sprCGDeduction54GA_Sheet1.RowCount - 1)
								{
									sprCGDeduction54GA_Sheet1.RowCount++;
								}
								if (!Information.IsNothing(item.DateofTransfer))
								{
									sprCGDeduction54GA_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(item.DateofTransfer), "dd/MM/yyyy");
								}
								sprCGDeduction54GA_Sheet1.Cells[i, 1].Text = Conversions.ToString(item.CostofNewAsset);
								if (!Information.IsNothing(item.DateofPurchase))
								{
									sprCGDeduction54GA_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(item.DateofPurchase), "dd/MM/yyyy");
								}
								sprCGDeduction54GA_Sheet1.Cells[i, 3].Text = Conversions.ToString(item.AmtDeposited);
								sprCGDeduction54GA_Sheet1.Cells[i, 4].Text = Conversions.ToString(item.AmtDeducted);
								if (!Information.IsNothing(item.DepositDate))
								{
									sprCGDeduction54GA_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(item.DepositDate), "dd/MM/yyyy");
								}
								sprCGDeduction54GA_Sheet1.Cells[i, 6].Text = item.AccountNo;
								sprCGDeduction54GA_Sheet1.Cells[i, 7].Text = item.IFSC;
								i++;
							}
						}
					}
					// Taken from the schedule's own total, not summed from the grid rows, so the
					// box shows the total the data carries even if it differs from the rows above.
					txtTotalDeductClaim.Text = Conversions.ToString(ITR6.ScheduleCG.DeducClaimInfo.TotDeductClaim);
				}
				// Fills a 12-row matrix. Row 0 holds the InLossSetOff values, rows 1 to 9 hold one
				// gain category each, row 10 holds TotLossSetOff and row 11 holds
				// LossRemainSetOff. Columns 3 to 7 take the StclSetoff values in the order 15Per,
				// 20Per, 30Per, AppRate, DTAARate, and columns 8 to 11 take the LtclSetOff values
				// 10Per, 12_5Per, 20Per, DTAARate. Only CurrYrLosses itself is null-checked, so
				// every nested group read below must be present.
				if (!Information.IsNothing(ITR6.ScheduleCG.CurrYrLosses))
				{
					// Row 0 writes columns 3 to 11 only. Columns 0, 1, 2 and 12 are left as they
					// are.
					sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff15Per);
					sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff30Per);
					sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffAppRate);
					sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffDTAARate);
					sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff10Per);
					sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff12_5Per);
					sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate);
					// In every gain row, column 2 is CurrYearIncome and column 12 is
					// CurrYrCapGain. Each row skips the set-off column of its own category: row 1
					// has no column 3, row 2 no column 4, and so on up to row 5 with no column 7,
					// so that diagonal cell is never written. Rows 1 to 5 fill only columns 3 to 7
					// and never touch columns 8 to 11.
					sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYearIncome);
					sprCGSetOffLOsses_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoff30Per);
					sprCGSetOffLOsses_Sheet1.Cells[1, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffAppRate);
					sprCGSetOffLOsses_Sheet1.Cells[1, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffDTAARate);
					sprCGSetOffLOsses_Sheet1.Cells[1, 12].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYrCapGain);
					// Row 2 follows the same pattern: column 4, its own category's column, is
					// skipped.
					sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg20Per.CurrYearIncome);
					sprCGSetOffLOsses_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoff15Per);
					sprCGSetOffLOsses_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoff30Per);
					sprCGSetOffLOsses_Sheet1.Cells[2, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoffAppRate);
					sprCGSetOffLOsses_Sheet1.Cells[2, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoffDTAARate);
					sprCGSetOffLOsses_Sheet1.Cells[2, 12].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg20Per.CurrYrCapGain);
					sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYearIncome);
					sprCGSetOffLOsses_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoff15Per);
					sprCGSetOffLOsses_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[3, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffAppRate);
					sprCGSetOffLOsses_Sheet1.Cells[3, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffDTAARate);
					sprCGSetOffLOsses_Sheet1.Cells[3, 12].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYrCapGain);
					sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYearIncome);
					sprCGSetOffLOsses_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff15Per);
					sprCGSetOffLOsses_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff30Per);
					sprCGSetOffLOsses_Sheet1.Cells[4, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate);
					sprCGSetOffLOsses_Sheet1.Cells[4, 12].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYrCapGain);
					sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYearIncome);
					sprCGSetOffLOsses_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff15Per);
					sprCGSetOffLOsses_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff30Per);
					sprCGSetOffLOsses_Sheet1.Cells[5, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate);
					sprCGSetOffLOsses_Sheet1.Cells[5, 12].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYrCapGain);
					// Rows 6 to 9 take both groups of set-offs, columns 3 to 7 and columns 8 to
					// 11. Each still skips its own column: row 6 skips 8, row 7 skips 9, row 8
					// skips 10 and row 9 skips 11.
					sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYearIncome);
					sprCGSetOffLOsses_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff15Per);
					sprCGSetOffLOsses_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff30Per);
					sprCGSetOffLOsses_Sheet1.Cells[6, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffAppRate);
					sprCGSetOffLOsses_Sheet1.Cells[6, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate);
					sprCGSetOffLOsses_Sheet1.Cells[6, 9].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOff12_5Per);
					sprCGSetOffLOsses_Sheet1.Cells[6, 10].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[6, 11].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOffDTAARate);
					sprCGSetOffLOsses_Sheet1.Cells[6, 12].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYrCapGain);
					sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.CurrYearIncome);
					sprCGSetOffLOsses_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff15Per);
					sprCGSetOffLOsses_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff30Per);
					sprCGSetOffLOsses_Sheet1.Cells[7, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoffAppRate);
					sprCGSetOffLOsses_Sheet1.Cells[7, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoffDTAARate);
					sprCGSetOffLOsses_Sheet1.Cells[7, 8].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.LtclSetOff10Per);
					sprCGSetOffLOsses_Sheet1.Cells[7, 10].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.LtclSetOff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[7, 11].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.LtclSetOffDTAARate);
					sprCGSetOffLOsses_Sheet1.Cells[7, 12].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.CurrYrCapGain);
					sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYearIncome);
					sprCGSetOffLOsses_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff15Per);
					sprCGSetOffLOsses_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff30Per);
					sprCGSetOffLOsses_Sheet1.Cells[8, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffAppRate);
					sprCGSetOffLOsses_Sheet1.Cells[8, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate);
					sprCGSetOffLOsses_Sheet1.Cells[8, 8].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOff10Per);
					sprCGSetOffLOsses_Sheet1.Cells[8, 9].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOff12_5Per);
					sprCGSetOffLOsses_Sheet1.Cells[8, 11].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOffDTAARate);
					sprCGSetOffLOsses_Sheet1.Cells[8, 12].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYrCapGain);
					sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYearIncome);
					sprCGSetOffLOsses_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per);
					sprCGSetOffLOsses_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[9, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per);
					sprCGSetOffLOsses_Sheet1.Cells[9, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate);
					sprCGSetOffLOsses_Sheet1.Cells[9, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate);
					sprCGSetOffLOsses_Sheet1.Cells[9, 8].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per);
					sprCGSetOffLOsses_Sheet1.Cells[9, 9].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff12_5Per);
					sprCGSetOffLOsses_Sheet1.Cells[9, 10].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[9, 12].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain);
					// Rows 10 and 11 fill columns 3 to 11 like row 0, with no income in column 2
					// and no gain in column 12.
					sprCGSetOffLOsses_Sheet1.Cells[10, 3].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff15Per);
					sprCGSetOffLOsses_Sheet1.Cells[10, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[10, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff30Per);
					sprCGSetOffLOsses_Sheet1.Cells[10, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffAppRate);
					sprCGSetOffLOsses_Sheet1.Cells[10, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate);
					sprCGSetOffLOsses_Sheet1.Cells[10, 8].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff10Per);
					sprCGSetOffLOsses_Sheet1.Cells[10, 9].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff12_5Per);
					sprCGSetOffLOsses_Sheet1.Cells[10, 10].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[10, 11].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate);
					// Row 11 is the last row this method writes in the matrix. Any rows below it
					// keep their previous text.
					sprCGSetOffLOsses_Sheet1.Cells[11, 3].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff15Per);
					sprCGSetOffLOsses_Sheet1.Cells[11, 4].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[11, 5].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff30Per);
					sprCGSetOffLOsses_Sheet1.Cells[11, 6].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate);
					sprCGSetOffLOsses_Sheet1.Cells[11, 7].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate);
					sprCGSetOffLOsses_Sheet1.Cells[11, 8].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per);
					sprCGSetOffLOsses_Sheet1.Cells[11, 9].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff12_5Per);
					sprCGSetOffLOsses_Sheet1.Cells[11, 10].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[11, 11].Text = Conversions.ToString(ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate);
				}
				// Fills a grid with one row per gain category and five columns, 1 to 5, for the
				// DateRange periods from Upto15Of6 through Up16Of3To31Of3. Column 0 is never
				// written. Rows 0 to 7 read each category and its DateRange without a null check,
				// so those groups must be present whenever AccruOrRecOfCG is.
				if (!Information.IsNothing(ITR6.ScheduleCG.AccruOrRecOfCG))
				{
					// Row order here follows the matrix above: rows 0 to 4 are the short-term
					// categories and rows 5 to 7 the long-term ones.
					sprSetOffCY_Sheet1.Cells[0, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[0, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of6To15Of9);
					sprSetOffCY_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3);
					sprSetOffCY_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of6To15Of9);
					sprSetOffCY_Sheet1.Cells[1, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of3To31Of3);
					sprSetOffCY_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of6To15Of9);
					sprSetOffCY_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3);
					sprSetOffCY_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of6To15Of9);
					sprSetOffCY_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3);
					sprSetOffCY_Sheet1.Cells[4, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of6To15Of9);
					sprSetOffCY_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3);
					sprSetOffCY_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of6To15Of9);
					sprSetOffCY_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3);
					sprSetOffCY_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of6To15Of9);
					sprSetOffCY_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of3To31Of3);
					sprSetOffCY_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of6To15Of9);
					sprSetOffCY_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3);
					// Rows 8 and 9 are the only category rows with their own null checks. When
					// LongTermUnderDTAARate or VDATrnsfGainsUnder30Per is absent, that row keeps
					// its previous text and the rest of the grid still loads.
					if (!Information.IsNothing(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate))
					{
						sprSetOffCY_Sheet1.Cells[8, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6);
						sprSetOffCY_Sheet1.Cells[8, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of6To15Of9);
						sprSetOffCY_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12);
						sprSetOffCY_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3);
						sprSetOffCY_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3);
					}
					// VDATrnsfGainsUnder30Per is written to row 9, after the DTAA row, using the
					// same five-column period layout.
					if (!Information.IsNothing(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per))
					{
						sprSetOffCY_Sheet1.Cells[9, 1].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6);
						sprSetOffCY_Sheet1.Cells[9, 2].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of6To15Of9);
						sprSetOffCY_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12);
						sprSetOffCY_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3);
						sprSetOffCY_Sheet1.Cells[9, 5].Text = Conversions.ToString(ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3);
					}
				}
			}
			// The four change handlers are called directly, with null for both sender and event
			// arguments, after all grids are written. They also run when ScheduleCG is null. They
			// run in the order 54EC, 54G, 54GA, 54D, which differs from the order in which the
			// grids were filled. If any conversion above throws, control never reaches these
			// calls.
			sprCGDeduction54EC_Change(null, null);
			sprCGDeduction54G_Change(null, null);
			sprCGDeduction54GA_Change(null, null);
			sprCGDeduction54D_Change(null, null);
		}
	}
}
