/*
 * Loads the capital-gains part of an already parsed ITR-3 JSON object into this form's spreadsheet
 * grids and text boxes, copying only from the object into the controls. Short-term and long-term
 * details go first to ImportSTCGFor23 and ImportLTCG23. The method then fills one grid per
 * deduction list and calls that grid's change handler after each list. Next it fills the loss
 * set-off grid at fixed cells, then the quarterly accrual grid. One short row counter is reused
 * and reset to zero for each list, and the three total text boxes are written last on both exit
 * paths.
 */
#pragma warning disable IDE0079
#pragma warning disable RCS1090
#pragma warning disable IDE1006
#pragma warning disable CS0108
#pragma warning disable CS0105
#pragma warning disable CS0169
#pragma warning disable CS0162
#pragma warning disable IDE0059
#pragma warning disable IDE0305
#pragma warning disable IDE0090
#pragma warning disable VBCS0020
#pragma warning disable IDE0017
#pragma warning disable CS8601
#pragma warning disable CS8602
#pragma warning disable CS8603
#pragma warning disable CS8618
#pragma warning disable CS8619
#pragma warning disable CS8604
#pragma warning disable CS8600
#pragma warning disable CS8622
#pragma warning disable CS8625
#pragma warning disable CS0414
#pragma warning disable CA1416
#pragma warning disable CS0168
using System.Drawing;
using System.IO.Compression;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Support.UI;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using BriteRex.API21;
using IT3RJSON = BriteRex.API21.ITR3U_25MainJson.ITRJSon;
using Rectangle = System.Drawing.Rectangle;


namespace ElveTra;

