/*
 * Copies the salary and house-property schedules of a parsed ITR3 JSON object into the form's
 * spread sheets and text boxes. ImportScheduleS writes one main-sheet row per employer, then
 * appends child rows to the detail sheets and to the 89A DataTable, each linked back to its
 * employer by the 1-based employer number; it then fills the exempt-allowance sheet and the salary
 * totals. ImportScheduleHP gives each property its own column of the house-property sheet and
 * calls HPAdvanceNext when no column is left. It also writes co-owner, tenant and loan-interest
 * rows, keyed by the 1-based property number, to their own sheets. Both methods add sheet rows one
 * at a time as needed, and the HP import ends by raising sprHouseProperty_Change whether or not
 * any property data was present.
 */
using System;
using System.ComponentModel;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using System.Data;
using BriteRex.API21;
using ElveTra;
using Newtonsoft.Json;
using FarPoint.Win.Spread;
using FarPoint.Win;
using MySql.Data.MySqlClient;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Support.UI;

namespace ElveTra
{
	public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
		/// <summary>
		/// Fills the salary sheets from ScheduleS; the ref parameter is only read here.
		/// </summary>
		private void ImportScheduleS(ref ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
			// Row is both the main-sheet row and the employer index. Because it is a short,
			// Convert.ToInt16 throws OverflowException if it would pass 32767.
			short Row = 0;
			short ChildRow;
			// Both ScheduleS and its Salaries list must be present. Otherwise nothing is imported,
			// including the exempt allowances and the salary totals further down.
			if (!Information.IsNothing(ITR3.ScheduleS) && !Information.IsNothing(ITR3.ScheduleS.Salaries))
			{
                foreach (ITR3U_25MainJson.ITRJSon.ScheduleSJson.SalariesJson Salaries in ITR3.ScheduleS.Salaries)
				{
					// Grows the main sheet only once Row is past the last index. For example, with
					// RowCount 5, Row 5 passes 5 > 4, so RowCount becomes 6 before row 5 is
					// written.
					if (Row > sprSalary_Sheet1.RowCount - 1)
					{
						sprSalary_Sheet1.RowCount += 1;
					}

                    sprSalary_Sheet1.Cells[Row, 0].Text = Salaries.NameOfEmployer;
                    // Columns are not filled in order; the employer category goes in column 13,
                    // next to the address columns 14 to 17.
                    sprSalary_Sheet1.Cells[Row, 13].Value = clsITRItems.EmployerCategory(Salaries.NatureOfEmployment);
                    sprSalary_Sheet1.Cells[Row, 1].Value = Salaries.TANofEmployer;
                    sprSalary_Sheet1.Cells[Row, 14].Text = Salaries.AddressDetail.AddrDetail;
                    sprSalary_Sheet1.Cells[Row, 15].Text = Salaries.AddressDetail.CityOrTownOrDistrict;
                    sprSalary_Sheet1.Cells[Row, 16].Text = TPITRMod1.DecodeState(Salaries.AddressDetail.StateCode);
                    sprSalary_Sheet1.Cells[Row, 17].Text = Conversions.ToString(Salaries.AddressDetail.PinCode);

					// A ZipCode, when present, replaces the pin code just written to column 17, so
					// one cell holds whichever of the two applies.
					if(!Information.IsNothing(Salaries.AddressDetail.ZipCode))
					{ 
                    sprSalary_Sheet1.Cells[Row, 17].Text = Salaries.AddressDetail.ZipCode;
					}
                    sprSalary_Sheet1.Cells[Row, 12].Text = Conversions.ToString(Salaries.Salarys.GrossSalary);
                    sprSalary_Sheet1.Cells[Row, 2].Text = Conversions.ToString(Salaries.Salarys.Salary);
                    sprSalary_Sheet1.Cells[Row, 8].Text = Conversions.ToString(Salaries.Salarys.IncomeNotified89A);
                    sprSalary_Sheet1.Cells[Row, 10].Text = Conversions.ToString(Salaries.Salarys.IncomeNotifiedOther89A);
                    sprSalary_Sheet1.Cells[Row, 11].Text = Conversions.ToString(Salaries.Salarys.IncomeNotifiedPrYr89A);

					
					// Each 89A entry becomes its own DataRow in dtSal_89A rather than a sheet
					// cell. The row is stamped with the current assessee and AY and takes its
					// description from the Tag of salary column 8.
					if(!Information.IsNothing(Salaries.Salarys.IncomeNotified89AType))
                    {
						foreach(ITR3U_25MainJson.ITRJSon.IncomeNotified89ATypeJson IncomeNotified89AType in Salaries.Salarys.IncomeNotified89AType)
                        {

							// IncomeNotified89AType
							DataRow dr = dtSal_89A.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = sprSalary_Sheet1.Columns[8].Tag;
							// Col1 links the row to its employer: the first employer (Row 0) is
							// stored as 1.
							dr["Col1"] = Row + 1;
							dr["Col2"] = clsITRItems.Get89ACountry(IncomeNotified89AType.NOT89ACountrycode);
							dr["Col3"] = IncomeNotified89AType.NOT89AAmount;
							dtSal_89A.Rows.Add(dr);

                        }
					}

					ChildRow = Convert.ToInt16(sprSal172_Sheet1.NonEmptyRowCount);
					
					if(!Information.IsNothing(Salaries.Salarys.NatureOfSalary))
                    {
						// Starts at NonEmptyRowCount, so detail rows written for earlier employers
						// are kept and the new ones are appended after them.
						ChildRow = Convert.ToInt16(sprsal171_Sheet1.NonEmptyRowCount);

						foreach (ITR3U_25MainJson.ITRJSon.ScheduleSJson.SalariesJson.NatureOfSalaryJson.NatureOfSalaryDtlsTypeJson OthersIncDtls in Salaries.Salarys.NatureOfSalary.OthersIncDtls)
						{
							// Unlike the main sheet, this test grows the sheet while the target is
							// the last row, keeping a spare empty row at the end. For example,
							// RowCount 3 and ChildRow 2 gives 2 >= 2, so RowCount becomes 4 and
							// row 3 stays empty.
							if (ChildRow >= sprsal171_Sheet1.RowCount - 1)
							{
								sprsal171_Sheet1.RowCount += 1;
							}

							// Column 0 holds the 1-based employer number, which ties each detail
							// row to its main-sheet row.
							sprsal171_Sheet1.Cells[ChildRow, 0].Value = Row + 1;
							sprsal171_Sheet1.Cells[ChildRow, 1].Value = OthersIncDtls.NatureDesc;
							sprsal171_Sheet1.Cells[ChildRow, 3].Text = OthersIncDtls.OthNatOfInc;
							sprsal171_Sheet1.Cells[ChildRow, 2].Value = OthersIncDtls.OthAmount;
							ChildRow = Convert.ToInt16(ChildRow + 1);

						}

                    }

                    sprSalary_Sheet1.Cells[Row, 4].Text = Conversions.ToString(Salaries.Salarys.ValueOfPerquisites);
					// Perquisite rows are also appended after whatever is already in sprSal172,
					// following the same pattern as the other detail sheets.
					ChildRow = Convert.ToInt16(sprSal172_Sheet1.NonEmptyRowCount);

					if(!Information.IsNothing(Salaries.Salarys.NatureOfPerquisites))
                    {
						foreach (ITR3U_25MainJson.ITRJSon.ScheduleSJson.SalariesJson.NatureOfPerquisitesJson.OthersIncDtlsJson OthersIncDtls in Salaries.Salarys.NatureOfPerquisites.OthersIncDtls)
                        {
							if (ChildRow >= sprSal172_Sheet1.RowCount - 1)
							{
								sprSal172_Sheet1.RowCount += 1;
							}

							sprSal172_Sheet1.Cells[ChildRow, 0].Value = Row + 1;
							sprSal172_Sheet1.Cells[ChildRow, 1].Value = OthersIncDtls.NatureDesc;
							sprSal172_Sheet1.Cells[ChildRow, 3].Text = OthersIncDtls.OthNatOfInc;
							sprSal172_Sheet1.Cells[ChildRow, 2].Value = OthersIncDtls.OthAmount;
							ChildRow = Convert.ToInt16(ChildRow + 1);
						}
                    }

                    sprSalary_Sheet1.Cells[Row, 6].Text = Conversions.ToString(Salaries.Salarys.ProfitsinLieuOfSalary);
					ChildRow = Convert.ToInt16(sprSal173_Sheet1.NonEmptyRowCount);
					
					// Both the perquisite-in-lieu object and its detail list must be present
					// before any row is written.
					if(!Information.IsNothing(Salaries.Salarys.NatureOfProfitInLieuOfSalary) && !Information.IsNothing(Salaries.Salarys.NatureOfProfitInLieuOfSalary.OthersIncDtls))
                    {
						foreach(ITR3U_25MainJson.ITRJSon.ScheduleSJson.SalariesJson.NatureOfProfitInLieuOfSalaryJson.NatureOfProfitInLieuOfSalaryTypeJson OthersIncDtls in Salaries.Salarys.NatureOfProfitInLieuOfSalary.OthersIncDtls)
                        {

							if (ChildRow >= sprSal173_Sheet1.RowCount - 1)
							{
								sprSal173_Sheet1.RowCount += 1;
							}

							sprSal173_Sheet1.Cells[ChildRow, 0].Value = Row + 1;
							sprSal173_Sheet1.Cells[ChildRow, 1].Value = OthersIncDtls.NatureDesc;
							sprSal173_Sheet1.Cells[ChildRow, 3].Text = OthersIncDtls.OthNatOfInc;
							sprSal173_Sheet1.Cells[ChildRow, 2].Value = OthersIncDtls.OthAmount;
							ChildRow = Convert.ToInt16(ChildRow + 1);
						}

					}

					

					// Row advances once per employer, after all of that employer's detail rows are
					// written.
					Row = Convert.ToInt16(Row + 1);

				}
				// Allowance rows start at row 0, so they overwrite earlier content instead of
				// appending.
				ChildRow = 0;

				if(!Information.IsNothing(ITR3.ScheduleS.AllwncExemptUs10) && !Information.IsNothing(ITR3.ScheduleS.AllwncExemptUs10.AllwncExemptUs10Dtls))
                {
					foreach(ITR3U_25MainJson.ITRJSon.ScheduleSJson.AllwncExemptUs10Json.AllwncExemptUs10DtlsTypeJson AllwncExemptUs10Dtls in ITR3.ScheduleS.AllwncExemptUs10.AllwncExemptUs10Dtls)
                    {
						// Uses the same spare-row growth rule as the detail sheets.
						if (ChildRow >= sprOtherAllowanceDetails_Sheet1.RowCount - 1)
						{
							sprOtherAllowanceDetails_Sheet1.RowCount += 1;
						}

						sprOtherAllowanceDetails_Sheet1.Cells[ChildRow, 0].Value = AllwncExemptUs10Dtls.SalNatureDesc;
						sprOtherAllowanceDetails_Sheet1.Cells[ChildRow, 2].Text = AllwncExemptUs10Dtls.SalOthNatOfInc;
						sprOtherAllowanceDetails_Sheet1.Cells[ChildRow, 1].Text = Conversions.ToString(AllwncExemptUs10Dtls.SalOthAmount);
						ChildRow = Convert.ToInt16(ChildRow + 1);
					}

                }

				// Totals are copied as given in the JSON and are not recomputed from the rows
				// imported above.
				txtTotalGrossSalary.Text = Conversions.ToString(ITR3.ScheduleS.TotalGrossSalary);
				txtTotalOtherAllowance.Text = Conversions.ToString(ITR3.ScheduleS.AllwncExtentExemptUs10);
				txtNetSalary.Text = Conversions.ToString(ITR3.ScheduleS.NetSalary);
				txtDeductionUS16.Text = Conversions.ToString(ITR3.ScheduleS.DeductionUS16);
				txtSal16ia.Text = Conversions.ToString(ITR3.ScheduleS.DeductionUnderSection16ia);
				txtSal16ii.Text = Conversions.ToString(ITR3.ScheduleS.EntertainmntalwncUs16ii);
				txtSal16iii.Text = Conversions.ToString(ITR3.ScheduleS.ProfessionalTaxUs16iii);
				txtSalaryIncome.Text = Conversions.ToString(ITR3.ScheduleS.TotIncUnderHeadSalaries);
				txtIncreliefus89A.Text = Conversions.ToString(ITR3.ScheduleS.Increliefus89A);

			}
		}

