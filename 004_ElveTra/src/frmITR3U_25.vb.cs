/*
 * Copies a parsed ITR-3 return object into this form's controls. ImportScheduleTDS fills the
 * advance-tax, salary TDS, non-salary TDS, TDS3 and TCS spreadsheets one row per list entry and
 * then sets each schedule's total text box. It next fills the ESOP text boxes, a fixed four-row
 * ESOP sheet, and the dtESOP table with one row per ESOP event. ImportVerification fills the
 * verification fields, the capacity combo and the optional return-preparer fields. Each schedule
 * and nested list is checked for Nothing first, so a missing section leaves its controls exactly
 * as they were.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data;
using FarPoint.Win.Spread;
using static BriteRex.API21.ITR3U_25MainJson.ITRJSon;
namespace ElveTra
{
	public partial class frmITR3U_25
	{
		/// <summary>
		/// Each schedule uses one pattern: skip the block if the schedule is Nothing, otherwise
		/// write list entries to consecutive rows from row 0, then copy the total stored in the
		/// JSON. The totals are copied, not summed from the rows. The ITR3 argument is read but
		/// never reassigned here.
		/// </summary>
		private void ImportScheduleTDS(ref ITR3JSon ITR3)
		{
			
			// J is the sheet row index for the current list; it is set back to 0 before each later
			// schedule.
			int J = 0;
			
			if (Information.IsNothing(ITR3.ScheduleIT))
			{
			}
			else
			{
				
				if (Information.IsNothing(ITR3.ScheduleIT.TaxPayment))
				{
				}
				else
				{
					foreach (var SchITTax in ITR3.ScheduleIT.TaxPayment)
					{
						// This grows the sheet so one row always stays free below the last written
						// row. Starting from RowCount 1: J=0 gives 0 >= 0, so RowCount becomes 2
						// and row 0 is written. Then J=1 gives 1 >= 1, so RowCount becomes 3.
						// After n entries the sheet has at least n+1 rows.
						if (J >= sprAdvanceTax_Sheet1.RowCount - 1)
						{
							sprAdvanceTax_Sheet1.RowCount++;
						}
						// When PaymentType is Nothing, column 0 is not written, so the cell keeps
						// whatever text it already had.
						if (!Information.IsNothing(SchITTax.PaymentType))
						{
							sprAdvanceTax_Sheet1.Cells[J, 0].Text = SchITTax.PaymentType;
						}
						sprAdvanceTax_Sheet1.Cells[J, 1].Text = SchITTax.BSRCode;
						// Only values that Information.IsDate accepts are reformatted as
						// dd/MM/yyyy. Anything else, including Nothing, clears the cell rather
						// than leaving old text.
						if (Information.IsDate(SchITTax.DateDep))
						{
							sprAdvanceTax_Sheet1.Cells[J, 2].Text = Strings.Format(Conversions.ToDate(SchITTax.DateDep), "dd/MM/yyyy");
						}
						else
						{
							sprAdvanceTax_Sheet1.Cells[J, 2].Text = "";
						}
						sprAdvanceTax_Sheet1.Cells[J, 3].Text = Conversions.ToString(SchITTax.SrlNoOfChaln);
						// The amount is assigned through Value rather than Text, so the cell
						// receives the raw object and its own cell type controls the display.
						sprAdvanceTax_Sheet1.Cells[J, 4].Value = SchITTax.Amt;
						J += 1;
					}
				}
				// The total is taken from TotalTaxPayments in the JSON. It is written even when
				// TaxPayment is Nothing and no rows were filled.
				txtTotalAdvanceTax.Text = Conversions.ToString(ITR3.ScheduleIT.TotalTaxPayments);
			}
			
			if (Information.IsNothing(ITR3.ScheduleTDS1))
			{
			}
			else
			{
				// The reset sits inside this else branch. If ScheduleTDS1 is missing, J keeps its
				// value until the unconditional reset before ScheduleTDS2.
				J = 0;
				
				if (Information.IsNothing(ITR3.ScheduleTDS1.TDSonSalary))
				{
				}
				else
				{
					foreach (var SchTDSSal in ITR3.ScheduleTDS1.TDSonSalary)
					{
						if (J >= sprTDS16_Sheet1.RowCount - 1)
						{
							sprTDS16_Sheet1.RowCount++;
						}
						// Each TDSonSalary entry is expected to carry
						// EmployerOrDeductorOrCollectDetl, because its members are read without a
						// Nothing check.
						sprTDS16_Sheet1.Cells[J, 0].Text = SchTDSSal.EmployerOrDeductorOrCollectDetl.TAN;
						sprTDS16_Sheet1.Cells[J, 1].Text = SchTDSSal.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
						sprTDS16_Sheet1.Cells[J, 2].Value = SchTDSSal.IncChrgSal;
						sprTDS16_Sheet1.Cells[J, 3].Value = SchTDSSal.TotalTDSSal;
						J += 1;
					}
				}
				txtTotalTDS16.Text = Conversions.ToString(ITR3.ScheduleTDS1.TotalTDSonSalaries);
			}
			
			J = 0;
			
			if (Information.IsNothing(ITR3.ScheduleTDS2))
			{
			}
			else
			{
				
				if (Information.IsNothing(ITR3.ScheduleTDS2.TDSOthThanSalaryDtls))
				{
				}
				else
				{
					foreach (var SchTDSOthSal in ITR3.ScheduleTDS2.TDSOthThanSalaryDtls)
					{
						if (J >= sprTDS16A_Sheet1.RowCount - 1)
						{
							sprTDS16A_Sheet1.RowCount++;
						}
						// The credit code maps to a display label. CompareString with false does a
						// binary, case-sensitive compare, so "s" or any other value gives an empty
						// cell.
						if (Operators.CompareString(SchTDSOthSal.TDSCreditName, "S", false) == 0)
						{
							sprTDS16A_Sheet1.Cells[J, 0].Text = "S - Self";
						}
						else if (Operators.CompareString(SchTDSOthSal.TDSCreditName, "O", false) == 0)
						{
							sprTDS16A_Sheet1.Cells[J, 0].Text = "O - Other PAN";
						}
						else
						{
							sprTDS16A_Sheet1.Cells[J, 0].Text = "";
						}
						sprTDS16A_Sheet1.Cells[J, 1].Text = SchTDSOthSal.PANofOtherPerson;
						sprTDS16A_Sheet1.Cells[J, 2].Text = Conversions.ToString(SchTDSOthSal.AadhaarOfOtherPerson);
						sprTDS16A_Sheet1.Cells[J, 3].Text = SchTDSOthSal.TANOfDeductor;
						// The year is written only when it is present and Conversion.Val reads a
						// positive number from it. For example, "2023" is written, while "0" or a
						// non-numeric string leaves column 4 untouched.
						if (!Information.IsNothing(SchTDSOthSal.DeductedYr) && Conversion.Val(SchTDSOthSal.DeductedYr) > 0)
						{
							sprTDS16A_Sheet1.Cells[J, 4].Text = Conversions.ToString(SchTDSOthSal.DeductedYr);
						}
						sprTDS16A_Sheet1.Cells[J, 5].Text = Conversions.ToString(SchTDSOthSal.BroughtFwdTDSAmt);
						sprTDS16A_Sheet1.Cells[J, 6].Text = Conversions.ToString(SchTDSOthSal.TaxDeductCreditDtls.TaxDeductedOwnHands);
						sprTDS16A_Sheet1.Cells[J, 7].Text = Conversions.ToString(SchTDSOthSal.TaxDeductCreditDtls.TaxDeductedIncome);
						sprTDS16A_Sheet1.Cells[J, 8].Text = Conversions.ToString(SchTDSOthSal.TaxDeductCreditDtls.TaxDeductedTDS);
						sprTDS16A_Sheet1.Cells[J, 9].Text = Conversions.ToString(SchTDSOthSal.TaxDeductCreditDtls.TaxClaimedOwnHands);
						sprTDS16A_Sheet1.Cells[J, 10].Text = Conversions.ToString(SchTDSOthSal.TaxDeductCreditDtls.TaxClaimedIncome);
						sprTDS16A_Sheet1.Cells[J, 11].Text = Conversions.ToString(SchTDSOthSal.TaxDeductCreditDtls.TaxClaimedTDS);
						sprTDS16A_Sheet1.Cells[J, 12].Text = SchTDSOthSal.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
						sprTDS16A_Sheet1.Cells[J, 13].Text = Conversions.ToString(SchTDSOthSal.GrossAmount);
						// HeadOfIncome and, at column 16, TDSSection go through Value, so the cell
						// type decides how the raw value appears. The other columns receive
						// converted strings.
						sprTDS16A_Sheet1.Cells[J, 14].Value = SchTDSOthSal.HeadOfIncome;
						sprTDS16A_Sheet1.Cells[J, 15].Text = Conversions.ToString(SchTDSOthSal.AmtCarriedFwd);
						sprTDS16A_Sheet1.Cells[J, 16].Value = SchTDSOthSal.TDSSection;
						J += 1;
					}
				}
				// This copies the JSON's TotalTDSonOthThanSals and does not add up columns of the
				// rows just written.
				txtTDS16A.Text = Conversions.ToString(ITR3.ScheduleTDS2.TotalTDSonOthThanSals);
			}
			
			J = 0;
			
			if (Information.IsNothing(ITR3.ScheduleTDS3))
			{
			}
			else
			{
				
				if (Information.IsNothing(ITR3.ScheduleTDS3.TDS3onOthThanSalDtls))
				{
				}
				else
				{
					// This loop fills sprTDS26QB with the same seventeen-column layout and
					// credit-code mapping as the non-salary sheet. Here DeductedYr is written
					// unconditionally.
					foreach (var SchTDSSellerTen in ITR3.ScheduleTDS3.TDS3onOthThanSalDtls)
					{
						if (J >= sprTDS26QB_Sheet1.RowCount - 1)
						{
							sprTDS26QB_Sheet1.RowCount++;
						}
						// The codes are compared case-sensitively; any value other than "S" or "O"
						// blanks column 0.
						if (Operators.CompareString(SchTDSSellerTen.TDSCreditName, "S", false) == 0)
						{
							sprTDS26QB_Sheet1.Cells[J, 0].Text = "S - Self";
						}
						else if (Operators.CompareString(SchTDSSellerTen.TDSCreditName, "O", false) == 0)
						{
							sprTDS26QB_Sheet1.Cells[J, 0].Text = "O - Other PAN";
						}
						else
						{
							sprTDS26QB_Sheet1.Cells[J, 0].Text = "";
						}
						sprTDS26QB_Sheet1.Cells[J, 1].Text = SchTDSSellerTen.PANofOtherPerson;
						sprTDS26QB_Sheet1.Cells[J, 2].Text = SchTDSSellerTen.AadhaarOfOtherPerson;
						sprTDS26QB_Sheet1.Cells[J, 3].Text = SchTDSSellerTen.PANOfBuyerTenant;
						sprTDS26QB_Sheet1.Cells[J, 4].Text = Conversions.ToString(SchTDSSellerTen.DeductedYr);
						sprTDS26QB_Sheet1.Cells[J, 5].Text = Conversions.ToString(SchTDSSellerTen.BroughtFwdTDSAmt);
						sprTDS26QB_Sheet1.Cells[J, 6].Text = Conversions.ToString(SchTDSSellerTen.TaxDeductCreditDtls.TaxDeductedOwnHands);
						sprTDS26QB_Sheet1.Cells[J, 7].Text = Conversions.ToString(SchTDSSellerTen.TaxDeductCreditDtls.TaxDeductedTDS);
						sprTDS26QB_Sheet1.Cells[J, 8].Text = Conversions.ToString(SchTDSSellerTen.TaxDeductCreditDtls.TaxDeductedTDS);
						sprTDS26QB_Sheet1.Cells[J, 9].Text = Conversions.ToString(SchTDSSellerTen.TaxDeductCreditDtls.TaxClaimedOwnHands);
						sprTDS26QB_Sheet1.Cells[J, 10].Text = Conversions.ToString(SchTDSSellerTen.TaxDeductCreditDtls.TaxClaimedIncome);
						sprTDS26QB_Sheet1.Cells[J, 11].Text = Conversions.ToString(SchTDSSellerTen.TaxDeductCreditDtls.TaxClaimedTDS);
						sprTDS26QB_Sheet1.Cells[J, 12].Text = SchTDSSellerTen.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
						sprTDS26QB_Sheet1.Cells[J, 13].Text = Conversions.ToString(SchTDSSellerTen.GrossAmount);
						sprTDS26QB_Sheet1.Cells[J, 14].Value = SchTDSSellerTen.HeadOfIncome;
						sprTDS26QB_Sheet1.Cells[J, 15].Text = Conversions.ToString(SchTDSSellerTen.AmtCarriedFwd);
						sprTDS26QB_Sheet1.Cells[J, 16].Value = SchTDSSellerTen.TDSSection;
						J += 1;
					}
				}
				// The sheet total comes from TotalTDS3OnOthThanSal in the JSON.
				txtSellerTDS.Text = Conversions.ToString(ITR3.ScheduleTDS3.TotalTDS3OnOthThanSal);
			}
			
			J = 0;
			
			if (Information.IsNothing(ITR3.ScheduleTCS))
			{
			}
			else
			{
				
				if (Information.IsNothing(ITR3.ScheduleTCS.TCS))
				{
				}
				else
				{
					foreach (var SchTCS in ITR3.ScheduleTCS.TCS)
					{
						if (J >= sprTCS_Sheet1.RowCount - 1)
						{
							sprTCS_Sheet1.RowCount++;
						}
						// TCS owner codes are "1" and "2". Unlike the TDS sheets, any other code
						// leaves column 0 unwritten instead of blanking it.
						if (Operators.CompareString(SchTCS.TCSCreditOwner, "1", false) == 0)
						{
							sprTCS_Sheet1.Cells[J, 0].Text = "1 - Self";
						}
						else if (Operators.CompareString(SchTCS.TCSCreditOwner, "2", false) == 0)
						{
							sprTCS_Sheet1.Cells[J, 0].Text = "2 - Spouse or Other Person";
						}
						sprTCS_Sheet1.Cells[J, 1].Text = SchTCS.EmployerOrDeductorOrCollectTAN;
						sprTCS_Sheet1.Cells[J, 2].Text = SchTCS.PANOfSpouseOrOthrPrsn;
						// This guarded write is followed by an unconditional write of the same
						// cell. Column 3 therefore always ends up holding
						// Conversions.ToString(DeductedYr).
						if (!Information.IsNothing(SchTCS.DeductedYr) && Conversion.Val(SchTCS.DeductedYr) > 0)
						{
							sprTCS_Sheet1.Cells[J, 3].Text = Conversions.ToString(SchTCS.DeductedYr);
						}
						sprTCS_Sheet1.Cells[J, 3].Text = Conversions.ToString(SchTCS.DeductedYr);
						sprTCS_Sheet1.Cells[J, 4].Text = Conversions.ToString(SchTCS.BroughtFwdTDSAmt);
						// TCSCurrFYDtls is read without a Nothing check, while
						// TCSClaimedThisYearDtls below is checked.
						sprTCS_Sheet1.Cells[J, 5].Value = SchTCS.TCSCurrFYDtls.TCSAmtCollOwnHand;
						sprTCS_Sheet1.Cells[J, 6].Value = SchTCS.TCSCurrFYDtls.TCSAmtCollSpouseOrOthrHand;
						// Claimed-this-year details are optional at two levels. Columns 7–9 are
						// written only if the details exist, and columns 8–9 only if the
						// other-hands part also exists.
						if (!Information.IsNothing(SchTCS.TCSClaimedThisYearDtls))
						{
							sprTCS_Sheet1.Cells[J, 7].Value = SchTCS.TCSClaimedThisYearDtls.TCSAmtCollOwnHand;
							if (!Information.IsNothing(SchTCS.TCSClaimedThisYearDtls.TCSAmtCollOthrHands))
							{
								sprTCS_Sheet1.Cells[J, 8].Value = SchTCS.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TCSAmtCollSpouseOrOthrHand;
								sprTCS_Sheet1.Cells[J, 9].Text = SchTCS.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfSpouseOrOthrPrsn;
							}
						}
						sprTCS_Sheet1.Cells[J, 10].Value = SchTCS.AmtCarriedFwd;
						J += 1;
					}
				}
				// The TCS total is copied from TotalSchTCS.
				txtTotalTCS.Text = Conversions.ToString(ITR3.ScheduleTCS.TotalSchTCS);
			}
			
			if (Information.IsNothing(ITR3.ScheduleESOP))
			{
			}
			else
			{
				// The start-up PAN and DPIIT number are set whenever ScheduleESOP exists, whether
				// or not any year block is present.
				txtESOPPan.Text = ITR3.ScheduleESOP.PanofStartUp;
				txtESOPDpiit.Text = ITR3.ScheduleESOP.DPIITRegNo;
				
				if (Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2122_Type))
				{
				}
				else
				{
					// Each assessment-year block has a fixed sheet row: 2122 goes to row 0, 2223
					// to row 1, 2324 to row 2 and 2425 to row 3. Column 5 of the ESOP sheet is not
					// written anywhere in this method.
					sprESOP_Sheet1.Cells[0, 0].Text = ITR3.ScheduleESOP.ScheduleESOP2122_Type.AssessmentYear;
					sprESOP_Sheet1.Cells[0, 1].Value = ITR3.ScheduleESOP.ScheduleESOP2122_Type.TaxDeferredBFEarlierAY;
					
					if (Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls))
					{
					}
					else
					{
						sprESOP_Sheet1.Cells[0, 2].Value = ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.SecurityType;
						sprESOP_Sheet1.Cells[0, 3].Value = ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.CeasedEmployee;
						// The ceasing date is written only if it parses as a date. Otherwise
						// column 4 keeps its previous content.
						if (Information.IsDate(ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.DateOfCeasing))
						{
							sprESOP_Sheet1.Cells[0, 4].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
						}
						
						if (Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
						{
						}
						else
						{
							// Event entries go into the dtESOP table, not into the sheet. Each row
							// is tagged with the assessee number and AY from TPITRMod1 and the
							// fixed text "ITR-3". Rows are appended, so calling the import again
							// adds further rows.
							foreach (var list in ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
							{
								DataRow dRow = dtESOP.NewRow();
								dRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								dRow["AY"] = TPITRMod1.strAY;
								// If the event date does not parse, Col2 is not set and the new
								// row keeps the column's default value.
								if (Information.IsDate(list.Date))
								{
									dRow["Col2"] = Strings.Format(Conversions.ToDate(list.Date), "dd/MM/yyyy");
								}
								dRow["Col3"] = list.TaxAttributedAmt;
								dRow["ITRType"] = "ITR-3";
								
								dtESOP.Rows.Add(dRow);
							}
							
							// Tax payable and balance carried forward are written only when the
							// event list exists. If the list is Nothing, columns 6 and 7 of this
							// row stay as they were.
							sprESOP_Sheet1.Cells[0, 6].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2122_Type.TaxPayableCurrentAY);
							sprESOP_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2122_Type.BalanceTaxCF);
						}
					}
				}
				
				// This block repeats the 2122 logic against row 1, sending its events to the same
				// dtESOP table.
				if (Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2223_Type))
				{
				}
				else
				{
					sprESOP_Sheet1.Cells[1, 0].Text = ITR3.ScheduleESOP.ScheduleESOP2223_Type.AssessmentYear;
					sprESOP_Sheet1.Cells[1, 1].Value = ITR3.ScheduleESOP.ScheduleESOP2223_Type.TaxDeferredBFEarlierAY;
					
					if (Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls))
					{
					}
					else
					{
						sprESOP_Sheet1.Cells[1, 2].Value = ITR3.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.SecurityType;
						sprESOP_Sheet1.Cells[1, 3].Value = ITR3.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.CeasedEmployee;
						if (Information.IsDate(ITR3.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.DateOfCeasing))
						{
							sprESOP_Sheet1.Cells[1, 4].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
						}
						
						if (Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
						{
						}
						else
						{
							foreach (var list in ITR3.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
							{
								DataRow dRow = dtESOP.NewRow();
								dRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								dRow["AY"] = TPITRMod1.strAY;
								if (Information.IsDate(list.Date))
								{
									dRow["Col2"] = Strings.Format(Conversions.ToDate(list.Date), "dd/MM/yyyy");
								}
								dRow["Col3"] = list.TaxAttributedAmt;
								dRow["ITRType"] = "ITR-3";
								
								dtESOP.Rows.Add(dRow);
							}
							
							sprESOP_Sheet1.Cells[1, 6].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2223_Type.TaxPayableCurrentAY);
							sprESOP_Sheet1.Cells[1, 7].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2223_Type.BalanceTaxCF);
						}
					}
				}
				
				// This block repeats the same logic against row 2.
				if (Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2324_Type))
				{
				}
				else
				{
					sprESOP_Sheet1.Cells[2, 0].Text = ITR3.ScheduleESOP.ScheduleESOP2324_Type.AssessmentYear;
					sprESOP_Sheet1.Cells[2, 1].Value = ITR3.ScheduleESOP.ScheduleESOP2324_Type.TaxDeferredBFEarlierAY;
					
					if (Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls))
					{
					}
					else
					{
						sprESOP_Sheet1.Cells[2, 2].Value = ITR3.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.SecurityType;
						sprESOP_Sheet1.Cells[2, 3].Value = ITR3.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.CeasedEmployee;
						if (Information.IsDate(ITR3.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.DateOfCeasing))
						{
							sprESOP_Sheet1.Cells[2, 4].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
						}
						
						if (Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
						{
						}
						else
						{
							foreach (var list in ITR3.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
							{
								DataRow dRow = dtESOP.NewRow();
								dRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								dRow["AY"] = TPITRMod1.strAY;
								if (Information.IsDate(list.Date))
								{
									dRow["Col2"] = Strings.Format(Conversions.ToDate(list.Date), "dd/MM/yyyy");
								}
								dRow["Col3"] = list.TaxAttributedAmt;
								dRow["ITRType"] = "ITR-3";
								
								dtESOP.Rows.Add(dRow);
							}
							
							sprESOP_Sheet1.Cells[2, 6].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2324_Type.TaxPayableCurrentAY);
							sprESOP_Sheet1.Cells[2, 7].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2324_Type.BalanceTaxCF);
						}
					}
				}
				
				// Row 3 receives only the assessment year and BalanceTaxCF, with the balance
				// placed in column 6.
				if (Information.IsNothing(ITR3.ScheduleESOP.ScheduleESOP2425_Type))
				{
				}
				else
				{
					sprESOP_Sheet1.Cells[3, 0].Text = ITR3.ScheduleESOP.ScheduleESOP2425_Type.AssessmentYear;
					sprESOP_Sheet1.Cells[3, 6].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2425_Type.BalanceTaxCF);
				}
			}
			
		}
		
		/// <summary>
		/// Unlike ImportScheduleTDS, this method reads Verification and its Declaration without a
		/// Nothing check. Both must be present, or a NullReferenceException is thrown before any
		/// control is set.
		/// </summary>
		private void ImportVerification(ref ITR3JSon ITR3)
		{
			txtFullName.Text = ITR3.Verification.Declaration.AssesseeVerName;
			txtFatherName.Text = ITR3.Verification.Declaration.FatherName;
			txtVerificationPAN.Text = ITR3.Verification.Declaration.AssesseeVerPAN;
			// The form date is filled only when the verification date parses. Otherwise
			// mskFormDate keeps its current text.
			if (Information.IsDate(ITR3.Verification.Date))
			{
				mskFormDate.Text = Strings.Format(Conversions.ToDate(ITR3.Verification.Date), "dd/MM/yyyy");
			}
			txtVerificationCity.Text = ITR3.Verification.Place;
			// The ?? "" turns a Nothing capacity into an empty string, which matches no case. The
			// codes S, R, K and A select combo indices 0 to 3. Any other value leaves
			// cboCapacity's current selection unchanged.
			switch (ITR3.Verification.Capacity ?? "")
			{
				case "S":
					cboCapacity.SelectedIndex = 0;
					break;
				case "R":
					cboCapacity.SelectedIndex = 1;
					break;
				case "K":
					cboCapacity.SelectedIndex = 2;
					break;
				case "A":
					cboCapacity.SelectedIndex = 3;
					break;
			}
			
			// The return-preparer section is optional; when it is Nothing, the three preparer text
			// boxes are left untouched.
			if (!Information.IsNothing(ITR3.TaxReturnPreparer))
			{
				txtTRPIDNo.Text = ITR3.TaxReturnPreparer.IdentificationNoOfTRP;
				txtTRPName.Text = ITR3.TaxReturnPreparer.NameOfTRP;
				// The reimbursement amount is converted to text with Conversions.ToString before
				// it is placed in txtTRPAmount.
				txtTRPAmount.Text = Conversions.ToString(ITR3.TaxReturnPreparer.ReImbFrmGov);
			}
			
			
		}
	}
}
