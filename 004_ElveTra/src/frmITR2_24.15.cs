/*
 * Fills an income tax return form from an already parsed return object, copying each part into
 * text boxes, grids and a data table. The import method writes verification and preparer fields
 * first, then the salary schedule, then house property, and finally raises the house property
 * grid's change handler so that grid's own logic runs on the imported values. Child grids and the
 * relief table link back to a parent record through a one-based number, so their rows stay tied to
 * the right employer or property. The section-code lookup is a separate helper.
 */
#pragma warning disable IDE1006
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using System.ComponentModel;

namespace ElveTra
{
	public partial class frmITR2_24 : System.Windows.Forms.Form
	{
		private string GetSecDescriptionNRIOsDTAA(string strSecCode)
		{
			string result = default;
			string sCase = strSecCode;

			// The match is exact and case-sensitive, so "5a1ai" would not hit the "5A1ai" case,
			// and an unmatched or null code falls through to the return.
			switch (sCase)
			{
				case "56":
					{
						break;
					}
				case "56i":
					{
						break;
					}
				case "5A1ai":
					{
						break;
					}
				case "5A1aii":
					{
						break;
					}
				case "5A1aiia":
					{
						break;
					}
				case "5A1aiiaa":
					{
						break;
					}
				case "5A1aiiab":
					{
						break;
					}
				case "5A1aiiac":
					{
						break;
					}
				case "5A1aiii":
					{
						break;
					}
				case "5A1bA":
					{
						break;
					}
				case "5AC1ab":
					{
						break;
					}
				case "5Ea":
					{
						break;
					}
				case "5Eacg":
					{
						break;
					}
				case "5Eb":
					{
						break;
					}
				case "5AD1i":
					{
						break;
					}
				case "5ACA1a":
					{
						break;
					}
				case "5BBH":
					{
						break;
					}
				case "5BBG":
					{
						break;
					}
				case "5BBF":
					{
						break;
					}
				case "5BBC":
					{
						break;
					}
				case "5BB":
					{
						break;
					}
				case "5BBDA":
					{
						break;
					}
				case "5BBA":
					{
						break;
					}
				case "5AD1iP":
					{
						break;
					}
				case "1":
					{
						break;
					}

			}

			return result;
		}

		private void ImportSchedule_Var_TRP_S_HP(ref BriteRex.API21.ITR2_24MainJson objJSon)
		{
			txtFullName.Text = objJSon.ITR.ITR2.Verification.Declaration.AssesseeVerName;
			txtFatherName.Text = objJSon.ITR.ITR2.Verification.Declaration.FatherName;
			txtVerificationPAN.Text = objJSon.ITR.ITR2.Verification.Declaration.AssesseeVerPAN;

			// A date is only written when IsDate accepts it, and it is then shown as
			// day/month/year; if the check fails, the masked box keeps whatever text it already
			// had.
			if (Information.IsDate(objJSon.ITR.ITR2.Verification.Date))
			{
				mskFormDate.Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.Verification.Date), "dd/MM/yyyy");
			}
			txtVerPlace.Text = objJSon.ITR.ITR2.Verification.Place;

