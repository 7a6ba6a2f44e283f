/*
 * Copies the trust schedules IE-I to IE-IV and the house property schedule from the form's text
 * boxes and grids into the ITR7 return object, and handles several form events. Numbers are read
 * with Conversion.Val, so blank or non-numeric text becomes 0, and they are rounded before being
 * stored as integers. A schedule object is created only when one of its amounts is nonzero or its
 * grid has rows, so an empty schedule stays null in the output. Both builders use the form members
 * i and j as loop counters. The event handlers mirror or sum text boxes, open editing panels for
 * particular grid rows, and write edited DTAA amounts back into button cells.
 */
using System;
using System.Drawing;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR7_25 : System.Windows.Forms.Form
	{
		private void GenerteScheduleIE_1_2_3_4(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
		{
			// Schedule IE-I is built only if at least one of its three amounts is nonzero. Val
			// reads the leading number, so "12abc" gives 12 and "abc" gives 0 and counts as empty.
			if (Conversion.Val(txtTotRcptVoluntaryContr.Text) != 0 | Conversion.Val(txtAppIncTwrdsObjInstn.Text) != 0 | Conversion.Val(txtAccmltnOfInc.Text) != 0)
			{
				ITR7.ScheduleIE_I = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleIE_IJson();
				// Math.Round uses round-half-to-even by default, so 2.5 becomes 2 and 3.5 becomes
				// 4 before the conversion to long.
				ITR7.ScheduleIE_I.TotRcptVoluntaryContr = Conversions.ToLong(Math.Round(Conversion.Val(txtTotRcptVoluntaryContr.Text)));
				ITR7.ScheduleIE_I.AppIncTwrdsObjInstn = Conversions.ToLong(Math.Round(Conversion.Val(txtAppIncTwrdsObjInstn.Text)));
				ITR7.ScheduleIE_I.AccmltnOfInc = Conversions.ToLong(Math.Round(Conversion.Val(txtAccmltnOfInc.Text)));
			}
			// Any of the seven IE-II boxes being nonzero creates the schedule, including the four
			// income-head boxes. Only Y/N flags are stored for those four, not their amounts.
			if (Conversion.Val(txtIE2IncomeFromCG.Text) != 0 | Conversion.Val(txtIE2IncomeFromOS.Text) != 0 | Conversion.Val(txtIE2TotRcptVoluntaryContr.Text) != 0 | Conversion.Val(txtIE2AppIncTwrdsObjInstn.Text) != 0 | Conversion.Val(txtIE2AccmltnOfInc.Text) != 0 | Conversion.Val(txtIE2IncomeFromHP.Text) != 0 | Conversion.Val(txtIE2IncomeFromBP.Text) != 0)
			{
				ITR7.ScheduleIE_II = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleIE_IIJson();
				ITR7.ScheduleIE_II.TotRcptVoluntaryContr = Conversions.ToLong(Math.Round(Conversion.Val(txtIE2TotRcptVoluntaryContr.Text)));
				ITR7.ScheduleIE_II.AppIncTwrdsObjInstn = Conversions.ToLong(Math.Round(Conversion.Val(txtIE2AppIncTwrdsObjInstn.Text)));
				ITR7.ScheduleIE_II.AccmltnOfInc = Conversions.ToLong(Math.Round(Conversion.Val(txtIE2AccmltnOfInc.Text)));
				// The comparison is case-sensitive, so only the exact text "Yes" gives "Y". "yes"
				// or a blank combo box gives "N".
				ITR7.ScheduleIE_II.AnyIncomeTaxable = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboIE2AnyIncomeTaxable.Text, "Yes", false) == 0, "Y", "N"));
				// Each income-head flag is "Y" exactly when its amount box is nonzero. A negative
				// amount also counts as "Y".
				if (Conversion.Val(txtIE2IncomeFromHP.Text) != 0)
				{
					ITR7.ScheduleIE_II.HPIncome = "Y";
				}
				else
				{
					ITR7.ScheduleIE_II.HPIncome = "N";
				}
				if (Conversion.Val(txtIE2IncomeFromBP.Text) != 0)
				{
					ITR7.ScheduleIE_II.BPIncome = "Y";
				}
				else
				{
					ITR7.ScheduleIE_II.BPIncome = "N";
				}
				if (Conversion.Val(txtIE2IncomeFromCG.Text) != 0)
				{
					ITR7.ScheduleIE_II.CGIncome = "Y";
				}
				else
				{
					ITR7.ScheduleIE_II.CGIncome = "N";
				}
				if (Conversion.Val(txtIE2IncomeFromOS.Text) != 0)
				{
					ITR7.ScheduleIE_II.OSIncome = "Y";
				}
				else
				{
					ITR7.ScheduleIE_II.OSIncome = "N";
				}

			}
			// Rows 0 to NonEmptyRowCount-1 are read in order, with one detail entry per row. A
			// grid with no rows leaves ScheduleIE_III null.
			if (sprSchduleIE3_Sheet1.NonEmptyRowCount > 0)
			{
				ITR7.ScheduleIE_III = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleIE_IIIJson();
				ITR7.ScheduleIE_III.ScheduleIEIIIDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleIE_IIIJson.ScheduleIEIIIDtlsJson>();
				int loopTo = sprSchduleIE3_Sheet1.NonEmptyRowCount - 1;
				i = 0;
				while (i <= loopTo)
				{
					BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleIE_IIIJson.ScheduleIEIIIDtlsJson ScheduleIEIIIDtls = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleIE_IIIJson.ScheduleIEIIIDtlsJson();
					// Column layout: 0 is the objective, 1 to 5 are the address parts, 6 is the
					// state name, 7 is the PIN, and 8 to 11 are the amounts.
					ScheduleIEIIIDtls.ObjectiveOfInstitution = Conversions.ToString(sprSchduleIE3_Sheet1.Cells[i, 0].Value);
					ScheduleIEIIIDtls.FlatDoorBlockNumber = sprSchduleIE3_Sheet1.Cells[i, 1].Text;
					ScheduleIEIIIDtls.PremisesBuildingName = sprSchduleIE3_Sheet1.Cells[i, 2].Text;
					ScheduleIEIIIDtls.RoadStreetPostOffice = sprSchduleIE3_Sheet1.Cells[i, 3].Text;
					ScheduleIEIIIDtls.AreaLocality = sprSchduleIE3_Sheet1.Cells[i, 4].Text;
					ScheduleIEIIIDtls.TownCityDistrict = sprSchduleIE3_Sheet1.Cells[i, 5].Text;
					// The state name shown in the grid is turned into a state code by
					// TPITRMod1.EncodeState.
					ScheduleIEIIIDtls.StateCode = TPITRMod1.EncodeState(sprSchduleIE3_Sheet1.Cells[i, 6].Text);
					ScheduleIEIIIDtls.PinCode = Conversions.ToLong(Math.Round(Conversion.Val(sprSchduleIE3_Sheet1.Cells[i, 7].Text)));
					ScheduleIEIIIDtls.TotRcptVoluntaryContr = Conversions.ToLong(Math.Round(Conversion.Val(sprSchduleIE3_Sheet1.Cells[i, 8].Value)));
					ScheduleIEIIIDtls.GovtGrants = Conversions.ToLong(Math.Round(Conversion.Val(sprSchduleIE3_Sheet1.Cells[i, 9].Value)));
					ScheduleIEIIIDtls.AmountAppliedObj = Conversions.ToLong(Math.Round(Conversion.Val(sprSchduleIE3_Sheet1.Cells[i, 10].Value)));
					ScheduleIEIIIDtls.BalanceAccumulated = Conversions.ToLong(Math.Round(Conversion.Val(sprSchduleIE3_Sheet1.Cells[i, 11].Value)));
					ITR7.ScheduleIE_III.ScheduleIEIIIDtls.Add(ScheduleIEIIIDtls);
					i = checked(i + 1);
				}
			}

			if (sprSchduleIE4_Sheet1.NonEmptyRowCount > 0)
			{
				ITR7.ScheduleIE_IV = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleIE_IVJson();
				ITR7.ScheduleIE_IV.ScheduleIEIVDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleIE_IVJson.ScheduleIEIVDtlsJson>();
				int loopTo1 = sprSchduleIE4_Sheet1.NonEmptyRowCount - 1;
				i = 0;
				while (i <= loopTo1)
				{
					BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleIE_IVJson.ScheduleIEIVDtlsJson ScheduleIEIVDtls = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleIE_IVJson.ScheduleIEIVDtlsJson();
					// IE-IV uses the same address columns as IE-III. After the PIN it has only
					// three amount columns, 8 to 10.
					ScheduleIEIVDtls.ObjectiveOfInstitution = Conversions.ToString(sprSchduleIE4_Sheet1.Cells[i, 0].Value);
					ScheduleIEIVDtls.FlatDoorBlockNumber = sprSchduleIE4_Sheet1.Cells[i, 1].Text;
					ScheduleIEIVDtls.PremisesBuildingName = sprSchduleIE4_Sheet1.Cells[i, 2].Text;
					ScheduleIEIVDtls.RoadStreetPostOffice = sprSchduleIE4_Sheet1.Cells[i, 3].Text;
					ScheduleIEIVDtls.AreaLocality = sprSchduleIE4_Sheet1.Cells[i, 4].Text;
					ScheduleIEIVDtls.TownCityDistrict = sprSchduleIE4_Sheet1.Cells[i, 5].Text;
					ScheduleIEIVDtls.StateCode = TPITRMod1.EncodeState(sprSchduleIE4_Sheet1.Cells[i, 6].Text);
					// The PIN here is converted to int, while the IE-III loop converts it to long.
					ScheduleIEIVDtls.PinCode = Conversions.ToInteger(Math.Round(Conversion.Val(sprSchduleIE4_Sheet1.Cells[i, 7].Text)));
					ScheduleIEIVDtls.GrossAnnualReceipts = Conversions.ToLong(Math.Round(Conversion.Val(sprSchduleIE4_Sheet1.Cells[i, 8].Value)));
					ScheduleIEIVDtls.AmountAppliedObj = Conversions.ToLong(Math.Round(Conversion.Val(sprSchduleIE4_Sheet1.Cells[i, 9].Value)));
					ScheduleIEIVDtls.BalanceAccumulated = Conversions.ToLong(Math.Round(Conversion.Val(sprSchduleIE4_Sheet1.Cells[i, 10].Value)));
					ITR7.ScheduleIE_IV.ScheduleIEIVDtls.Add(ScheduleIEIVDtls);
					i = checked(i + 1);
				}
				// The sum of gross receipts comes from the text box, not from adding up the rows
				// just read.
				ITR7.ScheduleIE_IV.SumGrossAnnualReceipts = Conversions.ToLong(Math.Round(Conversion.Val(txtIE4GrossAnnualReceipt.Text)));
			}
		}
		private void GenerteScheduleHP(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
		{
			// The schedule is created only when row 9, 10, 11 or 16 of property column 1 is
			// nonzero. These rows feed the letable value, rent not realized, local taxes and total
			// deduction fields below.
			if (Conversion.Val(sprHouseProperty_Sheet1.Cells[9, 1].Value) != 0 |
				Conversion.Val(sprHouseProperty_Sheet1.Cells[10, 1].Value) != 0 |
				Conversion.Val(sprHouseProperty_Sheet1.Cells[11, 1].Value) != 0 |
				Conversion.Val(sprHouseProperty_Sheet1.Cells[16, 1].Value) != 0)
			{
				ITR7.ScheduleHP = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleHPJson();
				ITR7.ScheduleHP.PropertyDetails = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson>();
				// Each column from 1 onward is one property, and column 0 is not read. A column is
				// included only if it passes the same four-row test as column 1.
				int loopTo = sprHouseProperty_Sheet1.ColumnCount - 1;
				i = 1;
				while (i <= loopTo)
				{
					if (Conversion.Val(sprHouseProperty_Sheet1.Cells[9, i].Value) != 0 |
						Conversion.Val(sprHouseProperty_Sheet1.Cells[10, i].Value) != 0 |
						Conversion.Val(sprHouseProperty_Sheet1.Cells[11, i].Value) != 0 |
						Conversion.Val(sprHouseProperty_Sheet1.Cells[16, i].Value) != 0)
					{
						BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson PropertyDetail = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson();
						// The serial number is the column index itself. If only columns 1 and 3
						// hold data, the properties are numbered 1 and 3.
						PropertyDetail.HPSNo = Conversions.ToInteger(i.ToString());
						PropertyDetail.AddressDetailWithZipCode = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.AddressDetailWithZipCodeJson();
						PropertyDetail.AddressDetailWithZipCode.AddrDetail = Strings.Trim(sprHouseProperty_Sheet1.Cells[0, i].Text);
						PropertyDetail.AddressDetailWithZipCode.CityOrTownOrDistrict = Strings.Trim(sprHouseProperty_Sheet1.Cells[1, i].Text);
						PropertyDetail.AddressDetailWithZipCode.StateCode = TPITRMod1.EncodeState(sprHouseProperty_Sheet1.Cells[2, i].Text);
						// The country code is always set to 91.
						PropertyDetail.AddressDetailWithZipCode.CountryCode = Conversions.ToString(91);
						PropertyDetail.AddressDetailWithZipCode.PinCode = Conversions.ToInteger(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[3, i].Text)));
						// A blank owner cell in row 19 defaults to "SE". Otherwise the trimmed
						// cell value is used.
						if (Operators.CompareString(sprHouseProperty_Sheet1.Cells[19, i].Text, "", false) == 0)
						{
							PropertyDetail.PropertyOwner = "SE";
						}
						else
						{
							PropertyDetail.PropertyOwner = Strings.Trim(Conversions.ToString(sprHouseProperty_Sheet1.Cells[19, i].Value));
						}
						// Row 4 counts as co-owned only when its text, upper-cased, is exactly
						// "TRUE".
						if (Operators.CompareString(Strings.UCase(sprHouseProperty_Sheet1.Cells[4, i].Text), "TRUE", false) == 0)
						{
							PropertyDetail.PropCoOwnedFlg = "YES";
						}
						else
						{
							PropertyDetail.PropCoOwnedFlg = "NO";
						}
						// The share is entered as a fraction and stored as a percentage, so 0.5
						// becomes 50.
						PropertyDetail.AssessePercentShareProp = Conversion.Val(sprHouseProperty_Sheet1.Cells[5, i].Value) * 100d;
						// Every co-owner row is scanned for every property. A row belongs to
						// property i when its column 0 parses to i.
						if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
						{
							PropertyDetail.CoOwners = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.CoOwnersJson>();
							int loopTo1 = sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1;
							j = 0;
							while (j <= loopTo1)
							{
								if (Conversions.ToDouble(sprITR2CoOwnerProp_Sheet1.Cells[j, 0].Text) == i)
								{
									BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.CoOwnersJson CoOwner = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.CoOwnersJson();
									// The co-owner serial number is taken from column 0, which
									// holds the property number. Every co-owner of property 2
									// therefore gets serial 2.
									CoOwner.CoOwnersSNo = Conversions.ToInteger(Conversions.ToString(Conversion.Val(sprITR2CoOwnerProp_Sheet1.Cells[j, 0].Value)));
									CoOwner.NameCoOwner = Strings.Trim(sprITR2CoOwnerProp_Sheet1.Cells[j, 1].Text);
									// A blank PAN is left unset rather than sent as an empty
									// string.
									if (Operators.CompareString(Strings.Trim(sprITR2CoOwnerProp_Sheet1.Cells[j, 2].Text), "", false) != 0)
									{
										CoOwner.PAN_CoOwner = Strings.Trim(sprITR2CoOwnerProp_Sheet1.Cells[j, 2].Text);
									}
									if (Operators.CompareString(sprITR2CoOwnerProp_Sheet1.Cells[j, 3].Text, "", false) != 0)
									{
										// The co-owner share is set only when the cell has text,
										// and it is scaled by 100 like the assessee's share.
										CoOwner.PercentShareProperty = Conversion.Val(sprITR2CoOwnerProp_Sheet1.Cells[j, 3].Value) * 100;
									}
									PropertyDetail.CoOwners.Add(CoOwner);
								}
								j = checked(j + 1);
							}
						}
						// Row 6 is matched exactly. "Self-Occupied" gives N, "Deemed let out"
						// gives D, and any other text, including blank, gives Y.
						if (Operators.CompareString(sprHouseProperty_Sheet1.Cells[6, i].Text, "Self-Occupied", false) == 0)
						{
							PropertyDetail.ifLetOut = "N";
						}
						else
						{
							if (Operators.CompareString(sprHouseProperty_Sheet1.Cells[6, i].Text, "Deemed let out", false) == 0)
							{
								PropertyDetail.ifLetOut = "D";
							}
							else
							{
								PropertyDetail.ifLetOut = "Y";
							}
						}
						if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
						{
							// Tenant numbering restarts at 0 for each property. The first matching
							// tenant gets 1, the second gets 2, and so on.
							short TenantSNo = 0;
							PropertyDetail.TenantDetails = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.TenantDetailsJson>();
							int loopTo2 = sprTenantDetails_Sheet1.NonEmptyRowCount - 1;
							j = 0;
							while (j <= loopTo2)
							{
								if (Conversions.ToDouble(sprTenantDetails_Sheet1.Cells[j, 0].Text) == i)
								{
									BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.TenantDetailsJson TenantDetail = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.TenantDetailsJson();
									TenantDetail.TenantSNo = Conversions.ToInteger(checked(TenantSNo + 1).ToString());
									TenantDetail.NameofTenant = Strings.Trim(sprTenantDetails_Sheet1.Cells[j, 1].Text);
									// The PAN is stored only when the untrimmed text is exactly 10
									// characters long. Any other length leaves it unset.
									if (Strings.Len(sprTenantDetails_Sheet1.Cells[j, 2].Text) == 10)
									{
										TenantDetail.PANofTenant = Strings.Trim(sprTenantDetails_Sheet1.Cells[j, 2].Text);
									}
									TenantSNo = checked((short)(TenantSNo + 1));
									PropertyDetail.TenantDetails.Add(TenantDetail);
								}
								j = checked(j + 1);
							}

						}
						PropertyDetail.Rentdetails = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.RentdetailsJson();
						// Rows 9 to 18 of the property column map one to one onto the rent detail
						// fields, from the letable value to the income from the property.
						PropertyDetail.Rentdetails.AnnualLetableValue = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[9, i].Value)));
						PropertyDetail.Rentdetails.RentNotRealized = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[10, i].Value)));
						PropertyDetail.Rentdetails.LocalTaxes = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[11, i].Value)));
						PropertyDetail.Rentdetails.TotalUnrealizedAndTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[12, i].Value)));
						PropertyDetail.Rentdetails.BalanceALV = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[13, i].Value)));
						PropertyDetail.Rentdetails.ThirtyPercentOfBalance = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, i].Value)));
						PropertyDetail.Rentdetails.IntOnBorwCap = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[15, i].Value)));
						PropertyDetail.Rentdetails.TotalDeduct = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[16, i].Value)));
						PropertyDetail.Rentdetails.ArrearsUnrealizedRentRcvd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[17, i].Value)));
						PropertyDetail.Rentdetails.IncomeOfHP = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[18, i].Value)));
						if (sprHPInterest_Sheet1.NonEmptyRowCount > 0)
						{
							// This running total collects the unrounded interest of the loan rows
							// that match this property.
							double Section24BDtlsValue = 0d;
							PropertyDetail.Rentdetails.Section24B = new BriteRex.API21.ITR7_25MainJson.ITR7Json.Section24BJSon();
							PropertyDetail.Rentdetails.Section24B.Section24BDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.Section24BJSon.Section24BDtlsJson>();
							int loopTo3 = sprHPInterest_Sheet1.NonEmptyRowCount - 1;
							j = 0;
							while (j <= loopTo3)
							{
								// Loan rows are matched by comparing text with i as a string. A
								// cell holding "1.0" or " 1" does not match property 1, unlike the
								// numeric match used for co-owners and tenants.
								if (Operators.CompareString(sprHPInterest_Sheet1.Cells[j, 0].Text, Conversions.ToString(i), false) == 0)
								{
									BriteRex.API21.ITR7_25MainJson.ITR7Json.Section24BJSon.Section24BDtlsJson Section24BItem = new BriteRex.API21.ITR7_25MainJson.ITR7Json.Section24BJSon.Section24BDtlsJson();
									Section24BItem.LoanTknFrom = Conversions.ToString(sprHPInterest_Sheet1.Cells[j, 1].Value);
									Section24BItem.BankOrInstnName = Strings.Trim(sprHPInterest_Sheet1.Cells[j, 2].Text);
									Section24BItem.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprHPInterest_Sheet1.Cells[j, 3].Text);
									// The loan date is set only when the text parses as a date,
									// and it is written as yyyy-MM-dd. Otherwise it stays unset.
									if (Information.IsDate(sprHPInterest_Sheet1.Cells[j, 4].Text))
									{
										Section24BItem.DateofLoan = Strings.Format(Conversions.ToDate(sprHPInterest_Sheet1.Cells[j, 4].Text), "yyyy-MM-dd");
									}
									Section24BItem.TotalLoanAmt = Conversions.ToLong(Math.Round(Conversion.Val(sprHPInterest_Sheet1.Cells[j, 5].Value)));
									Section24BItem.LoanOutstndngAmt = Conversions.ToLong(Math.Round(Conversion.Val(sprHPInterest_Sheet1.Cells[j, 6].Value)));
									Section24BItem.InterestUs24B = Conversions.ToLong(Math.Round(Conversion.Val(sprHPInterest_Sheet1.Cells[j, 7].Value)));
									// The total is rounded once at the end. Two loans of 100.4 are
									// stored as 100 each, but the total is 200.8, which rounds to
									// 201.
									Section24BDtlsValue = Section24BDtlsValue + Conversion.Val(sprHPInterest_Sheet1.Cells[j, 7].Value);
									PropertyDetail.Rentdetails.Section24B.Section24BDtls.Add(Section24BItem);
								}
								j = checked(j + 1);
							}
							// TotalInterestUs24B is written for every included property whenever
							// the interest grid has rows, even if no row matched. In that case it
							// is 0.
							PropertyDetail.Rentdetails.Section24B.TotalInterestUs24B = Conversions.ToLong(Math.Round(Section24BDtlsValue));
						}
						ITR7.ScheduleHP.PropertyDetails.Add(PropertyDetail);

					}
					i = checked(i + 1);
				}
				// Both totals come from form text boxes, not from the property details collected
				// above.
				ITR7.ScheduleHP.PassThroghIncome = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtArrearRent25B.Text)));
				ITR7.ScheduleHP.TotalIncomeChargeableUnHP = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtHousePropIncome.Text)));
			}
		}


		private void txtUsrIntExp57_TextChanged(object sender, EventArgs e)
		{
			// Keeps txtIntExp57 the same as the user-entered box on every edit.
			txtIntExp57.Text = txtUsrIntExp57.Text;
		}

		private void txtCorpusFundDonationUS80G2b_TextChanged(object sender, EventArgs e)
		{
			// Writes the sum of the two 80G(2)(b) boxes, so "1000" and "250" give "1250". This
			// runs only when the first box changes.
			txtCorpusFundDonation.Text = Conversions.ToString(Conversion.Val(txtCorpusFundDonationUS80G2b.Text) + Conversion.Val(txtCorpusFundDonationOther80G2b.Text));
		}

		/// <summary>
		/// Row 60 opens the DTAA panel at a fixed position and size. Any other button shows the
		/// details group on TabPage19 for the clicked cell's Tag.
		/// </summary>
		private void sprSTCG_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			//Code Added to allow user to edit ITR details for STCG
			if (e.Row == 60)
			{
				pnlSTCG4.BringToFront();
				pnlSTCG4.Visible = true;
				pnlSTCG4.Location = new Point(158, 407);
				pnlSTCG4.Size = new Size(908, 213);
			}
			else
			{
				TabPage19.Controls.Add(grbITRDetails);
				grbITRDetails.BringToFront();
				grbITRDetails.Visible = true;
				// The tag must be set before ITRDetailsSheet is called, because that call reads
				// ITRDetailsTag to choose what to show.
				ITRDetailsTag = Conversions.ToString(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag);
				ITRDetailsSheet();
			}
		}
		private void sprSTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			//Code Added to allow user to edit ITR details for STCG
			TabPage19.Controls.Add(grbITRDetails);
			grbITRDetails.BringToFront();
			grbITRDetails.Visible = true;
			// Only rows 11 and 13 set a tag. A button on any other row leaves ITRDetailsTag as it
			// was before ITRDetailsSheet runs.
			if (e.Row == 11)
			{
				ITRDetailsTag = "STCG_LandDed";
			}
			else if (e.Row == 13)
			{
				ITRDetailsTag = "STCG_Land";
			}
			ITRDetailsSheet();
		}

		private void btnLTCG9_Click(object sender, EventArgs e)
		{
			pnlLTCG9.Visible = false;
			// A new button cell type is created so the cell's caption shows the text as typed,
			// while the cell value holds its numeric Val.
			FarPoint.Win.Spread.CellType.ButtonCellType newbtnCellType = new FarPoint.Win.Spread.CellType.ButtonCellType();
			newbtnCellType.Text = txtLTCGNotChargeableTaxDTAA.Text;
			// Row 89, column 4 of the LTCG sheet holds the LTCG amount not chargeable under DTAA.
			// Unlike btnSTCG4, this handler does not start a recalculation.
			sprLTCG_Sheet1.Cells[89, 4].CellType = newbtnCellType;
			sprLTCG_Sheet1.Cells[89, 4].Value = Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text);
		}

		private void btnSTCG4_Click(object sender, EventArgs e)
		{
			FarPoint.Win.Spread.CellType.ButtonCellType newbtnCellType = new FarPoint.Win.Spread.CellType.ButtonCellType();
			newbtnCellType.Text = txtSTCGNotChargeableToTaxDTAA.Text;
			// Row 60, column 4 is the same cell whose button opens this panel in
			// sprSTCG_ButtonClicked.
			sprSTCG_Sheet1.Cells[60, 4].CellType = newbtnCellType;
			sprSTCG_Sheet1.Cells[60, 4].Value = Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text);
			pnlSTCG4.Visible = false;
			// Calling the change handler with null arguments recalculates the STCG sheet with the
			// new DTAA amount.
			sprSTCG_Change(null, null);
		}
	}
}
