/*
 * Copies a parsed ITR3 capital-gains schedule into the form's controls. Two helper imports fill
 * the short-term and long-term sections first. Then a text box gets the schedule total, eight
 * deduction grids get one row per claim entry, and two summary grids get loss set-off and accrual
 * figures at fixed cells. Optional sections are tested with Information.IsNothing before they are
 * read, and a null one leaves its controls as they were. After each deduction grid is filled, its
 * change handler is called directly with null arguments. The deduction total is then taken from
 * the schedule itself, not from those grids.
 */
using System.Collections.Generic;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR3_24 : Form
    {
		/// <summary>
		/// Takes the return by ref only to pass it on by ref to ImportSTCGFor23 and ImportLTCG23;
		/// this method never assigns it. ScheduleCGFor23 is dereferenced with no null test, so it
		/// must be present or the first line throws NullReferenceException.
		/// </summary>
		private void ImportScheduleCGFor23(ref ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
		{
			// Each helper import is skipped when its section is null, and both run before any
			// control in this method is written.
			if (Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23) == false)
			{
				this.ImportSTCGFor23(ref ITR3);
			}
			if (Information.IsNothing(ITR3.ScheduleCGFor23.LongTermCapGain23) == false)
			{
				this.ImportLTCG23(ref ITR3);
			}
			// Set even when both sections above are null. The text is the schedule's stored
			// TotScheduleCGFor23, not a sum of the rows just imported.
			this.txtTotalCG.Text = Conversions.ToString(ITR3.ScheduleCGFor23.TotScheduleCGFor23);
			// Row index shared in turn by all eight deduction grids. It is reset to zero before
			// each grid, so entry k of a list always lands in row k of its sheet.
			short num = 0;
			// With no DeducClaimInfo, no deduction grid is filled, none of the eight change
			// handlers runs, and txtTotalDeductClaim keeps its previous text.
			if (Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo) == false)
			{
				if (Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54) == false)
				{
					// Entries are taken in list order. Rows that already exist on the sheet are
					// overwritten in place, not removed or inserted.
					using (global::System.Collections.Generic.List<ITR3_24MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls54n54FJson>.Enumerator enumerator = ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54.GetEnumerator())
					{
						while (enumerator.MoveNext())
						{
							ITR3_24MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls54n54FJson deducClaimDtls54n54FJson = enumerator.Current;
							// This check adds one row per pass while the list count is at least
							// RowCount - 1, so the sheet grows until it has count + 2 rows.
							// Example: a sheet of 3 rows and 5 entries grows to 4, 5, 6 and 7 rows
							// on the first four passes and stays at 7 on the fifth, leaving rows 5
							// and 6 blank below the data.
							if (unchecked(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54.Count >= this.sprCGDeduction54_Sheet1.RowCount - 1))
							{
								global::FarPoint.Win.Spread.SheetView sheet = this.sprCGDeduction54_Sheet1;
								sheet.RowCount += 1;
							}
							// Keeps at least one row below the current index. It adds a row only
							// when the count check did not already leave one, as on an empty
							// sheet: with 0 rows and one entry, the count check makes 1 row and
							// this one makes 2. With both checks, every written row has a row
							// after it when the loop ends.
							if (unchecked((int)num >= this.sprCGDeduction54_Sheet1.RowCount - 1))
							{
								global::FarPoint.Win.Spread.SheetView sheet = this.sprCGDeduction54_Sheet1;
								sheet.RowCount += 1;
							}
							// A value that IsDate rejects, including a missing one, leaves the
							// cell untouched, so whatever text it held remains. Because IsDate
							// guards the conversion, ToDate is only reached with a value it
							// accepts. A parsed date is written day first, e.g. 15 April 2023 as
							// 15/04/2023.
							if (Information.IsDate(deducClaimDtls54n54FJson.DateofTransfer))
							{
								this.sprCGDeduction54_Sheet1.Cells[(int)num, 0].Text = Strings.Format(Conversions.ToDate(deducClaimDtls54n54FJson.DateofTransfer), "dd/MM/yyyy");
							}
							// Layout of this sheet: 0 transfer date, 1 cost of the new house, 2
							// purchase date, 3 amount deposited, 4 amount deducted, 5 deposit
							// date, 6 account number, 7 IFSC.
							this.sprCGDeduction54_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(deducClaimDtls54n54FJson.CostofNewResHouse);
							if (Information.IsDate(deducClaimDtls54n54FJson.DateofPurchase))
							{
								this.sprCGDeduction54_Sheet1.Cells[(int)num, 2].Text = Strings.Format(Conversions.ToDate(deducClaimDtls54n54FJson.DateofPurchase), "dd/MM/yyyy");
							}
							this.sprCGDeduction54_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(deducClaimDtls54n54FJson.AmtDeposited);
							if (Information.IsDate(deducClaimDtls54n54FJson.DepositDate))
							{
								// Deposit date goes to column 5, skipping column 4, which is
								// filled with AmtDeducted after the bank fields.
								this.sprCGDeduction54_Sheet1.Cells[(int)num, 5].Text = Strings.Format(Conversions.ToDate(deducClaimDtls54n54FJson.DepositDate), "dd/MM/yyyy");
							}
							this.sprCGDeduction54_Sheet1.Cells[(int)num, 6].Text = deducClaimDtls54n54FJson.AccountNo;
							this.sprCGDeduction54_Sheet1.Cells[(int)num, 7].Text = deducClaimDtls54n54FJson.IFSC;
							// Written last but placed in column 4, between the deposited amount
							// and the deposit date.
							this.sprCGDeduction54_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(deducClaimDtls54n54FJson.AmtDeducted);
							// The short counter is widened to int for the addition and narrowed
							// back under checked. An increment past 32767 throws OverflowException
							// here instead of wrapping to a negative row index.
							num = checked((short)((int)num + 1));
						}
					}
				}
				// Calls the grid's change handler directly with null sender and event args, so
				// whatever it does after an edit also runs once after the import. It runs even
				// when the list was null, so the handler must accept null arguments and an
				// unchanged sheet.
				this.sprCGDeduction54_Change(null, null);
				// Reset so the next grid starts at row 0.
				num = 0;
				// Same fill pattern and growth checks as the first grid, but on the 54B sheet with
				// its own entry type.
				if (Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B) == false)
				{
					using (global::System.Collections.Generic.List<ITR3_24MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtlsUs54BJson>.Enumerator enumerator2 = ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B.GetEnumerator())
					{
						while (enumerator2.MoveNext())
						{
							ITR3_24MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtlsUs54BJson deducClaimDtlsUs54BJson = enumerator2.Current;
							if (unchecked(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B.Count >= this.sprCGDeduction54B_Sheet1.RowCount - 1))
							{
								global::FarPoint.Win.Spread.SheetView sheet = this.sprCGDeduction54B_Sheet1;
								sheet.RowCount += 1;
							}
							if (unchecked((int)num >= this.sprCGDeduction54B_Sheet1.RowCount - 1))
							{
								global::FarPoint.Win.Spread.SheetView sheet = this.sprCGDeduction54B_Sheet1;
								sheet.RowCount += 1;
							}
                            if (Information.IsDate(deducClaimDtlsUs54BJson.DateofTransfer))
                            {
                                this.sprCGDeduction54B_Sheet1.Cells[(int)num, 0].Text = Strings.Format(Conversions.ToDate(deducClaimDtlsUs54BJson.DateofTransfer), "dd/MM/yyyy");
                            }
                            // Column 1 holds CostofNewAgriLand. AmtDeducted goes to column 4 in
                            // plain column order, and the date and bank columns match the first
                            // grid.
                            this.sprCGDeduction54B_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(deducClaimDtlsUs54BJson.CostofNewAgriLand);
                            if (Information.IsDate(deducClaimDtlsUs54BJson.DateofPurchase))
                            {
                                this.sprCGDeduction54B_Sheet1.Cells[(int)num, 2].Text = Strings.Format(Conversions.ToDate(deducClaimDtlsUs54BJson.DateofPurchase), "dd/MM/yyyy");
                            }
                            this.sprCGDeduction54B_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(deducClaimDtlsUs54BJson.AmtDeposited);
                            this.sprCGDeduction54B_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(deducClaimDtlsUs54BJson.AmtDeducted);
                            if (Information.IsDate(deducClaimDtlsUs54BJson.DepositDate))
                            {
                                this.sprCGDeduction54B_Sheet1.Cells[(int)num, 5].Text = Strings.Format(Conversions.ToDate(deducClaimDtlsUs54BJson.DepositDate), "dd/MM/yyyy");
                            }
                            this.sprCGDeduction54B_Sheet1.Cells[(int)num, 6].Text = deducClaimDtlsUs54BJson.AccountNo;
                            this.sprCGDeduction54B_Sheet1.Cells[(int)num, 7].Text = deducClaimDtlsUs54BJson.IFSC;
                            num = checked((short)((int)num + 1));
						}
					}
				}
				// Runs once after the 54B fill, whether or not the list was present.
				this.sprCGDeduction54B_Change(null, null);
				num = 0;
				if (Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54D) == false)
				{
					using (global::System.Collections.Generic.List<ITR3_24MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtlsUs54DJson>.Enumerator enumerator3 = ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54D.GetEnumerator())
					{
						while (enumerator3.MoveNext())
						{
							ITR3_24MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtlsUs54DJson deducClaimDtlsUs54DJson = enumerator3.Current;
							// Only the count check is used here, and it still keeps each index in
							// range. It adds a row on every pass until RowCount reaches count + 2,
							// so after it RowCount is always above num. Example: 1 row and 3
							// entries grow to 2, 3 and 4 rows, covering rows 0 to 2 with row 3
							// spare.
							if (unchecked(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54D.Count >= this.sprCGDeduction54D_Sheet1.RowCount - 1))
							{
								global::FarPoint.Win.Spread.SheetView sheet = this.sprCGDeduction54D_Sheet1;
								sheet.RowCount += 1;
							}
							// Column 0 takes DateofAcquisition rather than a transfer date.
							// Columns 1 to 7 follow the 54B layout, with CostofNewLandBuilding in
							// column 1.
							if (Information.IsDate(deducClaimDtlsUs54DJson.DateofAcquisition))
							{
								this.sprCGDeduction54D_Sheet1.Cells[(int)num, 0].Text = Strings.Format(Conversions.ToDate(deducClaimDtlsUs54DJson.DateofAcquisition), "dd/MM/yyyy");
							}
							this.sprCGDeduction54D_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(deducClaimDtlsUs54DJson.CostofNewLandBuilding);
							if (Information.IsDate(deducClaimDtlsUs54DJson.DateofPurchase))
							{
								this.sprCGDeduction54D_Sheet1.Cells[(int)num, 2].Text = Strings.Format(Conversions.ToDate(deducClaimDtlsUs54DJson.DateofPurchase), "dd/MM/yyyy");
							}
							this.sprCGDeduction54D_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(deducClaimDtlsUs54DJson.AmtDeposited);
							this.sprCGDeduction54D_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(deducClaimDtlsUs54DJson.AmtDeducted);
							if (Information.IsDate(deducClaimDtlsUs54DJson.DepositDate))
							{
								this.sprCGDeduction54D_Sheet1.Cells[(int)num, 5].Text = Strings.Format(Conversions.ToDate(deducClaimDtlsUs54DJson.DepositDate), "dd/MM/yyyy");
							}
							this.sprCGDeduction54D_Sheet1.Cells[(int)num, 6].Text = deducClaimDtlsUs54DJson.AccountNo;
							this.sprCGDeduction54D_Sheet1.Cells[(int)num, 7].Text = deducClaimDtlsUs54DJson.IFSC;
							num = checked((short)((int)num + 1));
						}
					}
				}
				// Runs after the 54D fill, even when DeducClaimDtlsUs54D was null.
				this.sprCGDeduction54D_Change(null, null);
				num = 0;
				if (Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC) == false)
				{
					using (global::System.Collections.Generic.List<ITR3_24MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls54ECn115FJson>.Enumerator enumerator4 = ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC.GetEnumerator())
					{
						while (enumerator4.MoveNext())
						{
							ITR3_24MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls54ECn115FJson deducClaimDtls54ECn115FJson = enumerator4.Current;
							// The 54EC sheet uses only columns 0 to 3 and has no deposit or bank
							// fields.
							if (unchecked(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC.Count >= this.sprCGDeduction54EC_Sheet1.RowCount - 1))
							{
								global::FarPoint.Win.Spread.SheetView sheet = this.sprCGDeduction54EC_Sheet1;
								sheet.RowCount += 1;
							}
							if (unchecked((int)num >= this.sprCGDeduction54EC_Sheet1.RowCount - 1))
							{
								this.sprCGDeduction54EC_Sheet1.RowCount += 1;
							}
							if (Information.IsDate(deducClaimDtls54ECn115FJson.DateofTransfer))
							{
								this.sprCGDeduction54EC_Sheet1.Cells[(int)num, 0].Text = Strings.Format(Conversions.ToDate(deducClaimDtls54ECn115FJson.DateofTransfer), "dd/MM/yyyy");
							}
							this.sprCGDeduction54EC_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(deducClaimDtls54ECn115FJson.AmtDeducted);
							// Column 2 takes DateofInvestment, formatted day first like the other
							// dates.
							if (Information.IsDate(deducClaimDtls54ECn115FJson.DateofInvestment))
							{
								this.sprCGDeduction54EC_Sheet1.Cells[(int)num, 2].Text = Strings.Format(Conversions.ToDate(deducClaimDtls54ECn115FJson.DateofInvestment), "dd/MM/yyyy");
							}
							this.sprCGDeduction54EC_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(deducClaimDtls54ECn115FJson.AmtDeducted);
							num = checked((short)((int)num + 1));
						}
					}
				}
				this.sprCGDeduction54EC_Change(null, null);
				num = 0;
				// Uses the same entry type as the first grid, DeducClaimDtls54n54FJson, and the
				// same column meanings. Here AmtDeducted is written in column order, after
				// AmtDeposited.
				if (Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F) == false)
				{
					using (global::System.Collections.Generic.List<ITR3_24MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls54n54FJson>.Enumerator enumerator5 = ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F.GetEnumerator())
					{
						while (enumerator5.MoveNext())
						{
							ITR3_24MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls54n54FJson deducClaimDtls54n54FJson2 = enumerator5.Current;
							if (unchecked(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F.Count >= this.sprCGDeduction54F_Sheet1.RowCount - 1))
							{
								global::FarPoint.Win.Spread.SheetView sheet = this.sprCGDeduction54F_Sheet1;
								sheet.RowCount += 1;
							}
							if (unchecked((int)num >= this.sprCGDeduction54F_Sheet1.RowCount - 1))
							{
								global::FarPoint.Win.Spread.SheetView sheet = this.sprCGDeduction54F_Sheet1;
								sheet.RowCount += 1;
							}
							if (Information.IsDate(deducClaimDtls54n54FJson2.DateofTransfer))
							{
								this.sprCGDeduction54F_Sheet1.Cells[(int)num, 0].Text = Strings.Format(Conversions.ToDate(deducClaimDtls54n54FJson2.DateofTransfer), "dd/MM/yyyy");
							}
							this.sprCGDeduction54F_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(deducClaimDtls54n54FJson2.CostofNewResHouse);
							if (Information.IsDate(deducClaimDtls54n54FJson2.DateofPurchase))
							{
								this.sprCGDeduction54F_Sheet1.Cells[(int)num, 2].Text = Strings.Format(Conversions.ToDate(deducClaimDtls54n54FJson2.DateofPurchase), "dd/MM/yyyy");
							}
							this.sprCGDeduction54F_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(deducClaimDtls54n54FJson2.AmtDeposited);
							this.sprCGDeduction54F_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(deducClaimDtls54n54FJson2.AmtDeducted);
							if (Information.IsDate(deducClaimDtls54n54FJson2.DepositDate))
							{
								this.sprCGDeduction54F_Sheet1.Cells[(int)num, 5].Text = Strings.Format(Conversions.ToDate(deducClaimDtls54n54FJson2.DepositDate), "dd/MM/yyyy");
							}
							this.sprCGDeduction54F_Sheet1.Cells[(int)num, 6].Text = deducClaimDtls54n54FJson2.AccountNo;
							this.sprCGDeduction54F_Sheet1.Cells[(int)num, 7].Text = deducClaimDtls54n54FJson2.IFSC;
							num = checked((short)((int)num + 1));
						}
					}
				}
				// Runs after the 54F fill, even when that list was null.
				this.sprCGDeduction54F_Change(null, null);
				num = 0;
				// Same pattern as the 54B grid, with CostofNewAsset in column 1.
				if (Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54G) == false)
				{
					using (global::System.Collections.Generic.List<ITR3_24MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls54GJson>.Enumerator enumerator6 = ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54G.GetEnumerator())
					{
						while (enumerator6.MoveNext())
						{
							ITR3_24MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls54GJson deducClaimDtls54GJson = enumerator6.Current;
							if (unchecked(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54G.Count >= this.sprCGDeduction54G_Sheet1.RowCount - 1))
							{
								global::FarPoint.Win.Spread.SheetView sheet = this.sprCGDeduction54G_Sheet1;
								sheet.RowCount += 1;
							}
							if (unchecked((int)num >= this.sprCGDeduction54G_Sheet1.RowCount - 1))
							{
								global::FarPoint.Win.Spread.SheetView sheet = this.sprCGDeduction54G_Sheet1;
								sheet.RowCount += 1;
							}
							if (Information.IsDate(deducClaimDtls54GJson.DateofTransfer))
							{
								this.sprCGDeduction54G_Sheet1.Cells[(int)num, 0].Text = Strings.Format(Conversions.ToDate(deducClaimDtls54GJson.DateofTransfer), "dd/MM/yyyy");
							}
							this.sprCGDeduction54G_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(deducClaimDtls54GJson.CostofNewAsset);
							if (Information.IsDate(deducClaimDtls54GJson.DateofPurchase))
							{
								this.sprCGDeduction54G_Sheet1.Cells[(int)num, 2].Text = Strings.Format(Conversions.ToDate(deducClaimDtls54GJson.DateofPurchase), "dd/MM/yyyy");
							}
							this.sprCGDeduction54G_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(deducClaimDtls54GJson.AmtDeposited);
							this.sprCGDeduction54G_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(deducClaimDtls54GJson.AmtDeducted);
							if (Information.IsDate(deducClaimDtls54GJson.DepositDate))
							{
								this.sprCGDeduction54G_Sheet1.Cells[(int)num, 5].Text = Strings.Format(Conversions.ToDate(deducClaimDtls54GJson.DepositDate), "dd/MM/yyyy");
							}
							this.sprCGDeduction54G_Sheet1.Cells[(int)num, 6].Text = deducClaimDtls54GJson.AccountNo;
							this.sprCGDeduction54G_Sheet1.Cells[(int)num, 7].Text = deducClaimDtls54GJson.IFSC;
							num = checked((short)((int)num + 1));
						}
					}
				}
				this.sprCGDeduction54G_Change(null, null);
				num = 0;
				// Reuses the 54G entry type. This loop adds no rows, so the sheet must already
				// have a row for every entry.
				if (Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54GA) == false)
				{
					using (global::System.Collections.Generic.List<ITR3_24MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls54GJson>.Enumerator enumerator7 = ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54GA.GetEnumerator())
					{
						while (enumerator7.MoveNext())
						{
							ITR3_24MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls54GJson deducClaimDtlsUs54GAJson = enumerator7.Current;
							if (Information.IsDate(deducClaimDtlsUs54GAJson.DateofTransfer))
							{
								this.sprCGDeduction54GA_Sheet1.Cells[(int)num, 0].Text = Strings.Format(Conversions.ToDate(deducClaimDtlsUs54GAJson.DateofTransfer), "dd/MM/yyyy");
							}
							// Amounts here go through Value rather than Text, so the cell is given
							// the property's value itself instead of a string made by
							// Conversions.ToString.
							this.sprCGDeduction54GA_Sheet1.Cells[(int)num, 1].Value = deducClaimDtlsUs54GAJson.CostofNewAsset;
							if (Information.IsDate(deducClaimDtlsUs54GAJson.DateofPurchase))
							{
								this.sprCGDeduction54GA_Sheet1.Cells[(int)num, 2].Text = Strings.Format(Conversions.ToDate(deducClaimDtlsUs54GAJson.DateofPurchase), "dd/MM/yyyy");
							}
							this.sprCGDeduction54GA_Sheet1.Cells[(int)num, 3].Value = deducClaimDtlsUs54GAJson.AmtDeposited;
							this.sprCGDeduction54GA_Sheet1.Cells[(int)num, 4].Value = deducClaimDtlsUs54GAJson.AmtDeducted;
							if (Information.IsDate(deducClaimDtlsUs54GAJson.DepositDate))
							{
								this.sprCGDeduction54GA_Sheet1.Cells[(int)num, 5].Text = Strings.Format(Conversions.ToDate(deducClaimDtlsUs54GAJson.DepositDate), "dd/MM/yyyy");
							}
							this.sprCGDeduction54GA_Sheet1.Cells[(int)num, 6].Text = deducClaimDtlsUs54GAJson.AccountNo;
							this.sprCGDeduction54GA_Sheet1.Cells[(int)num, 7].Text = deducClaimDtlsUs54GAJson.IFSC;
							num = checked((short)((int)num + 1));
						}
					}
				}
				// Runs after the 54GA fill, even when that list was null.
				this.sprCGDeduction54GA_Change(null, null);
				num = 0;
				// Four-column sheet: 0 transfer date, 1 AmtInvested, 2 DateofInvestment, 3
				// AmtDeducted.
				if (Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F) == false)
				{
					using (global::System.Collections.Generic.List<ITR3_24MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls115FJson>.Enumerator enumerator8 = ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F.GetEnumerator())
					{
						while (enumerator8.MoveNext())
						{
							ITR3_24MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls115FJson deducClaimDtls115FJson = enumerator8.Current;
							if (unchecked(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F.Count >= this.sprCGDeduction115F_Sheet1.RowCount - 1))
							{
								global::FarPoint.Win.Spread.SheetView sheet = this.sprCGDeduction115F_Sheet1;
								sheet.RowCount += 1;
							}
							if (unchecked((int)num >= this.sprCGDeduction115F_Sheet1.RowCount - 1))
							{
								global::FarPoint.Win.Spread.SheetView sheet = this.sprCGDeduction115F_Sheet1;
								sheet.RowCount += 1;
							}
							if (Information.IsDate(deducClaimDtls115FJson.DateofTransfer))
							{
								this.sprCGDeduction115F_Sheet1.Cells[(int)num, 0].Text = Strings.Format(Conversions.ToDate(deducClaimDtls115FJson.DateofTransfer), "dd/MM/yyyy");
							}
							this.sprCGDeduction115F_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(deducClaimDtls115FJson.AmtInvested);
							if (Information.IsDate(deducClaimDtls115FJson.DateofInvestment))
							{
								this.sprCGDeduction115F_Sheet1.Cells[(int)num, 2].Text = Strings.Format(Conversions.ToDate(deducClaimDtls115FJson.DateofInvestment), "dd/MM/yyyy");
							}
							this.sprCGDeduction115F_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(deducClaimDtls115FJson.AmtDeducted);
							num = checked((short)((int)num + 1));
						}
					}
				}
				this.sprCGDeduction115F_Change(null, null);
				// Taken from the schedule's stored TotDeductClaim and set after all eight handlers
				// have run, so if any of them writes this box, this value is what remains.
				this.txtTotalDeductClaim.Text = Conversions.ToString(ITR3.ScheduleCGFor23.DeducClaimInfo.TotDeductClaim);
			}
			// Only CurrYrLosses itself is tested. The ten objects read below it, InLossSetOff
			// through LossRemainSetOff, are dereferenced directly, so each must be present.
			// Otherwise NullReferenceException leaves this method with the deduction grids already
			// filled and the accrual grid untouched.
			if (Information.IsNothing(ITR3.ScheduleCGFor23.CurrYrLosses) == false)
			{
				// Row 0 takes InLossSetOff in columns 3 to 9. Columns 3 to 6 hold the Stcl fields
				// (15Per, 30Per, AppRate, DTAARate) and 7 to 9 the Ltcl fields (10Per, 20Per,
				// DTAARate). Each field keeps the same column on every row of this sheet.
				this.sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff15Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff30Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffAppRate);
				this.sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffDTAARate);
				this.sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff10Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff20Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate);
				// Rows 1 to 4 are InStcg15Per, InStcg30Per, InStcgAppRate and InStcgDTAARate, in
				// the same order as columns 3 to 6. Each puts CurrYearIncome in column 2 and
				// CurrYrCapGain in column 10, and skips its own column: row 1 never writes column
				// 3, row 2 never writes column 4, and so on. These rows write none of columns 7 to
				// 9.
				this.sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg15Per.CurrYearIncome);
				this.sprCGSetOffLOsses_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoff30Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoffAppRate);
				this.sprCGSetOffLOsses_Sheet1.Cells[1, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoffDTAARate);
				this.sprCGSetOffLOsses_Sheet1.Cells[1, 10].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg15Per.CurrYrCapGain);
				this.sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYearIncome);
				this.sprCGSetOffLOsses_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoff15Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffAppRate);
				this.sprCGSetOffLOsses_Sheet1.Cells[2, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffDTAARate);
				this.sprCGSetOffLOsses_Sheet1.Cells[2, 10].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYrCapGain);
				this.sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.CurrYearIncome);
				this.sprCGSetOffLOsses_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff15Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff30Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[3, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate);
				this.sprCGSetOffLOsses_Sheet1.Cells[3, 10].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.CurrYrCapGain);
				this.sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.CurrYearIncome);
				this.sprCGSetOffLOsses_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff15Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff30Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate);
				this.sprCGSetOffLOsses_Sheet1.Cells[4, 10].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.CurrYrCapGain);
				// Rows 5 to 7 are InLtcg10Per, InLtcg20Per and InLtcgDTAARate. Each fills columns
				// 2, 10 and all four short-term columns, plus the long-term columns except its
				// own: row 5 skips 7, row 6 skips 8, row 7 skips 9.
				this.sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.CurrYearIncome);
				this.sprCGSetOffLOsses_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff15Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff30Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoffAppRate);
				this.sprCGSetOffLOsses_Sheet1.Cells[5, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate);
				this.sprCGSetOffLOsses_Sheet1.Cells[5, 8].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOff20Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[5, 9].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOffDTAARate);
				this.sprCGSetOffLOsses_Sheet1.Cells[5, 10].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.CurrYrCapGain);
				this.sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.CurrYearIncome);
				this.sprCGSetOffLOsses_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff15Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff30Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoffAppRate);
				this.sprCGSetOffLOsses_Sheet1.Cells[6, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate);
				this.sprCGSetOffLOsses_Sheet1.Cells[6, 7].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOff10Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[6, 9].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOffDTAARate);
				this.sprCGSetOffLOsses_Sheet1.Cells[6, 10].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.CurrYrCapGain);
				this.sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYearIncome);
				this.sprCGSetOffLOsses_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate);
				this.sprCGSetOffLOsses_Sheet1.Cells[7, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate);
				this.sprCGSetOffLOsses_Sheet1.Cells[7, 7].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[7, 8].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff20Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[7, 10].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain);
				// Row 8 takes TotLossSetOff and row 9 takes LossRemainSetOff, both in columns 3 to
				// 9 only, like row 0, with nothing in columns 2 or 10.
				this.sprCGSetOffLOsses_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff15Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff30Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffAppRate);
				this.sprCGSetOffLOsses_Sheet1.Cells[8, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate);
				this.sprCGSetOffLOsses_Sheet1.Cells[8, 7].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff10Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[8, 8].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff20Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[8, 9].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate);
				// LossRemainSetOff fills the last row written on this sheet, row 9.
				this.sprCGSetOffLOsses_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff15Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff30Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[9, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate);
				this.sprCGSetOffLOsses_Sheet1.Cells[9, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate);
				this.sprCGSetOffLOsses_Sheet1.Cells[9, 7].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[9, 8].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per);
				this.sprCGSetOffLOsses_Sheet1.Cells[9, 9].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate);
			}
			// Each of the eight categories below fills one row, 0 to 7. Its DateRange fills
			// columns 1 to 5 in the order Upto15Of6, Upto15Of9, Up16Of9To15Of12, Up16Of12To15Of3,
			// Up16Of3To31Of3. Column 0 is never written here.
			if (Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG) == false)
			{
				// The category is tested but its DateRange is not, so a category that is present
				// must carry one. A null category leaves its row as it was.
				if (Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per) == false)
				{
					this.sprSetOffCY_Sheet1.Cells[0, 1].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6);
					this.sprSetOffCY_Sheet1.Cells[0, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of9);
					this.sprSetOffCY_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12);
					this.sprSetOffCY_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3);
					this.sprSetOffCY_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3);
				}
				if (Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per) == false)
				{
					this.sprSetOffCY_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6);
					this.sprSetOffCY_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of9);
					this.sprSetOffCY_Sheet1.Cells[1, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12);
					this.sprSetOffCY_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3);
					this.sprSetOffCY_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3);
				}
				if (Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate) == false)
				{
					this.sprSetOffCY_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6);
					this.sprSetOffCY_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of9);
					this.sprSetOffCY_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12);
					this.sprSetOffCY_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3);
					this.sprSetOffCY_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3);
				}
				if (Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate) == false)
				{
					this.sprSetOffCY_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6);
					this.sprSetOffCY_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of9);
					this.sprSetOffCY_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12);
					this.sprSetOffCY_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3);
					this.sprSetOffCY_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3);
				}
				// The three long-term rows, 4 to 6, follow the four short-term rows with the same
				// five columns.
				if (Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per) == false)
				{
					this.sprSetOffCY_Sheet1.Cells[4, 1].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6);
					this.sprSetOffCY_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of9);
					this.sprSetOffCY_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12);
					this.sprSetOffCY_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3);
					this.sprSetOffCY_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3);
				}
				if (Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per) == false)
				{
					this.sprSetOffCY_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6);
					this.sprSetOffCY_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of9);
					this.sprSetOffCY_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12);
					this.sprSetOffCY_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3);
					this.sprSetOffCY_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3);
				}
				if (Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate) == false)
				{
					this.sprSetOffCY_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6);
					this.sprSetOffCY_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of9);
					this.sprSetOffCY_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12);
					this.sprSetOffCY_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3);
					this.sprSetOffCY_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3);
				}
				// VDATrnsfGainsUnder30Per takes the last row, 7, after the long-term rows, and is
				// tested separately like the others.
				if (Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per) == false)
				{
					this.sprSetOffCY_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6);
					this.sprSetOffCY_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of9);
					this.sprSetOffCY_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12);
					this.sprSetOffCY_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3);
					this.sprSetOffCY_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3);
				}
			}
		}
	}
}