public partial class frmITR3U_25 : Form
{
	/// <summary>
	/// ITR3.ScheduleCGFor23 must be non-null, because the first check reads a property of it
	/// directly. The object is passed by reference only so it can be forwarded to the two helpers
	/// with ref. This method reads from it and never assigns to it.
	/// </summary>
	private void ImportScheduleCGFor23(ref IT3RJSON.ITR3JSon ITR3)
	{
		// Each helper runs only when its section exists, so a return with only long-term gains
		// skips the short-term import entirely. Whatever those grids held before is left as it
		// was.
		if (!Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23))
		{
			ImportSTCGFor23(ref ITR3);
		}
		// The long-term import runs after the short-term one, so anything the short-term import
		// recalculates is already in place when the long-term rows arrive.
		if (!Information.IsNothing(ITR3.ScheduleCGFor23.LongTermCapGain23))
		{
			ImportLTCG23(ref ITR3);
		}
		// Row index shared by every deduction list below. It is a short, and every increment is
		// checked, so a list with more than 32767 entries raises OverflowException instead of
		// wrapping to a negative row. It is set back to 0 before each new list so every grid fills
		// from its first row.
		short num = 0;
		// Every deduction grid depends on this one container. If DeducClaimInfo is absent, none of
		// the deduction grids is touched, none of their change handlers runs, and the total
		// deduction text box keeps its previous text.
		if (!Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo))
		{
			// A missing 54 list skips only the row loop. The 54 change handler below still runs,
			// because it sits outside this check.
			if (!Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54))
			{
				// Entries are written in list order to rows 0, 1, 2 and so on. The grid is not
				// cleared first, so rows past the last entry keep whatever text they already had.
				foreach (IT3RJSON.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls54n54FJson item in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54)
				{
					// This check runs on every pass and adds one row while the list count is at
					// least RowCount minus one. The grid therefore grows until it has two rows
					// more than the list, or until the loop ends. Example with RowCount 1 and
					// three entries: the passes raise RowCount to 2, then 3, then 4, which leaves
					// one blank row under the three filled ones. A grid that already has 10 rows
					// is not grown.
					if (checked(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54.Count >= sprCGDeduction54_Sheet1.RowCount - 1))
					{
						sprCGDeduction54_Sheet1.RowCount++;
					}
					// This second guard makes sure the row being written is never the last row of
					// the sheet: if the counter has caught up with RowCount minus one, another row
					// is added first. Together with the count rule, this keeps a spare row at the
					// bottom.
					if (num >= checked(sprCGDeduction54_Sheet1.RowCount - 1))
					{
						sprCGDeduction54_Sheet1.RowCount++;
					}
					// Information.IsDate accepts a DateTime or a string that converts to one. When
					// the value fails that test, the cell is not written, so any old text stays
					// there instead of being cleared. Valid dates are written day first, then
					// month, then four-digit year.
					if (Information.IsDate(RuntimeHelpers.GetObjectValue(item.DateofTransfer)))
					{
						sprCGDeduction54_Sheet1.Cells[num, 0].Text = Strings.Format(Conversions.ToDate(RuntimeHelpers.GetObjectValue(item.DateofTransfer)), "dd/MM/yyyy");
					}
					// Amounts are converted to text with Conversions.ToString and stored in the
					// cell's Text. The grid therefore receives strings, not numbers.
					sprCGDeduction54_Sheet1.Cells[num, 1].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(item.CostofNewResHouse));
					if (Information.IsDate(RuntimeHelpers.GetObjectValue(item.DateofPurchase)))
					{
						sprCGDeduction54_Sheet1.Cells[num, 2].Text = Strings.Format(Conversions.ToDate(RuntimeHelpers.GetObjectValue(item.DateofPurchase)), "dd/MM/yyyy");
					}
					sprCGDeduction54_Sheet1.Cells[num, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(item.AmtDeposited));
					if (Information.IsDate(RuntimeHelpers.GetObjectValue(item.DepositDate)))
					{
						sprCGDeduction54_Sheet1.Cells[num, 5].Text = Strings.Format(Conversions.ToDate(RuntimeHelpers.GetObjectValue(item.DepositDate)), "dd/MM/yyyy");
					}
					// Account number and IFSC are copied as strings with no conversion.
					sprCGDeduction54_Sheet1.Cells[num, 6].Text = item.AccountNo;
					sprCGDeduction54_Sheet1.Cells[num, 7].Text = item.IFSC;
					// In this grid the deducted amount in column 4 is written after columns 5 to
					// 7. The order of the assignments does not affect the result, because each one
					// targets a different cell.
					sprCGDeduction54_Sheet1.Cells[num, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(item.AmtDeducted));
					// This checked increment is what the overflow rule on the counter depends on.
					num = checked((short)(num + 1));
				}
			}
			// The grid's change handler is called directly with a null sender and null event
			// arguments, so whatever it does after an edit also happens once after the bulk load.
			// Any change to that handler must still work with both arguments null, because it is
			// called this way from here.
			sprCGDeduction54_Change(RuntimeHelpers.GetObjectValue(null), null);
			// The counter is reset so the next grid starts writing at its own row 0 rather than
			// continuing from the previous list's position.
			num = 0;
			if (!Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B))
			{
				// Same two-guard row growth as the 54 grid, applied to the 54B sheet with the 54B
				// list count.
				foreach (IT3RJSON.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtlsUs54BJson item2 in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B)
				{
					if (checked(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B.Count >= sprCGDeduction54B_Sheet1.RowCount - 1))
					{
						sprCGDeduction54B_Sheet1.RowCount++;
					}
					if (num >= checked(sprCGDeduction54B_Sheet1.RowCount - 1))
					{
						sprCGDeduction54B_Sheet1.RowCount++;
					}
					// Both the transfer date and the purchase date go straight through
					// Conversions.ToDate with no IsDate test. The JSON values must therefore
					// already convert to a date, or the conversion throws and the rest of the
					// import stops.
					sprCGDeduction54B_Sheet1.Cells[num, 0].Text = Strings.Format(Conversions.ToDate(RuntimeHelpers.GetObjectValue(item2.DateofTransfer)), "dd/MM/yyyy");
					sprCGDeduction54B_Sheet1.Cells[num, 1].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(item2.CostofNewAgriLand));
					sprCGDeduction54B_Sheet1.Cells[num, 2].Text = Strings.Format(Conversions.ToDate(RuntimeHelpers.GetObjectValue(item2.DateofPurchase)), "dd/MM/yyyy");
					sprCGDeduction54B_Sheet1.Cells[num, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(item2.AmtDeposited));
					sprCGDeduction54B_Sheet1.Cells[num, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(item2.AmtDeducted));
					// Only the deposit date is guarded here, so a missing or non-date deposit date
					// leaves column 5 unchanged.
					if (Information.IsDate(RuntimeHelpers.GetObjectValue(item2.DepositDate)))
					{
						sprCGDeduction54B_Sheet1.Cells[num, 5].Text = Strings.Format(Conversions.ToDate(RuntimeHelpers.GetObjectValue(item2.DepositDate)), "dd/MM/yyyy");
					}
					sprCGDeduction54B_Sheet1.Cells[num, 6].Text = item2.AccountNo;
					sprCGDeduction54B_Sheet1.Cells[num, 7].Text = item2.IFSC;
					num = checked((short)(num + 1));
				}
			}
			// Runs even when the 54B list is absent, because it is inside the DeducClaimInfo block
			// and outside the list check.
			sprCGDeduction54B_Change(RuntimeHelpers.GetObjectValue(null), null);
			num = 0;
			if (!Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54D))
			{
				// The 54D loop fills the same eight columns as the 54 and 54B grids. Column 0
				// takes the acquisition date instead of a transfer date.
				foreach (IT3RJSON.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtlsUs54DJson item3 in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54D)
				{
					// This grid has only the count-based growth check, with no row-index guard.
					// From a one-row start with three entries, the three passes still raise
					// RowCount to 4, so rows 0 to 2 exist before they are written.
					if (checked(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54D.Count >= sprCGDeduction54D_Sheet1.RowCount - 1))
					{
						sprCGDeduction54D_Sheet1.RowCount++;
					}
					// Each of the three dates in this grid is guarded separately, so one bad date
					// does not block the others.
					if (Information.IsDate(RuntimeHelpers.GetObjectValue(item3.DateofAcquisition)))
					{
						sprCGDeduction54D_Sheet1.Cells[num, 0].Text = Strings.Format(Conversions.ToDate(RuntimeHelpers.GetObjectValue(item3.DateofAcquisition)), "dd/MM/yyyy");
					}
					sprCGDeduction54D_Sheet1.Cells[num, 1].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(item3.CostofNewLandBuilding));
					if (Information.IsDate(RuntimeHelpers.GetObjectValue(item3.DateofPurchase)))
					{
						sprCGDeduction54D_Sheet1.Cells[num, 2].Text = Strings.Format(Conversions.ToDate(RuntimeHelpers.GetObjectValue(item3.DateofPurchase)), "dd/MM/yyyy");
					}
					sprCGDeduction54D_Sheet1.Cells[num, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(item3.AmtDeposited));
					sprCGDeduction54D_Sheet1.Cells[num, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(item3.AmtDeducted));
					if (Information.IsDate(RuntimeHelpers.GetObjectValue(item3.DepositDate)))
					{
						sprCGDeduction54D_Sheet1.Cells[num, 5].Text = Strings.Format(Conversions.ToDate(RuntimeHelpers.GetObjectValue(item3.DepositDate)), "dd/MM/yyyy");
					}
					sprCGDeduction54D_Sheet1.Cells[num, 6].Text = item3.AccountNo;
					sprCGDeduction54D_Sheet1.Cells[num, 7].Text = item3.IFSC;
					num = checked((short)(num + 1));
				}
			}
			// As with the other grids, this handler runs whether or not the 54D list was present.
			sprCGDeduction54D_Change(RuntimeHelpers.GetObjectValue(null), null);
			num = 0;
			if (!Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC))
			{
				// This grid fills only four columns: columns 0 and 2 are dates and columns 1 and 3
				// are amounts. It has no deposit, account or IFSC columns.
				foreach (IT3RJSON.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls54ECn115FJson item4 in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC)
				{
					// Same two-guard growth as the 54 grid. Example: with RowCount 5 and two
					// entries, 2 is less than 4, so no row is added and rows 0 and 1 are
					// overwritten.
					if (checked(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC.Count >= sprCGDeduction54EC_Sheet1.RowCount - 1))
					{
						sprCGDeduction54EC_Sheet1.RowCount++;
					}
					if (num >= checked(sprCGDeduction54EC_Sheet1.RowCount - 1))
					{
						sprCGDeduction54EC_Sheet1.RowCount++;
					}
					if (Information.IsDate(RuntimeHelpers.GetObjectValue(item4.DateofTransfer)))
					{
						sprCGDeduction54EC_Sheet1.Cells[num, 0].Text = Strings.Format(Conversions.ToDate(RuntimeHelpers.GetObjectValue(item4.DateofTransfer)), "dd/MM/yyyy");
					}
					sprCGDeduction54EC_Sheet1.Cells[num, 1].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(item4.AmtDeducted));
					if (Information.IsDate(RuntimeHelpers.GetObjectValue(item4.DateofInvestment)))
					{
						sprCGDeduction54EC_Sheet1.Cells[num, 2].Text = Strings.Format(Conversions.ToDate(RuntimeHelpers.GetObjectValue(item4.DateofInvestment)), "dd/MM/yyyy");
					}
					sprCGDeduction54EC_Sheet1.Cells[num, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(item4.AmtDeducted));
					num = checked((short)(num + 1));
				}
			}
			// The 54EC change handler is called after its rows are in place, with null arguments
			// like the others.
			sprCGDeduction54EC_Change(RuntimeHelpers.GetObjectValue(null), null);
			num = 0;
			if (!Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F))
			{
				// The 54F list has the same item type as the 54 list, and it is mapped to the same
				// eight columns in the same order. The only difference is that column 4 is written
				// before column 5.
				foreach (IT3RJSON.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls54n54FJson item5 in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F)
				{
					// Same growth rule as above, based on the 54F list count.
					if (checked(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F.Count >= sprCGDeduction54F_Sheet1.RowCount - 1))
					{
						sprCGDeduction54F_Sheet1.RowCount++;
					}
					if (num >= checked(sprCGDeduction54F_Sheet1.RowCount - 1))
					{
						sprCGDeduction54F_Sheet1.RowCount++;
					}
					if (Information.IsDate(RuntimeHelpers.GetObjectValue(item5.DateofTransfer)))
					{
						sprCGDeduction54F_Sheet1.Cells[num, 0].Text = Strings.Format(Conversions.ToDate(RuntimeHelpers.GetObjectValue(item5.DateofTransfer)), "dd/MM/yyyy");
					}
					sprCGDeduction54F_Sheet1.Cells[num, 1].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(item5.CostofNewResHouse));
					if (Information.IsDate(RuntimeHelpers.GetObjectValue(item5.DateofPurchase)))
					{
						sprCGDeduction54F_Sheet1.Cells[num, 2].Text = Strings.Format(Conversions.ToDate(RuntimeHelpers.GetObjectValue(item5.DateofPurchase)), "dd/MM/yyyy");
					}
					sprCGDeduction54F_Sheet1.Cells[num, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(item5.AmtDeposited));
					sprCGDeduction54F_Sheet1.Cells[num, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(item5.AmtDeducted));
					if (Information.IsDate(RuntimeHelpers.GetObjectValue(item5.DepositDate)))
					{
						sprCGDeduction54F_Sheet1.Cells[num, 5].Text = Strings.Format(Conversions.ToDate(RuntimeHelpers.GetObjectValue(item5.DepositDate)), "dd/MM/yyyy");
					}
					sprCGDeduction54F_Sheet1.Cells[num, 6].Text = item5.AccountNo;
					sprCGDeduction54F_Sheet1.Cells[num, 7].Text = item5.IFSC;
					num = checked((short)(num + 1));
				}
			}
			// Runs regardless of whether the 54F list existed.
			sprCGDeduction54F_Change(RuntimeHelpers.GetObjectValue(null), null);
			num = 0;
			if (!Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54G))
			{
				// The 54G loop writes the cost of the new asset to column 1. Apart from that, the
				// layout matches the 54F grid.
				foreach (IT3RJSON.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls54GJson item6 in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54G)
				{
					// Same two-guard row growth, based on the 54G list count.
					if (checked(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54G.Count >= sprCGDeduction54G_Sheet1.RowCount - 1))
					{
						sprCGDeduction54G_Sheet1.RowCount++;
					}
					if (num >= checked(sprCGDeduction54G_Sheet1.RowCount - 1))
					{
						sprCGDeduction54G_Sheet1.RowCount++;
					}
					if (Information.IsDate(RuntimeHelpers.GetObjectValue(item6.DateofTransfer)))
					{
						sprCGDeduction54G_Sheet1.Cells[num, 0].Text = Strings.Format(Conversions.ToDate(RuntimeHelpers.GetObjectValue(item6.DateofTransfer)), "dd/MM/yyyy");
					}
					sprCGDeduction54G_Sheet1.Cells[num, 1].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(item6.CostofNewAsset));
					if (Information.IsDate(RuntimeHelpers.GetObjectValue(item6.DateofPurchase)))
					{
						sprCGDeduction54G_Sheet1.Cells[num, 2].Text = Strings.Format(Conversions.ToDate(RuntimeHelpers.GetObjectValue(item6.DateofPurchase)), "dd/MM/yyyy");
					}
					sprCGDeduction54G_Sheet1.Cells[num, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(item6.AmtDeposited));
					sprCGDeduction54G_Sheet1.Cells[num, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(item6.AmtDeducted));
					if (Information.IsDate(RuntimeHelpers.GetObjectValue(item6.DepositDate)))
					{
						sprCGDeduction54G_Sheet1.Cells[num, 5].Text = Strings.Format(Conversions.ToDate(RuntimeHelpers.GetObjectValue(item6.DepositDate)), "dd/MM/yyyy");
					}
					sprCGDeduction54G_Sheet1.Cells[num, 6].Text = item6.AccountNo;
					sprCGDeduction54G_Sheet1.Cells[num, 7].Text = item6.IFSC;
					num = checked((short)(num + 1));
				}
				// The 54G handler call, the counter reset and the whole 54GA block sit inside the
				// 54G list check. When the 54G list is absent, none of these run.
				sprCGDeduction54G_Change(RuntimeHelpers.GetObjectValue(null), null);
				num = 0;
				// The 54GA list uses the same item type as 54G.
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54GA))
				{
					// No RowCount change happens in this loop. Rows are written at index num
					// directly, so the 54GA sheet must already have at least as many rows as the
					// list has entries.
					foreach (IT3RJSON.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls54GJson item7 in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54GA)
					{
						// Dates are guarded with IsDate and formatted day first, the same way as
						// in the other grids.
						if (Information.IsDate(RuntimeHelpers.GetObjectValue(item7.DateofTransfer)))
						{
							sprCGDeduction54GA_Sheet1.Cells[num, 0].Text = Strings.Format(Conversions.ToDate(RuntimeHelpers.GetObjectValue(item7.DateofTransfer)), "dd/MM/yyyy");
						}
						// Amounts in this grid are stored as the cell's Value, holding the object
						// itself, instead of as converted Text like the other grids. How they are
						// displayed then depends on the cell rather than on Conversions.ToString.
						sprCGDeduction54GA_Sheet1.Cells[num, 1].Value = RuntimeHelpers.GetObjectValue(item7.CostofNewAsset);
						if (Information.IsDate(RuntimeHelpers.GetObjectValue(item7.DateofPurchase)))
						{
							sprCGDeduction54GA_Sheet1.Cells[num, 2].Text = Strings.Format(Conversions.ToDate(RuntimeHelpers.GetObjectValue(item7.DateofPurchase)), "dd/MM/yyyy");
						}
						sprCGDeduction54GA_Sheet1.Cells[num, 3].Value = RuntimeHelpers.GetObjectValue(item7.AmtDeposited);
						sprCGDeduction54GA_Sheet1.Cells[num, 4].Value = RuntimeHelpers.GetObjectValue(item7.AmtDeducted);
						if (Information.IsDate(RuntimeHelpers.GetObjectValue(item7.DepositDate)))
						{
							sprCGDeduction54GA_Sheet1.Cells[num, 5].Text = Strings.Format(Conversions.ToDate(RuntimeHelpers.GetObjectValue(item7.DepositDate)), "dd/MM/yyyy");
						}
						sprCGDeduction54GA_Sheet1.Cells[num, 6].Text = item7.AccountNo;
						sprCGDeduction54GA_Sheet1.Cells[num, 7].Text = item7.IFSC;
						// Same checked increment, so the overflow rule on the short counter
						// applies here too.
						num = checked((short)(num + 1));
					}
				}
				// Called once after the 54GA list, or directly when that list is absent, as long
				// as the 54G list was present.
				sprCGDeduction54GA_Change(RuntimeHelpers.GetObjectValue(null), null);
			}
			// Reset so the 115F grid starts at row 0.
			num = 0;
			// The 115F grid has four columns, like 54EC: a transfer date, the amount invested, an
			// investment date and the deducted amount.
			if (!Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F))
			{
				foreach (IT3RJSON.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls115FJson item8 in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F)
				{
					// Same two-guard growth, based on the 115F list count.
					if (checked(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F.Count >= sprCGDeduction115F_Sheet1.RowCount - 1))
					{
						sprCGDeduction115F_Sheet1.RowCount++;
					}
					if (num >= checked(sprCGDeduction115F_Sheet1.RowCount - 1))
					{
						sprCGDeduction115F_Sheet1.RowCount++;
					}
					// A non-date transfer or investment date leaves its cell unchanged.
					if (Information.IsDate(RuntimeHelpers.GetObjectValue(item8.DateofTransfer)))
					{
						sprCGDeduction115F_Sheet1.Cells[num, 0].Text = Strings.Format(Conversions.ToDate(RuntimeHelpers.GetObjectValue(item8.DateofTransfer)), "dd/MM/yyyy");
					}
					sprCGDeduction115F_Sheet1.Cells[num, 1].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(item8.AmtInvested));
					if (Information.IsDate(RuntimeHelpers.GetObjectValue(item8.DateofInvestment)))
					{
						sprCGDeduction115F_Sheet1.Cells[num, 2].Text = Strings.Format(Conversions.ToDate(RuntimeHelpers.GetObjectValue(item8.DateofInvestment)), "dd/MM/yyyy");
					}
					sprCGDeduction115F_Sheet1.Cells[num, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(item8.AmtDeducted));
					num = checked((short)(num + 1));
				}
				// Unlike most earlier grids, this handler runs only when the 115F list is present.
				sprCGDeduction115F_Change(RuntimeHelpers.GetObjectValue(null), null);
				// The total deduction claim is copied from the JSON value as it stands. It is not
				// added up from the grids above, and it is written only in this branch.
				txtTotalDeductClaim.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.DeducClaimInfo.TotDeductClaim));
			}
		}
		// Only CurrYrLosses is checked for null. Each sub-object under it, from InLossSetOff
		// through LossRemainSetOff, is read directly, so all eleven must be present or a
		// NullReferenceException ends the import here.
		if (!Information.IsNothing(ITR3.ScheduleCGFor23.CurrYrLosses))
		{
			// Row 0 holds the loss amounts available for set-off. It writes columns 3 to 11 only:
			// columns 3 to 7 are the five short-term loss rates and columns 8 to 11 are the four
			// long-term loss rates. Columns 2 and 12 of this row are left alone.
			sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff15Per));
			sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff20Per));
			sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff30Per));
			sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffAppRate));
			sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffDTAARate));
			sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff10Per));
			sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff12_5Per));
			sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff20Per));
			sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate));
			// Rows 1 to 5 are the five short-term gain categories. Each row writes column 2 with
			// the income, column 12 with the gain, and the short-term loss columns except its own.
			// Here row 1 skips column 3, row 2 skips 4, and so on down to row 5 skipping 7. None
			// of these rows writes columns 8 to 11.
			sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg15Per.CurrYearIncome));
			sprCGSetOffLOsses_Sheet1.Cells[1, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoff20Per));
			sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoff30Per));
			sprCGSetOffLOsses_Sheet1.Cells[1, 6].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoffAppRate));
			sprCGSetOffLOsses_Sheet1.Cells[1, 7].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoffDTAARate));
			sprCGSetOffLOsses_Sheet1.Cells[1, 12].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg15Per.CurrYrCapGain));
			// The 20 percent row leaves column 4 untouched, which matches the pattern of each row
			// skipping the loss column for its own rate.
			sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg20Per.CurrYearIncome));
			sprCGSetOffLOsses_Sheet1.Cells[2, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg20Per.StclSetoff15Per));
			sprCGSetOffLOsses_Sheet1.Cells[2, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg20Per.StclSetoff30Per));
			sprCGSetOffLOsses_Sheet1.Cells[2, 6].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg20Per.StclSetoffAppRate));
			sprCGSetOffLOsses_Sheet1.Cells[2, 7].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg20Per.StclSetoffDTAARate));
			sprCGSetOffLOsses_Sheet1.Cells[2, 12].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg20Per.CurrYrCapGain));
			sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYearIncome));
			sprCGSetOffLOsses_Sheet1.Cells[3, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoff15Per));
			sprCGSetOffLOsses_Sheet1.Cells[3, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoff20Per));
			sprCGSetOffLOsses_Sheet1.Cells[3, 6].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffAppRate));
			sprCGSetOffLOsses_Sheet1.Cells[3, 7].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffDTAARate));
			sprCGSetOffLOsses_Sheet1.Cells[3, 12].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYrCapGain));
			// The applicable-rate row skips column 6, its own short-term column.
			sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.CurrYearIncome));
			sprCGSetOffLOsses_Sheet1.Cells[4, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff15Per));
			sprCGSetOffLOsses_Sheet1.Cells[4, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff20Per));
			sprCGSetOffLOsses_Sheet1.Cells[4, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff30Per));
			sprCGSetOffLOsses_Sheet1.Cells[4, 7].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate));
			sprCGSetOffLOsses_Sheet1.Cells[4, 12].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.CurrYrCapGain));
			sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.CurrYearIncome));
			sprCGSetOffLOsses_Sheet1.Cells[5, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff15Per));
			sprCGSetOffLOsses_Sheet1.Cells[5, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff20Per));
			sprCGSetOffLOsses_Sheet1.Cells[5, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff30Per));
			sprCGSetOffLOsses_Sheet1.Cells[5, 6].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate));
			sprCGSetOffLOsses_Sheet1.Cells[5, 12].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.CurrYrCapGain));
			// Rows 6 to 9 are the long-term gain categories. Each writes income, all five
			// short-term loss columns and column 12, plus the long-term loss columns except its
			// own. Row 6 skips 8, row 7 skips 9, row 8 skips 10 and row 9 skips 11.
			sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.CurrYearIncome));
			sprCGSetOffLOsses_Sheet1.Cells[6, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff15Per));
			sprCGSetOffLOsses_Sheet1.Cells[6, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff20Per));
			sprCGSetOffLOsses_Sheet1.Cells[6, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff30Per));
			sprCGSetOffLOsses_Sheet1.Cells[6, 6].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoffAppRate));
			sprCGSetOffLOsses_Sheet1.Cells[6, 7].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate));
			// The 10 percent row starts its long-term columns at 9, because column 8 is its own
			// rate.
			sprCGSetOffLOsses_Sheet1.Cells[6, 9].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOff12_5Per));
			sprCGSetOffLOsses_Sheet1.Cells[6, 10].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOff20Per));
			sprCGSetOffLOsses_Sheet1.Cells[6, 11].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOffDTAARate));
			sprCGSetOffLOsses_Sheet1.Cells[6, 12].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.CurrYrCapGain));
			// The 12.5 percent row writes columns 8, 10 and 11, skipping its own column 9.
			sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.CurrYearIncome));
			sprCGSetOffLOsses_Sheet1.Cells[7, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoff15Per));
			sprCGSetOffLOsses_Sheet1.Cells[7, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoff20Per));
			sprCGSetOffLOsses_Sheet1.Cells[7, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoff30Per));
			sprCGSetOffLOsses_Sheet1.Cells[7, 6].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoffAppRate));
			sprCGSetOffLOsses_Sheet1.Cells[7, 7].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoffDTAARate));
			sprCGSetOffLOsses_Sheet1.Cells[7, 8].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.LtclSetOff10Per));
			sprCGSetOffLOsses_Sheet1.Cells[7, 10].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.LtclSetOff20Per));
			sprCGSetOffLOsses_Sheet1.Cells[7, 11].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.LtclSetOffDTAARate));
			sprCGSetOffLOsses_Sheet1.Cells[7, 12].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.CurrYrCapGain));
			// The 20 percent long-term row skips column 10.
			sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.CurrYearIncome));
			sprCGSetOffLOsses_Sheet1.Cells[8, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff15Per));
			sprCGSetOffLOsses_Sheet1.Cells[8, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff20Per));
			sprCGSetOffLOsses_Sheet1.Cells[8, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff30Per));
			sprCGSetOffLOsses_Sheet1.Cells[8, 6].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoffAppRate));
			sprCGSetOffLOsses_Sheet1.Cells[8, 7].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate));
			sprCGSetOffLOsses_Sheet1.Cells[8, 8].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOff10Per));
			sprCGSetOffLOsses_Sheet1.Cells[8, 9].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOff12_5Per));
			sprCGSetOffLOsses_Sheet1.Cells[8, 11].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOffDTAARate));
			sprCGSetOffLOsses_Sheet1.Cells[8, 12].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.CurrYrCapGain));
			// The DTAA-rate long-term row skips column 11 and writes columns 8 to 10.
			sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYearIncome));
			sprCGSetOffLOsses_Sheet1.Cells[9, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per));
			sprCGSetOffLOsses_Sheet1.Cells[9, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff20Per));
			sprCGSetOffLOsses_Sheet1.Cells[9, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per));
			sprCGSetOffLOsses_Sheet1.Cells[9, 6].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate));
			sprCGSetOffLOsses_Sheet1.Cells[9, 7].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate));
			sprCGSetOffLOsses_Sheet1.Cells[9, 8].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per));
			sprCGSetOffLOsses_Sheet1.Cells[9, 9].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff12_5Per));
			sprCGSetOffLOsses_Sheet1.Cells[9, 10].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff20Per));
			sprCGSetOffLOsses_Sheet1.Cells[9, 12].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain));
			// Row 10 holds the total losses set off, and row 11 holds the losses remaining after
			// set-off. Both fill columns 3 to 11, the same columns as row 0, and leave columns 2
			// and 12 untouched.
			sprCGSetOffLOsses_Sheet1.Cells[10, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff15Per));
			sprCGSetOffLOsses_Sheet1.Cells[10, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff20Per));
			sprCGSetOffLOsses_Sheet1.Cells[10, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff30Per));
			sprCGSetOffLOsses_Sheet1.Cells[10, 6].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffAppRate));
			sprCGSetOffLOsses_Sheet1.Cells[10, 7].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate));
			sprCGSetOffLOsses_Sheet1.Cells[10, 8].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff10Per));
			sprCGSetOffLOsses_Sheet1.Cells[10, 9].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff12_5Per));
			sprCGSetOffLOsses_Sheet1.Cells[10, 10].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff20Per));
			sprCGSetOffLOsses_Sheet1.Cells[10, 11].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate));
			// The remaining-loss figures are copied as given in the JSON. They are not computed
			// here from row 0 and row 10.
			sprCGSetOffLOsses_Sheet1.Cells[11, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff15Per));
			sprCGSetOffLOsses_Sheet1.Cells[11, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff20Per));
			sprCGSetOffLOsses_Sheet1.Cells[11, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff30Per));
			sprCGSetOffLOsses_Sheet1.Cells[11, 6].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate));
			sprCGSetOffLOsses_Sheet1.Cells[11, 7].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate));
			sprCGSetOffLOsses_Sheet1.Cells[11, 8].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per));
			sprCGSetOffLOsses_Sheet1.Cells[11, 9].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff12_5Per));
			sprCGSetOffLOsses_Sheet1.Cells[11, 10].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per));
			sprCGSetOffLOsses_Sheet1.Cells[11, 11].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate));
		}
		// Without accrual data, the quarterly grid is skipped. The three totals are written here
		// and the method returns early. Both exit paths therefore set the same three text boxes
		// from the same three fields.
		if (Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG))
		{
			// The total capital gains, the VDA transfer income and the schedule total are copied
			// as given, not summed from the grids.
			txtTotalCG.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.SumOfCGIncm));
			txtCGC2.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.IncmFromVDATrnsf));
			txtCGC3.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.TotScheduleCGFor23));
			// The quarterly grid below is left exactly as it was before this call.
			return;
		}
		// Each category is optional. A missing one leaves its whole row unchanged, but when a
		// category is present, its DateRange must be non-null because it is read directly.
		if (!Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per))
		{
			// Columns 1 to 5 take the five period buckets of the category in the order of the
			// DateRange properties. Column 0 is never written here.
			sprSetOffCY_Sheet1.Cells[0, 1].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6));
			sprSetOffCY_Sheet1.Cells[0, 2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of9));
			sprSetOffCY_Sheet1.Cells[0, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12));
			sprSetOffCY_Sheet1.Cells[0, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3));
			sprSetOffCY_Sheet1.Cells[0, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3));
		}
		// Row 1 is the 30 percent short-term category. The row order does not follow the rates:
		// the 20 percent short-term category sits in row 8, after the long-term rows.
		if (!Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per))
		{
			sprSetOffCY_Sheet1.Cells[1, 1].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6));
			sprSetOffCY_Sheet1.Cells[1, 2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of9));
			sprSetOffCY_Sheet1.Cells[1, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12));
			sprSetOffCY_Sheet1.Cells[1, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3));
			sprSetOffCY_Sheet1.Cells[1, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3));
		}
		if (!Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate))
		{
			sprSetOffCY_Sheet1.Cells[2, 1].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6));
			sprSetOffCY_Sheet1.Cells[2, 2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of9));
			sprSetOffCY_Sheet1.Cells[2, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12));
			sprSetOffCY_Sheet1.Cells[2, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3));
			sprSetOffCY_Sheet1.Cells[2, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3));
		}
		if (!Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate))
		{
			sprSetOffCY_Sheet1.Cells[3, 1].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6));
			sprSetOffCY_Sheet1.Cells[3, 2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of9));
			sprSetOffCY_Sheet1.Cells[3, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12));
			sprSetOffCY_Sheet1.Cells[3, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3));
			sprSetOffCY_Sheet1.Cells[3, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3));
		}
		// Rows 4 to 6 hold the long-term categories at 10 percent, 20 percent and the DTAA rate.
		// The 12.5 percent long-term category is in row 9.
		if (!Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per))
		{
			sprSetOffCY_Sheet1.Cells[4, 1].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6));
			sprSetOffCY_Sheet1.Cells[4, 2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of9));
			sprSetOffCY_Sheet1.Cells[4, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12));
			sprSetOffCY_Sheet1.Cells[4, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3));
			sprSetOffCY_Sheet1.Cells[4, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3));
		}
		if (!Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per))
		{
			sprSetOffCY_Sheet1.Cells[5, 1].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6));
			sprSetOffCY_Sheet1.Cells[5, 2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of9));
			sprSetOffCY_Sheet1.Cells[5, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12));
			sprSetOffCY_Sheet1.Cells[5, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3));
			sprSetOffCY_Sheet1.Cells[5, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3));
		}
		if (!Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate))
		{
			sprSetOffCY_Sheet1.Cells[6, 1].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6));
			sprSetOffCY_Sheet1.Cells[6, 2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of9));
			sprSetOffCY_Sheet1.Cells[6, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12));
			sprSetOffCY_Sheet1.Cells[6, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3));
			sprSetOffCY_Sheet1.Cells[6, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3));
		}
		// Row 7 holds the VDA transfer gains, between the long-term rows and the late-added
		// short-term row.
		if (!Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per))
		{
			sprSetOffCY_Sheet1.Cells[7, 1].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6));
			sprSetOffCY_Sheet1.Cells[7, 2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of9));
			sprSetOffCY_Sheet1.Cells[7, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12));
			sprSetOffCY_Sheet1.Cells[7, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3));
			sprSetOffCY_Sheet1.Cells[7, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3));
		}
		// Row 8 holds the 20 percent short-term category, placed after the VDA row rather than
		// next to the other short-term rows.
		if (!Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per))
		{
			sprSetOffCY_Sheet1.Cells[8, 1].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of6));
			sprSetOffCY_Sheet1.Cells[8, 2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of9));
			sprSetOffCY_Sheet1.Cells[8, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of9To15Of12));
			sprSetOffCY_Sheet1.Cells[8, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of12To15Of3));
			sprSetOffCY_Sheet1.Cells[8, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of3To31Of3));
		}
		// Row 9, the last row written, holds the 12.5 percent long-term category.
		if (!Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per))
		{
			sprSetOffCY_Sheet1.Cells[9, 1].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of6));
			sprSetOffCY_Sheet1.Cells[9, 2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of9));
			sprSetOffCY_Sheet1.Cells[9, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of9To15Of12));
			sprSetOffCY_Sheet1.Cells[9, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of12To15Of3));
			sprSetOffCY_Sheet1.Cells[9, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of3To31Of3));
		}
		// The same three totals as the early-return path are written from the same fields, after
		// the grids, so a handler reacting to these boxes sees the grids already filled.
		txtTotalCG.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.SumOfCGIncm));
		txtCGC2.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.IncmFromVDATrnsf));
		txtCGC3.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR3.ScheduleCGFor23.TotScheduleCGFor23));
	}
}
