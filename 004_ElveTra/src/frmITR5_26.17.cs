/*
 * Loads a deserialized ITR-5 return into this form's verification controls and house-property
 * grids. Declaration fields go into text boxes, and the capacity code selects a combo item. Each
 * entry in ScheduleHP.PropertyDetails then fills one column of the house-property sheet. Its
 * co-owners, tenants and section 24B loans are appended as rows to three separate sheets. The form
 * member i serves as the property column cursor and is reset to 0 here, and the house-property
 * change handler runs at the end.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5_26
	{
		private void ImportVerification_HP(ref BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json ITR5)
		{
			// Declaration and verification
			txtFullName.Text = ITR5.Verification.Declaration.AssesseeVerName;
			txtFatherName.Text = ITR5.Verification.Declaration.FatherName;
			txtVerificationPAN.Text = ITR5.Verification.Declaration.AssesseeVerPAN;
			txtFormPlace.Text = ITR5.Verification.Declaration.Place;
			// The date is only converted when present; otherwise mskFormDate keeps whatever text
			// it already held.
			if ((ITR5.Verification.Declaration.Date is object))
				mskFormDate.Text = Strings.Format(Conversions.ToDate(ITR5.Verification.Declaration.Date), "dd/MM/yyyy");
			// These are running row cursors for the co-owner, tenant and interest sheets. They are
			// not reset per property, so rows from all properties are stacked one after another in
			// each sheet.
			int assesseeShareCtr, coOwnerCounter, intrstCounter;
			assesseeShareCtr = 0;
			coOwnerCounter = 0;
			i = 0;
			intrstCounter = 0;
			// A null capacity becomes an empty string, which matches no case, as does any unlisted
			// code; the combo selection is then left unchanged. The indices 0 to 11 assume the
			// combo items are in this same order.
			switch (ITR5.Verification.Declaration.Capacity ?? "")
			{
				case "MP":
					{
						cboCapacity.SelectedIndex = 0;
						break;
					}
				case "DP":
					{
						cboCapacity.SelectedIndex = 1;
						break;
					}

				case "PA":
					{
						cboCapacity.SelectedIndex = 2;
						break;
					}

				case "PO":
					{
						cboCapacity.SelectedIndex = 3;
						break;
					}

				case "ME":
					{
						cboCapacity.SelectedIndex = 4;
						break;
					}

				case "LQ":
					{
						cboCapacity.SelectedIndex = 5;
						break;
					}

				case "RP":
					{
						cboCapacity.SelectedIndex = 6;
						break;
					}

				case "TR":
					{
						cboCapacity.SelectedIndex = 7;
						break;
					}

				case "EX":
					{
						cboCapacity.SelectedIndex = 8;
						break;
					}

				case "RA":
					{
						cboCapacity.SelectedIndex = 9;
						break;
					}

				case "AS":
					{
						cboCapacity.SelectedIndex = 10;
						break;
					}

				case "OA":
					{
						cboCapacity.SelectedIndex = 11;
						break;
					}
			}

			// HP
			if ((ITR5.ScheduleHP is object) && (ITR5.ScheduleHP.PropertyDetails is object))
			{
				foreach (var scheduleHP in ITR5.ScheduleHP.PropertyDetails)
				{
					// Property i is written to column i + 1. With ColumnCount 3, the first two
					// properties fill columns 1 and 2, and the third (i = 2) calls HPAdvanceNext
					// before column 3 is written.
					if (i >= sprHouseProperty_Sheet1.ColumnCount - 1)
						HPAdvanceNext();
					sprHouseProperty_Sheet1.Cells[0, i + 1].Text = scheduleHP.AddressDetailWithZipCode.AddrDetail;
					sprHouseProperty_Sheet1.Cells[1, i + 1].Text = scheduleHP.AddressDetailWithZipCode.CityOrTownOrDistrict;
					sprHouseProperty_Sheet1.Cells[2, i + 1].Text = TPITRMod1.DecodeState(scheduleHP.AddressDetailWithZipCode.StateCode);
					sprHouseProperty_Sheet1.Cells[3, i + 1].Text = Conversions.ToString(scheduleHP.AddressDetailWithZipCode.PinCode);
					sprHouseProperty_Sheet1.Cells[20, i + 1].Value = scheduleHP.PropertyOwner;
					// The comparison is binary, so only the exact upper-case string "YES" ticks
					// the co-owned checkbox.
					if (Operators.CompareString(scheduleHP.PropCoOwnedFlg, "YES", false) == 0)
					{
						sprHouseProperty_Sheet1.Cells[4, i + 1].Value = true;
					}
					else
					{
						sprHouseProperty_Sheet1.Cells[4, i + 1].Value = false;
					}

					// The percentage is stored as a fraction, so 50 becomes 0.5. Val reads only a
					// leading number, so non-numeric text gives 0.
					sprHouseProperty_Sheet1.Cells[5, i + 1].Value = Conversion.Val(scheduleHP.AssessePercentShareProp) / 100d;
					if (scheduleHP.CoOwners is object)
					{
						foreach (var coOwners in scheduleHP.CoOwners)
						{
							// The sheet grows by one row whenever the cursor reaches the last row,
							// which keeps a spare row below the one being written. For example,
							// RowCount 1 with counter 0 grows the sheet to 2 rows.
							if (coOwnerCounter >= sprITR2CoOwnerProp_Sheet1.RowCount - 1)
								sprITR2CoOwnerProp_Sheet1.RowCount = sprITR2CoOwnerProp_Sheet1.RowCount + 1;
							// HPSNo ties each co-owner row back to its property.
							sprITR2CoOwnerProp_Sheet1.Cells[coOwnerCounter, 0].Text = Conversions.ToString(scheduleHP.HPSNo);
							sprITR2CoOwnerProp_Sheet1.Cells[coOwnerCounter, 1].Text = coOwners.NameCoOwner;
							sprITR2CoOwnerProp_Sheet1.Cells[coOwnerCounter, 2].Text = coOwners.PAN_CoOwner;
							sprITR2CoOwnerProp_Sheet1.Cells[coOwnerCounter, 3].Text = TPITRMod1.TrimSpaces(coOwners.Aadhaar_CoOwner);
							sprITR2CoOwnerProp_Sheet1.Cells[coOwnerCounter, 4].Text = Conversions.ToString(Conversion.Val(coOwners.PercentShareProperty) / 100d);
							coOwnerCounter = coOwnerCounter + 1;
						}
					}

					// Any value other than Y, N or D leaves this cell with its previous text.
					if (Operators.CompareString(scheduleHP.ifLetOut, "Y", false) == 0)
					{
						sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Let out";
					}
					else if (Operators.CompareString(scheduleHP.ifLetOut, "N", false) == 0)
					{
						sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Self-Occupied";
					}
					else if (Operators.CompareString(scheduleHP.ifLetOut, "D", false) == 0)
					{
						sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Deemed let out";
					}

					if (scheduleHP.TenantDetails is object)
					{
						foreach (var TenantDetails in scheduleHP.TenantDetails)
						{
							if (assesseeShareCtr >= sprTenantDetails_Sheet1.RowCount - 1)
								sprTenantDetails_Sheet1.RowCount = sprTenantDetails_Sheet1.RowCount + 1;
							sprTenantDetails_Sheet1.Cells[assesseeShareCtr, 0].Text = Conversions.ToString(scheduleHP.HPSNo);
							sprTenantDetails_Sheet1.Cells[assesseeShareCtr, 1].Text = TenantDetails.NameofTenant;
							sprTenantDetails_Sheet1.Cells[assesseeShareCtr, 2].Text = TenantDetails.PANofTenant;
							sprTenantDetails_Sheet1.Cells[assesseeShareCtr, 3].Text = TPITRMod1.TrimSpaces(TenantDetails.AadhaarofTenant);
							sprTenantDetails_Sheet1.Cells[assesseeShareCtr, 4].Text = TenantDetails.PANTANofTenant;
							assesseeShareCtr = assesseeShareCtr + 1;
						}
					}

					// Rent details
					sprHouseProperty_Sheet1.Cells[9, i + 1].Value = Conversion.Val(scheduleHP.Rentdetails.AnnualLetableValue);
					// Rows 10 to 19 receive the Val-normalised amounts as text, whereas row 9
					// above is given a numeric Value.
					sprHouseProperty_Sheet1.Cells[10, i + 1].Text = Conversions.ToString(Conversion.Val(scheduleHP.Rentdetails.RentNotRealized));
					sprHouseProperty_Sheet1.Cells[11, i + 1].Text = Conversions.ToString(Conversion.Val(scheduleHP.Rentdetails.LocalTaxes));
					sprHouseProperty_Sheet1.Cells[12, i + 1].Text = Conversions.ToString(Conversion.Val(scheduleHP.Rentdetails.TotalUnrealizedAndTax));
					sprHouseProperty_Sheet1.Cells[13, i + 1].Text = Conversions.ToString(Conversion.Val(scheduleHP.Rentdetails.BalanceALV));
					sprHouseProperty_Sheet1.Cells[14, i + 1].Text = Conversions.ToString(Conversion.Val(scheduleHP.Rentdetails.AnnualOfPropOwned));
					sprHouseProperty_Sheet1.Cells[15, i + 1].Text = Conversions.ToString(Conversion.Val(scheduleHP.Rentdetails.ThirtyPercentOfBalance));
					sprHouseProperty_Sheet1.Cells[16, i + 1].Text = Conversions.ToString(Conversion.Val(scheduleHP.Rentdetails.IntOnBorwCap));
					sprHouseProperty_Sheet1.Cells[17, i + 1].Text = Conversions.ToString(Conversion.Val(scheduleHP.Rentdetails.TotalDeduct));
					sprHouseProperty_Sheet1.Cells[18, i + 1].Text = Conversions.ToString(Conversion.Val(scheduleHP.Rentdetails.ArrearsUnrealizedRentRcvd));
					sprHouseProperty_Sheet1.Cells[19, i + 1].Text = Conversions.ToString(Conversion.Val(scheduleHP.Rentdetails.IncomeOfHP));

					// Prop Interest Details - 24B
					if (scheduleHP.Rentdetails.Section24B is object && scheduleHP.Rentdetails.Section24B.Section24BDtls is object)
					{
						foreach (var Section24BDtls in scheduleHP.Rentdetails.Section24B.Section24BDtls)
						{
							if (intrstCounter >= sprHPInterest_Sheet1.RowCount - 1)
								sprHPInterest_Sheet1.RowCount = sprHPInterest_Sheet1.RowCount + 1;
							// Interest rows are keyed by the column position i + 1, while the
							// co-owner and tenant sheets use HPSNo.
							sprHPInterest_Sheet1.Cells[intrstCounter, 0].Text = Conversions.ToString(i + 1);
							sprHPInterest_Sheet1.Cells[intrstCounter, 1].Value = Section24BDtls.LoanTknFrom;
							sprHPInterest_Sheet1.Cells[intrstCounter, 2].Text = Section24BDtls.BankOrInstnName;
							sprHPInterest_Sheet1.Cells[intrstCounter, 3].Text = Section24BDtls.LoanAccNoOfBankOrInstnRefNo;
							// Unlike the declaration date, a loan date that does not parse is
							// skipped, and that cell stays blank.
							if (Information.IsDate(Section24BDtls.DateofLoan))
							{
								sprHPInterest_Sheet1.Cells[intrstCounter, 4].Text = Strings.Format(Conversions.ToDate(Section24BDtls.DateofLoan), "dd/MM/yyyy");
							}

							sprHPInterest_Sheet1.Cells[intrstCounter, 5].Text = Conversions.ToString(Section24BDtls.TotalLoanAmt);
							sprHPInterest_Sheet1.Cells[intrstCounter, 6].Text = Conversions.ToString(Section24BDtls.LoanOutstndngAmt);
							sprHPInterest_Sheet1.Cells[intrstCounter, 7].Text = Conversions.ToString(Section24BDtls.InterestUs24B);
							intrstCounter = intrstCounter + 1;
						}

						// The interest change handler runs once for each property that has 24B
						// details, after that property's loan rows are written.
						sprHPInterest_Change(null, null);
					}

					// The cursor advances only after every write for this property, so the next
					// property moves to the next column.
					i += 1;
				}

				// These totals are read only when ScheduleHP and its PropertyDetails are both
				// present.
				txtArrearRent25B.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleHP.PassThroghIncome));
				txtHPTotal.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleHP.TotalIncomeChargeableUnHP));
			}

			// This runs even when there is no house-property data. It passes a ChangeEventArgs for
			// row 0, column 1, as if the first property's first cell had been edited.
			sprHouseProperty_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1));
		}
	}
}
