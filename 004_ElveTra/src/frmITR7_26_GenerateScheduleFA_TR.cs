/*
 * Fills the ScheduleTR1 and ScheduleFA sections of an ITR7 JSON object from spreadsheet grids and
 * text boxes on the form, adding one list entry for each grid row. The TR grid alone decides
 * whether ScheduleTR1 is built. If any of the ten FA grids has a row, ScheduleFA is built, and
 * then each grid with rows fills its own list. Amounts pass through Conversion.Val and are rounded
 * to whole numbers, dates are rewritten as yyyy-MM-dd or left blank, and country names are cut at
 * the first hyphen. The form member i is the row counter for every loop and is reset before each
 * one.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR7_26 : System.Windows.Forms.Form
	{

		/// <summary>
		/// Writes into the object passed in and returns nothing. Sections whose grids are empty are
		/// not assigned, so they keep whatever ITR7 already held. Every loop reads rows 0 to
		/// NonEmptyRowCount - 1 by fixed column index, so moving a column in a grid means changing
		/// the index used here.
		/// </summary>
		private void GenerateSchedule_TR1_FA(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
		{
			// The TR section is built only when the TR grid has rows. When the grid is empty, the
			// three totals and the foreign-tax flag below are skipped with it, even if their text
			// boxes hold values.
			if ((sprITR2SchdTR_Sheet1.NonEmptyRowCount != 0))
			{
				// A fresh ScheduleTR1 and an empty list replace anything the caller had set, so
				// calling this twice does not duplicate rows.
				ITR7.ScheduleTR1 = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleTR1Json();
				ITR7.ScheduleTR1.ScheduleTR = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleTR1Json.ScheduleTRJson>();

				// The bound is inclusive and is read once before the loop: with 3 non-empty rows
				// loopTo is 2 and rows 0, 1 and 2 are read; with one row only row 0 is read.
				int loopTo = (sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1);
				// i is not a local of this method, so it has to be reset here, and each later loop
				// resets it again before use.
				i = 0;
				while (i <= loopTo)
				{
					BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleTR1Json.ScheduleTRJson ListScheduleTR = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleTR1Json.ScheduleTRJson();
					ListScheduleTR.CountryName = sprITR2SchdTR_Sheet1.Cells[i, 0].Text;
					ListScheduleTR.CountryCode = sprITR2SchdTR_Sheet1.Cells[i, 1].Text;
					ListScheduleTR.TaxIdentificationNo = Strings.Trim(sprITR2SchdTR_Sheet1.Cells[i, 2].Text);
					// Val takes the leading number from the cell and gives 0 for empty text. The
					// double becomes a string and then a long, which rounds a half to the nearest
					// even whole number, so 1250.5 becomes 1250 and 1251.5 becomes 1252.
					ListScheduleTR.TaxPaidOutsideIndia = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i, 3].Value)));
					ListScheduleTR.TaxReliefOutsideIndia = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i, 4].Value)));
					ListScheduleTR.ReliefClaimedUsSection = sprITR2SchdTR_Sheet1.Cells[i, 5].Text;
					ITR7.ScheduleTR1.ScheduleTR.Add(ListScheduleTR);
					i = (Int32)(i + 1);
				}

				// The totals are read from text boxes, not summed from the rows here. Math.Round
				// also rounds halves to even, so 99.5 becomes 100 and 98.5 becomes 98.
				ITR7.ScheduleTR1.TotalTaxOutsideIndia = Convert.ToInt64(Math.Round(Conversion.Val(txtTotTaxOnFSI.Text)));
				ITR7.ScheduleTR1.TaxReliefOutsideIndiaDTAA = Convert.ToInt64(Math.Round(Conversion.Val(txtTotIncDTAAppl.Text)));
				ITR7.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA = Convert.ToInt64(Math.Round(Conversion.Val(txtTotIncDTANotAppl.Text)));

				// The comparison is case-sensitive, so only the exact text Yes sets the flag to
				// YES; any other text, including an empty box, gives NO.
				if (Operators.CompareString(cboTR.Text, "Yes", false) == 0)
				{
					ITR7.ScheduleTR1.TaxPaidOutsideIndFlg = "YES";
					// Unlike the totals above, this text is converted directly without Val, so the
					// box must hold a plain number whenever Yes is chosen.
					ITR7.ScheduleTR1.AmtTaxRefunded = Conversions.ToLong(txtTotalTaxRefund.Text);
					ITR7.ScheduleTR1.AssmtYrTaxRelief = txtTaxReliefAY.Text;
				}
				else
				{
					// On NO, the refund amount and assessment year are not assigned and keep
					// whatever the new ScheduleTR1 holds.
					ITR7.ScheduleTR1.TaxPaidOutsideIndFlg = "NO";
				}
			}

			// The single-bar operator evaluates every count. ScheduleFA is created once if any of
			// the ten grids has a row. Each list below is created only for a grid that has rows
			// itself, so a grid with no rows leaves its list unassigned rather than empty.
			if ((sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0) | (sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0) | (sprSchITR2FA3_Sheet1.NonEmptyRowCount > 0) | (sprSchITR2FA2_Sheet1.NonEmptyRowCount > 0) | (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0) | (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0) | (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0) | (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0) | (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0) | (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0))
			{
				ITR7.ScheduleFA = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleFAJson();

				if ((sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0))
				{
					ITR7.ScheduleFA.DetailsForiegnBank = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.DetailsForiegnBankJson>();

					// As in the TR loop, the bound is fixed before the loop, and a blank row
					// inside the range still produces an entry with empty text and zero amounts.
					int loopTo1 = (sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1);
					i = 0;
					while (i <= loopTo1)
					{
						BriteRex.API21.ITR7_26MainJson.ITR7Json.DetailsForiegnBankJson ListBank = new BriteRex.API21.ITR7_26MainJson.ITR7Json.DetailsForiegnBankJson();
						// Only the text before the first hyphen is kept, so "ABC-XY" gives "ABC".
						// That part is not trimmed, so "ABC - XY" keeps a trailing space. Text
						// without a hyphen is copied whole. The same rule is applied to the
						// country column of every FA grid.
						if (sprSchITR2FAA_Sheet1.Cells[i, 0].Text.Contains("-"))
							ListBank.CountryName = sprSchITR2FAA_Sheet1.Cells[i, 0].Text.Split('-')[0];
						else
							ListBank.CountryName = sprSchITR2FAA_Sheet1.Cells[i, 0].Text;

						ListBank.CountryCode = sprSchITR2FAA_Sheet1.Cells[i, 1].Text;
						ListBank.Bankname = sprSchITR2FAA_Sheet1.Cells[i, 2].Text.Trim();
						ListBank.AddressOfBank = sprSchITR2FAA_Sheet1.Cells[i, 3].Text.Trim();
						ListBank.ZipCode = sprSchITR2FAA_Sheet1.Cells[i, 4].Text;
						ListBank.ForeignAccountNumber = sprSchITR2FAA_Sheet1.Cells[i, 5].Text;
						// The cell's Value is converted rather than its Text, so the stored value
						// is sent and not its displayed form.
						ListBank.OwnerStatus = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[i, 6].Value);
						// IsDate checks the display text using the current culture's date rules. A
						// blank or unparsable cell gives an empty string instead of an exception.
						// A valid date is reformatted, so 5/3/2020 read under a month-first
						// culture becomes 2020-05-03.
						if (Information.IsDate(sprSchITR2FAA_Sheet1.Cells[i, 7].Text))
						{
							ListBank.AccOpenDate = Conversions.ToDate(sprSchITR2FAA_Sheet1.Cells[i, 7].Text).ToString("yyyy-MM-dd");
						}
						else
						{
							ListBank.AccOpenDate = "";
						}

						// Balances are rounded to whole units with Math.Round, so 1000.5 becomes
						// 1000 and 1001.5 becomes 1002. A cell with no leading digits gives 0.
						ListBank.PeakBalanceDuringYear = Convert.ToInt64(Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[i, 8].Value)));
						ListBank.ClosingBalance = Convert.ToInt64(Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[i, 9].Value)));
						ListBank.IntrstAccured = Convert.ToInt64(Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[i, 10].Value)));
						ITR7.ScheduleFA.DetailsForiegnBank.Add(ListBank);
						i = (Int32)(i + 1);
					}
				}

				if ((sprSchITR2FA2_Sheet1.NonEmptyRowCount > 0))
				{
					// Custodial accounts use the bank grid's layout for columns 0 to 9. Column 10
					// holds the gross amount paid or credited, and column 11 holds its nature,
					// which is sent as the raw cell value.
					ITR7.ScheduleFA.DtlsForeignCustodialAcc = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.DtlsForeignCustodialAccJson>();

					int loopTo2 = (sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1);
					i = 0;
					while (i <= loopTo2)
					{
						BriteRex.API21.ITR7_26MainJson.ITR7Json.DtlsForeignCustodialAccJson ListAcc2 = new BriteRex.API21.ITR7_26MainJson.ITR7Json.DtlsForeignCustodialAccJson();
						if (sprSchITR2FA2_Sheet1.Cells[i, 0].Text.Contains("-"))
							ListAcc2.CountryName = sprSchITR2FA2_Sheet1.Cells[i, 0].Text.Split('-')[0];
						else
							ListAcc2.CountryName = sprSchITR2FA2_Sheet1.Cells[i, 0].Text;

						ListAcc2.CountryCode = sprSchITR2FA2_Sheet1.Cells[i, 1].Text;
						ListAcc2.FinancialInstName = sprSchITR2FA2_Sheet1.Cells[i, 2].Text.Trim();
						ListAcc2.FinancialInstAddress = sprSchITR2FA2_Sheet1.Cells[i, 3].Text.Trim();
						ListAcc2.ZipCode = sprSchITR2FA2_Sheet1.Cells[i, 4].Text;
						ListAcc2.AccountNumber = sprSchITR2FA2_Sheet1.Cells[i, 5].Text;
						ListAcc2.Status = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[i, 6].Value);
						if (Information.IsDate(sprSchITR2FA2_Sheet1.Cells[i, 7].Text))
						{
							ListAcc2.AccOpenDate = Conversions.ToDate(sprSchITR2FA2_Sheet1.Cells[i, 7].Text).ToString("yyyy-MM-dd");
						}
						else
						{
							ListAcc2.AccOpenDate = "";
						}

						ListAcc2.PeakBalanceDuringPeriod = Convert.ToInt64(Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[i, 8].Value)));
						ListAcc2.ClosingBalance = Convert.ToInt64(Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[i, 9].Value)));
						ListAcc2.GrossAmtPaidCredited = Convert.ToInt64(Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[i, 10].Value)));
						ListAcc2.NatureOfAmount = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[i, 11].Value);
						ITR7.ScheduleFA.DtlsForeignCustodialAcc.Add(ListAcc2);
						i = (Int32)(i + 1);
					}
				}

				if ((sprSchITR2FA3_Sheet1.NonEmptyRowCount > 0))
				{
					// In this grid the acquisition date is in column 6, one place earlier than in
					// the account grids, and five amount columns follow in 7 to 11, each rounded
					// the same way.
					ITR7.ScheduleFA.DtlsForeignEquityDebtInterest = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.DtlsForeignEquityDebtInterestJson>();

					int loopTo3 = (sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1);
					i = 0;
					while (i <= loopTo3)
					{
						BriteRex.API21.ITR7_26MainJson.ITR7Json.DtlsForeignEquityDebtInterestJson ListScheduleFA3 = new BriteRex.API21.ITR7_26MainJson.ITR7Json.DtlsForeignEquityDebtInterestJson();
						if (sprSchITR2FA3_Sheet1.Cells[i, 0].Text.Contains("-"))
							ListScheduleFA3.CountryName = sprSchITR2FA3_Sheet1.Cells[i, 0].Text.Split('-')[0];
						else
							ListScheduleFA3.CountryName = sprSchITR2FA3_Sheet1.Cells[i, 0].Text;

						ListScheduleFA3.CountryCode = sprSchITR2FA3_Sheet1.Cells[i, 1].Text;
						ListScheduleFA3.NameOfEntity = sprSchITR2FA3_Sheet1.Cells[i, 2].Text.Trim();
						ListScheduleFA3.AddressOfEntity = sprSchITR2FA3_Sheet1.Cells[i, 3].Text.Trim();
						ListScheduleFA3.ZipCode = sprSchITR2FA3_Sheet1.Cells[i, 4].Text;
						ListScheduleFA3.NatureOfEntity = sprSchITR2FA3_Sheet1.Cells[i, 5].Text;
						if (Information.IsDate(sprSchITR2FA3_Sheet1.Cells[i, 6].Text))
						{
							ListScheduleFA3.InterestAcquiringDate = Conversions.ToDate(sprSchITR2FA3_Sheet1.Cells[i, 6].Text).ToString("yyyy-MM-dd");
						}
						else
						{
							ListScheduleFA3.InterestAcquiringDate = "";
						}

						ListScheduleFA3.InitialValOfInvstmnt = Convert.ToInt64(Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i, 7].Value)));
						ListScheduleFA3.PeakBalanceDuringPeriod = Convert.ToInt64(Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i, 8].Value)));
						ListScheduleFA3.ClosingBalance = Convert.ToInt64(Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i, 9].Value)));
						ListScheduleFA3.TotGrossAmtPaidCredited = Convert.ToInt64(Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i, 10].Value)));
						ListScheduleFA3.TotGrossProceeds = Convert.ToInt64(Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i, 11].Value)));
						ITR7.ScheduleFA.DtlsForeignEquityDebtInterest.Add(ListScheduleFA3);
						i = (Int32)(i + 1);
					}
				}

				if ((sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0))
				{
					// Insurance rows hold the contract date in column 5 and only two amounts, in
					// columns 6 and 7.
					ITR7.ScheduleFA.DtlsForeignCashValueInsurance = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.DtlsForeignCashValueInsuranceJson>();

					int loopTo4 = (sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1);
					i = 0;
					while (i <= loopTo4)
					{
						BriteRex.API21.ITR7_26MainJson.ITR7Json.DtlsForeignCashValueInsuranceJson ListScheduleFA4 = new BriteRex.API21.ITR7_26MainJson.ITR7Json.DtlsForeignCashValueInsuranceJson();
						if (sprSchITR2FA4_Sheet1.Cells[i, 0].Text.Contains("-"))
							ListScheduleFA4.CountryName = sprSchITR2FA4_Sheet1.Cells[i, 0].Text.Split('-')[0];
						else
							ListScheduleFA4.CountryName = sprSchITR2FA4_Sheet1.Cells[i, 0].Text;

						ListScheduleFA4.CountryCode = sprSchITR2FA4_Sheet1.Cells[i, 1].Text;
						ListScheduleFA4.FinancialInstName = sprSchITR2FA4_Sheet1.Cells[i, 2].Text.Trim();
						ListScheduleFA4.FinancialInstAddress = sprSchITR2FA4_Sheet1.Cells[i, 3].Text.Trim();
						ListScheduleFA4.ZipCode = sprSchITR2FA4_Sheet1.Cells[i, 4].Text;
						if (Information.IsDate(sprSchITR2FA4_Sheet1.Cells[i, 5].Text))
						{
							ListScheduleFA4.ContractDate = Conversions.ToDate(sprSchITR2FA4_Sheet1.Cells[i, 5].Text).ToString("yyyy-MM-dd");
						}
						else
						{
							ListScheduleFA4.ContractDate = "";
						}

						ListScheduleFA4.CashValOrSurrenderVal = Convert.ToInt64(Math.Round(Conversion.Val(sprSchITR2FA4_Sheet1.Cells[i, 6].Value)));
						ListScheduleFA4.TotGrossAmtPaidCredited = Convert.ToInt64(Math.Round(Conversion.Val(sprSchITR2FA4_Sheet1.Cells[i, 7].Value)));
						ITR7.ScheduleFA.DtlsForeignCashValueInsurance.Add(ListScheduleFA4);
						i = (Int32)(i + 1);
					}
				}

				if ((sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0))
				{
					// In this grid the zip code is read from the last column, 13, not from column
					// 4 as in the account grids.
					ITR7.ScheduleFA.DetailsFinancialInterest = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.DetailsFinancialInterestJson>();

					int loopTo5 = (sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1);
					i = 0;
					while (i <= loopTo5)
					{
						BriteRex.API21.ITR7_26MainJson.ITR7Json.DetailsFinancialInterestJson ListAB = new BriteRex.API21.ITR7_26MainJson.ITR7Json.DetailsFinancialInterestJson();
						if (sprITR2SchFAB_Sheet1.Cells[i, 0].Text.Contains("-"))
							ListAB.CountryName = sprITR2SchFAB_Sheet1.Cells[i, 0].Text.Split('-')[0];
						else
							ListAB.CountryName = sprITR2SchFAB_Sheet1.Cells[i, 0].Text;

						ListAB.CountryCode = sprITR2SchFAB_Sheet1.Cells[i, 1].Text;
						ListAB.ZipCode = sprITR2SchFAB_Sheet1.Cells[i, 13].Text;
						// NatureOfEntity is assigned only when the cell has text, so an empty cell
						// leaves the field as the new object holds it. The name and address just
						// below are copied even when blank.
						if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[i, 2].Text, "", false) != 0)
						{
							ListAB.NatureOfEntity = sprITR2SchFAB_Sheet1.Cells[i, 2].Text;
						}

						ListAB.NameOfEntity = sprITR2SchFAB_Sheet1.Cells[i, 3].Text;
						ListAB.AddressOfEntity = sprITR2SchFAB_Sheet1.Cells[i, 4].Text;
						ListAB.NatureOfInt = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[i, 5].Value);
						if (Information.IsDate(sprITR2SchFAB_Sheet1.Cells[i, 6].Text))
						{
							ListAB.DateHeld = Conversions.ToDate(sprITR2SchFAB_Sheet1.Cells[i, 6].Text).ToString("yyyy-MM-dd");
						}
						else
						{
							ListAB.DateHeld = "";
						}

						// Amounts here use the Val, string, long path. Like Math.Round it rounds
						// halves to even, so both paths give the same whole number for the same
						// cell.
						ListAB.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[i, 7].Value)));
						ListAB.IncFromInt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[i, 8].Value)));
						ListAB.NatureOfInc = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[i, 9].Text);
						ListAB.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[i, 10].Value)));
						ListAB.IncTaxSch = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[i, 11].Value);
						ListAB.IncTaxSchNo = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[i, 12].Text);
						ITR7.ScheduleFA.DetailsFinancialInterest.Add(ListAB);
						i = (Int32)(i + 1);
					}
				}

				if ((sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0))
				{
					// Property rows keep the zip code in column 11 and the investment and income
					// amounts in columns 5 to 8.
					ITR7.ScheduleFA.DetailsImmovableProperty = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.DetailsImmovablePropertyJson>();

					int loopTo6 = (sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1);
					i = 0;
					while (i <= loopTo6)
					{
						BriteRex.API21.ITR7_26MainJson.ITR7Json.DetailsImmovablePropertyJson ListAC = new BriteRex.API21.ITR7_26MainJson.ITR7Json.DetailsImmovablePropertyJson();
						if (sprITR2SchFAC_Sheet1.Cells[i, 0].Text.Contains("-"))
							ListAC.CountryName = sprITR2SchFAC_Sheet1.Cells[i, 0].Text.Split('-')[0];
						else
							ListAC.CountryName = sprITR2SchFAC_Sheet1.Cells[i, 0].Text;

						ListAC.CountryCode = sprITR2SchFAC_Sheet1.Cells[i, 1].Text;
						ListAC.ZipCode = sprITR2SchFAC_Sheet1.Cells[i, 11].Text;
						// As with the entity nature in the previous grid, the address is set only
						// when the cell is not empty.
						if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[i, 2].Text, "", false) != 0)
						{
							ListAC.AddressOfProperty = sprITR2SchFAC_Sheet1.Cells[i, 2].Text;
						}

						ListAC.Ownership = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[i, 3].Value);
						if (Information.IsDate(sprITR2SchFAC_Sheet1.Cells[i, 4].Text))
						{
							ListAC.DateOfAcq = Conversions.ToDate(sprITR2SchFAC_Sheet1.Cells[i, 4].Text).ToString("yyyy-MM-dd");
						}
						else
						{
							ListAC.DateOfAcq = "";
						}

						ListAC.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[i, 5].Value)));
						ListAC.IncDrvProperty = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[i, 6].Value)));
						ListAC.NatureOfInc = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[i, 7].Text);
						ListAC.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[i, 8].Value)));
						ListAC.IncTaxSch = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[i, 9].Value);
						ListAC.IncTaxSchNo = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[i, 10].Text);
						ITR7.ScheduleFA.DetailsImmovableProperty.Add(ListAC);
						i = (Int32)(i + 1);
					}
				}

				// Other-asset rows share the property grid's column layout, except that ownership
				// is mapped from a label instead of being copied.
				if ((sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0))
				{
					ITR7.ScheduleFA.DetailsOthAssets = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.DetailsOthAssetsJson>();

					int loopTo7 = (sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1);
					i = 0;
					while (i <= loopTo7)
					{
						BriteRex.API21.ITR7_26MainJson.ITR7Json.DetailsOthAssetsJson ListAD = new BriteRex.API21.ITR7_26MainJson.ITR7Json.DetailsOthAssetsJson();
						if (sprITR2SchFAD_Sheet1.Cells[i, 0].Text.Contains("-"))
							ListAD.CountryName = sprITR2SchFAD_Sheet1.Cells[i, 0].Text.Split('-')[0];
						else
							ListAD.CountryName = sprITR2SchFAD_Sheet1.Cells[i, 0].Text;

						ListAD.CountryCode = sprITR2SchFAD_Sheet1.Cells[i, 1].Text;
						ListAD.ZipCode = sprITR2SchFAD_Sheet1.Cells[i, 11].Text;
						ListAD.NatureOfAsset = sprITR2SchFAD_Sheet1.Cells[i, 2].Text;
						// Column 3 is read once and compared with three display labels, using
						// exact, case-sensitive matches. Each label maps to the code written
						// below. Any other text, including a blank cell or a different letter
						// case, gives an empty ownership.
						var sprITR2SchFAD_Sheet1Cells_Text_i_3 = sprITR2SchFAD_Sheet1.Cells[i, 3].Text;

						if (Operators.CompareString(sprITR2SchFAD_Sheet1Cells_Text_i_3, "Direct", false) == 0)
						{
							ListAD.Ownership = "DIRECT";
						}
						else if (Operators.CompareString(sprITR2SchFAD_Sheet1Cells_Text_i_3, "Beneficial owner", false) == 0)
						{
							ListAD.Ownership = "BENEFICIAL_OWNER";
						}
						else if (Operators.CompareString(sprITR2SchFAD_Sheet1Cells_Text_i_3, "Beneficiary", false) == 0)
						{
							ListAD.Ownership = "BENIFICIARY";
						}
						else
						{
							ListAD.Ownership = "";
						}

						if (Information.IsDate(sprITR2SchFAD_Sheet1.Cells[i, 4].Text))
						{
							ListAD.DateOfAcq = Conversions.ToDate(sprITR2SchFAD_Sheet1.Cells[i, 4].Text).ToString("yyyy-MM-dd");
						}
						else
						{
							ListAD.DateOfAcq = "";
						}

						ListAD.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[i, 5].Value)));
						ListAD.IncDrvAsset = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[i, 6].Value)));
						ListAD.NatureOfInc = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i, 7].Text);
						ListAD.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[i, 8].Value)));
						ListAD.IncTaxSch = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[i, 9].Value);
						ListAD.IncTaxSchNo = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i, 10].Text);
						ITR7.ScheduleFA.DetailsOthAssets.Add(ListAD);
						i = (Int32)(i + 1);
					}
				}

				if ((sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0))
				{
					ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.DetailsOfAccntsHvngSigningAuthJson>();

					int loopTo8 = (sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1);
					i = 0;
					while (i <= loopTo8)
					{
						BriteRex.API21.ITR7_26MainJson.ITR7Json.DetailsOfAccntsHvngSigningAuthJson ListAE = new BriteRex.API21.ITR7_26MainJson.ITR7Json.DetailsOfAccntsHvngSigningAuthJson();
						// In this grid the country is in column 10, its code in 11 and the zip in
						// 12, after the institution details in columns 0 to 3. The hyphen rule is
						// applied to column 10.
						if (sprITR2SchFAE_Sheet1.Cells[i, 10].Text.Contains("-"))
							ListAE.CountryName = sprITR2SchFAE_Sheet1.Cells[i, 10].Text.Split('-')[0];
						else
							ListAE.CountryName = sprITR2SchFAE_Sheet1.Cells[i, 10].Text;

						ListAE.CountryCode = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 11].Text);
						ListAE.ZipCode = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 12].Text);
						ListAE.NameOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 0].Text);
						ListAE.AddressOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 1].Text);
						ListAE.NameMentionedInAccnt = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 2].Text);
						ListAE.InstitutionAccountNumber = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 3].Text);
						ListAE.PeakBalanceOrInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[i, 4].Value)));
						// This is an exact, case-sensitive match: only Yes gives Y, while yes or
						// YES give N. The trust and other-income grids uppercase the text first
						// and accept any case.
						if (Operators.CompareString(sprITR2SchFAE_Sheet1.Cells[i, 5].Text, "Yes", false) == 0)
						{
							ListAE.IncAccuredTaxFlag = "Y";
						}
						else
						{
							ListAE.IncAccuredTaxFlag = "N";
						}

						// The amounts use the same Val-based rounding as the other grids, so an
						// empty cell gives 0.
						ListAE.IncAccuredInAcc = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[i, 6].Value)));
						ListAE.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[i, 7].Value)));
						ListAE.IncOfferedSch = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[i, 8].Value);
						ListAE.IncOfferedSchNo = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 9].Text);
						ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth.Add(ListAE);
						i = (Int32)(i + 1);
					}
				}

				if ((sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0))
				{
					ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.DetailsOfTrustOutIndiaTrusteeJson>();

					int loopTo9 = (sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1);
					i = 0;
					while (i <= loopTo9)
					{
						BriteRex.API21.ITR7_26MainJson.ITR7Json.DetailsOfTrustOutIndiaTrusteeJson ListAF = new BriteRex.API21.ITR7_26MainJson.ITR7Json.DetailsOfTrustOutIndiaTrusteeJson();
						if (sprITR2SchFAF_Sheet1.Cells[i, 0].Text.Contains("-"))
							ListAF.CountryName = sprITR2SchFAF_Sheet1.Cells[i, 0].Text.Split('-')[0];
						else
							ListAF.CountryName = sprITR2SchFAF_Sheet1.Cells[i, 0].Text;

						ListAF.CountryCode = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 1].Text);
						// The zip code comes from column 16, the last column in this grid, after
						// the trustee, settlor and beneficiary columns 2 to 9.
						ListAF.ZipCode = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 16].Text);
						ListAF.NameOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 2].Text);
						ListAF.AddressOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 3].Text);
						ListAF.NameOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 4].Text);
						ListAF.AddressOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 5].Text);
						ListAF.NameOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 6].Text);
						ListAF.AddressOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 7].Text);
						ListAF.NameOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 8].Text);
						ListAF.AddressOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 9].Text);
						if (Information.IsDate(sprITR2SchFAF_Sheet1.Cells[i, 10].Text))
						{
							ListAF.DateHeld = Conversions.ToDate(sprITR2SchFAF_Sheet1.Cells[i, 10].Text).ToString("yyyy-MM-dd");
						}
						else
						{
							ListAF.DateHeld = "";
						}

						// The text is uppercased before the comparison, so Yes, yes and YES all
						// give Y; any other text or a blank cell gives N.
						if (Operators.CompareString(Strings.UCase(sprITR2SchFAF_Sheet1.Cells[i, 11].Text), "YES", false) == 0)
						{
							ListAF.IncDrvTaxFlag = "Y";
						}
						else
						{
							ListAF.IncDrvTaxFlag = "N";
						}

						// Amounts derived from the trust and offered for tax are in columns 12 and
						// 13. The schedule value and number follow in 14 and 15.
						ListAF.IncDrvFromTrust = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAF_Sheet1.Cells[i, 12].Value)));
						ListAF.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAF_Sheet1.Cells[i, 13].Value)));
						ListAF.IncOfferedSch = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[i, 14].Value);
						ListAF.IncOfferedSchNo = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 15].Text);
						ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee.Add(ListAF);
						i = (Int32)(i + 1);
					}
				}

				if ((sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0))
				{
					ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.DetailsOfOthSourcesIncOutsideIndiaJson>();

					int loopTo10 = (sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1);
					i = 0;
					while (i <= loopTo10)
					{
						BriteRex.API21.ITR7_26MainJson.ITR7Json.DetailsOfOthSourcesIncOutsideIndiaJson ListAG = new BriteRex.API21.ITR7_26MainJson.ITR7Json.DetailsOfOthSourcesIncOutsideIndiaJson();
						if (sprITR2SchFAG_Sheet1.Cells[i, 0].Text.Contains("-"))
							ListAG.CountryName = sprITR2SchFAG_Sheet1.Cells[i, 0].Text.Split('-')[0];
						else
							ListAG.CountryName = sprITR2SchFAG_Sheet1.Cells[i, 0].Text;

						ListAG.CountryCode = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 1].Text);
						// For other-income rows the zip code is in column 10, the last column, and
						// the person's details are in columns 2 and 3.
						ListAG.ZipCode = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 10].Text);
						ListAG.NameOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 2].Text);
						ListAG.AddressOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 3].Text);
						ListAG.IncDerived = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAG_Sheet1.Cells[i, 4].Value)));
						ListAG.NatureOfInc = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 5].Text);
						if (Operators.CompareString(Strings.UCase(sprITR2SchFAG_Sheet1.Cells[i, 6].Text), "YES", false) == 0)
						{
							ListAG.IncDrvTaxFlag = "Y";
						}
						else
						{
							ListAG.IncDrvTaxFlag = "N";
						}

						// Unlike the other amounts, this one is converted from trimmed text
						// without Val, so the cell needs plain numeric text. A fractional entry is
						// rounded to the nearest even whole number.
						ListAG.IncOfferedAmt = Conversions.ToLong(Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 7].Text));
						ListAG.IncOfferedSch = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[i, 8].Value);
						ListAG.IncOfferedSchNo = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 9].Text);
						// Rows are appended in grid order, so the JSON list follows the order in
						// which they appear on screen.
						ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia.Add(ListAG);
						i = (Int32)(i + 1);
					}
				}
			}
		}
	}
}
