using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR7_26 : Form
	{
		internal virtual FarPoint.Win.Spread.SheetView sprSchduleIE3_Sheet1 { get; set; }
		internal virtual TextBox txtArrearRent25B { get; set; }
		internal virtual TextBox txtIE2TotRcptVoluntaryContr { get; set; }
		internal virtual TextBox txtIE2AppIncTwrdsObjInstn { get; set; }
		internal virtual TextBox txtIE2AccmltnOfInc { get; set; }
		internal virtual TextBox txtTotRcptVoluntaryContr { get; set; }
		internal virtual TextBox txtAppIncTwrdsObjInstn { get; set; }
		internal virtual TextBox txtAccmltnOfInc { get; set; }
		internal virtual FarPoint.Win.Spread.SheetView sprSchduleIE4_Sheet1 { get; set; }
		internal virtual FarPoint.Win.Spread.SheetView sprHPInterest_Sheet1 { get; set; }

		private void ImportCGDeduction(string strTag, ref object ITR3)
		{
			foreach (object jsonExemptDeds in ((IEnumerable)ITR3))
			{
				DataRow dr = null;
				switch (strTag ?? "")
				{
					case "LTCG_2dDed":
						{
							dr = dtLTCG_2dDed.NewRow();
							break;
						}

					case "LTCG_10dDed":
						{
							dr = dtLTCG_10dDed.NewRow();
							break;
						}
				}

				dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dr["AY"] = TPITRMod1.strAY;
				dr["Description"] = strTag;
				dr["Col1"] = NewLateBinding.LateGet(jsonExemptDeds, null, "ExemptionSecCode", new object[] { }, null, null, null);
				dr["Col2"] = NewLateBinding.LateGet(jsonExemptDeds, null, "ExemptionAmount", new object[] { }, null, null, null);
				dr["ITRType"] = "ITR-7";
				switch (strTag ?? "")
				{
					case "LTCG_2dDed":
						{
							dtLTCG_2dDed.Rows.Add(dr);
							break;
						}

					case "LTCG_10dDed":
						{
							dtLTCG_10dDed.Rows.Add(dr);
							break;
						}
				}
			}
		}

		private void ImportSchedule_AI_ER_EC(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
		{
			if (!(ITR7.ScheduleAI == null))
			{
				txtSchAIMainObject.Text = Conversions.ToString(ITR7.ScheduleAI.RecptMainObj);
				txtSchAIIncidental.Text = Conversions.ToString(ITR7.ScheduleAI.RecptsIncidentalObj);
				txtSchAIRent.Text = Conversions.ToString(ITR7.ScheduleAI.Rent);
				txtSchAICommission.Text = Conversions.ToString(ITR7.ScheduleAI.Commission);
				txtSchAIDivident.Text = Conversions.ToString(ITR7.ScheduleAI.DividendIncome);
				txtSchAIInterest.Text = Conversions.ToString(ITR7.ScheduleAI.InterestIncome);
				txtSchAIAgri.Text = Conversions.ToString(ITR7.ScheduleAI.AgricultureIncome);
				txtSchAINetConsdrnTrnsfrCapAsst.Text = Conversions.ToString(ITR7.ScheduleAI.NetConsdrnTrnsfrCapAsst);
				if (!(ITR7.ScheduleAI.OthersInc == null) && !(ITR7.ScheduleAI.OthersInc.OthersIncDtls == null))
				{
					foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleAIJson.OthersIncJson.OthersIncDtlsJson othDtls in ITR7.ScheduleAI.OthersInc.OthersIncDtls)
					{
						DataRow dr = dtAI_OthInc.NewRow();
						dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						dr["AY"] = TPITRMod1.strAY;

						dr["Description"] = "AI_OthInc";
						dr["Col1"] = othDtls.OthNatOfInc;
						dr["Col2"] = othDtls.OthAmount;
						dr["ITRType"] = "ITR-7";
						dtAI_OthInc.Rows.Add(dr);
					}
				}

				txtPassThroughIncome.Text = Conversions.ToString(ITR7.ScheduleAI.PassThroughIncome);
				txtSchAIOthers.Text = Conversions.ToString(ITR7.ScheduleAI.TotalofOtherIncomes);
				txtSchAITotal.Text = Conversions.ToString(ITR7.ScheduleAI.TotalofAggregateIncomes);
			}
		}

		private void ImportScheduleIE_1_2_3_4(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
		{
			if (!(ITR7.ScheduleIE_I == null))
			{
				txtTotRcptVoluntaryContr.Text = Conversions.ToString(ITR7.ScheduleIE_I.TotRcptVoluntaryContr);
				txtAppIncTwrdsObjInstn.Text = Conversions.ToString(ITR7.ScheduleIE_I.AppIncTwrdsObjInstn);
				txtAccmltnOfInc.Text = Conversions.ToString(ITR7.ScheduleIE_I.AccmltnOfInc);
			}

			if (!(ITR7.ScheduleIE_II == null))
			{
				txtIE2TotRcptVoluntaryContr.Text = Conversions.ToString(ITR7.ScheduleIE_II.TotRcptVoluntaryContr);
				txtIE2AppIncTwrdsObjInstn.Text = Conversions.ToString(ITR7.ScheduleIE_II.AppIncTwrdsObjInstn);
				txtIE2AccmltnOfInc.Text = Conversions.ToString(ITR7.ScheduleIE_II.AccmltnOfInc);
				cboIE2AnyIncomeTaxable.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleIE_II.AnyIncomeTaxable, "Y", false) == 0, "Yes", "No"));
			}

			if (!(ITR7.ScheduleIE_III == null) && !(ITR7.ScheduleIE_III.ScheduleIEIIIDtls == null))
			{
				i = 0;
				foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleIE_IIIJson.ScheduleIEIIIDtlsJson jsonDtls in ITR7.ScheduleIE_III.ScheduleIEIIIDtls)
				{
					if (ITR7.ScheduleIE_III.ScheduleIEIIIDtls.Count >= checked(sprSchduleIE3_Sheet1.RowCount - 1))
						sprSchduleIE3_Sheet1.RowCount = checked(sprSchduleIE3_Sheet1.RowCount + 1);
					sprSchduleIE3_Sheet1.Cells[i, 0].Value = jsonDtls.ObjectiveOfInstitution;
					sprSchduleIE3_Sheet1.Cells[i, 1].Text = jsonDtls.FlatDoorBlockNumber;
					sprSchduleIE3_Sheet1.Cells[i, 2].Text = jsonDtls.PremisesBuildingName;
					sprSchduleIE3_Sheet1.Cells[i, 3].Text = jsonDtls.RoadStreetPostOffice;
					sprSchduleIE3_Sheet1.Cells[i, 4].Text = jsonDtls.AreaLocality;
					sprSchduleIE3_Sheet1.Cells[i, 5].Text = jsonDtls.TownCityDistrict;
					sprSchduleIE3_Sheet1.Cells[i, 6].Text = TPITRMod1.DecodeState(jsonDtls.StateCode);
					sprSchduleIE3_Sheet1.Cells[i, 7].Text = Conversions.ToString(jsonDtls.PinCode);
					sprSchduleIE3_Sheet1.Cells[i, 8].Value = jsonDtls.TotRcptVoluntaryContr;
					sprSchduleIE3_Sheet1.Cells[i, 9].Value = jsonDtls.GovtGrants;
					sprSchduleIE3_Sheet1.Cells[i, 10].Value = jsonDtls.AmountAppliedObj;
					sprSchduleIE3_Sheet1.Cells[i, 11].Value = jsonDtls.BalanceAccumulated;
					System.Threading.Interlocked.Increment(ref i);
				}
			}

			if (!(ITR7.ScheduleIE_IV == null))
			{
				if (!(ITR7.ScheduleIE_IV.ScheduleIEIVDtls == null))
				{
					i = 0;
					foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleIE_IVJson.ScheduleIEIVDtlsJson jsonDtls in ITR7.ScheduleIE_IV.ScheduleIEIVDtls)
					{
						if (i >= checked(sprSchduleIE4_Sheet1.RowCount - 1))
							sprSchduleIE4_Sheet1.RowCount = checked(sprSchduleIE4_Sheet1.RowCount + 1);
						sprSchduleIE4_Sheet1.Cells[i, 0].Value = jsonDtls.ObjectiveOfInstitution;
						sprSchduleIE4_Sheet1.Cells[i, 1].Text = jsonDtls.FlatDoorBlockNumber;
						sprSchduleIE4_Sheet1.Cells[i, 2].Text = jsonDtls.PremisesBuildingName;
						sprSchduleIE4_Sheet1.Cells[i, 3].Text = jsonDtls.RoadStreetPostOffice;
						sprSchduleIE4_Sheet1.Cells[i, 4].Text = jsonDtls.AreaLocality;
						sprSchduleIE4_Sheet1.Cells[i, 5].Text = jsonDtls.TownCityDistrict;
						sprSchduleIE4_Sheet1.Cells[i, 6].Text = TPITRMod1.DecodeState(jsonDtls.StateCode);
						sprSchduleIE4_Sheet1.Cells[i, 7].Text = Conversions.ToString(jsonDtls.PinCode);
						sprSchduleIE4_Sheet1.Cells[i, 8].Value = jsonDtls.GrossAnnualReceipts;
						sprSchduleIE4_Sheet1.Cells[i, 9].Value = jsonDtls.AmountAppliedObj;
						sprSchduleIE4_Sheet1.Cells[i, 10].Value = jsonDtls.BalanceAccumulated;
						System.Threading.Interlocked.Increment(ref i);
					}
				}

				txtIE4GrossAnnualReceipt.Text = Conversions.ToString(ITR7.ScheduleIE_IV.SumGrossAnnualReceipts);
			}

			sprSchduleIE4_Change(null, null);
		}

		private void ImportScheduleHP(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
		{
			if (!(ITR7.ScheduleHP == null))
			{
				short i = 0;
				short j = 0;
				short k = 0;
				int l = 0;
				if (!(ITR7.ScheduleHP.PropertyDetails == null))
				{
					foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson jsonHPProps in ITR7.ScheduleHP.PropertyDetails)
					{
						i = checked((short)(jsonHPProps.HPSNo - 1)); // Start with 1 columns in spread for Property
						sprHouseProperty_Sheet1.Cells[0, checked(i + 1)].Text = jsonHPProps.AddressDetailWithZipCode.AddrDetail;
						sprHouseProperty_Sheet1.Cells[1, checked(i + 1)].Text = jsonHPProps.AddressDetailWithZipCode.CityOrTownOrDistrict;
						sprHouseProperty_Sheet1.Cells[2, checked(i + 1)].Text = TPITRMod1.DecodeState(jsonHPProps.AddressDetailWithZipCode.StateCode);
						if (!(jsonHPProps.AddressDetailWithZipCode.PinCode == null))
						{
							sprHouseProperty_Sheet1.Cells[3, checked(i + 1)].Text = Conversions.ToString(jsonHPProps.AddressDetailWithZipCode.PinCode);
						}

						if (Operators.CompareString(jsonHPProps.PropCoOwnedFlg, "YES", false) == 0)
						{
							sprHouseProperty_Sheet1.Cells[4, checked(i + 1)].Value = true;
						}
						else
						{
							sprHouseProperty_Sheet1.Cells[4, checked(i + 1)].Value = false;
						}

						sprHouseProperty_Sheet1.Cells[19, checked(i + 1)].Value = jsonHPProps.PropertyOwner;
						sprHouseProperty_Sheet1.Cells[5, checked(i + 1)].Value = Conversion.Val(jsonHPProps.AssessePercentShareProp) / 100d;
						if (!(jsonHPProps.CoOwners == null))
						{
							foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.CoOwnersJson jsonCoOwnerProp in jsonHPProps.CoOwners)
							{
								if (j >= checked(sprITR2CoOwnerProp_Sheet1.RowCount - 1))
									sprITR2CoOwnerProp_Sheet1.RowCount = checked(sprITR2CoOwnerProp_Sheet1.RowCount + 1);
								sprITR2CoOwnerProp_Sheet1.Cells[j, 0].Text = Conversions.ToString(checked(i + 1));
								sprITR2CoOwnerProp_Sheet1.Cells[j, 1].Text = jsonCoOwnerProp.NameCoOwner;
								sprITR2CoOwnerProp_Sheet1.Cells[j, 2].Text = jsonCoOwnerProp.PAN_CoOwner;
								sprITR2CoOwnerProp_Sheet1.Cells[j, 3].Text = jsonCoOwnerProp.Aadhaar_CoOwner;
								j = checked((short)(j + 1));
							}
						}

						if (Operators.CompareString(jsonHPProps.ifLetOut, "Y", false) == 0)
						{
							sprHouseProperty_Sheet1.Cells[6, checked(i + 1)].Text = "Let Out";
						}
						else if (Operators.CompareString(jsonHPProps.ifLetOut, "N", false) == 0)
						{
							sprHouseProperty_Sheet1.Cells[6, checked(i + 1)].Text = "Self-Occupied";
						}
						else if (Operators.CompareString(jsonHPProps.ifLetOut, "D", false) == 0)
						{
							sprHouseProperty_Sheet1.Cells[6, checked(i + 1)].Text = "Deemed let out";
						}

						if (!(jsonHPProps.TenantDetails == null))
						{
							foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson.TenantDetailsJson jsonTenantDtls in jsonHPProps.TenantDetails)
							{
								if (k >= checked(sprTenantDetails_Sheet1.RowCount - 1))
									sprTenantDetails_Sheet1.RowCount = checked(sprTenantDetails_Sheet1.RowCount + 1);
								sprTenantDetails_Sheet1.Cells[k, 0].Text = Conversions.ToString(checked(i + 1));
								sprTenantDetails_Sheet1.Cells[k, 1].Text = jsonTenantDtls.NameofTenant;
								sprTenantDetails_Sheet1.Cells[k, 2].Text = jsonTenantDtls.PANofTenant;
								k = checked((short)(k + 1));
							}
						}

						if (!(jsonHPProps.Rentdetails == null))
						{
							sprHouseProperty_Sheet1.Cells[9, checked(i + 1)].Value = jsonHPProps.Rentdetails.AnnualLetableValue;
							sprHouseProperty_Sheet1.Cells[10, checked(i + 1)].Text = Conversions.ToString(jsonHPProps.Rentdetails.RentNotRealized);
							sprHouseProperty_Sheet1.Cells[11, checked(i + 1)].Text = Conversions.ToString(jsonHPProps.Rentdetails.LocalTaxes);
							sprHouseProperty_Sheet1.Cells[12, checked(i + 1)].Text = Conversions.ToString(jsonHPProps.Rentdetails.TotalUnrealizedAndTax);
							sprHouseProperty_Sheet1.Cells[13, checked(i + 1)].Text = Conversions.ToString(jsonHPProps.Rentdetails.BalanceALV);
							sprHouseProperty_Sheet1.Cells[14, checked(i + 1)].Text = Conversions.ToString(jsonHPProps.Rentdetails.ThirtyPercentOfBalance);
							sprHouseProperty_Sheet1.Cells[15, checked(i + 1)].Text = Conversions.ToString(jsonHPProps.Rentdetails.IntOnBorwCap);
							sprHouseProperty_Sheet1.Cells[16, checked(i + 1)].Text = Conversions.ToString(jsonHPProps.Rentdetails.TotalDeduct);
							sprHouseProperty_Sheet1.Cells[17, checked(i + 1)].Text = Conversions.ToString(jsonHPProps.Rentdetails.ArrearsUnrealizedRentRcvd);
							sprHouseProperty_Sheet1.Cells[18, checked(i + 1)].Text = Conversions.ToString(jsonHPProps.Rentdetails.IncomeOfHP);
						}

						if (!(jsonHPProps.Rentdetails == null) && !(jsonHPProps.Rentdetails.Section24B == null) && !(jsonHPProps.Rentdetails.Section24B.Section24BDtls == null))
						{
							foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.Section24BJSon.Section24BDtlsJson jsonIrProps in jsonHPProps.Rentdetails.Section24B.Section24BDtls)
							{
								if (l >= checked(sprHPInterest_Sheet1.RowCount - 1))
									sprHPInterest_Sheet1.RowCount = checked(sprHPInterest_Sheet1.RowCount + 1);
								sprHPInterest_Sheet1.Cells[l, 0].Text = Conversions.ToString(checked(i + 1));
								sprHPInterest_Sheet1.Cells[l, 1].Value = jsonIrProps.LoanTknFrom;
								sprHPInterest_Sheet1.Cells[l, 2].Text = jsonIrProps.BankOrInstnName;
								sprHPInterest_Sheet1.Cells[l, 3].Text = jsonIrProps.LoanAccNoOfBankOrInstnRefNo;
								if (Information.IsDate(jsonIrProps.DateofLoan))
								{
									sprHPInterest_Sheet1.Cells[l, 4].Text = Strings.Format(Conversions.ToDate(jsonIrProps.DateofLoan), "dd/MM/yyyy");
								}

								sprHPInterest_Sheet1.Cells[l, 5].Text = Conversions.ToString(jsonIrProps.TotalLoanAmt);
								sprHPInterest_Sheet1.Cells[l, 6].Text = Conversions.ToString(jsonIrProps.LoanOutstndngAmt);
								sprHPInterest_Sheet1.Cells[l, 7].Text = Conversions.ToString(jsonIrProps.InterestUs24B);
								l = checked(l + 1);
							}

							sprHPInterest_Change(null, null);
						}

						i = checked((short)(i + 1));
					}
				}

				txtArrearRent25B.Text = Conversions.ToString(ITR7.ScheduleHP.PassThroghIncome);
				txtHousePropIncome.Text = Conversions.ToString(ITR7.ScheduleHP.TotalIncomeChargeableUnHP);
			}

			sprHouseProperty_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1));
		}
	}
}