			// Codes S, R and K select the first three capacity entries in that order. Any other
			// code, including null, leaves the current selection unchanged.
			switch (objJSon.ITR.ITR2.Verification.Capacity)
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
			}

			// The preparer block is optional in the return, so all three preparer boxes are left
			// untouched when it is absent.
			if (objJSon.ITR.ITR2.TaxReturnPreparer != null)
			{
				txtTRPIDNo.Text = objJSon.ITR.ITR2.TaxReturnPreparer.IdentificationNoOfTRP;
				txtTRPName.Text = objJSon.ITR.ITR2.TaxReturnPreparer.NameOfTRP;
				txtTRPAmount.Text = Conversions.ToString(objJSon.ITR.ITR2.TaxReturnPreparer.ReImbFrmGov);
			}

			// Schedule Salary
			short intCount = 0;
			// intCount is the employer's row in the salary grid. Plus one, it is the employer
			// number written into the 89A table and the three detail grids, so details for
			// employer 2 carry the value 2.
			if (objJSon.ITR.ITR2.ScheduleS != null && objJSon.ITR.ITR2.ScheduleS.Salaries != null)
			{
				short intRowCount = 0;
				foreach (var objSalaries in objJSon.ITR.ITR2.ScheduleS.Salaries)
				{
					// A row is added only when the index has passed the last existing row. For
					// example, with 3 rows the third employer (index 2) fits, and the fourth
					// (index 3) makes the count 4.
					if (intCount > sprSalary_Sheet1.RowCount - 1)
					{
						sprSalary_Sheet1.RowCount += 1;
					}
					sprSalary_Sheet1.Cells[intCount, 0].Text = objSalaries.NameOfEmployer;
					sprSalary_Sheet1.Cells[intCount, 13].Value = clsITRItems.EmployerCategory(objSalaries.NatureOfEmployment);
					sprSalary_Sheet1.Cells[intCount, 1].Value = objSalaries.TANofEmployer;
					sprSalary_Sheet1.Cells[intCount, 14].Text = objSalaries.AddressDetail.AddrDetail;
					sprSalary_Sheet1.Cells[intCount, 15].Text = objSalaries.AddressDetail.CityOrTownOrDistrict;
					sprSalary_Sheet1.Cells[intCount, 16].Text = TPITRMod1.DecodeState(objSalaries.AddressDetail.StateCode);
					sprSalary_Sheet1.Cells[intCount, 17].Text = Conversions.ToString(objSalaries.AddressDetail.PinCode);
					// Columns 17 gets the PIN code first. A non-null zip code then replaces it, so
					// one column carries whichever postal code the return supplied.
					if (objSalaries.AddressDetail.ZipCode != null)
					{
						sprSalary_Sheet1.Cells[intCount, 17].Text = objSalaries.AddressDetail.ZipCode;
					}

					sprSalary_Sheet1.Cells[intCount, 12].Text = Conversions.ToString(objSalaries.Salarys.GrossSalary);
					sprSalary_Sheet1.Cells[intCount, 2].Text = Conversions.ToString(objSalaries.Salarys.Salary);
					sprSalary_Sheet1.Cells[intCount, 8].Text = Conversions.ToString(objSalaries.Salarys.IncomeNotified89A);
					sprSalary_Sheet1.Cells[intCount, 10].Text = Conversions.ToString(objSalaries.Salarys.IncomeNotifiedOther89A);
					if (objSalaries.Salarys.IncomeNotified89AType != null)
					{
						// Each country entry under 89A becomes its own table row, stamped with the
						// current assessee and assessment year and described by the tag on salary
						// column 8.
						foreach (var oeachIncome89A in objSalaries.Salarys.IncomeNotified89AType)
						{
							DataRow dr = dtSal_89A.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = sprSalary_Sheet1.Columns[8].Tag;
							dr["Col1"] = intCount + 1;
							dr["Col2"] = clsITRItems.Get89ACountry(oeachIncome89A.NOT89ACountrycode);
							dr["Col3"] = oeachIncome89A.NOT89AAmount;
							dtSal_89A.Rows.Add(dr);
						}
					}

					intRowCount = (short)sprSal172_Sheet1.NonEmptyRowCount;
					if (objSalaries.Salarys.NatureOfSalary != null)
					{
						// Writing starts after the rows that already hold data, so details from
						// earlier employers are appended to rather than overwritten.
						intRowCount = (short)sprsal171_Sheet1.NonEmptyRowCount;
						foreach (var oeach171 in objSalaries.Salarys.NatureOfSalary.OthersIncDtls)
						{
							// These grids grow once the write index reaches the last row, not past
							// it, which leaves one empty row at the bottom. For example, with 5
							// rows and index 4 the count becomes 6 before row 4 is written.
							if (intRowCount >= sprsal171_Sheet1.RowCount - 1)
							{
								sprsal171_Sheet1.RowCount += 1;
							}
							sprsal171_Sheet1.Cells[intRowCount, 0].Value = intCount + 1;
							sprsal171_Sheet1.Cells[intRowCount, 1].Value = oeach171.NatureDesc;
							sprsal171_Sheet1.Cells[intRowCount, 3].Text = oeach171.OthNatOfInc;
							sprsal171_Sheet1.Cells[intRowCount, 2].Value = oeach171.OthAmount;
							intRowCount += 1;
						}
					}

					sprSalary_Sheet1.Cells[intCount, 4].Text = Conversions.ToString(objSalaries.Salarys.ValueOfPerquisites);

					// The perquisite grid likewise resumes after its existing rows, and each entry
					// is tagged with the same employer number as in the other detail grids.
					intRowCount = (short)sprSal172_Sheet1.NonEmptyRowCount;
					if (objSalaries.Salarys.NatureOfPerquisites != null)
					{
						foreach (var oeachPerq in objSalaries.Salarys.NatureOfPerquisites.OthersIncDtls)
						{
							if (intRowCount >= sprSal172_Sheet1.RowCount - 1)
							{
								sprSal172_Sheet1.RowCount += 1;
							}
							sprSal172_Sheet1.Cells[intRowCount, 0].Value = intCount + 1;
							sprSal172_Sheet1.Cells[intRowCount, 1].Value = oeachPerq.NatureDesc;
							sprSal172_Sheet1.Cells[intRowCount, 3].Text = oeachPerq.OthNatOfInc;
							sprSal172_Sheet1.Cells[intRowCount, 2].Value = oeachPerq.OthAmount;
							intRowCount += 1;
						}
					}

					sprSalary_Sheet1.Cells[intCount, 6].Text = Conversions.ToString(objSalaries.Salarys.ProfitsinLieuOfSalary);

					// The profit-in-lieu details are skipped when either the nature block or its
					// list is null.
					intRowCount = (short)sprSal173_Sheet1.NonEmptyRowCount;
					if (objSalaries.Salarys.NatureOfProfitInLieuOfSalary != null && objSalaries.Salarys.NatureOfProfitInLieuOfSalary.OthersIncDtls != null)
					{
						foreach (var oeachProfit in objSalaries.Salarys.NatureOfProfitInLieuOfSalary.OthersIncDtls)
						{
							if (intRowCount >= sprSal173_Sheet1.RowCount - 1)
							{
								sprSal173_Sheet1.RowCount += 1;
							}
							sprSal173_Sheet1.Cells[intRowCount, 0].Value = intCount + 1;
							sprSal173_Sheet1.Cells[intRowCount, 1].Value = oeachProfit.NatureDesc;
							sprSal173_Sheet1.Cells[intRowCount, 3].Text = oeachProfit.OthNatOfInc;
							sprSal173_Sheet1.Cells[intRowCount, 2].Value = oeachProfit.OthAmount;
							intRowCount += 1;
						}
					}

					intCount += 1;
				}

				// The allowance list belongs to the whole schedule rather than to an employer, so
				// it is written once, starting at row 0, after all employers are processed.
				intRowCount = 0;
				if (objJSon.ITR.ITR2.ScheduleS.AllwncExemptUs10 != null)
				{
					foreach (var oeachAllowance in objJSon.ITR.ITR2.ScheduleS.AllwncExemptUs10.AllwncExemptUs10Dtls)
					{
						if (intRowCount >= sprOtherAllowanceDetails_Sheet1.RowCount - 1)
						{
							sprOtherAllowanceDetails_Sheet1.RowCount += 1;
						}
						sprOtherAllowanceDetails_Sheet1.Cells[intRowCount, 0].Value = oeachAllowance.SalNatureDesc;
						sprOtherAllowanceDetails_Sheet1.Cells[intRowCount, 2].Text = oeachAllowance.SalOthNatOfInc;
						sprOtherAllowanceDetails_Sheet1.Cells[intRowCount, 1].Text = Conversions.ToString(oeachAllowance.SalOthAmount);
						intRowCount += 1;
					}
				}

				// The schedule totals are copied as stored in the return and are not recomputed
				// from the rows filled above.
				txtTotalGrossSalary.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.TotalGrossSalary);
				txtTotalOtherAllowance.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.AllwncExtentExemptUs10);
				txtIncreliefus89A.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.Increliefus89A);
				txtNetSalary.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.NetSalary);
				txtDeductionUS16.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.DeductionUS16);
				txtSal16ia.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.DeductionUnderSection16ia);
				txtSal16ii.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.EntertainmntalwncUs16ii);
				txtSal16iii.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.ProfessionalTaxUs16iii);
				txtSalaryIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.TotIncUnderHeadSalaries);
			}

			// Schedule House Property
			if (objJSon.ITR.ITR2.ScheduleHP != null)
			{
				// intPropCount selects the property column, which is offset by one so column 0 is
				// never written. intCop and intCop1 keep running across all properties, so every
				// co-owner and every tenant lands in a single shared grid.
				short intPropCount = 0;
				short intCop = 0;
				short intCop1 = 0;
				if (objJSon.ITR.ITR2.ScheduleHP.PropertyDetails != null)
				{
					foreach (var objHouseProperty in objJSon.ITR.ITR2.ScheduleHP.PropertyDetails)
					{
						// HPAdvanceNext is called once the property index reaches the last column
						// index. With 3 columns, properties 0 and 1 go to columns 1 and 2
						// directly, and property 2 triggers the call before column 3 is written.
						if (intPropCount >= sprHouseProperty_Sheet1.ColumnCount - 1)
						{
							HPAdvanceNext();
						}
						sprHouseProperty_Sheet1.Cells[0, intPropCount + 1].Text = objHouseProperty.AddressDetailWithZipCode.AddrDetail;
						sprHouseProperty_Sheet1.Cells[1, intPropCount + 1].Text = objHouseProperty.AddressDetailWithZipCode.CityOrTownOrDistrict;
						sprHouseProperty_Sheet1.Cells[2, intPropCount + 1].Text = TPITRMod1.DecodeState(objHouseProperty.AddressDetailWithZipCode.StateCode);
						sprHouseProperty_Sheet1.Cells[20, intPropCount + 1].Text = TPITRMod1.GetCountryName(objHouseProperty.AddressDetailWithZipCode.CountryCode);
						sprHouseProperty_Sheet1.Cells[3, intPropCount + 1].Text = Conversions.ToString(objHouseProperty.AddressDetailWithZipCode.PinCode);
						// Row 21 gets the zip code alongside the PIN code in row 3, rather than
						// one replacing the other as in the salary grid.
						sprHouseProperty_Sheet1.Cells[21, intPropCount + 1].Text = objHouseProperty.AddressDetailWithZipCode.ZipCode;
						sprHouseProperty_Sheet1.Cells[22, intPropCount + 1].Value = objHouseProperty.PropertyOwner;
						sprHouseProperty_Sheet1.Cells[23, intPropCount + 1].Value = objHouseProperty.PropertyOwnerOther;

						// Only the exact string "YES" ticks the co-owned box; null, "yes" or any
						// other value clears it.
						if (objHouseProperty.PropCoOwnedFlg == "YES")
						{
							sprHouseProperty_Sheet1.Cells[4, intPropCount + 1].Value = true;
						}
						else
						{
							sprHouseProperty_Sheet1.Cells[4, intPropCount + 1].Value = false;
						}

						// Val reads the leading number of the share text and the result is stored
						// as a fraction. For example, "50" gives 0.5, and text with no leading
						// digits gives 0.
						sprHouseProperty_Sheet1.Cells[5, intPropCount + 1].Value = Conversion.Val(objHouseProperty.AsseseeShareProperty) / 100d;

						if (objHouseProperty.CoOwners != null)
						{
							foreach (var objCoOwn in objHouseProperty.CoOwners)
							{
								if (intCop >= sprITR2CoOwnerProp_Sheet1.RowCount - 1)
								{
									sprITR2CoOwnerProp_Sheet1.RowCount += 1;
								}
								// The property number is written as text here, so co-owner rows
								// can be matched back to a property column in the main grid.
								sprITR2CoOwnerProp_Sheet1.Cells[intCop, 0].Text = Conversions.ToString(intPropCount + 1);
								sprITR2CoOwnerProp_Sheet1.Cells[intCop, 1].Text = objCoOwn.NameCoOwner;
								sprITR2CoOwnerProp_Sheet1.Cells[intCop, 2].Text = objCoOwn.PAN_CoOwner;
								sprITR2CoOwnerProp_Sheet1.Cells[intCop, 3].Text = objCoOwn.Aadhaar_CoOwner;
								sprITR2CoOwnerProp_Sheet1.Cells[intCop, 4].Text = Conversions.ToString(objCoOwn.PercentShareProperty);
								intCop += 1;
							}
						}

						// L, S and D map to the three occupancy labels. Any other value leaves the
						// cell's earlier text in place.
						if (objHouseProperty.ifLetOut == "L")
						{
							sprHouseProperty_Sheet1.Cells[6, intPropCount + 1].Text = "Let Out";
						}
						else if (objHouseProperty.ifLetOut == "S")
						{
							sprHouseProperty_Sheet1.Cells[6, intPropCount + 1].Text = "Self-Occupied";
						}
						else if (objHouseProperty.ifLetOut == "D")
						{
							sprHouseProperty_Sheet1.Cells[6, intPropCount + 1].Text = "Deemed let out";
						}

						if (objHouseProperty.TenantDetails != null)
						{
							foreach (var objTenant in objHouseProperty.TenantDetails)
							{
								if (intCop1 >= sprTenantDetails_Sheet1.RowCount - 1)
								{
									sprTenantDetails_Sheet1.RowCount += 1;
								}
								sprTenantDetails_Sheet1.Cells[intCop1, 0].Text = Conversions.ToString(intPropCount + 1);
								sprTenantDetails_Sheet1.Cells[intCop1, 1].Text = objTenant.NameofTenant;
								sprTenantDetails_Sheet1.Cells[intCop1, 2].Text = objTenant.PANofTenant;
								sprTenantDetails_Sheet1.Cells[intCop1, 3].Text = objTenant.AadhaarofTenant;
								sprTenantDetails_Sheet1.Cells[intCop1, 4].Text = objTenant.PANTANofTenant;
								intCop1 += 1;
							}
						}

						// Without rent details, rows 9 to 19 of this property's column keep their
						// prior contents. Row 9 is set through Value, while the other rows are
						// written as converted text.
						if (objHouseProperty.Rentdetails != null)
						{
							sprHouseProperty_Sheet1.Cells[9, intPropCount + 1].Value = objHouseProperty.Rentdetails.AnnualLetableValue;
							sprHouseProperty_Sheet1.Cells[10, intPropCount + 1].Text = Conversions.ToString(objHouseProperty.Rentdetails.RentNotRealized);
							sprHouseProperty_Sheet1.Cells[11, intPropCount + 1].Text = Conversions.ToString(objHouseProperty.Rentdetails.LocalTaxes);
							sprHouseProperty_Sheet1.Cells[12, intPropCount + 1].Text = Conversions.ToString(objHouseProperty.Rentdetails.TotalUnrealizedAndTax);
							sprHouseProperty_Sheet1.Cells[13, intPropCount + 1].Text = Conversions.ToString(objHouseProperty.Rentdetails.BalanceALV);
							sprHouseProperty_Sheet1.Cells[14, intPropCount + 1].Text = Conversions.ToString(objHouseProperty.Rentdetails.AnnualOfPropOwned);
							sprHouseProperty_Sheet1.Cells[15, intPropCount + 1].Text = Conversions.ToString(objHouseProperty.Rentdetails.ThirtyPercentOfBalance);
							sprHouseProperty_Sheet1.Cells[16, intPropCount + 1].Text = Conversions.ToString(objHouseProperty.Rentdetails.IntOnBorwCap);
							sprHouseProperty_Sheet1.Cells[17, intPropCount + 1].Text = Conversions.ToString(objHouseProperty.Rentdetails.TotalDeduct);
							sprHouseProperty_Sheet1.Cells[18, intPropCount + 1].Text = Conversions.ToString(objHouseProperty.Rentdetails.ArrearsUnrealizedRentRcvd);
							sprHouseProperty_Sheet1.Cells[19, intPropCount + 1].Text = Conversions.ToString(objHouseProperty.Rentdetails.IncomeOfHP);
						}

						intPropCount += 1;
					}
				}

				// These two totals are also taken as stored in the return rather than summed from
				// the property columns.
				txtHPPassInc.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleHP.PassThroghIncome);
				txtHousePropIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleHP.TotalIncomeChargeableUnHP);
			}

			// This call sits outside the house property check, so it runs on every import, even
			// when no properties were loaded. It fakes an edit at row 0, column 1 so the grid's
			// change handler runs on the imported values.
			sprHouseProperty_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1));
		}
	}
}
