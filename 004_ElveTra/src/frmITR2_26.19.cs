/*
 * Copies the ITR-2 JSON model's schedules for specified persons, special-rate income, exempt
 * income, tax payments, TDS, TCS and pass-through income into the form's spreadsheet grids and
 * text boxes. One method walks the schedules in a fixed order. It resets a shared row counter
 * before each grid and grows that grid one row at a time as entries are written. Any schedule or
 * list that is null is skipped, so its grid and totals keep their earlier contents. After some
 * grids are filled, their change handlers are called directly so the handlers' logic runs on the
 * imported rows.
 */
namespace ElveTra;

using global::System;
using global::System.Collections;
using global::System.Collections.Generic;
using global::System.ComponentModel;
using global::System.Data;
using global::System.Diagnostics;
using global::System.Drawing;
using global::System.IO;
using global::System.Linq;
using global::System.Linq.Expressions;
using global::System.Reflection;
using global::System.Runtime.CompilerServices;
using global::System.Runtime.InteropServices;
using global::System.Text;
using global::System.Windows.Forms;
using global::Microsoft.VisualBasic;
using global::Microsoft.VisualBasic.CompilerServices;
using global::FarPoint.Win.Spread;
using global::FarPoint.Win.Spread.CellType;
using global::FarPoint.Win.Spread.Model;
using global::MySql.Data.MySqlClient;
using global::Newtonsoft.Json;
using global::Syncfusion.DocIO.DLS;
using global::Syncfusion.DocToPDFConverter;
using global::Syncfusion.Pdf;
using global::BriteRex.API21;
using global::BriteRex;
using mshtml;
using static BriteRex.API21.ITR2_26MainJson.ITRJson;



	public partial class frmITR2_26 : Form
	{
		/// <summary>
		/// Reads only from objJSon and never reassigns it, so the ref makes no difference to the
		/// caller. Each block checks its schedule for null with Information.IsNothing before
		/// reading it. Several nested lists and sub-objects are read without their own check, so
		/// they must be present whenever their parent is, or the import stops with an exception
		/// partway through.
		/// </summary>
		private void ImportScheduleSPI_SI_PTI_EI_IT_TDS_1_2_3(ref ITR2_26MainJson objJSon)
		{
			// The row index for whichever grid is being filled. It is reset to 0 before each
			// schedule and is advanced only after a row is actually written.
			short r = 0;
			string strInvCode;
			string strBusinessName;
			string strPAN;

			// Schedule SPI fills sprMinorIncome with one row per specified person: name, PAN,
			// Aadhaar, relationship, amount included and head of income.
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleSPI))
			{
				if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleSPI.SpecifiedPerson))
				{
					foreach (ITR2_26MainJson.ITRJson.ScheduleSPIJson.SpecifiedPersonJson objSpecifiedPersonJson in objJSon.ITR.ITR2.ScheduleSPI.SpecifiedPerson)
					{
						{
							var withBlock = objSpecifiedPersonJson;
							// Growth here is measured against rows that hold data, not against
							// RowCount. On an empty sheet NonEmptyRowCount is 0, so at r = 0 the
							// test is 0 >= -1 and a row is added. Once row 0 is filled, r = 1 is
							// tested against 0, so in practice every imported person adds one row.
							if (r >= sprMinorIncome.Sheets[0].NonEmptyRowCount - 1)
							{
								sprMinorIncome.Sheets[0].RowCount += 1;
							}
							sprMinorIncome.Sheets[0].Cells[r, 0].Text = withBlock.SpecifiedPersonName;
							sprMinorIncome.Sheets[0].Cells[r, 1].Text = withBlock.PANofSpecPerson;
							sprMinorIncome.Sheets[0].Cells[r, 2].Text = withBlock.AaadhaarOfSpecPerson;
							sprMinorIncome.Sheets[0].Cells[r, 3].Text = withBlock.ReltnShip;
							sprMinorIncome.Sheets[0].Cells[r, 4].Text = Conversions.ToString(withBlock.AmtIncluded);
							// The head of income is set through Value, not Text, so the cell's own
							// cell type decides how it is shown. Other coded columns in later
							// grids are set the same way.
							sprMinorIncome.Sheets[0].Cells[r, 5].Value = withBlock.HeadIncIncluded;
							r = Conversions.ToShort(r + 1);
						}
					}
				}
			}

			r = 0;
			// ------------------ Schedule SI ---------------
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleSI))
			{
				if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleSI.SplCodeRateTax))
				{
					foreach (ITR2_26MainJson.ITRJson.ScheduleSIJson.SplCodeRateTaxJson objSplCodeRateTaxJson in objJSon.ITR.ITR2.ScheduleSI.SplCodeRateTax)
					{
						{
							var withBlock1 = objSplCodeRateTaxJson;
							// Only special-rate entries with income above zero are imported.
							// Skipped entries do not advance r, so the rows written stay
							// contiguous.
							if (Conversion.Val(withBlock1.SplRateInc) > 0)
							{
								// This grid grows only when r is already past the last row, with
								// no spare row. For example, with RowCount 2 and r = 2 it becomes
								// 3.
								if (r >= sprIncChargebleIT3.Sheets[0].RowCount)
								{
									sprIncChargebleIT3.Sheets[0].RowCount += 1;
								}

								sprIncChargebleIT3.Sheets[0].Cells[r, 0].Value = withBlock1.SecCode;
								// The rate is stored as a fraction, not a percent. Conversion.Val
								// parses the leading number, so a rate of "30" is written as 0.3
								// and a non-numeric rate gives 0.
								sprIncChargebleIT3.Sheets[0].Cells[r, 1].Text = Conversions.ToString(Conversion.Val(withBlock1.SplRatePercent) / 100.00d);
								sprIncChargebleIT3.Sheets[0].Cells[r, 2].Text = Conversions.ToString(withBlock1.SplRateInc);
								sprIncChargebleIT3.Sheets[0].Cells[r, 4].Text = Conversions.ToString(withBlock1.SplRateIncTax);
								sprIncChargebleIT3.Sheets[0].Cells[r, 3].Text = Conversions.ToString(withBlock1.SplTaxIncome);
								// When no taxable figure was supplied but there is income, column
								// 3 is derived from the tax and rate by clsITRCalc.SIRate. The
								// result is capped at the income. For example, if SIRate returns
								// 1200 and SplRateInc is 1000, column 3 gets 1000; if it returns
								// 800, column 3 gets 800.
								if (Conversion.Val(withBlock1.SplTaxIncome) == 0 & Conversion.Val(withBlock1.SplRateInc) > 0)
								{
									var objTax = new clsITRCalc();
									if (objTax.SIRate(withBlock1.SplRateIncTax, withBlock1.SplRatePercent) > Conversion.Val(withBlock1.SplRateInc))
									{
										sprIncChargebleIT3.Sheets[0].Cells[r, 3].Text = Conversions.ToString(withBlock1.SplRateInc);
									}
									else
									{
										// SIRate is called a second time with the same arguments
										// rather than reusing the first result.
										sprIncChargebleIT3.Sheets[0].Cells[r, 3].Text = Conversions.ToString( objTax.SIRate(withBlock1.SplRateIncTax, withBlock1.SplRatePercent));
									}

								}

								r = Conversions.ToShort(r + 1);
							}
						}
					}
				}

				// The special-rate total comes straight from the JSON, not from the rows. It is
				// set whenever Schedule SI exists, even if its list is null.
				txtSIincTot.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleSI.TotSplRateInc);
			}

			// Runs the grid's change handler directly, with a throwaway sender and a change event
			// for cell (0, 0), so its logic runs after the import. The call is outside the
			// Schedule SI check, so it also runs when the schedule is absent.
			sprIncChargebleIT3_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprIncChargebleIT3), 0, 0));

			// '==========================================
			// '--------------- Schedule EI------------
			// '------------------------------------------
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleEI))
			{
				{
					// Schedule EI's headline amounts go into text boxes as plain strings. The grid
					// sections below fill land details, other exempt income and DTAA income.
					var withBlock2 = objJSon.ITR.ITR2.ScheduleEI;
					txtInterestExmptIncome.Text = Conversions.ToString(withBlock2.InterestInc);
					txtNetAgriIncome.Text = Conversions.ToString(withBlock2.GrossAgriRecpt);
					txtExpenditureIncome.Text = Conversions.ToString(withBlock2.ExpIncAgri);
					txtUnabsorbedAgriIncome.Text = Conversions.ToString(withBlock2.UnabAgriLossPrev8);
					txtGrossAgri.Text = Conversions.ToString(withBlock2.NetAgriIncOrOthrIncRule7);
					r = 0;
					// Only the parent is checked for null. The foreach below then enumerates
					// ExcNetAgriIncDtls, which must therefore be non-null whenever ExcNetAgriInc
					// is present.
					if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleEI.ExcNetAgriInc))
					{
						foreach (ITR2_26MainJson.ITRJson.ScheduleEIJson.ExcNetAgriIncJson.ExcNetAgriIncDtlsJson objExcNetAgriIncDtlsJson in objJSon.ITR.ITR2.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls)
						{
							{
								var withBlock3 = objExcNetAgriIncDtlsJson;
								// This grid and the ones that follow grow when r reaches the last
								// existing row, which keeps one empty row below the data. For
								// example, with RowCount 3 and r = 2 the sheet becomes 4 rows
								// before row 2 is written.
								if (r >= sprEIagri.Sheets[0].RowCount - 1)
								{
									sprEIagri.Sheets[0].RowCount += 1;
								}

								sprEIagri.Sheets[0].Cells[r, 0].Text = withBlock3.NameOfDistrict;
								sprEIagri.Sheets[0].Cells[r, 1].Text = Conversions.ToString(withBlock3.PinCode);
								sprEIagri.Sheets[0].Cells[r, 2].Text = Conversions.ToString(withBlock3.MeasurementOfLand);
								sprEIagri.Sheets[0].Cells[r, 3].Value = withBlock3.AgriLandOwnedFlag;
								sprEIagri.Sheets[0].Cells[r, 4].Value = withBlock3.AgriLandIrrigatedFlag;
								r = Conversions.ToShort(r + 1);
							}
						}
					}

					r = 0;
					if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleEI.OthersInc))
					{
						foreach (ITR2_26MainJson.ITRJson.ScheduleEIJson.OthersIncJson.OthersIncDtlsJson objOthersIncDtlsJson in objJSon.ITR.ITR2.ScheduleEI.OthersInc.OthersIncDtls)
						{
							{
								var withBlock4 = objOthersIncDtlsJson;
								if (r >= sprOtherExemptDetails.Sheets[0].RowCount - 1)
								{
									sprOtherExemptDetails.Sheets[0].RowCount += 1;
								}

								// All four other-exempt columns, including the amount, are set
								// through Value, so the cell types convert and format them. Change
								// this only together with sprOtherExemptDetails_Change, which is
								// called at the end.
								sprOtherExemptDetails.Sheets[0].Cells[r, 0].Value = withBlock4.Category;
								sprOtherExemptDetails.Sheets[0].Cells[r, 1].Value = withBlock4.SubCategory;
								sprOtherExemptDetails.Sheets[0].Cells[r, 2].Value = withBlock4.OthAmount;
								sprOtherExemptDetails.Sheets[0].Cells[r, 3].Value = withBlock4.Description;
								r = Conversions.ToShort(r + 1);
							}
						}
					}

					// The total of other exempt income is taken from the schedule's own Others
					// field, not summed from the grid. It is set even when OthersInc is null.
					txtOtherExemptIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.Others);
					r = 0;
					if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleEI.IncNotChrgblAsPerDTAA))
					{
						// Each DTAA item becomes a row with amount, nature, country name and code,
						// treaty article, head of income and TRC flag. As with the sections above,
						// only the parent is checked and the details list is enumerated directly.
						foreach (ITR2_26MainJson.ITRJson.ScheduleEIJson.IncNotChrgblAsPerDTAAJson.IncNotChrgblAsPerDTAADtlsJson objIncNotChrgblAsPerDTAADtlsJson in objJSon.ITR.ITR2.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls)
						{
							{
								var withBlock5 = objIncNotChrgblAsPerDTAADtlsJson;
								if (r >= sprEmtDTAA.Sheets[0].RowCount - 1)
								{
									sprEmtDTAA.Sheets[0].RowCount += 1;
								}

								sprEmtDTAA.Sheets[0].Cells[r, 0].Text = Conversions.ToString(withBlock5.AmountOfIncome);
								sprEmtDTAA.Sheets[0].Cells[r, 1].Text = withBlock5.NatureOfIncome;
								sprEmtDTAA.Sheets[0].Cells[r, 2].Text = withBlock5.CountryName;
								sprEmtDTAA.Sheets[0].Cells[r, 3].Text = withBlock5.CountryCodeExcludingIndia;
								sprEmtDTAA.Sheets[0].Cells[r, 4].Text = withBlock5.ArticleOfDTAA;
								sprEmtDTAA.Sheets[0].Cells[r, 5].Value = withBlock5.HeadOfIncome;
								sprEmtDTAA.Sheets[0].Cells[r, 6].Value = withBlock5.TRCFlag;
								r = Conversions.ToShort(r + 1);
							}
						}

						// The DTAA change handler is invoked with null sender and arguments, so it
						// must not use either. It runs only when the DTAA list is present.
						sprEmtDTAA_Change(null, null);
					}

					// The DTAA, pass-through and overall exempt totals are copied from the JSON,
					// not recomputed from the grids.
					txtExemptDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.IncNotChrgblToTax);
					txtExemptPass.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.PassThrIncNotChrgblTax);
					txtISchEITotal.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.TotalExemptInc);
				}
			}

			// '------------------------------------------
			// '--------------- Schedule IT ------------
			// '------------------------------------------
			r = 0;
			// Schedule IT lists advance or self-assessment tax challans in sprAdvanceTax, and its
			// total goes into txtTotalAdvanceTax whenever the schedule exists.
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleIT))
			{
				if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleIT.TaxPayment))
				{
					foreach (ITR2_26MainJson.ITRJson.ScheduleITJson.TaxPaymentJson objTaxPaymentJson in objJSon.ITR.ITR2.ScheduleIT.TaxPayment)
					{
						{
							var withBlock6 = objTaxPaymentJson;
							if (r >= sprAdvanceTax.Sheets[0].RowCount - 1)
							{
								sprAdvanceTax.Sheets[0].RowCount += 1;
							}

							// A null payment type leaves column 0 as it was instead of overwriting
							// it.
							if (!Information.IsNothing(withBlock6.PaymentType))
							{
								sprAdvanceTax.Sheets[0].Cells[r, 0].Text = withBlock6.PaymentType;
							}

							sprAdvanceTax.Sheets[0].Cells[r, 1].Text = withBlock6.BSRCode;
							// Deposit dates that Information.IsDate accepts are rewritten as
							// day/month/year text. A missing or unparseable date clears the cell.
							if (Information.IsDate(withBlock6.DateDep))
							{
								sprAdvanceTax.Sheets[0].Cells[r, 2].Text = Strings.Format(Conversions.ToDate(withBlock6.DateDep), "dd/MM/yyyy");
							}
							else
							{
								sprAdvanceTax.Sheets[0].Cells[r, 2].Text = "";
							}

							sprAdvanceTax.Sheets[0].Cells[r, 3].Text = Conversions.ToString(withBlock6.SrlNoOfChaln);
							sprAdvanceTax.Sheets[0].Cells[r, 4].Value = withBlock6.Amt;
							r = Conversions.ToShort(r + 1);
						}
					}
				}

				txtTotalAdvanceTax.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleIT.TotalTaxPayments);
			}
			// '------------------------------------------
			// '--------------- Schedule TDS 1------------
			// '------------------------------------------
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleTDS1))
			{
				r = 0;
				// Schedule TDS1 lists salary TDS by employer: TAN, employer name, taxable salary
				// and TDS amount.
				if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleTDS1.TDSonSalary))
				{
					foreach (ITR2_26MainJson.ITRJson.ScheduleTDS1Json.TDSonSalaryJson objTDSonSalaryJson in objJSon.ITR.ITR2.ScheduleTDS1.TDSonSalary)
					{
						{
							var withBlock7 = objTDSonSalaryJson;
							if (r >= sprTDS16.Sheets[0].RowCount - 1)
							{
								sprTDS16.Sheets[0].RowCount += 1;
							}

							// The employer sub-object is dereferenced without a null check, so
							// every salary TDS entry must carry it.
							sprTDS16.Sheets[0].Cells[r, 0].Text = withBlock7.EmployerOrDeductorOrCollectDetl.TAN;
							sprTDS16.Sheets[0].Cells[r, 1].Text = withBlock7.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
							sprTDS16.Sheets[0].Cells[r, 2].Value = withBlock7.IncChrgSal;
							sprTDS16.Sheets[0].Cells[r, 3].Value = withBlock7.TotalTDSSal;
							r = Conversions.ToShort(r + 1);
						}
					}
				}

				// The salary TDS total is set whenever Schedule TDS1 exists, even if its list is
				// null.
				txtTotalTDS16.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTDS1.TotalTDSonSalaries);
			}
			// '------------------------------------------
			// '--------------- Schedule TDS 2------------
			// '------------------------------------------
			r = 0;
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleTDS2))
			{
				if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleTDS2.TDSOthThanSalaryDtls))
				{
					foreach (ITR2_26MainJson.ITRJson.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson objTDSOthThanSalaryDtlsJson in objJSon.ITR.ITR2.ScheduleTDS2.TDSOthThanSalaryDtls)
					{
						{
							var withBlock8 = objTDSOthThanSalaryDtlsJson;
							if (r >= sprTDS16A.Sheets[0].RowCount - 1)
							{
								sprTDS16A.Sheets[0].RowCount += 1;
							}

							// CompareString with false compares the text exactly,
							// case-sensitively, and treats null as an empty string. So "S" and "O"
							// get labelled, while "s", null or any other code leaves the column
							// blank.
							if (Operators.CompareString(withBlock8.TDSCreditName, "S", false) == 0)
							{
								sprTDS16A.Sheets[0].Cells[r, 0].Text = "S - Self";
							}
							else if (Operators.CompareString(withBlock8.TDSCreditName, "O", false) == 0)
							{
								sprTDS16A.Sheets[0].Cells[r, 0].Text = "O - Other PAN";
							}
							else
							{
								sprTDS16A.Sheets[0].Cells[r, 0].Text = "";
							}

							sprTDS16A.Sheets[0].Cells[r, 1].Text = withBlock8.PANofOtherPerson;
							sprTDS16A.Sheets[0].Cells[r, 2].Text = withBlock8.AadhaarOfOtherPerson;
							sprTDS16A.Sheets[0].Cells[r, 3].Text = withBlock8.TANOfDeductor;
							// The year of deduction is written only when it is present and parses
							// to a positive number. Otherwise the cell keeps whatever it held
							// before.
							if (!Information.IsNothing(withBlock8.DeductedYr) && Conversion.Val(withBlock8.DeductedYr) > 0)
							{
								sprTDS16A.Sheets[0].Cells[r, 4].Text = Conversions.ToString(withBlock8.DeductedYr);
							}

							sprTDS16A.Sheets[0].Cells[r, 5].Text = Conversions.ToString(withBlock8.BroughtFwdTDSAmt);
							// Columns 6–12 hold the deducted and claimed amounts from
							// TaxDeductCreditDtls, which must be non-null for every entry.
							sprTDS16A.Sheets[0].Cells[r, 6].Text = Conversions.ToString(withBlock8.TaxDeductCreditDtls.TaxDeductedOwnHands);
							sprTDS16A.Sheets[0].Cells[r, 7].Text = Conversions.ToString(withBlock8.TaxDeductCreditDtls.TaxDeductedIncome);
							sprTDS16A.Sheets[0].Cells[r, 8].Text = Conversions.ToString(withBlock8.TaxDeductCreditDtls.TaxDeductedTDS);
							sprTDS16A.Sheets[0].Cells[r, 9].Text = Conversions.ToString(withBlock8.TaxDeductCreditDtls.TaxClaimedOwnHands);
							sprTDS16A.Sheets[0].Cells[r, 10].Text = Conversions.ToString(withBlock8.TaxDeductCreditDtls.TaxClaimedIncome);
							sprTDS16A.Sheets[0].Cells[r, 11].Text = Conversions.ToString(withBlock8.TaxDeductCreditDtls.TaxClaimedTDS);
							sprTDS16A.Sheets[0].Cells[r, 12].Text = Conversions.ToString(withBlock8.TaxDeductCreditDtls.TaxClaimedTDS);
							sprTDS16A.Sheets[0].Cells[r, 13].Text = Conversions.ToString(withBlock8.GrossAmount);
							sprTDS16A.Sheets[0].Cells[r, 14].Value = withBlock8.HeadOfIncome;
							sprTDS16A.Sheets[0].Cells[r, 15].Text = Conversions.ToString(withBlock8.AmtCarriedFwd);
							sprTDS16A.Sheets[0].Cells[r, 16].Value = withBlock8.TDSSection;
							r = Conversions.ToShort(r + 1);
						}
					}

					// Unlike the salary TDS total, this total is set only when the details list is
					// present.
					txtTDS16A.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTDS2.TotalTDSonOthThanSals);
				}
			}
			// '------------------------------------------
			// '--------------- Schedule TDS 3------------
			// '------------------------------------------
			r = 0;
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleTDS3))
			{
				if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleTDS3.TDS3onOthThanSalDtls))
				{
					// Schedule TDS3 is laid out like TDS2 in sprTDS26QB. Here column 3 holds the
					// buyer or tenant PAN instead of the deductor TAN, and column 12 holds the
					// spouse or other person's PAN.
					foreach (ITR2_26MainJson.ITRJson.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson objTDSOnOthThanSalDtlsJson in objJSon.ITR.ITR2.ScheduleTDS3.TDS3onOthThanSalDtls)
					{
						{
							var withBlock9 = objTDSOnOthThanSalDtlsJson;
							if (r >= sprTDS26QB.Sheets[0].RowCount - 1)
							{
								sprTDS26QB.Sheets[0].RowCount += 1;
							}

							// Same exact, case-sensitive mapping as TDS2: "S" and "O" become
							// labels and anything else is blank.
							if (Operators.CompareString(withBlock9.TDSCreditName, "S", false) == 0)
							{
								sprTDS26QB.Sheets[0].Cells[r, 0].Text = "S - Self";
							}
							else if (Operators.CompareString(withBlock9.TDSCreditName, "O", false) == 0)
							{
								sprTDS26QB.Sheets[0].Cells[r, 0].Text = "O - Other PAN";
							}
							else
							{
								sprTDS26QB.Sheets[0].Cells[r, 0].Text = "";
							}

							sprTDS26QB.Sheets[0].Cells[r, 1].Text = withBlock9.PANofOtherPerson;
							sprTDS26QB.Sheets[0].Cells[r, 2].Text = withBlock9.AadhaarOfOtherPerson;
							sprTDS26QB.Sheets[0].Cells[r, 3].Text = withBlock9.PANOfBuyerTenant;
							sprTDS26QB.Sheets[0].Cells[r, 4].Text = Conversions.ToString(withBlock9.DeductedYr);
							sprTDS26QB.Sheets[0].Cells[r, 5].Text = Conversions.ToString(withBlock9.BroughtFwdTDSAmt);
							sprTDS26QB.Sheets[0].Cells[r, 6].Text = Conversions.ToString(withBlock9.TaxDeductCreditDtls.TaxDeductedOwnHands);
							sprTDS26QB.Sheets[0].Cells[r, 7].Text = Conversions.ToString(withBlock9.TaxDeductCreditDtls.TaxDeductedTDS);
							sprTDS26QB.Sheets[0].Cells[r, 8].Text = Conversions.ToString(withBlock9.TaxDeductCreditDtls.TaxDeductedTDS);
							sprTDS26QB.Sheets[0].Cells[r, 9].Text = Conversions.ToString(withBlock9.TaxDeductCreditDtls.TaxClaimedOwnHands);
							sprTDS26QB.Sheets[0].Cells[r, 10].Text = Conversions.ToString(withBlock9.TaxDeductCreditDtls.TaxClaimedIncome);
							sprTDS26QB.Sheets[0].Cells[r, 11].Text = Conversions.ToString(withBlock9.TaxDeductCreditDtls.TaxClaimedTDS);
							sprTDS26QB.Sheets[0].Cells[r, 12].Text = withBlock9.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
							sprTDS26QB.Sheets[0].Cells[r, 13].Text = Conversions.ToString(withBlock9.GrossAmount);
							sprTDS26QB.Sheets[0].Cells[r, 14].Value = withBlock9.HeadOfIncome;
							sprTDS26QB.Sheets[0].Cells[r, 15].Text = Conversions.ToString(withBlock9.AmtCarriedFwd);
							sprTDS26QB.Sheets[0].Cells[r, 15].Value = withBlock9.TDSSection;
							r = Conversions.ToShort(r + 1);
						}
					}

					// The TDS3 total is written only when its details list exists.
					txtSellerTDS.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTDS3.TotalTDS3OnOthThanSal);
				}
			}
			// '------------------------------------------
			// '--------------- Schedule TCS ------------
			// '------------------------------------------
			r = 0;
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleTCS))
			{
				if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleTCS.TCS))
				{
					// Each TCS entry becomes a row with owner, collector TAN, other person's PAN,
					// year, brought-forward amount, current and claimed amounts split by own and
					// other hands, and the amount carried forward.
					foreach (ITR2_26MainJson.ITRJson.ScheduleTCSJson.TCSJson objScheduleTCSJson in objJSon.ITR.ITR2.ScheduleTCS.TCS)
					{
						{
							var withBlock10 = objScheduleTCSJson;
							if (r >= sprTCS.Sheets[0].RowCount - 1)
							{
								sprTCS.Sheets[0].RowCount += 1;
							}

							// The owner code is compared as a number, so 1 shows "1-Self", 2 shows
							// "2-Spouse or Other Person", and any other number leaves the column
							// blank.
							if (Conversions.ToDouble(withBlock10.TCSCreditOwner) == 1)
							{
								sprTCS.Sheets[0].Cells[r, 0].Text = "1-Self";
							}
							else if (Conversions.ToDouble(withBlock10.TCSCreditOwner) == 2)
							{
								sprTCS.Sheets[0].Cells[r, 0].Text = "2-Spouse or Other Person";
							}
							else
							{
								sprTCS.Sheets[0].Cells[r, 0].Text = "";
							}

							sprTCS.Sheets[0].Cells[r, 1].Text = withBlock10.EmployerOrDeductorOrCollectTAN;
							sprTCS.Sheets[0].Cells[r, 2].Text = withBlock10.PANOfSpouseOrOthrPrsn;
							if (!Information.IsNothing(withBlock10.DeductedYr) && Conversion.Val(withBlock10.DeductedYr) > 0)
							{
								sprTCS.Sheets[0].Cells[r, 3].Text = Conversions.ToString(withBlock10.DeductedYr);
							}

							sprTCS.Sheets[0].Cells[r, 3].Text = Conversions.ToString(withBlock10.DeductedYr);
							sprTCS.Sheets[0].Cells[r, 4].Text = Conversions.ToString(withBlock10.BroughtFwdTDSAmt);
							// TCSCurrFYDtls and TCSClaimedThisYearDtls are dereferenced directly,
							// so every TCS entry must have both.
							sprTCS.Sheets[0].Cells[r, 5].Value = withBlock10.TCSCurrFYDtls.TCSAmtCollOwnHand;
							sprTCS.Sheets[0].Cells[r, 6].Value = withBlock10.TCSCurrFYDtls.TCSAmtCollSpouseOrOthrHand;
							sprTCS.Sheets[0].Cells[r, 7].Value = withBlock10.TCSClaimedThisYearDtls.TCSAmtCollOwnHand;
							sprTCS.Sheets[0].Cells[r, 8].Value = withBlock10.TCSClaimedThisYearDtls.TCSAmtCollSpouseOrOthrHand;
							sprTCS.Sheets[0].Cells[r, 9].Text = withBlock10.TCSClaimedThisYearDtls.PANOfSpouseOrOthrPrsn;
							sprTCS.Sheets[0].Cells[r, 10].Value = withBlock10.AmtCarriedFwd;
							r = Conversions.ToShort(r + 1);
						}
					}

					// The TCS total is written only when the TCS list exists.
					txtTotalTCS.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTCS.TotalSchTCS);
				}
			}

			// '------------------------------------------
			// '--------------- Schedule PTI ------------
			// '------------------------------------------
			r = 0;
			// Schedule PTI turns each pass-through detail into one grid row per income head with a
			// nonzero amount. A detail with house property income of 500 and dividend of 200 gives
			// two rows. A detail with all heads zero gives none.
			if (!Information.IsNothing(objJSon.ITR.ITR2.SchedulePTI))
			{
				// SchedulePTIDtls is enumerated whenever SchedulePTI exists, so it must not be
				// null.
				foreach (ITR2_26MainJson.ITRJson.SchedulePTIJson.SchedulePTIDtlsJson objSchedulePTIDtlsJson in objJSon.ITR.ITR2.SchedulePTI.SchedulePTIDtls)
				{
					{
						var withBlock11 = objSchedulePTIDtlsJson;
						if (r >= sprPTI.Sheets[0].RowCount)
						{
							sprPTI.Sheets[0].RowCount += 1;
						}

						// The investment code, business name and PAN are read once per detail and
						// repeated in columns 0–2 of every row that detail produces.
						strInvCode = withBlock11.InvstmntCvrdUs115UA115UB;
						strBusinessName = withBlock11.BusinessName;
						strPAN = withBlock11.BusinessPAN;
						if (r >= sprPTI.Sheets[0].RowCount - 1)
						{
							sprPTI.Sheets[0].RowCount += 1;
						}

						// The layout used by every head: column 3 names the head, column 5 holds
						// the amount, column 7 the net income or loss, and column 8 the TDS.
						// Column 6 holds the fund's loss share only for house property and
						// capital-gains rows.
						if (!Information.IsNothing(withBlock11.IncFromHP) && Conversion.Val(withBlock11.IncFromHP.AmountOfInc) != 0)
						{
							sprPTI.Sheets[0].Cells[r, 0].Value = strInvCode;
							sprPTI.Sheets[0].Cells[r, 1].Text = strBusinessName;
							sprPTI.Sheets[0].Cells[r, 2].Text = strPAN;
							sprPTI.Sheets[0].Cells[r, 3].Text = "House Property";
							sprPTI.Sheets[0].Cells[r, 5].Text = Conversions.ToString(withBlock11.IncFromHP.AmountOfInc);
							sprPTI.Sheets[0].Cells[r, 6].Text = Conversions.ToString(withBlock11.IncFromHP.CurrYrLossShareByInvstFund);
							sprPTI.Sheets[0].Cells[r, 7].Text = Conversions.ToString(withBlock11.IncFromHP.NetIncomeLoss);
							sprPTI.Sheets[0].Cells[r, 8].Text = Conversions.ToString(withBlock11.IncFromHP.TDSAmount);
							r = Conversions.ToShort(r + 1);
						}

						// CapitalGainsPTI itself is dereferenced without a check, so every detail
						// must carry it even if its members are null.
						if (!Information.IsNothing(withBlock11.CapitalGainsPTI.STCG_Sec111A) && Conversion.Val(withBlock11.CapitalGainsPTI.STCG_Sec111A.AmountOfInc) != 0)
						{
							if (r >= sprPTI.Sheets[0].RowCount - 1)
							{
								sprPTI.Sheets[0].RowCount += 1;
							}

							sprPTI.Sheets[0].Cells[r, 0].Value = strInvCode;
							sprPTI.Sheets[0].Cells[r, 1].Text = strBusinessName;
							sprPTI.Sheets[0].Cells[r, 2].Text = strPAN;
							sprPTI.Sheets[0].Cells[r, 3].Text = "STCG_Sec111A";
							sprPTI.Sheets[0].Cells[r, 5].Text = Conversions.ToString(withBlock11.CapitalGainsPTI.STCG_Sec111A.AmountOfInc);
							sprPTI.Sheets[0].Cells[r, 6].Text = Conversions.ToString(withBlock11.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund);
							sprPTI.Sheets[0].Cells[r, 7].Text = Conversions.ToString(withBlock11.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss);
							sprPTI.Sheets[0].Cells[r, 8].Text = Conversions.ToString(withBlock11.CapitalGainsPTI.STCG_Sec111A.TDSAmount);
							r = Conversions.ToShort(r + 1);
						}

						// For the "Others" capital-gains heads the grid is grown before the amount
						// is tested. A zero amount can therefore still add a spare row, but it
						// writes nothing and does not advance r.
						if (!Information.IsNothing(withBlock11.CapitalGainsPTI.STCG_Others))
						{
							if (r >= sprPTI.Sheets[0].RowCount - 1)
							{
								sprPTI.Sheets[0].RowCount += 1;
							}

							if (Conversion.Val(withBlock11.CapitalGainsPTI.STCG_Others.AmountOfInc) != 0)
							{
								sprPTI.Sheets[0].Cells[r, 0].Value = strInvCode;
								sprPTI.Sheets[0].Cells[r, 1].Text = strBusinessName;
								sprPTI.Sheets[0].Cells[r, 2].Text = strPAN;
								sprPTI.Sheets[0].Cells[r, 3].Text = "STCG_Others";
								sprPTI.Sheets[0].Cells[r, 5].Text = Conversions.ToString(withBlock11.CapitalGainsPTI.STCG_Others.AmountOfInc);
								sprPTI.Sheets[0].Cells[r, 6].Text = Conversions.ToString(withBlock11.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund);
								sprPTI.Sheets[0].Cells[r, 7].Text = Conversions.ToString(withBlock11.CapitalGainsPTI.STCG_Others.NetIncomeLoss);
								sprPTI.Sheets[0].Cells[r, 8].Text = Conversions.ToString(withBlock11.CapitalGainsPTI.STCG_Others.TDSAmount);
								r = Conversions.ToShort(r + 1);
							}
						}

						if (!Information.IsNothing(withBlock11.CapitalGainsPTI.LTCG_Sec112A) && Conversion.Val(withBlock11.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc) != 0)
						{
							if (r >= sprPTI.Sheets[0].RowCount - 1)
							{
								sprPTI.Sheets[0].RowCount += 1;
							}

							sprPTI.Sheets[0].Cells[r, 0].Value = strInvCode;
							sprPTI.Sheets[0].Cells[r, 1].Text = strBusinessName;
							sprPTI.Sheets[0].Cells[r, 2].Text = strPAN;
							sprPTI.Sheets[0].Cells[r, 3].Text = "LTCG_Sec112A";
							sprPTI.Sheets[0].Cells[r, 5].Text = Conversions.ToString(withBlock11.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc);
							sprPTI.Sheets[0].Cells[r, 6].Text = Conversions.ToString(withBlock11.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund);
							sprPTI.Sheets[0].Cells[r, 7].Text = Conversions.ToString(withBlock11.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss);
							sprPTI.Sheets[0].Cells[r, 8].Text = Conversions.ToString(withBlock11.CapitalGainsPTI.LTCG_Sec112A.TDSAmount);
							r = Conversions.ToShort(r + 1);
						}

						if (!Information.IsNothing(withBlock11.CapitalGainsPTI.LTCG_Others))
						{
							if (r >= sprPTI.Sheets[0].RowCount - 1)
							{
								sprPTI.Sheets[0].RowCount += 1;
							}

							if (Conversion.Val(withBlock11.CapitalGainsPTI.LTCG_Others.AmountOfInc) != 0)
							{
								sprPTI.Sheets[0].Cells[r, 0].Value = strInvCode;
								sprPTI.Sheets[0].Cells[r, 1].Text = strBusinessName;
								sprPTI.Sheets[0].Cells[r, 2].Text = strPAN;
								sprPTI.Sheets[0].Cells[r, 3].Text = "LTCG_Others";
								sprPTI.Sheets[0].Cells[r, 5].Text = Conversions.ToString(withBlock11.CapitalGainsPTI.LTCG_Others.AmountOfInc);
								sprPTI.Sheets[0].Cells[r, 6].Text = Conversions.ToString(withBlock11.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund);
								sprPTI.Sheets[0].Cells[r, 7].Text = Conversions.ToString(withBlock11.CapitalGainsPTI.LTCG_Others.NetIncomeLoss);
								sprPTI.Sheets[0].Cells[r, 8].Text = Conversions.ToString(withBlock11.CapitalGainsPTI.LTCG_Others.TDSAmount);
								r = Conversions.ToShort(r + 1);
							}
						}

						// IncClmdPTI must be non-null for every detail, since its members are read
						// directly. The section 23FBB row has no loss-share column.
						if (!Information.IsNothing(withBlock11.IncClmdPTI.Sec23FBB) && Conversion.Val(withBlock11.IncClmdPTI.Sec23FBB.AmountOfInc) != 0)
						{
							if (r >= sprPTI.Sheets[0].RowCount - 1)
							{
								sprPTI.Sheets[0].RowCount += 1;
							}

							sprPTI.Sheets[0].Cells[r, 0].Value = strInvCode;
							sprPTI.Sheets[0].Cells[r, 1].Text = strBusinessName;
							sprPTI.Sheets[0].Cells[r, 2].Text = strPAN;
							sprPTI.Sheets[0].Cells[r, 3].Text = "Sec23FBB";
							sprPTI.Sheets[0].Cells[r, 5].Text = Conversions.ToString(withBlock11.IncClmdPTI.Sec23FBB.AmountOfInc);
							sprPTI.Sheets[0].Cells[r, 7].Text = Conversions.ToString(withBlock11.IncClmdPTI.Sec23FBB.NetIncomeLoss);
							sprPTI.Sheets[0].Cells[r, 8].Text = Conversions.ToString(withBlock11.IncClmdPTI.Sec23FBB.TDSAmount);
							r = Conversions.ToShort(r + 1);
						}

						// For the section B and C exempt rows, the amount is read from the nested
						// SecBCIncExmptDtl. That object must exist whenever its parent does.
						if (!Information.IsNothing(withBlock11.IncClmdPTI.SecBIncExmptDtl) && Conversion.Val(withBlock11.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0)
						{
							if (r >= sprPTI.Sheets[0].RowCount - 1)
							{
								sprPTI.Sheets[0].RowCount += 1;
							}

							sprPTI.Sheets[0].Cells[r, 0].Value = strInvCode;
							sprPTI.Sheets[0].Cells[r, 1].Text = strBusinessName;
							sprPTI.Sheets[0].Cells[r, 2].Text = strPAN;
							sprPTI.Sheets[0].Cells[r, 3].Text = "SectionBIncomeExmptDetails";
							// Column 4 is filled only for these two rows; it carries the section
							// code from the JSON.
							sprPTI.Sheets[0].Cells[r, 4].Text = withBlock11.IncClmdPTI.SecBIncExmptDtl.SectionCode;
							sprPTI.Sheets[0].Cells[r, 5].Text = Conversions.ToString(withBlock11.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
							sprPTI.Sheets[0].Cells[r, 7].Text = Conversions.ToString(withBlock11.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
							sprPTI.Sheets[0].Cells[r, 8].Text = Conversions.ToString(withBlock11.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
							r = Conversions.ToShort(r + 1);
						}

						if (!Information.IsNothing(withBlock11.IncClmdPTI.SecCIncExmptDtl) && Conversion.Val(withBlock11.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0)
						{
							if (r >= sprPTI.Sheets[0].RowCount - 1)
							{
								sprPTI.Sheets[0].RowCount += 1;
							}

							sprPTI.Sheets[0].Cells[r, 0].Value = strInvCode;
							sprPTI.Sheets[0].Cells[r, 1].Text = strBusinessName;
							sprPTI.Sheets[0].Cells[r, 2].Text = strPAN;
							sprPTI.Sheets[0].Cells[r, 3].Text = "SectionCIncomeExmptDetails";
							sprPTI.Sheets[0].Cells[r, 4].Text = withBlock11.IncClmdPTI.SecCIncExmptDtl.SectionCode;
							sprPTI.Sheets[0].Cells[r, 5].Text = Conversions.ToString(withBlock11.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
							sprPTI.Sheets[0].Cells[r, 7].Text = Conversions.ToString(withBlock11.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
							sprPTI.Sheets[0].Cells[r, 8].Text = Conversions.ToString(withBlock11.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
							r = Conversions.ToShort(r + 1);
						}

						// Dividend and other-source rows, like the exempt rows, leave column 6
						// empty.
						if (!Information.IsNothing(withBlock11.OS_Dividend) && Conversion.Val(withBlock11.OS_Dividend.AmountOfInc) != 0)
						{
							if (r >= sprPTI.Sheets[0].RowCount - 1)
							{
								sprPTI.Sheets[0].RowCount += 1;
							}

							sprPTI.Sheets[0].Cells[r, 0].Value = strInvCode;
							sprPTI.Sheets[0].Cells[r, 1].Text = strBusinessName;
							sprPTI.Sheets[0].Cells[r, 2].Text = strPAN;
							sprPTI.Sheets[0].Cells[r, 3].Text = "Dividend";
							sprPTI.Sheets[0].Cells[r, 5].Text = Conversions.ToString(withBlock11.OS_Dividend.AmountOfInc);
							sprPTI.Sheets[0].Cells[r, 7].Text = Conversions.ToString(withBlock11.OS_Dividend.NetIncomeLoss);
							sprPTI.Sheets[0].Cells[r, 8].Text = Conversions.ToString(withBlock11.OS_Dividend.TDSAmount);
							r = Conversions.ToShort(r + 1);
						}

						if (!Information.IsNothing(withBlock11.OS_Others) && Conversion.Val(withBlock11.OS_Others.AmountOfInc) != 0)
						{
							if (r >= sprPTI.Sheets[0].RowCount - 1)
							{
								sprPTI.Sheets[0].RowCount += 1;
							}

							sprPTI.Sheets[0].Cells[r, 0].Value = strInvCode;
							sprPTI.Sheets[0].Cells[r, 1].Text = strBusinessName;
							sprPTI.Sheets[0].Cells[r, 2].Text = strPAN;
							sprPTI.Sheets[0].Cells[r, 3].Text = "Others";
							sprPTI.Sheets[0].Cells[r, 5].Text = Conversions.ToString(withBlock11.OS_Others.AmountOfInc);
							sprPTI.Sheets[0].Cells[r, 7].Text = Conversions.ToString(withBlock11.OS_Others.NetIncomeLoss);
							sprPTI.Sheets[0].Cells[r, 8].Text = Conversions.ToString(withBlock11.OS_Others.TDSAmount);
							r = Conversions.ToShort(r + 1);
						}
					}
				}
			}

			// Both handlers are called with null sender and arguments after every schedule is
			// loaded. They run even when Schedule PTI or Schedule EI was absent, so they must cope
			// with null arguments and with grids left unchanged.
			sprPTI_Change(null, null);
			sprOtherExemptDetails_Change(null, null);
		}
	}
