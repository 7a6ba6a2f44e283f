/*
 * Copies the 80GGC, 80IAC and 80LA schedules from a parsed ITR6 JSON object into the form's
 * spreadsheet grids and total text boxes. A schedule whose object is null is skipped. List entries
 * fill grid rows in order, and the sheet grows as needed. The shared row counter field i is reset
 * to 0 before each schedule. Amounts pass through Conversion.Val, so text without a leading number
 * shows as 0, and dates are rewritten as dd/MM/yyyy. After the 80GGC and 80LA parts, their grid
 * change handlers are called with null arguments.
 */
using System.Collections.Generic;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR6U_24MainJson;

namespace ElveTra
{
	public partial class frmITR6U_24 : Form
	{
		private void ImportSchedule80GGC_80IAC_80LA(ref ITRJSon.ITR6JSon ITR6)
		{
			// Inside checked, an overflow in the row or counter arithmetic throws
			// OverflowException instead of wrapping.
			checked
			{
				if (!Information.IsNothing(ITR6.Schedule80GGC))
				{
					i = 0;
					if (!Information.IsNothing(ITR6.Schedule80GGC.Schedule80GGCDetails))
					{
						IEnumerator<BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule80GGCJSon.Schedule80GGCDetailsJSon> enumerator = default(IEnumerator<BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule80GGCJSon.Schedule80GGCDetailsJSon>);
						try
						{
							enumerator = ITR6.Schedule80GGC.Schedule80GGCDetails.GetEnumerator();
							while (enumerator.MoveNext())
							{
								BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule80GGCJSon.Schedule80GGCDetailsJSon current = enumerator.Current;
								// Keeps one empty row below the last filled row: with RowCount 3
								// and i = 2, 2 >= 2 adds a row, making 4, so row 3 stays blank.
								// Both locals refer to the same sheet, so this only adds one to
								// RowCount.
								if (i >= spr80GGC_Sheet1.RowCount - 1)
								{
									SheetView sheetView = spr80GGC_Sheet1;
									SheetView sheetView2 = sheetView;
									sheetView.RowCount = sheetView2.RowCount + 1;
								}
								// A date that IsDate rejects leaves the cell's previous text in
								// place rather than clearing it.
								if (Information.IsDate(current.DonationDate))
								{
									spr80GGC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(current.DonationDate), "dd/MM/yyyy");
								}
								// Val reads the leading number, so "1500" gives 1500 and an empty
								// or non-numeric value gives 0, which is then written back as
								// text.
								spr80GGC_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(current.DonationAmtCash));
								spr80GGC_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(current.DonationAmtOtherMode));
								spr80GGC_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(current.DonationAmt));
								spr80GGC_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(current.EligibleDonationAmt));
								spr80GGC_Sheet1.Cells[i, 5].Text = current.TransactionRefNum;
								spr80GGC_Sheet1.Cells[i, 6].Text = current.IFSCCode;
								i++;
							}
						}
						finally
						{
							enumerator.Dispose();
						}
					}
					// Totals are taken from the JSON as given, not summed from the rows, and are
					// set even when the details list is null.
					txt80GGCCash.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGC.TotalDonationAmtCash80GGC));
					txt80GGCOther.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGC.TotalDonationAmtOtherMode80GGC));
					txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGC.TotalDonationsUs80GGC));
					txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80GGC.TotalEligibleDonationAmt80GGC));
				}
				// Called even when Schedule80GGC is null, so it runs on whatever the grid already
				// holds.
				spr80GGC_Change(null, null);
				if (!Information.IsNothing(ITR6.Schedule80IAC))
				{
					i = 0;
					// Schedule80IAC holds one record rather than a list, so only row 0 is written.
					// This check adds a spare row only when the sheet has at most one row.
					if (i >= sprSch80IAC_Sheet1.RowCount - 1)
					{
						SheetView sheetView = sprSch80IAC_Sheet1;
						SheetView sheetView2 = sheetView;
						sheetView.RowCount = sheetView2.RowCount + 1;
					}
					if (Information.IsDate(ITR6.Schedule80IAC.DateIncrpStrup))
					{
						sprSch80IAC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(ITR6.Schedule80IAC.DateIncrpStrup), "dd/MM/yyyy");
					}
					sprSch80IAC_Sheet1.Cells[i, 1].Text = ITR6.Schedule80IAC.NatureOfBusiness;
					sprSch80IAC_Sheet1.Cells[i, 2].Text = ITR6.Schedule80IAC.InterMnstBoardCertNum;
					sprSch80IAC_Sheet1.Cells[i, 3].Text = ITR6.Schedule80IAC.FstAYDeduction;
					sprSch80IAC_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80IAC.AmtDedCurAY));
					i++;
				}
				if (!Information.IsNothing(ITR6.Schedule80LA))
				{
					i = 0;
					if (!Information.IsNothing(ITR6.Schedule80LA.Schedule80LADtls))
					{
						IEnumerator<BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule80LAJson.Schedule80LADtlsJSon> enumerator2 = default(IEnumerator<BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule80LAJson.Schedule80LADtlsJSon>);
						try
						{
							enumerator2 = ITR6.Schedule80LA.Schedule80LADtls.GetEnumerator();
							while (enumerator2.MoveNext())
							{
								BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule80LAJson.Schedule80LADtlsJSon current2 = enumerator2.Current;
								if (i >= sprsch80LA_Sheet1.RowCount - 1)
								{
									SheetView sheetView = sprsch80LA_Sheet1;
									SheetView sheetView2 = sheetView;
									sheetView.RowCount = sheetView2.RowCount + 1;
								}
								sprsch80LA_Sheet1.Cells[i, 0].Text = current2.SubSecDedClmd;
								// Entity type and income type are assigned through Value rather
								// than Text.
								sprsch80LA_Sheet1.Cells[i, 1].Value = current2.EntityType;
								sprsch80LA_Sheet1.Cells[i, 2].Value = current2.IncmTypeUnt;
								sprsch80LA_Sheet1.Cells[i, 3].Text = current2.RegGNTAuth;
								if (Information.IsDate(current2.RegDate))
								{
									sprsch80LA_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(current2.RegDate), "dd/MM/yyyy");
								}
								sprsch80LA_Sheet1.Cells[i, 5].Text = current2.RegNumber;
								sprsch80LA_Sheet1.Cells[i, 6].Text = current2.FstAYDeduction;
								sprsch80LA_Sheet1.Cells[i, 7].Text = Conversions.ToString(Conversion.Val(current2.AmtDedCurAY));
								i++;
							}
						}
						finally
						{
							enumerator2.Dispose();
						}
					}
					// Set from the JSON total field whether or not the details list was present.
					txtsch80LATotal.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80LA.Total));
				}
				// Like the 80GGC handler above, this runs whether or not Schedule80LA was present.
				sprsch80LA_Change(null, null);
			}
		}
	}
}
