/*
 * Copies an ITR-2 return, already parsed from JSON, into this form's grids and text boxes. It
 * covers the schedules for specified persons, special-rate income, exempt income, tax payments,
 * TDS on salary, TDS on other income, TDS by buyer or tenant, TCS and pass-through income. A
 * single method works through the schedules in a fixed order and skips any schedule that is null.
 * One short row counter is reset before each list, and a second counter is used for the
 * pass-through grid, which can expand one source entry into several rows. Totals are copied from
 * the JSON into text boxes as they are, not recalculated. Several grids then have their Change
 * handlers called directly once their rows are loaded.
 */
using System.Resources;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
	public partial class frmITR2U_25 : Form
	{
		/// <summary>
		/// objJSon is passed by reference but is only read here. Every value is written into the
		/// form's controls, so this must run on the UI thread after the grids exist.
		/// </summary>
		private void ImportScheduleSPI_SI_PTI_EI_IT_TDS_1_2_3(ref ITR2U_25MainJson objJSon)
		{
			// Row index shared by every list except the pass-through one. It is set back to 0
			// before each list so that each grid fills from its first row.
			short num = 0;
			// The checked block applies to all the arithmetic below. num++ and the (short) casts
			// throw OverflowException instead of wrapping if a list ever needs more than 32767
			// rows.
			checked
			{
				// A missing schedule or missing list leaves the grid unchanged, so rows already in
				// it from earlier stay where they are.
				if (objJSon.ITR.ITR2.ScheduleSPI != null && objJSon.ITR.ITR2.ScheduleSPI.SpecifiedPerson != null)
				{
					foreach (ITR2U_25MainJson.ITRJson.ScheduleSPIJson.SpecifiedPersonJson specifiedPerson in objJSon.ITR.ITR2.ScheduleSPI.SpecifiedPerson)
					{
						// Growth here is measured against NonEmptyRowCount, the number of rows
						// that already hold data, rather than RowCount as in the other grids.
						if (num >= sprMinorIncome_Sheet1.NonEmptyRowCount - 1)
						{
							FarPoint.Win.Spread.SheetView sheetView = sprMinorIncome_Sheet1;
							sheetView.RowCount++;
						}
						sprMinorIncome_Sheet1.Cells[num, 0].Text = specifiedPerson.SpecifiedPersonName;
						sprMinorIncome_Sheet1.Cells[num, 1].Text = specifiedPerson.PANofSpecPerson;
						sprMinorIncome_Sheet1.Cells[num, 2].Text = specifiedPerson.AaadhaarOfSpecPerson;
						sprMinorIncome_Sheet1.Cells[num, 3].Text = specifiedPerson.ReltnShip;
						// Amounts go through Conversions.ToString into Text. HeadIncIncluded is
						// set through Value, so the cell receives the object without a string
						// conversion.
						sprMinorIncome_Sheet1.Cells[num, 4].Text = Conversions.ToString(specifiedPerson.AmtIncluded);
						sprMinorIncome_Sheet1.Cells[num, 5].Value = specifiedPerson.HeadIncIncluded;
						num++;
					}
				}
				// The counter is reset so the special-rate rows start at row 0 of their own grid.
				num = 0;
				if (objJSon.ITR.ITR2.ScheduleSI != null && objJSon.ITR.ITR2.ScheduleSI.SplCodeRateTax != null)
				{
					foreach (ITR2U_25MainJson.ITRJson.ScheduleSIJson.SplCodeRateTaxJson splCodeRateTax in objJSon.ITR.ITR2.ScheduleSI.SplCodeRateTax)
					{
						// Only entries whose SplRateInc parses to a positive number are imported.
						// num advances only inside this branch, so the rows that are kept stay
						// contiguous with no gaps for skipped entries.
						if (Conversion.Val(splCodeRateTax.SplRateInc) > 0.0)
						{
							// This sheet grows only when row num does not exist yet (num >=
							// RowCount). Unlike most grids here, it leaves no spare blank row
							// below the last one filled.
							if (num >= sprIncChargebleIT3_Sheet1.RowCount)
							{
								FarPoint.Win.Spread.SheetView sheetView = sprIncChargebleIT3_Sheet1;
								sheetView.RowCount++;
							}
							sprIncChargebleIT3_Sheet1.Cells[num, 0].Value = splCodeRateTax.SecCode;
							// The percentage is stored as a fraction. For example, "30" gives Val
							// 30, which divided by 100 gives 0.3 in column 1.
							sprIncChargebleIT3_Sheet1.Cells[num, 1].Text = Conversions.ToString(Conversion.Val(splCodeRateTax.SplRatePercent) / 100.0);
							sprIncChargebleIT3_Sheet1.Cells[num, 2].Text = Conversions.ToString(splCodeRateTax.SplRateInc);
							sprIncChargebleIT3_Sheet1.Cells[num, 4].Text = Conversions.ToString(splCodeRateTax.SplRateIncTax);
							// Column 3 first gets SplTaxIncome as given. The block below can
							// replace it when that value is zero.
							sprIncChargebleIT3_Sheet1.Cells[num, 3].Text = Conversions.ToString(splCodeRateTax.SplTaxIncome);
							// When the JSON gives no taxable income for a positive special-rate
							// income, column 3 is rebuilt as the smaller of SIRate(SplRateIncTax,
							// SplRatePercent) and SplRateInc.
							if (Conversion.Val(splCodeRateTax.SplTaxIncome) == 0.0 && Conversion.Val(splCodeRateTax.SplRateInc) > 0.0)
							{
								clsITRCalc obj = new clsITRCalc();
								// Worked case: if SIRate returns 12000 and SplRateInc is 10000,
								// column 3 gets 10000. If SIRate returns 8000, it gets 8000. When
								// the two are equal, the else branch writes the SIRate value,
								// which is the same number.
								if (obj.SIRate(splCodeRateTax.SplRateIncTax, splCodeRateTax.SplRatePercent) > Conversion.Val(splCodeRateTax.SplRateInc))
								{
									sprIncChargebleIT3_Sheet1.Cells[num, 3].Text = Conversions.ToString(splCodeRateTax.SplRateInc);
								}
								else
								{
									sprIncChargebleIT3_Sheet1.Cells[num, 3].Text = Conversions.ToString(obj.SIRate(splCodeRateTax.SplRateIncTax, splCodeRateTax.SplRatePercent));
								}
							}
							num++;
						}
					}
					// The total comes from TotSplRateInc in the JSON, not from a sum of the rows
					// just written.
					txtSIincTot.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleSI.TotSplRateInc);
				}
				// The grid's Change handler is called directly, with a new sender object and a
				// ChangeEventArgs for cell (0,0) on a new SpreadView over sprIncChargebleIT3. This
				// sits outside the ScheduleSI check, so it runs even when no special-rate rows
				// were loaded.
				sprIncChargebleIT3_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0));
				// All exempt-income fields and the three exempt-income lists sit under this one
				// null check. When ScheduleEI is missing, every one of them keeps its current
				// value.
				if (objJSon.ITR.ITR2.ScheduleEI != null)
				{
					txtInterestExmptIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.InterestInc);
					txtNetAgriIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.GrossAgriRecpt);
					txtExpenditureIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.ExpIncAgri);
					txtUnabsorbedAgriIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.UnabAgriLossPrev8);
					txtGrossAgri.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.NetAgriIncOrOthrIncRule7);
					// The counter is reset before the agricultural land list.
					num = 0;
					if (objJSon.ITR.ITR2.ScheduleEI.ExcNetAgriInc != null)
					{
						foreach (ITR2U_25MainJson.ITRJson.ScheduleEIJson.ExcNetAgriIncJson.ExcNetAgriIncDtlsJson excNetAgriIncDtl in objJSon.ITR.ITR2.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls)
						{
							// Same growth rule as most grids here. When num reaches RowCount - 1,
							// one row is added first. For example, with RowCount 3 and three
							// entries, rows 0 and 1 are written as they are. At num 2 the count
							// rises to 4, and row 2 is written with row 3 left blank below it.
							if (num >= sprEIagri_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheetView = sprEIagri_Sheet1;
								sheetView.RowCount++;
							}
							sprEIagri_Sheet1.Cells[num, 0].Text = excNetAgriIncDtl.NameOfDistrict;
							sprEIagri_Sheet1.Cells[num, 1].Text = Conversions.ToString(excNetAgriIncDtl.PinCode);
							sprEIagri_Sheet1.Cells[num, 2].Text = Conversions.ToString(excNetAgriIncDtl.MeasurementOfLand);
							// The owned and irrigated flags are set through Value, so the cells
							// get the JSON objects as they are.
							sprEIagri_Sheet1.Cells[num, 3].Value = excNetAgriIncDtl.AgriLandOwnedFlag;
							sprEIagri_Sheet1.Cells[num, 4].Value = excNetAgriIncDtl.AgriLandIrrigatedFlag;
							num++;
						}
					}
					num = 0;
					// Same fill pattern for other exempt income. This grid's Change handler is
					// called only at the very end of the method.
					if (objJSon.ITR.ITR2.ScheduleEI.OthersInc != null)
					{
						foreach (ITR2U_25MainJson.ITRJson.ScheduleEIJson.OthersIncJson.OthersIncDtlsJson othersIncDtl in objJSon.ITR.ITR2.ScheduleEI.OthersInc.OthersIncDtls)
						{
							if (num >= sprOtherExemptDetails_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheetView = sprOtherExemptDetails_Sheet1;
								sheetView.RowCount++;
							}
							// NatureDesc goes into Value and the free-text nature goes into Text
							// in column 2.
							sprOtherExemptDetails_Sheet1.Cells[num, 0].Value = othersIncDtl.NatureDesc;
							sprOtherExemptDetails_Sheet1.Cells[num, 1].Text = Conversions.ToString(othersIncDtl.OthAmount);
							sprOtherExemptDetails_Sheet1.Cells[num, 2].Text = othersIncDtl.OthNatOfInc;
							num++;
						}
					}
					// This total is written from ScheduleEI.Others whether or not the detail list
					// was present.
					txtOtherExemptIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.Others);
					num = 0;
					// The DTAA list fills seven columns. The head of income and TRC flag are set
					// through Value, the rest as text.
					if (objJSon.ITR.ITR2.ScheduleEI.IncNotChrgblAsPerDTAA != null)
					{
						foreach (ITR2U_25MainJson.ITRJson.ScheduleEIJson.IncNotChrgblAsPerDTAAJson.IncNotChrgblAsPerDTAADtlsJson incNotChrgblAsPerDTAADtl in objJSon.ITR.ITR2.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls)
						{
							if (num >= sprEmtDTAA_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheetView = sprEmtDTAA_Sheet1;
								sheetView.RowCount++;
							}
							sprEmtDTAA_Sheet1.Cells[num, 0].Text = Conversions.ToString(incNotChrgblAsPerDTAADtl.AmountOfIncome);
							sprEmtDTAA_Sheet1.Cells[num, 1].Text = incNotChrgblAsPerDTAADtl.NatureOfIncome;
							sprEmtDTAA_Sheet1.Cells[num, 2].Text = incNotChrgblAsPerDTAADtl.CountryName;
							sprEmtDTAA_Sheet1.Cells[num, 3].Text = incNotChrgblAsPerDTAADtl.CountryCodeExcludingIndia;
							sprEmtDTAA_Sheet1.Cells[num, 4].Text = incNotChrgblAsPerDTAADtl.ArticleOfDTAA;
							sprEmtDTAA_Sheet1.Cells[num, 5].Value = incNotChrgblAsPerDTAADtl.HeadOfIncome;
							sprEmtDTAA_Sheet1.Cells[num, 6].Value = incNotChrgblAsPerDTAADtl.TRCFlag;
							num++;
						}
						// Called with null for both sender and event arguments, and only when DTAA
						// rows were loaded. It runs after the last DTAA row is written, so the
						// handler sees the full list.
						sprEmtDTAA_Change(null, null);
					}
					// These three totals are copied straight from the JSON after the DTAA grid is
					// filled.
					txtExemptDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.IncNotChrgblToTax);
					txtExemptPass.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.PassThrIncNotChrgblTax);
					txtISchEITotal.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.TotalExemptInc);
				}
				num = 0;
				// The counter is reset before this check, so it is already 0 whether or not tax
				// payments exist.
				if (objJSon.ITR.ITR2.ScheduleIT != null)
				{
					if (objJSon.ITR.ITR2.ScheduleIT.TaxPayment != null)
					{
						foreach (ITR2U_25MainJson.ITRJson.ScheduleITJson.TaxPaymentJson taxPayment in objJSon.ITR.ITR2.ScheduleIT.TaxPayment)
						{
							if (num >= sprAdvanceTax_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheetView = sprAdvanceTax_Sheet1;
								sheetView.RowCount++;
							}
							// A null PaymentType leaves column 0 as it was rather than writing an
							// empty string.
							if (taxPayment.PaymentType != null)
							{
								sprAdvanceTax_Sheet1.Cells[num, 0].Text = taxPayment.PaymentType;
							}
							sprAdvanceTax_Sheet1.Cells[num, 1].Text = taxPayment.BSRCode;
							// DateDep is written only when Information.IsDate accepts it. It is
							// then parsed with Conversions.ToDate and reformatted as
							// day/month/four-digit year. Anything else blanks the cell.
							if (Information.IsDate(taxPayment.DateDep))
							{
								sprAdvanceTax_Sheet1.Cells[num, 2].Text = Strings.Format(Conversions.ToDate(taxPayment.DateDep), "dd/MM/yyyy");
							}
							else
							{
								sprAdvanceTax_Sheet1.Cells[num, 2].Text = "";
							}
							sprAdvanceTax_Sheet1.Cells[num, 3].Text = Conversions.ToString(taxPayment.SrlNoOfChaln);
							// The amount is set through Value, not converted to text like the
							// other columns.
							sprAdvanceTax_Sheet1.Cells[num, 4].Value = taxPayment.Amt;
							num++;
						}
					}
					// The advance tax total is taken from TotalTaxPayments in the JSON, even when
					// the payment list was null.
					txtTotalAdvanceTax.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleIT.TotalTaxPayments);
				}
				if (objJSon.ITR.ITR2.ScheduleTDS1 != null)
				{
					// Here the reset sits inside the ScheduleTDS1 check, but num is reset again
					// before the next schedule in either case.
					num = 0;
					if (objJSon.ITR.ITR2.ScheduleTDS1.TDSonSalary != null)
					{
						foreach (ITR2U_25MainJson.ITRJson.ScheduleTDS1Json.TDSonSalaryJson item in objJSon.ITR.ITR2.ScheduleTDS1.TDSonSalary)
						{
							if (num >= sprTDS16_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheetView = sprTDS16_Sheet1;
								sheetView.RowCount++;
							}
							// Each salary row reads TAN and name from the nested
							// EmployerOrDeductorOrCollectDetl object. Income and TDS are set
							// through Value.
							sprTDS16_Sheet1.Cells[num, 0].Text = item.EmployerOrDeductorOrCollectDetl.TAN;
							sprTDS16_Sheet1.Cells[num, 1].Text = item.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
							sprTDS16_Sheet1.Cells[num, 2].Value = item.IncChrgSal;
							sprTDS16_Sheet1.Cells[num, 3].Value = item.TotalTDSSal;
							num++;
						}
					}
					txtTotalTDS16.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTDS1.TotalTDSonSalaries);
				}
				num = 0;
				// The TDS-other-than-salary grid is filled only when both the schedule and its
				// detail list exist. The total text box is inside the same check.
				if (objJSon.ITR.ITR2.ScheduleTDS2 != null && objJSon.ITR.ITR2.ScheduleTDS2.TDSOthThanSalaryDtls != null)
				{
					foreach (ITR2U_25MainJson.ITRJson.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson tDSOthThanSalaryDtl in objJSon.ITR.ITR2.ScheduleTDS2.TDSOthThanSalaryDtls)
					{
						if (num >= sprTDS16A_Sheet1.RowCount - 1)
						{
							FarPoint.Win.Spread.SheetView sheetView = sprTDS16A_Sheet1;
							sheetView.RowCount++;
						}
						// The one-letter code is shown with a label. "S" and "O" are matched by
						// binary, case-sensitive comparison, so any other value, including
						// lowercase, gives an empty cell.
						if (Operators.CompareString(tDSOthThanSalaryDtl.TDSCreditName, "S", TextCompare: false) == 0)
						{
							sprTDS16A_Sheet1.Cells[num, 0].Text = "S - Self";
						}
						else if (Operators.CompareString(tDSOthThanSalaryDtl.TDSCreditName, "O", TextCompare: false) == 0)
						{
							sprTDS16A_Sheet1.Cells[num, 0].Text = "O - Other PAN";
						}
						else
						{
							sprTDS16A_Sheet1.Cells[num, 0].Text = "";
						}
						sprTDS16A_Sheet1.Cells[num, 1].Text = tDSOthThanSalaryDtl.PANofOtherPerson;
						sprTDS16A_Sheet1.Cells[num, 2].Text = tDSOthThanSalaryDtl.AadhaarOfOtherPerson;
						sprTDS16A_Sheet1.Cells[num, 3].Text = tDSOthThanSalaryDtl.TANOfDeductor;
						// The deduction year is written only when it is non-null and parses to a
						// positive number. Otherwise column 4 keeps whatever text the row already
						// had.
						if (tDSOthThanSalaryDtl.DeductedYr != null && Conversion.Val(tDSOthThanSalaryDtl.DeductedYr) > 0.0)
						{
							sprTDS16A_Sheet1.Cells[num, 4].Text = Conversions.ToString(tDSOthThanSalaryDtl.DeductedYr);
						}
						sprTDS16A_Sheet1.Cells[num, 5].Text = Conversions.ToString(tDSOthThanSalaryDtl.BroughtFwdTDSAmt);
						// Columns 6 to 11 come from the nested TaxDeductCreditDtls object, in the
						// order deducted then claimed.
						sprTDS16A_Sheet1.Cells[num, 6].Text = Conversions.ToString(tDSOthThanSalaryDtl.TaxDeductCreditDtls.TaxDeductedOwnHands);
						sprTDS16A_Sheet1.Cells[num, 7].Text = Conversions.ToString(tDSOthThanSalaryDtl.TaxDeductCreditDtls.TaxDeductedIncome);
						sprTDS16A_Sheet1.Cells[num, 8].Text = Conversions.ToString(tDSOthThanSalaryDtl.TaxDeductCreditDtls.TaxDeductedTDS);
						sprTDS16A_Sheet1.Cells[num, 9].Text = Conversions.ToString(tDSOthThanSalaryDtl.TaxDeductCreditDtls.TaxClaimedOwnHands);
						sprTDS16A_Sheet1.Cells[num, 10].Text = Conversions.ToString(tDSOthThanSalaryDtl.TaxDeductCreditDtls.TaxClaimedIncome);
						sprTDS16A_Sheet1.Cells[num, 11].Text = Conversions.ToString(tDSOthThanSalaryDtl.TaxDeductCreditDtls.TaxClaimedTDS);
						sprTDS16A_Sheet1.Cells[num, 12].Text = Conversions.ToString(tDSOthThanSalaryDtl.TaxDeductCreditDtls.TaxClaimedTDS);
						sprTDS16A_Sheet1.Cells[num, 13].Text = Conversions.ToString(tDSOthThanSalaryDtl.GrossAmount);
						// HeadOfIncome and TDSSection are set through Value. The carried-forward
						// amount between them is text.
						sprTDS16A_Sheet1.Cells[num, 14].Value = tDSOthThanSalaryDtl.HeadOfIncome;
						sprTDS16A_Sheet1.Cells[num, 15].Text = Conversions.ToString(tDSOthThanSalaryDtl.AmtCarriedFwd);
						sprTDS16A_Sheet1.Cells[num, 16].Value = tDSOthThanSalaryDtl.TDSSection;
						num++;
					}
					txtTDS16A.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTDS2.TotalTDSonOthThanSals);
				}
				num = 0;
				// The grid for TDS by buyer or tenant follows the same layout as the previous one.
				// Its column 3 holds the buyer or tenant PAN instead of the deductor TAN.
				if (objJSon.ITR.ITR2.ScheduleTDS3 != null && objJSon.ITR.ITR2.ScheduleTDS3.TDS3onOthThanSalDtls != null)
				{
					foreach (ITR2U_25MainJson.ITRJson.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson tDS3onOthThanSalDtl in objJSon.ITR.ITR2.ScheduleTDS3.TDS3onOthThanSalDtls)
					{
						if (num >= sprTDS26QB_Sheet1.RowCount - 1)
						{
							FarPoint.Win.Spread.SheetView sheetView = sprTDS26QB_Sheet1;
							sheetView.RowCount++;
						}
						// The "S" and "O" credit codes map to the same labels as in the
						// TDS-other-than-salary grid, and anything else gives an empty cell.
						if (Operators.CompareString(tDS3onOthThanSalDtl.TDSCreditName, "S", TextCompare: false) == 0)
						{
							sprTDS26QB_Sheet1.Cells[num, 0].Text = "S - Self";
						}
						else if (Operators.CompareString(tDS3onOthThanSalDtl.TDSCreditName, "O", TextCompare: false) == 0)
						{
							sprTDS26QB_Sheet1.Cells[num, 0].Text = "O - Other PAN";
						}
						else
						{
							sprTDS26QB_Sheet1.Cells[num, 0].Text = "";
						}
						sprTDS26QB_Sheet1.Cells[num, 1].Text = tDS3onOthThanSalDtl.PANofOtherPerson;
						sprTDS26QB_Sheet1.Cells[num, 2].Text = tDS3onOthThanSalDtl.AadhaarOfOtherPerson;
						sprTDS26QB_Sheet1.Cells[num, 3].Text = tDS3onOthThanSalDtl.PANOfBuyerTenant;
						sprTDS26QB_Sheet1.Cells[num, 4].Text = Conversions.ToString(tDS3onOthThanSalDtl.DeductedYr);
						sprTDS26QB_Sheet1.Cells[num, 5].Text = Conversions.ToString(tDS3onOthThanSalDtl.BroughtFwdTDSAmt);
						sprTDS26QB_Sheet1.Cells[num, 6].Text = Conversions.ToString(tDS3onOthThanSalDtl.TaxDeductCreditDtls.TaxDeductedOwnHands);
						sprTDS26QB_Sheet1.Cells[num, 7].Text = Conversions.ToString(tDS3onOthThanSalDtl.TaxDeductCreditDtls.TaxDeductedTDS);
						sprTDS26QB_Sheet1.Cells[num, 8].Text = Conversions.ToString(tDS3onOthThanSalDtl.TaxDeductCreditDtls.TaxDeductedTDS);
						sprTDS26QB_Sheet1.Cells[num, 9].Text = Conversions.ToString(tDS3onOthThanSalDtl.TaxDeductCreditDtls.TaxClaimedOwnHands);
						sprTDS26QB_Sheet1.Cells[num, 10].Text = Conversions.ToString(tDS3onOthThanSalDtl.TaxDeductCreditDtls.TaxClaimedIncome);
						sprTDS26QB_Sheet1.Cells[num, 11].Text = Conversions.ToString(tDS3onOthThanSalDtl.TaxDeductCreditDtls.TaxClaimedTDS);
						// Column 12 here holds text for the other person's PAN rather than an
						// amount.
						sprTDS26QB_Sheet1.Cells[num, 12].Text = tDS3onOthThanSalDtl.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
						sprTDS26QB_Sheet1.Cells[num, 13].Text = Conversions.ToString(tDS3onOthThanSalDtl.GrossAmount);
						sprTDS26QB_Sheet1.Cells[num, 14].Value = tDS3onOthThanSalDtl.HeadOfIncome;
						sprTDS26QB_Sheet1.Cells[num, 15].Text = Conversions.ToString(tDS3onOthThanSalDtl.AmtCarriedFwd);
						sprTDS26QB_Sheet1.Cells[num, 15].Value = tDS3onOthThanSalDtl.TDSSection;
						num++;
					}
					// The total comes from TotalTDS3OnOthThanSal in the JSON.
					txtSellerTDS.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTDS3.TotalTDS3OnOthThanSal);
				}
				num = 0;
				// TCS rows are imported only when both the schedule and its list exist.
				if (objJSon.ITR.ITR2.ScheduleTCS != null && objJSon.ITR.ITR2.ScheduleTCS.TCS != null)
				{
					foreach (ITR2U_25MainJson.ITRJson.ScheduleTCSJson.TCSJson item2 in objJSon.ITR.ITR2.ScheduleTCS.TCS)
					{
						if (num >= sprTCS_Sheet1.RowCount - 1)
						{
							FarPoint.Win.Spread.SheetView sheetView = sprTCS_Sheet1;
							sheetView.RowCount++;
						}
						// The owner code is compared as a number, so text such as "1" and "1.0"
						// both match. 1 gives the self label, 2 gives the spouse-or-other label,
						// and any other number leaves the cell empty.
						if (Conversions.ToDouble(item2.TCSCreditOwner) == 1.0)
						{
							sprTCS_Sheet1.Cells[num, 0].Text = "1-Self";
						}
						else if (Conversions.ToDouble(item2.TCSCreditOwner) == 2.0)
						{
							sprTCS_Sheet1.Cells[num, 0].Text = "2-Spouse or Other Person";
						}
						else
						{
							sprTCS_Sheet1.Cells[num, 0].Text = "";
						}
						sprTCS_Sheet1.Cells[num, 1].Text = item2.EmployerOrDeductorOrCollectTAN;
						sprTCS_Sheet1.Cells[num, 2].Text = item2.PANOfSpouseOrOthrPrsn;
						if (item2.DeductedYr != null && Conversion.Val(item2.DeductedYr) > 0.0)
						{
							sprTCS_Sheet1.Cells[num, 3].Text = Conversions.ToString(item2.DeductedYr);
						}
						sprTCS_Sheet1.Cells[num, 3].Text = Conversions.ToString(item2.DeductedYr);
						sprTCS_Sheet1.Cells[num, 4].Text = Conversions.ToString(item2.BroughtFwdTDSAmt);
						// Columns 5 to 8 take the collected and claimed amounts from two nested
						// objects, own hand before spouse or other person. They are set through
						// Value without conversion.
						sprTCS_Sheet1.Cells[num, 5].Value = item2.TCSCurrFYDtls.TCSAmtCollOwnHand;
						sprTCS_Sheet1.Cells[num, 6].Value = item2.TCSCurrFYDtls.TCSAmtCollSpouseOrOthrHand;
						sprTCS_Sheet1.Cells[num, 7].Value = item2.TCSClaimedThisYearDtls.TCSAmtCollOwnHand;
						sprTCS_Sheet1.Cells[num, 8].Value = item2.TCSClaimedThisYearDtls.TCSAmtCollSpouseOrOthrHand;
						sprTCS_Sheet1.Cells[num, 9].Text = item2.TCSClaimedThisYearDtls.PANOfSpouseOrOthrPrsn;
						sprTCS_Sheet1.Cells[num, 10].Value = item2.AmtCarriedFwd;
						num++;
					}
					// The TCS total is copied from TotalSchTCS in the JSON.
					txtTotalTCS.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTCS.TotalSchTCS);
				}
				// Separate short counter for the pass-through grid. It advances once per income
				// kind written, not once per source entry.
				short num2 = 0;
				if (objJSon.ITR.ITR2.SchedulePTI != null)
				{
					// These hold the current entry's tag, name and PAN. They are reassigned at the
					// top of each entry and repeated into columns 0 to 2 of every row that entry
					// produces.
					string businessName = default(string);
					string businessPAN = default(string);
					string advStrTag = default(string);
					// Each pass-through entry can produce up to ten rows, one for each income kind
					// whose AmountOfInc parses to a nonzero value. An entry where every amount is
					// zero adds no rows. For example, an entry with nonzero house property and
					// dividend amounts writes two rows and moves num2 forward by 2.
					foreach (ITR2U_25MainJson.ITRJson.SchedulePTIJson.SchedulePTIDtlsJson schedulePTIDtl in objJSon.ITR.ITR2.SchedulePTI.SchedulePTIDtls)
					{
						if (num2 >= sprPTI_Sheet1.RowCount)
						{
							FarPoint.Win.Spread.SheetView sheetView = sprPTI_Sheet1;
							sheetView.RowCount++;
						}
						advStrTag = schedulePTIDtl.InvstmntCvrdUs115UA115UB;
						businessName = schedulePTIDtl.BusinessName;
						businessPAN = schedulePTIDtl.BusinessPAN;
						if (num2 >= sprPTI_Sheet1.RowCount - 1)
						{
							FarPoint.Win.Spread.SheetView sheetView = sprPTI_Sheet1;
							sheetView.RowCount++;
						}
						// Row kind one is house property. Column 3 holds a fixed label naming the
						// kind, and column 6 holds the loss share, which only house property and
						// the four capital-gain kinds fill.
						if (schedulePTIDtl.IncFromHP != null && Conversion.Val(schedulePTIDtl.IncFromHP.AmountOfInc) != 0.0)
						{
							sprPTI_Sheet1.Cells[num2, 0].Value = advStrTag;
							sprPTI_Sheet1.Cells[num2, 1].Text = businessName;
							sprPTI_Sheet1.Cells[num2, 2].Text = businessPAN;
							sprPTI_Sheet1.Cells[num2, 3].Text = "House Property";
							sprPTI_Sheet1.Cells[num2, 5].Text = Conversions.ToString(schedulePTIDtl.IncFromHP.AmountOfInc);
							sprPTI_Sheet1.Cells[num2, 6].Text = Conversions.ToString(schedulePTIDtl.IncFromHP.CurrYrLossShareByInvstFund);
							sprPTI_Sheet1.Cells[num2, 7].Text = Conversions.ToString(schedulePTIDtl.IncFromHP.NetIncomeLoss);
							sprPTI_Sheet1.Cells[num2, 8].Text = Conversions.ToString(schedulePTIDtl.IncFromHP.TDSAmount);
							num2 = (short)(num2 + 1);
						}
						// Short-term gains under Sec111A. The sheet is grown only when this kind
						// will actually be written.
						if (schedulePTIDtl.CapitalGainsPTI.STCG_Sec111A != null && Conversion.Val(schedulePTIDtl.CapitalGainsPTI.STCG_Sec111A.AmountOfInc) != 0.0)
						{
							if (num2 >= sprPTI_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheetView = sprPTI_Sheet1;
								sheetView.RowCount++;
							}
							sprPTI_Sheet1.Cells[num2, 0].Value = advStrTag;
							sprPTI_Sheet1.Cells[num2, 1].Text = businessName;
							sprPTI_Sheet1.Cells[num2, 2].Text = businessPAN;
							sprPTI_Sheet1.Cells[num2, 3].Text = "STCG_Sec111A";
							sprPTI_Sheet1.Cells[num2, 5].Text = Conversions.ToString(schedulePTIDtl.CapitalGainsPTI.STCG_Sec111A.AmountOfInc);
							sprPTI_Sheet1.Cells[num2, 6].Text = Conversions.ToString(schedulePTIDtl.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund);
							sprPTI_Sheet1.Cells[num2, 7].Text = Conversions.ToString(schedulePTIDtl.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss);
							sprPTI_Sheet1.Cells[num2, 8].Text = Conversions.ToString(schedulePTIDtl.CapitalGainsPTI.STCG_Sec111A.TDSAmount);
							num2 = (short)(num2 + 1);
						}
						// For STCG_Others, the growth check runs whenever the object is present.
						// The amount test is inside, so a row may be added even when nothing is
						// written to it.
						if (schedulePTIDtl.CapitalGainsPTI.STCG_Others != null)
						{
							if (num2 >= sprPTI_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheetView = sprPTI_Sheet1;
								sheetView.RowCount++;
							}
							if (Conversion.Val(schedulePTIDtl.CapitalGainsPTI.STCG_Others.AmountOfInc) != 0.0)
							{
								sprPTI_Sheet1.Cells[num2, 0].Value = advStrTag;
								sprPTI_Sheet1.Cells[num2, 1].Text = businessName;
								sprPTI_Sheet1.Cells[num2, 2].Text = businessPAN;
								sprPTI_Sheet1.Cells[num2, 3].Text = "STCG_Others";
								sprPTI_Sheet1.Cells[num2, 5].Text = Conversions.ToString(schedulePTIDtl.CapitalGainsPTI.STCG_Others.AmountOfInc);
								sprPTI_Sheet1.Cells[num2, 6].Text = Conversions.ToString(schedulePTIDtl.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund);
								sprPTI_Sheet1.Cells[num2, 7].Text = Conversions.ToString(schedulePTIDtl.CapitalGainsPTI.STCG_Others.NetIncomeLoss);
								sprPTI_Sheet1.Cells[num2, 8].Text = Conversions.ToString(schedulePTIDtl.CapitalGainsPTI.STCG_Others.TDSAmount);
								num2 = (short)(num2 + 1);
							}
						}
						// Long-term gains under Sec112A, with the same column layout as the other
						// capital-gain rows.
						if (schedulePTIDtl.CapitalGainsPTI.LTCG_Sec112A != null && Conversion.Val(schedulePTIDtl.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc) != 0.0)
						{
							if (num2 >= sprPTI_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheetView = sprPTI_Sheet1;
								sheetView.RowCount++;
							}
							sprPTI_Sheet1.Cells[num2, 0].Value = advStrTag;
							sprPTI_Sheet1.Cells[num2, 1].Text = businessName;
							sprPTI_Sheet1.Cells[num2, 2].Text = businessPAN;
							sprPTI_Sheet1.Cells[num2, 3].Text = "LTCG_Sec112A";
							sprPTI_Sheet1.Cells[num2, 5].Text = Conversions.ToString(schedulePTIDtl.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc);
							sprPTI_Sheet1.Cells[num2, 6].Text = Conversions.ToString(schedulePTIDtl.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund);
							sprPTI_Sheet1.Cells[num2, 7].Text = Conversions.ToString(schedulePTIDtl.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss);
							sprPTI_Sheet1.Cells[num2, 8].Text = Conversions.ToString(schedulePTIDtl.CapitalGainsPTI.LTCG_Sec112A.TDSAmount);
							num2 = (short)(num2 + 1);
						}
						// As with STCG_Others, the growth check comes before the amount test for
						// LTCG_Others.
						if (schedulePTIDtl.CapitalGainsPTI.LTCG_Others != null)
						{
							if (num2 >= sprPTI_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheetView = sprPTI_Sheet1;
								sheetView.RowCount++;
							}
							if (Conversion.Val(schedulePTIDtl.CapitalGainsPTI.LTCG_Others.AmountOfInc) != 0.0)
							{
								sprPTI_Sheet1.Cells[num2, 0].Value = advStrTag;
								sprPTI_Sheet1.Cells[num2, 1].Text = businessName;
								sprPTI_Sheet1.Cells[num2, 2].Text = businessPAN;
								sprPTI_Sheet1.Cells[num2, 3].Text = "LTCG_Others";
								sprPTI_Sheet1.Cells[num2, 5].Text = Conversions.ToString(schedulePTIDtl.CapitalGainsPTI.LTCG_Others.AmountOfInc);
								sprPTI_Sheet1.Cells[num2, 6].Text = Conversions.ToString(schedulePTIDtl.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund);
								sprPTI_Sheet1.Cells[num2, 7].Text = Conversions.ToString(schedulePTIDtl.CapitalGainsPTI.LTCG_Others.NetIncomeLoss);
								sprPTI_Sheet1.Cells[num2, 8].Text = Conversions.ToString(schedulePTIDtl.CapitalGainsPTI.LTCG_Others.TDSAmount);
								num2 = (short)(num2 + 1);
							}
						}
						// Claimed-income kinds, starting with Sec23FBB, leave column 6 unwritten.
						// Only amount, net income or loss and TDS are copied.
						if (schedulePTIDtl.IncClmdPTI.Sec23FBB != null && Conversion.Val(schedulePTIDtl.IncClmdPTI.Sec23FBB.AmountOfInc) != 0.0)
						{
							if (num2 >= sprPTI_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheetView = sprPTI_Sheet1;
								sheetView.RowCount++;
							}
							sprPTI_Sheet1.Cells[num2, 0].Value = advStrTag;
							sprPTI_Sheet1.Cells[num2, 1].Text = businessName;
							sprPTI_Sheet1.Cells[num2, 2].Text = businessPAN;
							sprPTI_Sheet1.Cells[num2, 3].Text = "Sec23FBB";
							sprPTI_Sheet1.Cells[num2, 5].Text = Conversions.ToString(schedulePTIDtl.IncClmdPTI.Sec23FBB.AmountOfInc);
							sprPTI_Sheet1.Cells[num2, 7].Text = Conversions.ToString(schedulePTIDtl.IncClmdPTI.Sec23FBB.NetIncomeLoss);
							sprPTI_Sheet1.Cells[num2, 8].Text = Conversions.ToString(schedulePTIDtl.IncClmdPTI.Sec23FBB.TDSAmount);
							num2 = (short)(num2 + 1);
						}
						// The amount test reads the nested SecBCIncExmptDtl object, while the null
						// check covers only its parent SecBIncExmptDtl.
						if (schedulePTIDtl.IncClmdPTI.SecBIncExmptDtl != null && Conversion.Val(schedulePTIDtl.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0.0)
						{
							if (num2 >= sprPTI_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheetView = sprPTI_Sheet1;
								sheetView.RowCount++;
							}
							sprPTI_Sheet1.Cells[num2, 0].Value = advStrTag;
							sprPTI_Sheet1.Cells[num2, 1].Text = businessName;
							sprPTI_Sheet1.Cells[num2, 2].Text = businessPAN;
							sprPTI_Sheet1.Cells[num2, 3].Text = "SectionBIncomeExmptDetails";
							// Only the two section-specific exempt kinds fill column 4, taking it
							// from the parent's SectionCode.
							sprPTI_Sheet1.Cells[num2, 4].Text = schedulePTIDtl.IncClmdPTI.SecBIncExmptDtl.SectionCode;
							sprPTI_Sheet1.Cells[num2, 5].Text = Conversions.ToString(schedulePTIDtl.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
							sprPTI_Sheet1.Cells[num2, 7].Text = Conversions.ToString(schedulePTIDtl.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
							sprPTI_Sheet1.Cells[num2, 8].Text = Conversions.ToString(schedulePTIDtl.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
							num2 = (short)(num2 + 1);
						}
						if (schedulePTIDtl.IncClmdPTI.SecCIncExmptDtl != null && Conversion.Val(schedulePTIDtl.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0.0)
						{
							if (num2 >= sprPTI_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheetView = sprPTI_Sheet1;
								sheetView.RowCount++;
							}
							sprPTI_Sheet1.Cells[num2, 0].Value = advStrTag;
							sprPTI_Sheet1.Cells[num2, 1].Text = businessName;
							sprPTI_Sheet1.Cells[num2, 2].Text = businessPAN;
							sprPTI_Sheet1.Cells[num2, 3].Text = "SectionCIncomeExmptDetails";
							sprPTI_Sheet1.Cells[num2, 4].Text = schedulePTIDtl.IncClmdPTI.SecCIncExmptDtl.SectionCode;
							sprPTI_Sheet1.Cells[num2, 5].Text = Conversions.ToString(schedulePTIDtl.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
							sprPTI_Sheet1.Cells[num2, 7].Text = Conversions.ToString(schedulePTIDtl.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
							sprPTI_Sheet1.Cells[num2, 8].Text = Conversions.ToString(schedulePTIDtl.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
							num2 = (short)(num2 + 1);
						}
						// Dividend and other-sources rows close the list of kinds. They fill the
						// same columns as the claimed-income rows, with no loss share and no
						// section code.
						if (schedulePTIDtl.OS_Dividend != null && Conversion.Val(schedulePTIDtl.OS_Dividend.AmountOfInc) != 0.0)
						{
							if (num2 >= sprPTI_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheetView = sprPTI_Sheet1;
								sheetView.RowCount++;
							}
							sprPTI_Sheet1.Cells[num2, 0].Value = advStrTag;
							sprPTI_Sheet1.Cells[num2, 1].Text = businessName;
							sprPTI_Sheet1.Cells[num2, 2].Text = businessPAN;
							sprPTI_Sheet1.Cells[num2, 3].Text = "Dividend";
							sprPTI_Sheet1.Cells[num2, 5].Text = Conversions.ToString(schedulePTIDtl.OS_Dividend.AmountOfInc);
							sprPTI_Sheet1.Cells[num2, 7].Text = Conversions.ToString(schedulePTIDtl.OS_Dividend.NetIncomeLoss);
							sprPTI_Sheet1.Cells[num2, 8].Text = Conversions.ToString(schedulePTIDtl.OS_Dividend.TDSAmount);
							num2 = (short)(num2 + 1);
						}
						if (schedulePTIDtl.OS_Others != null && Conversion.Val(schedulePTIDtl.OS_Others.AmountOfInc) != 0.0)
						{
							if (num2 >= sprPTI_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheetView = sprPTI_Sheet1;
								sheetView.RowCount++;
							}
							sprPTI_Sheet1.Cells[num2, 0].Value = advStrTag;
							sprPTI_Sheet1.Cells[num2, 1].Text = businessName;
							sprPTI_Sheet1.Cells[num2, 2].Text = businessPAN;
							sprPTI_Sheet1.Cells[num2, 3].Text = "Others";
							sprPTI_Sheet1.Cells[num2, 5].Text = Conversions.ToString(schedulePTIDtl.OS_Others.AmountOfInc);
							sprPTI_Sheet1.Cells[num2, 7].Text = Conversions.ToString(schedulePTIDtl.OS_Others.NetIncomeLoss);
							sprPTI_Sheet1.Cells[num2, 8].Text = Conversions.ToString(schedulePTIDtl.OS_Others.TDSAmount);
							num2 = (short)(num2 + 1);
						}
					}
				}
				// Both handlers are called with null arguments after every schedule is loaded,
				// whether or not the pass-through or other-exempt data was present. Their logic
				// therefore sees the final contents of all grids filled above.
				sprPTI_Change(null, null);
				sprOtherExemptDetails_Change(null, null);
			}
		}
	}
}
