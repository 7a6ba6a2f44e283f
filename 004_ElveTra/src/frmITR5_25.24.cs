/*
 * Copies the foreign-asset schedule of a deserialized ITR5 object into the form's spreadsheet
 * grids, and handles grid row growth and tab navigation for the form. ImportScheduleFA walks ten
 * lists under ScheduleFA, one sheet per list, writing list item i into row i and adding rows to a
 * sheet as it fills. Each list uses the same row counter, reset to zero before the list, so every
 * sheet is filled from its first row regardless of the others. A null list just leaves its sheet
 * as it was. The Advance handler and the two buttons act only on a grid's row count and the tab
 * control's selected index.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR5_25 : Form
	{
		/// <summary>
		/// Fills ten grids from ScheduleFA, one list per grid, in a fixed order. Rows are
		/// overwritten from row 0 upward, and cells are only ever set, never cleared. Any rows past
		/// the imported item count, and any cell a branch below does not set, keep their earlier
		/// content. Nothing is read back from the grids, so the calls can run in any order relative
		/// to one another.
		/// </summary>
		private void ImportScheduleFA(ref BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json ITR5)
		{
			// Without a ScheduleFA object there is nothing to read, so every grid is left
			// untouched.
			if (ITR5.ScheduleFA == null)
			{
				return;
			}
			// Row index shared by all ten loops. It is a short, and each checked increment throws
			// OverflowException if a list would push it past 32767.
			short num = 0;
			if (ITR5.ScheduleFA.DetailsForiegnBank != null)
			{
				foreach (var t in ITR5.ScheduleFA.DetailsForiegnBank)
				{
					// Grows the sheet when the next row to write is the sheet's last row, so a row
					// is added before it is filled. For example, with RowCount 3, items 0 and 1
					// fit; at num 2 the test 2 >= 2 is true, RowCount becomes 4, and row 2 is
					// written with row 3 left after it.
					if (num >= checked(sprSchITR2FAA_Sheet1.RowCount - 1))
					{
						FarPoint.Win.Spread.SheetView sheet = sprSchITR2FAA_Sheet1;
						var sheetView = sheet;
						checked
						{
							sheetView.RowCount++;
						}
					}
					// Text cells get the string fields directly. Cells set through Value below
					// receive the field's object, so the grid's cell type decides how it is shown.
					sprSchITR2FAA_Sheet1.Cells[num, 0].Text = t.CountryName;
					sprSchITR2FAA_Sheet1.Cells[num, 1].Text = t.CountryCodeExcludingIndia;
					sprSchITR2FAA_Sheet1.Cells[num, 2].Text = t.Bankname;
					sprSchITR2FAA_Sheet1.Cells[num, 3].Text = t.AddressOfBank;
					sprSchITR2FAA_Sheet1.Cells[num, 4].Text = t.ZipCode;
					sprSchITR2FAA_Sheet1.Cells[num, 5].Text = t.ForeignAccountNumber;
					sprSchITR2FAA_Sheet1.Cells[num, 6].Value = t.OwnerStatus;
					sprSchITR2FAA_Sheet1.Cells[num, 7].Text = t.AccOpenDate;
					sprSchITR2FAA_Sheet1.Cells[num, 8].Value = t.PeakBalanceDuringYear;
					sprSchITR2FAA_Sheet1.Cells[num, 9].Value = t.ClosingBalance;
					sprSchITR2FAA_Sheet1.Cells[num, 10].Value = t.IntrstAccured;
					checked
					{
						num += 1;
					}
				}
			}
			// Reset so the custodial-account list starts at row 0 of its own sheet. The same reset
			// precedes each later list.
			num = 0;
			if (ITR5.ScheduleFA.DtlsForeignCustodialAcc != null)
			{
				foreach (var t2 in ITR5.ScheduleFA.DtlsForeignCustodialAcc)
				{
					if (num >= checked(sprSchITR2FA2_Sheet1.RowCount - 1))
					{
						FarPoint.Win.Spread.SheetView sheet2 = sprSchITR2FA2_Sheet1;
						var sheetView2 = sheet2;
						checked
						{
							sheetView2.RowCount++;
						}
					}
					sprSchITR2FA2_Sheet1.Cells[num, 0].Text = t2.CountryName;
					sprSchITR2FA2_Sheet1.Cells[num, 1].Text = t2.CountryCodeExcludingIndia;
					sprSchITR2FA2_Sheet1.Cells[num, 2].Text = t2.FinancialInstName;
					sprSchITR2FA2_Sheet1.Cells[num, 3].Text = t2.FinancialInstAddress;
					sprSchITR2FA2_Sheet1.Cells[num, 4].Text = t2.ZipCode;
					sprSchITR2FA2_Sheet1.Cells[num, 5].Text = t2.AccountNumber;
					sprSchITR2FA2_Sheet1.Cells[num, 6].Text = t2.Status;
					sprSchITR2FA2_Sheet1.Cells[num, 7].Text = t2.AccOpenDate;
					sprSchITR2FA2_Sheet1.Cells[num, 8].Value = t2.PeakBalanceDuringPeriod;
					sprSchITR2FA2_Sheet1.Cells[num, 9].Value = t2.ClosingBalance;
					sprSchITR2FA2_Sheet1.Cells[num, 10].Value = t2.GrossAmtPaidCredited;
					sprSchITR2FA2_Sheet1.Cells[num, 11].Value = t2.NatureOfAmount;
					checked
					{
						num += 1;
					}
				}
			}
			num = 0;
			if (ITR5.ScheduleFA.DtlsForeignEquityDebtInterest != null)
			{
				foreach (var t3 in ITR5.ScheduleFA.DtlsForeignEquityDebtInterest)
				{
					if (num >= checked(sprSchITR2FA3_Sheet1.RowCount - 1))
					{
						FarPoint.Win.Spread.SheetView sheet3 = sprSchITR2FA3_Sheet1;
						var sheetView3 = sheet3;
						checked
						{
							sheetView3.RowCount++;
						}
					}
					sprSchITR2FA3_Sheet1.Cells[num, 0].Text = t3.CountryName;
					sprSchITR2FA3_Sheet1.Cells[num, 1].Text = t3.CountryCodeExcludingIndia;
					sprSchITR2FA3_Sheet1.Cells[num, 2].Text = t3.NameOfEntity;
					sprSchITR2FA3_Sheet1.Cells[num, 3].Text = t3.AddressOfEntity;
					sprSchITR2FA3_Sheet1.Cells[num, 4].Text = t3.ZipCode;
					sprSchITR2FA3_Sheet1.Cells[num, 5].Text = t3.NatureOfEntity;
					sprSchITR2FA3_Sheet1.Cells[num, 6].Text = t3.InterestAcquiringDate;
					// The initial investment value is turned into text with the Visual Basic
					// conversion rules rather than assigned through Value, so the cell holds a
					// string.
					sprSchITR2FA3_Sheet1.Cells[num, 7].Text = Conversions.ToString(t3.InitialValOfInvstmnt);
					sprSchITR2FA3_Sheet1.Cells[num, 8].Value = t3.PeakBalanceDuringPeriod;
					sprSchITR2FA3_Sheet1.Cells[num, 9].Value = t3.ClosingBalance;
					sprSchITR2FA3_Sheet1.Cells[num, 10].Value = t3.TotGrossAmtPaidCredited;
					sprSchITR2FA3_Sheet1.Cells[num, 11].Value = t3.TotGrossProceeds;
					checked
					{
						num += 1;
					}
				}
			}
			num = 0;
			if (ITR5.ScheduleFA.DtlsForeignCashValueInsurance != null)
			{
				foreach (var t4 in ITR5.ScheduleFA.DtlsForeignCashValueInsurance)
				{
					if (num >= checked(sprSchITR2FA4_Sheet1.RowCount - 1))
					{
						FarPoint.Win.Spread.SheetView sheet4 = sprSchITR2FA4_Sheet1;
						var sheetView4 = sheet4;
						checked
						{
							sheetView4.RowCount++;
						}
					}
					sprSchITR2FA4_Sheet1.Cells[num, 0].Text = t4.CountryName;
					sprSchITR2FA4_Sheet1.Cells[num, 1].Text = Conversions.ToString(t4.GetHashCode());
					sprSchITR2FA4_Sheet1.Cells[num, 2].Text = t4.FinancialInstName;
					sprSchITR2FA4_Sheet1.Cells[num, 3].Text = t4.FinancialInstAddress;
					sprSchITR2FA4_Sheet1.Cells[num, 4].Text = t4.ZipCode;
					sprSchITR2FA4_Sheet1.Cells[num, 5].Text = t4.ContractDate;
					// Both amounts are written as strings produced by Conversions.ToString, not as
					// numeric values.
					sprSchITR2FA4_Sheet1.Cells[num, 6].Text = Conversions.ToString(t4.CashValOrSurrenderVal);
					sprSchITR2FA4_Sheet1.Cells[num, 7].Text = Conversions.ToString(t4.TotGrossAmtPaidCredited);
					checked
					{
						num += 1;
					}
				}
			}
			num = 0;
			if (ITR5.ScheduleFA.DetailsFinancialInterest != null)
			{
				foreach (var t5 in ITR5.ScheduleFA.DetailsFinancialInterest)
				{
					if (num >= checked(sprITR2SchFAB_Sheet1.RowCount - 1))
					{
						FarPoint.Win.Spread.SheetView sheet5 = sprITR2SchFAB_Sheet1;
						var sheetView5 = sheet5;
						checked
						{
							sheetView5.RowCount++;
						}
					}
					sprITR2SchFAB_Sheet1.Cells[num, 0].Text = t5.CountryName;
					sprITR2SchFAB_Sheet1.Cells[num, 1].Text = t5.CountryCodeExcludingIndia;
					// ZipCode goes to column 13, after the twelve columns filled in field order.
					// Assigning it before the others has no effect on the result, because each
					// statement sets a separate cell.
					sprITR2SchFAB_Sheet1.Cells[num, 13].Text = t5.ZipCode;
					sprITR2SchFAB_Sheet1.Cells[num, 2].Text = t5.NatureOfEntity;
					sprITR2SchFAB_Sheet1.Cells[num, 3].Text = t5.NameOfEntity;
					sprITR2SchFAB_Sheet1.Cells[num, 4].Text = t5.AddressOfEntity;
					sprITR2SchFAB_Sheet1.Cells[num, 5].Value = t5.NatureOfInt;
					sprITR2SchFAB_Sheet1.Cells[num, 6].Text = t5.DateHeld;
					sprITR2SchFAB_Sheet1.Cells[num, 7].Value = t5.TotalInvestment;
					sprITR2SchFAB_Sheet1.Cells[num, 8].Value = t5.IncFromInt;
					sprITR2SchFAB_Sheet1.Cells[num, 9].Value = t5.NatureOfInc;
					sprITR2SchFAB_Sheet1.Cells[num, 10].Value = t5.IncTaxAmt;
					sprITR2SchFAB_Sheet1.Cells[num, 11].Value = t5.IncTaxSch;
					sprITR2SchFAB_Sheet1.Cells[num, 12].Text = t5.IncTaxSchNo;
					checked
					{
						num += 1;
					}
				}
			}
			num = 0;
			if (ITR5.ScheduleFA.DetailsImmovableProperty != null)
			{
				foreach (var t6 in ITR5.ScheduleFA.DetailsImmovableProperty)
				{
					if (num >= checked(sprITR2SchFAC_Sheet1.RowCount - 1))
					{
						FarPoint.Win.Spread.SheetView sheet6 = sprITR2SchFAC_Sheet1;
						var sheetView6 = sheet6;
						checked
						{
							sheetView6.RowCount++;
						}
					}
					sprITR2SchFAC_Sheet1.Cells[num, 0].Text = t6.CountryName;
					sprITR2SchFAC_Sheet1.Cells[num, 1].Text = t6.CountryCodeExcludingIndia;
					sprITR2SchFAC_Sheet1.Cells[num, 11].Text = t6.ZipCode;
					sprITR2SchFAC_Sheet1.Cells[num, 2].Text = t6.AddressOfProperty;
					sprITR2SchFAC_Sheet1.Cells[num, 3].Value = t6.Ownership;
					// The acquisition date is written only when Information.IsDate accepts the
					// string. It is then reformatted as two-digit day, two-digit month and
					// four-digit year separated by slashes. When the string is not a date, column
					// 4 keeps whatever it held before.
					if (Information.IsDate(t6.DateOfAcq))
					{
						sprITR2SchFAC_Sheet1.Cells[num, 4].Text = Strings.Format(Conversions.ToDate(t6.DateOfAcq), "dd/MM/yyyy");
					}
					sprITR2SchFAC_Sheet1.Cells[num, 5].Value = t6.TotalInvestment;
					sprITR2SchFAC_Sheet1.Cells[num, 6].Value = t6.IncDrvProperty;
					sprITR2SchFAC_Sheet1.Cells[num, 7].Text = t6.NatureOfInc;
					sprITR2SchFAC_Sheet1.Cells[num, 8].Value = t6.IncTaxAmt;
					sprITR2SchFAC_Sheet1.Cells[num, 9].Value = t6.IncTaxSch;
					sprITR2SchFAC_Sheet1.Cells[num, 10].Text = t6.IncTaxSchNo;
					checked
					{
						num += 1;
					}
				}
			}
			num = 0;
			if (ITR5.ScheduleFA.DetailsOthAssets != null)
			{
				foreach (var t7 in ITR5.ScheduleFA.DetailsOthAssets)
				{
					if (num >= checked(sprITR2SchFAD_Sheet1.RowCount - 1))
					{
						FarPoint.Win.Spread.SheetView sheet7 = sprITR2SchFAD_Sheet1;
						var sheetView7 = sheet7;
						checked
						{
							sheetView7.RowCount++;
						}
					}
					sprITR2SchFAD_Sheet1.Cells[num, 0].Text = t7.CountryName;
					sprITR2SchFAD_Sheet1.Cells[num, 1].Text = t7.CountryCodeExcludingIndia;
					sprITR2SchFAD_Sheet1.Cells[num, 11].Text = t7.ZipCode;
					sprITR2SchFAD_Sheet1.Cells[num, 2].Text = t7.NatureOfAsset;
					sprITR2SchFAD_Sheet1.Cells[num, 3].Value = t7.Ownership;
					// Same date rule as the immovable-property sheet: a string that is not a date
					// leaves column 4 unchanged.
					if (Information.IsDate(t7.DateOfAcq))
					{
						sprITR2SchFAD_Sheet1.Cells[num, 4].Text = Strings.Format(Conversions.ToDate(t7.DateOfAcq), "dd/MM/yyyy");
					}
					sprITR2SchFAD_Sheet1.Cells[num, 5].Value = t7.TotalInvestment;
					sprITR2SchFAD_Sheet1.Cells[num, 6].Value = t7.IncDrvAsset;
					sprITR2SchFAD_Sheet1.Cells[num, 7].Text = t7.NatureOfInc;
					sprITR2SchFAD_Sheet1.Cells[num, 8].Value = t7.IncTaxAmt;
					sprITR2SchFAD_Sheet1.Cells[num, 9].Value = t7.IncTaxSch;
					sprITR2SchFAD_Sheet1.Cells[num, 10].Text = t7.IncTaxSchNo;
					checked
					{
						num += 1;
					}
				}
			}
			num = 0;
			if (ITR5.ScheduleFA.DetailsOfAccntsHvngSigningAuth != null)
			{
				foreach (var t8 in ITR5.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
				{
					if (num >= checked(sprITR2SchFAE_Sheet1.RowCount - 1))
					{
						FarPoint.Win.Spread.SheetView sheet8 = sprITR2SchFAE_Sheet1;
						var sheetView8 = sheet8;
						checked
						{
							sheetView8.RowCount++;
						}
					}
					sprITR2SchFAE_Sheet1.Cells[num, 0].Text = t8.NameOfInstitution;
					sprITR2SchFAE_Sheet1.Cells[num, 1].Text = t8.AddressOfInstitution;
					sprITR2SchFAE_Sheet1.Cells[num, 10].Text = t8.CountryName;
					sprITR2SchFAE_Sheet1.Cells[num, 11].Text = t8.CountryCodeExcludingIndia;
					sprITR2SchFAE_Sheet1.Cells[num, 12].Text = t8.ZipCode;
					sprITR2SchFAE_Sheet1.Cells[num, 2].Text = t8.NameMentionedInAccnt;
					sprITR2SchFAE_Sheet1.Cells[num, 3].Text = t8.InstitutionAccountNumber;
					sprITR2SchFAE_Sheet1.Cells[num, 4].Value = t8.PeakBalanceOrInvestment;
					// CompareString with false is a binary, case-sensitive comparison. Only an
					// exact "Y" shows "Yes", and anything else, including "y" or null, shows "No".
					if (Operators.CompareString(t8.IncAccuredTaxFlag, "Y", false) == 0)
					{
						sprITR2SchFAE_Sheet1.Cells[num, 5].Text = "Yes";
					}
					else
					{
						sprITR2SchFAE_Sheet1.Cells[num, 5].Text = "No";
					}
					// Accrued and offered amounts are stored as text produced by
					// Conversions.ToString, while the schedule goes in through Value.
					sprITR2SchFAE_Sheet1.Cells[num, 6].Text = Conversions.ToString(t8.IncAccuredInAcc);
					sprITR2SchFAE_Sheet1.Cells[num, 7].Text = Conversions.ToString(t8.IncOfferedAmt);
					sprITR2SchFAE_Sheet1.Cells[num, 8].Value = t8.IncOfferedSch;
					sprITR2SchFAE_Sheet1.Cells[num, 9].Text = t8.IncOfferedSchNo;
					checked
					{
						num += 1;
					}
				}
			}
			num = 0;
			if (ITR5.ScheduleFA.DetailsOfTrustOutIndiaTrustee != null)
			{
				foreach (var t9 in ITR5.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
				{
					if (num >= checked(sprITR2SchFAF_Sheet1.RowCount - 1))
					{
						FarPoint.Win.Spread.SheetView sheet9 = sprITR2SchFAF_Sheet1;
						var sheetView9 = sheet9;
						checked
						{
							sheetView9.RowCount++;
						}
					}
					sprITR2SchFAF_Sheet1.Cells[num, 0].Text = t9.CountryName;
					sprITR2SchFAF_Sheet1.Cells[num, 1].Text = Conversions.ToString(t9.GetHashCode());
					sprITR2SchFAF_Sheet1.Cells[num, 16].Text = t9.ZipCode;
					sprITR2SchFAF_Sheet1.Cells[num, 2].Text = t9.NameOfTrust;
					sprITR2SchFAF_Sheet1.Cells[num, 3].Text = t9.AddressOfTrust;
					sprITR2SchFAF_Sheet1.Cells[num, 4].Text = t9.NameOfOtherTrustees;
					sprITR2SchFAF_Sheet1.Cells[num, 5].Text = t9.AddressOfOtherTrustees;
					sprITR2SchFAF_Sheet1.Cells[num, 6].Text = t9.NameOfSettlor;
					sprITR2SchFAF_Sheet1.Cells[num, 7].Text = t9.AddressOfSettlor;
					sprITR2SchFAF_Sheet1.Cells[num, 8].Text = t9.NameOfBeneficiaries;
					sprITR2SchFAF_Sheet1.Cells[num, 9].Text = t9.AddressOfBeneficiaries;
					sprITR2SchFAF_Sheet1.Cells[num, 10].Text = t9.DateHeld;
					// Unlike the signing-authority sheet, there are two explicit cases here. Any
					// flag other than exactly "Y" or "N" leaves column 11 untouched.
					if (Operators.CompareString(t9.IncDrvTaxFlag, "Y", false) == 0)
					{
						sprITR2SchFAF_Sheet1.Cells[num, 11].Text = "Yes";
					}
					else if (Operators.CompareString(t9.IncDrvTaxFlag, "N", false) == 0)
					{
						sprITR2SchFAF_Sheet1.Cells[num, 11].Text = "No";
					}
					sprITR2SchFAF_Sheet1.Cells[num, 12].Text = Conversions.ToString(t9.IncDrvFromTrust);
					sprITR2SchFAF_Sheet1.Cells[num, 13].Text = Conversions.ToString(t9.IncOfferedAmt);
					sprITR2SchFAF_Sheet1.Cells[num, 14].Value = t9.IncOfferedSch;
					sprITR2SchFAF_Sheet1.Cells[num, 15].Text = t9.IncOfferedSchNo;
					checked
					{
						num += 1;
					}
				}
			}
			num = 0;
			// This is the last list, so returning on null has the same effect as skipping the
			// loop.
			if (ITR5.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia == null)
			{
				return;
			}
			foreach (var t10 in ITR5.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
			{
				if (num >= checked(sprITR2SchFAG_Sheet1.RowCount - 1))
				{
					FarPoint.Win.Spread.SheetView sheet10 = sprITR2SchFAG_Sheet1;
					var sheetView10 = sheet10;
					checked
					{
						sheetView10.RowCount++;
					}
				}
				sprITR2SchFAG_Sheet1.Cells[num, 0].Text = t10.CountryName;
				sprITR2SchFAG_Sheet1.Cells[num, 1].Text = t10.CountryCodeExcludingIndia;
				sprITR2SchFAG_Sheet1.Cells[num, 10].Text = t10.ZipCode;
				sprITR2SchFAG_Sheet1.Cells[num, 2].Text = t10.NameOfPerson;
				sprITR2SchFAG_Sheet1.Cells[num, 3].Text = t10.AddressOfPerson;
				sprITR2SchFAG_Sheet1.Cells[num, 4].Text = Conversions.ToString(t10.IncDerived);
				sprITR2SchFAG_Sheet1.Cells[num, 5].Text = t10.NatureOfInc;
				// As on the trust sheet, only exact "Y" or "N" set column 6. Other values leave it
				// as it was.
				if (Operators.CompareString(t10.IncDrvTaxFlag, "Y", false) == 0)
				{
					sprITR2SchFAG_Sheet1.Cells[num, 6].Text = "Yes";
				}
				else if (Operators.CompareString(t10.IncDrvTaxFlag, "N", false) == 0)
				{
					sprITR2SchFAG_Sheet1.Cells[num, 6].Text = "No";
				}
				sprITR2SchFAG_Sheet1.Cells[num, 7].Text = Conversions.ToString(t10.IncOfferedAmt);
				sprITR2SchFAG_Sheet1.Cells[num, 8].Value = t10.IncOfferedSch;
				sprITR2SchFAG_Sheet1.Cells[num, 9].Text = t10.IncOfferedSchNo;
				checked
				{
					num += 1;
				}
			}
		}

		private void sprSchBA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			// Adds one row when the grid reports AdvanceNext. This lets entry continue in a new
			// row instead of stopping at the current bottom of sheet BA.
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheet = sprSchBA_Sheet1;
				var sheetView = sheet;
				checked
				{
					sheetView.RowCount++;
				}
			}
		}

		private void btnPrev_Click(object sender, EventArgs e)
		{
			// Moves back one tab. On the first tab nothing happens, so Previous does not wrap
			// around.
			if (TabControl1.SelectedIndex > 0)
			{
				TabControl1.SelectTab(checked(TabControl1.SelectedIndex - 1));
			}
		}

		private void btnNext_Click(object sender, EventArgs e)
		{
			// Moves forward while the current tab is not the last one.
			if (TabControl1.SelectedIndex < checked(TabControl1.TabCount - 1))
			{
				TabControl1.SelectTab(checked(TabControl1.SelectedIndex + 1));
			}
			else
			{
				// On the last tab, subtracting TabCount - 1 from the selected index gives 0, so
				// Next wraps to the first tab. For example, with 5 tabs the index is 4, and 4 - 4
				// = 0.
				TabControl1.SelectTab(checked(TabControl1.SelectedIndex - checked(TabControl1.TabCount - 1)));
			}
		}
	}
}