		/// <summary>
		/// Fills the house-property sheets from ScheduleHP, one column per property.
		/// </summary>
		private void ImportScheduleHP(ref ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
			// Row (co-owners), ChildRow (tenants) and k (loan interest) all start at 0 and run
			// across all properties, so every property's child rows follow one another on each
			// sheet. i counts properties.
			short Row = 0;
			short ChildRow = 0;
                
			short i = 0;
			int k = 0;

			if (!Information.IsNothing(ITR3.ScheduleHP))
			{

				if(!Information.IsNothing(ITR3.ScheduleHP.PropertyDetails))
                {

					foreach(ITR3U_25MainJson.ITRJSon.ScheduleHPJson.PropertyDetailsJson PropertyDetails in ITR3.ScheduleHP.PropertyDetails)
                    {
						// Property i is written to column i + 1. When i reaches ColumnCount - 1,
						// HPAdvanceNext is called first. For example, with ColumnCount 3, the
						// third property (i = 2) triggers the call before column 3 is used.
						if(i >= sprHouseProperty_Sheet1.ColumnCount - 1)
                        {
						    HPAdvanceNext();
						
                        }

						sprHouseProperty_Sheet1.Cells[0, i + 1].Text = PropertyDetails.AddressDetailWithZipCode.AddrDetail;
						sprHouseProperty_Sheet1.Cells[1, i + 1].Text = PropertyDetails.AddressDetailWithZipCode.CityOrTownOrDistrict;
						sprHouseProperty_Sheet1.Cells[2, i + 1].Text = TPITRMod1.DecodeState(PropertyDetails.AddressDetailWithZipCode.StateCode);
						// Country and zip code sit in rows 20 and 21, apart from the address rows
						// 0 to 3.
						sprHouseProperty_Sheet1.Cells[20, i + 1].Text = TPITRMod1.GetCountryName(PropertyDetails.AddressDetailWithZipCode.CountryCode);
						sprHouseProperty_Sheet1.Cells[3, i + 1].Text = Conversions.ToString(PropertyDetails.AddressDetailWithZipCode.PinCode);
						sprHouseProperty_Sheet1.Cells[21, i + 1].Text = PropertyDetails.AddressDetailWithZipCode.ZipCode; ;
						sprHouseProperty_Sheet1.Cells[22, i + 1].Value = PropertyDetails.PropertyOwner;

						// The comparison is binary and so case-sensitive: only exactly "YES" ticks
						// the co-owned box, and "Yes" or null give false.
						if (Operators.CompareString(PropertyDetails.PropCoOwnedFlg, "YES", false) == 0)
						{
							sprHouseProperty_Sheet1.Cells[4, i + 1].Value = true;
						}
						else
						{
							sprHouseProperty_Sheet1.Cells[4, i + 1].Value = false;
						}

						// Val reads the leading number of the share text and turns a percentage
						// into a fraction. For example, "50" becomes 0.5, and text that starts
						// with no number becomes 0.
						sprHouseProperty_Sheet1.Cells[5, i + 1].Value = Conversion.Val(PropertyDetails.AsseseeShareProperty) / 100;
						if (!Information.IsNothing(PropertyDetails.CoOwners))
						{
							foreach (ITR3U_25MainJson.ITRJSon.ScheduleHPJson.PropertyDetailsJson.CoOwnersJson CoOwners in PropertyDetails.CoOwners)
							{
								if (Row >= sprITR2CoOwnerProp_Sheet1.RowCount - 1)
								{
									sprITR2CoOwnerProp_Sheet1.RowCount += 1;
								}
								
								// Column 0 holds the 1-based property number, linking each
								// co-owner row to its property column.
								sprITR2CoOwnerProp_Sheet1.Cells[Row, 0].Text = Conversions.ToString(i + 1);
								sprITR2CoOwnerProp_Sheet1.Cells[Row, 1].Text = CoOwners.NameCoOwner;
								sprITR2CoOwnerProp_Sheet1.Cells[Row, 2].Text = CoOwners.PAN_CoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[Row, 3].Text = CoOwners.Aadhaar_CoOwner;
                                // The share is scaled the same way as the assessee's share, so 25
                                // is written as "0.25".
                                sprITR2CoOwnerProp_Sheet1.Cells[Row, 4].Text = Conversions.ToString(CoOwners.PercentShareProperty / 100d);


                                Row = Convert.ToInt16(Row + 1);

							}
						}

						// Any code other than L, S or D leaves row 6 of that column unchanged.
						if (Operators.CompareString(PropertyDetails.ifLetOut, "L", false) == 0)
						{
							sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Let Out";
						}
						else if (Operators.CompareString(PropertyDetails.ifLetOut, "S", false) == 0)
						{
							sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Self Occupied";
						}
						else if (Operators.CompareString(PropertyDetails.ifLetOut, "D", false) == 0)
						{
							sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Deemed let out";
						}

						if (!Information.IsNothing(PropertyDetails.TenantDetails))
						{
							foreach (ITR3U_25MainJson.ITRJSon.ScheduleHPJson.PropertyDetailsJson.TenantDetailsJson TenantDetails in PropertyDetails.TenantDetails)
							{
								if (ChildRow >= sprTenantDetails_Sheet1.RowCount - 1)
								{
									sprTenantDetails_Sheet1.RowCount += 1;
								}

								sprTenantDetails_Sheet1.Cells[ChildRow, 0].Text = Conversions.ToString(i + 1);
								sprTenantDetails_Sheet1.Cells[ChildRow, 1].Text = TenantDetails.NameofTenant;
								sprTenantDetails_Sheet1.Cells[ChildRow, 2].Text = TenantDetails.PANofTenant;
                                sprTenantDetails_Sheet1.Cells[ChildRow, 3].Text = TenantDetails.AadhaarofTenant;
                                sprTenantDetails_Sheet1.Cells[ChildRow, 4].Text = TenantDetails.PANTANofTenant;
								ChildRow = Convert.ToInt16(ChildRow + 1);
							}
						}

						// Without Rentdetails, rows 9 to 19 and the loan-interest rows for this
						// property are left as they were.
						if (!Information.IsNothing(PropertyDetails.Rentdetails))
						{
							sprHouseProperty_Sheet1.Cells[9, i + 1].Value = PropertyDetails.Rentdetails.AnnualLetableValue;
							sprHouseProperty_Sheet1.Cells[10, i + 1].Text = Conversions.ToString(PropertyDetails.Rentdetails.RentNotRealized);
							sprHouseProperty_Sheet1.Cells[11, i + 1].Text = Conversions.ToString(PropertyDetails.Rentdetails.LocalTaxes);
							sprHouseProperty_Sheet1.Cells[12, i + 1].Text = Conversions.ToString(PropertyDetails.Rentdetails.TotalUnrealizedAndTax);
							sprHouseProperty_Sheet1.Cells[13, i + 1].Text = Conversions.ToString(PropertyDetails.Rentdetails.BalanceALV);
							sprHouseProperty_Sheet1.Cells[14, i + 1].Text = Conversions.ToString(PropertyDetails.Rentdetails.AnnualOfPropOwned);
							sprHouseProperty_Sheet1.Cells[15, i + 1].Text = Conversions.ToString(PropertyDetails.Rentdetails.ThirtyPercentOfBalance);
							sprHouseProperty_Sheet1.Cells[16, i + 1].Text = Conversions.ToString(PropertyDetails.Rentdetails.IntOnBorwCap);
							sprHouseProperty_Sheet1.Cells[17, i + 1].Text = Conversions.ToString(PropertyDetails.Rentdetails.TotalDeduct);
							sprHouseProperty_Sheet1.Cells[18, i + 1].Text = Conversions.ToString(PropertyDetails.Rentdetails.ArrearsUnrealizedRentRcvd);
							sprHouseProperty_Sheet1.Cells[19, i + 1].Text = Conversions.ToString(PropertyDetails.Rentdetails.IncomeOfHP);

							if (!Information.IsNothing(PropertyDetails.Rentdetails.Section24B) && !Information.IsNothing(PropertyDetails.Rentdetails.Section24B.Section24BDtls))
							{
								foreach (ITR3U_25MainJson.ITRJSon.Section24BJSon.Section24BDtlsJson Section24BDtls in PropertyDetails.Rentdetails.Section24B.Section24BDtls)
								{
									if (k >= sprHPInterest_Sheet1.RowCount - 1)
									{
										sprHPInterest_Sheet1.RowCount += 1;
									}

									sprHPInterest_Sheet1.Cells[k, 0].Text = Conversions.ToString(i + 1);
									sprHPInterest_Sheet1.Cells[k, 1].Value = Section24BDtls.LoanTknFrom;
									sprHPInterest_Sheet1.Cells[k, 2].Text = Section24BDtls.BankOrInstnName;
									sprHPInterest_Sheet1.Cells[k, 3].Text = Section24BDtls.LoanAccNoOfBankOrInstnRefNo;
									// The loan date is written as dd/MM/yyyy only when it parses
									// as a date. Otherwise column 4 keeps its previous text.
									if (Information.IsDate(Section24BDtls.DateofLoan))
									{
										sprHPInterest_Sheet1.Cells[k, 4].Text = Strings.Format(Conversions.ToDate(Section24BDtls.DateofLoan), "dd/MM/yyyy");
									}
									

									sprHPInterest_Sheet1.Cells[k, 5].Text = Conversions.ToString(Section24BDtls.TotalLoanAmt);
									sprHPInterest_Sheet1.Cells[k, 6].Text = Conversions.ToString(Section24BDtls.LoanOutstndngAmt);
									sprHPInterest_Sheet1.Cells[k, 7].Text = Conversions.ToString(Section24BDtls.InterestUs24B);
									k = Convert.ToInt32(k + 1);
								}
								// Raised once per property that has loan details, after all of
								// that property's rows are written, with null sender and
								// arguments.
								sprHPInterest_Change(null, null);
							}

						}

                        // i advances once per property, moving the next property to the following
                        // column.
                        i = Convert.ToInt16(i + 1);

					}
                }

				// These totals are set only when ScheduleHP exists, and they are taken from the
				// JSON rather than summed from the columns.
				txtHPPassInc.Text = Conversions.ToString(ITR3.ScheduleHP.PassThroghIncome);
				txtHousePropIncome.Text = Conversions.ToString(ITR3.ScheduleHP.TotalIncomeChargeableUnHP);



			}
        
            // Runs even when ScheduleHP is null, raising the change handler with synthetic event
            // arguments for row 0, column 1 of the house-property sheet.
            sprHouseProperty_Change(new object(), new ChangeEventArgs(new SpreadView(sprHouseProperty), 0, 1));
		}

		

	}
}
