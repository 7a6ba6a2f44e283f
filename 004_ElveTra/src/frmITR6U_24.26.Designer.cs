using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR6U_24MainJson;
using FarPoint.Win.Spread;
namespace ElveTra
{
	public partial class frmITR6U_24 : System.Windows.Forms.Form
	{
		private void ImportScheduleHP(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
		{
			int j = 0;
			int k = 0;
			i = 0;
			short SNo;
			if (!Information.IsNothing(ITR6.ScheduleHP))
			{
				if (!Information.IsNothing(ITR6.ScheduleHP.PropertyDetails))
				{
					foreach (var HPdetails_loopTemp in ITR6.ScheduleHP.PropertyDetails)
					{
						var HPdetails = HPdetails_loopTemp;
						if (i >= checked(sprHouseProperty_Sheet1.ColumnCount - 1))
						{
							HPAdvanceNext();
						}
						SNo = checked((short)HPdetails.HPSNo);
						sprHouseProperty_Sheet1.Cells[0, checked(i + 1)].Text = HPdetails.AddressDetailWithZipCode.AddrDetail;
						sprHouseProperty_Sheet1.Cells[1, checked(i + 1)].Text = HPdetails.AddressDetailWithZipCode.CityOrTownOrDistrict;
						sprHouseProperty_Sheet1.Cells[2, checked(i + 1)].Text = TPITRMod1.DecodeState(HPdetails.AddressDetailWithZipCode.StateCode);
						sprHouseProperty_Sheet1.Cells[3, checked(i + 1)].Text = Conversions.ToString(HPdetails.AddressDetailWithZipCode.PinCode);
						sprHouseProperty_Sheet1.Cells[20, checked(i + 1)].Value = HPdetails.PropertyOwner;
						if (Operators.CompareString(HPdetails.PropCoOwnedFlg, "YES", false) == 0)
						{
							sprHouseProperty_Sheet1.Cells[4, checked(i + 1)].Value = true;
						}
						else
						{
							sprHouseProperty_Sheet1.Cells[4, checked(i + 1)].Value = false;
						}
						sprHouseProperty_Sheet1.Cells[5, checked(i + 1)].Value = Conversion.Val(HPdetails.AssessePercentShareProp) / 100d;
						if (!Information.IsNothing(HPdetails.CoOwners))
						{
							foreach (var CoOwner_loopTemp in HPdetails.CoOwners)
							{
								var CoOwner = CoOwner_loopTemp;
								if (j >= checked(sprITR2CoOwnerProp_Sheet1.RowCount - 1))
								{
									FarPoint.Win.Spread.SheetView argsheetView = sprITR2CoOwnerProp_Sheet1;
									argsheetView.RowCount = checked(argsheetView.RowCount + 1);
								}
								sprITR2CoOwnerProp_Sheet1.Cells[j, 0].Text = Conversions.ToString(CoOwner.CoOwnersSNo);
								sprITR2CoOwnerProp_Sheet1.Cells[j, 1].Text = CoOwner.NameCoOwner;
								sprITR2CoOwnerProp_Sheet1.Cells[j, 2].Text = CoOwner.PAN_CoOwner;
								sprITR2CoOwnerProp_Sheet1.Cells[j, 3].Text = CoOwner.Aadhaar_CoOwner;
								sprITR2CoOwnerProp_Sheet1.Cells[j, 4].Text = Conversions.ToString(Conversion.Val(CoOwner.PercentShareProperty) / 100d);
								j = checked(j + 1);
							}
						}
						if (Operators.CompareString(HPdetails.ifLetOut, "Y", false) == 0)
						{
							sprHouseProperty_Sheet1.Cells[6, checked(i + 1)].Text = "Let out";
						}
						else if (Operators.CompareString(HPdetails.ifLetOut, "N", false) == 0)
						{
							sprHouseProperty_Sheet1.Cells[6, checked(i + 1)].Text = "Self-Occupied";
						}
						else if (Operators.CompareString(HPdetails.ifLetOut, "D", false) == 0)
						{
							sprHouseProperty_Sheet1.Cells[6, checked(i + 1)].Text = "Deemed let out";
						}
						if (!Information.IsNothing(HPdetails.TenantDetails))
						{
							foreach (var TenantDet_loopTemp in HPdetails.TenantDetails)
							{
								var TenantDet = TenantDet_loopTemp;
								if (k >= checked(sprTenantDetails_Sheet1.RowCount - 1))
								{
									FarPoint.Win.Spread.SheetView argsheetView1 = sprTenantDetails_Sheet1;
									argsheetView1.RowCount = checked(argsheetView1.RowCount + 1);
								}
								sprTenantDetails_Sheet1.Cells[k, 0].Text = Conversions.ToString(SNo);
								sprTenantDetails_Sheet1.Cells[k, 1].Text = TenantDet.NameofTenant;
								sprTenantDetails_Sheet1.Cells[k, 2].Text = TenantDet.PANofTenant;
								sprTenantDetails_Sheet1.Cells[k, 3].Text = TenantDet.AadhaarofTenant;
								sprTenantDetails_Sheet1.Cells[k, 4].Text = TenantDet.PANTANofTenant;
								k = checked(k + 1);
							}
						}
						sprHouseProperty_Sheet1.Cells[9, checked(i + 1)].Value = Conversion.Val(HPdetails.Rentdetails.AnnualLetableValue);
						sprHouseProperty_Sheet1.Cells[10, checked(i + 1)].Text = Conversions.ToString(Conversion.Val(HPdetails.Rentdetails.RentNotRealized));
						sprHouseProperty_Sheet1.Cells[11, checked(i + 1)].Text = Conversions.ToString(Conversion.Val(HPdetails.Rentdetails.LocalTaxes));
						sprHouseProperty_Sheet1.Cells[12, checked(i + 1)].Text = Conversions.ToString(Conversion.Val(HPdetails.Rentdetails.TotalUnrealizedAndTax));
						sprHouseProperty_Sheet1.Cells[13, checked(i + 1)].Text = Conversions.ToString(Conversion.Val(HPdetails.Rentdetails.BalanceALV));
						sprHouseProperty_Sheet1.Cells[14, checked(i + 1)].Text = Conversions.ToString(Conversion.Val(HPdetails.Rentdetails.AnnualOfPropOwned));
						sprHouseProperty_Sheet1.Cells[15, checked(i + 1)].Text = Conversions.ToString(Conversion.Val(HPdetails.Rentdetails.ThirtyPercentOfBalance));
						sprHouseProperty_Sheet1.Cells[16, checked(i + 1)].Text = Conversions.ToString(Conversion.Val(HPdetails.Rentdetails.IntOnBorwCap));
						sprHouseProperty_Sheet1.Cells[17, checked(i + 1)].Text = Conversions.ToString(Conversion.Val(HPdetails.Rentdetails.TotalDeduct));
						sprHouseProperty_Sheet1.Cells[18, checked(i + 1)].Text = Conversions.ToString(Conversion.Val(HPdetails.Rentdetails.ArrearsUnrealizedRentRcvd));
						sprHouseProperty_Sheet1.Cells[19, checked(i + 1)].Text = Conversions.ToString(Conversion.Val(HPdetails.Rentdetails.IncomeOfHP));
						ref int argIndex = ref i;
						ref var argref_i = ref argIndex;
						i = checked(argref_i + 1);
					}
				}
				txtRentEarlierYear.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleHP.PassThroghIncome));
				txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleHP.TotalIncomeChargeableUnHP));
			}
			sprHouseProperty_Change(new object(), new ChangeEventArgs(new SpreadView(sprHouseProperty), 0, 1));
		}
		private void ImportBBS_TPSA(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
		{
			i = 0;
			if (!Information.IsNothing(ITR6.ScheduleBBS))
			{
				short scnt = 1;
				foreach (var BBS_loopTemp in ITR6.ScheduleBBS.BBS)
				{
					var BBS = BBS_loopTemp;
					if (i >= checked(sprBBS_Sheet1.RowCount - 1))
					{
						FarPoint.Win.Spread.SheetView argsheetView = sprBBS_Sheet1;
						argsheetView.RowCount = checked(argsheetView.RowCount + 1);
					}
					if (Information.IsDate(BBS.DateOfDeclareDividProfDomesComp))
					{
						sprBBS_Sheet1.Cells[i, 0].Text = Conversions.ToDate(BBS.DateOfDeclareDividProfDomesComp).ToString("dd/MM/yyyy");
					}
					sprBBS_Sheet1.Cells[i, 1].Value = Conversion.Val(BBS.CmpBuyBckShrAmt);
					sprBBS_Sheet1.Cells[i, 2].Value = Conversion.Val(BBS.CmpRecShrAmt);
					sprBBS_Sheet1.Cells[i, 3].Value = Conversion.Val(BBS.CmpDistIncm);
					sprBBS_Sheet1.Cells[i, 4].Value = Conversion.Val(BBS.TaxPayOnDividDeclarOrPaid.AddLITPayUs115QA);
					sprBBS_Sheet1.Cells[i, 5].Value = Conversion.Val(BBS.TaxPayOnDividDeclarOrPaid.Surcharge);
					sprBBS_Sheet1.Cells[i, 6].Value = Conversion.Val(BBS.TaxPayOnDividDeclarOrPaid.EducationCess);
					sprBBS_Sheet1.Cells[i, 7].Value = Conversion.Val(BBS.TaxPayOnDividDeclarOrPaid.TotBBSPayable);
					sprBBS_Sheet1.Cells[i, 8].Value = Conversion.Val(BBS.IntPayUs115QB);
					sprBBS_Sheet1.Cells[i, 9].Value = Conversion.Val(BBS.AddLITPlusIntrestPayable);
					if (!Information.IsNothing(BBS.TaxPaymentOnDDTndBBS))
					{
						foreach (var TaxOnDDTndBBS_loopTemp in BBS.TaxPaymentOnDDTndBBS)
						{
							var TaxOnDDTndBBS = TaxOnDDTndBBS_loopTemp;
							if (scnt > sprBBSDetail_Sheet1.RowCount)
							{
								FarPoint.Win.Spread.SheetView argsheetView1 = sprBBSDetail_Sheet1;
								argsheetView1.RowCount = checked(argsheetView1.RowCount + 1);
							}
							sprBBSDetail_Sheet1.Cells[checked(scnt - 1), 0].Text = checked(i + 1).ToString();
							if (Information.IsDate(TaxOnDDTndBBS.DateDep))
							{
								sprBBSDetail_Sheet1.Cells[checked(scnt - 1), 1].Text = Conversions.ToDate(TaxOnDDTndBBS.DateDep).ToString("dd/MM/yyyy");
							}
							sprBBSDetail_Sheet1.Cells[checked(scnt - 1), 2].Text = TaxOnDDTndBBS.NameOfBankAndBranch.NameOfBank;
							sprBBSDetail_Sheet1.Cells[checked(scnt - 1), 3].Text = TaxOnDDTndBBS.NameOfBankAndBranch.NameOfBranch;
							sprBBSDetail_Sheet1.Cells[checked(scnt - 1), 4].Text = TaxOnDDTndBBS.BSRCode;
							sprBBSDetail_Sheet1.Cells[checked(scnt - 1), 5].Text = Conversions.ToString(TaxOnDDTndBBS.SrlNoOfChaln);
							sprBBSDetail_Sheet1.Cells[checked(scnt - 1), 6].Text = Conversions.ToString(TaxOnDDTndBBS.Amt);
							scnt = checked((short)(scnt + 1));
						}
					}
					sprBBS_Sheet1.Cells[i, 10].Value = Conversion.Val(BBS.TaxAndInterestPaid);
					sprBBS_Sheet1.Cells[i, 11].Value = Conversion.Val(BBS.NetBBSPayableOrRefund);
					ref int argIndex = ref i;
					ref var argref_i = ref argIndex;
					i = checked(argref_i + 1);
				}
			}
			if (!Information.IsNothing(ITR6.ScheduleTPSA))
			{
				txtAmtPrimaryAdjUs92CE_2A.Text = Conversions.ToString(ITR6.ScheduleTPSA.AmtPrimaryAdjUs92CE_2A);
				txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(ITR6.ScheduleTPSA.AdditionalIncTax18PercAbove);
				txtSurcharge12Perc.Text = Conversions.ToString(ITR6.ScheduleTPSA.Surcharge12Perc);
				txtHealthEducationCess.Text = Conversions.ToString(ITR6.ScheduleTPSA.HealthEducationCess);
				txtTotalAdditionalTax.Text = Conversions.ToString(ITR6.ScheduleTPSA.TotalAdditionalTax);
				txtTaxesPaid.Text = Conversions.ToString(ITR6.ScheduleTPSA.TaxesPaid);
				txtNetTaxPayable.Text = Conversions.ToString(ITR6.ScheduleTPSA.NetTaxPayable);
				txtTotalAmountDeposited.Text = Conversions.ToString(ITR6.ScheduleTPSA.TotalAmountDeposited);
				i = 0;
				if (!Information.IsNothing(ITR6.ScheduleTPSA) && !Information.IsNothing(ITR6.ScheduleTPSA.DtlsTaxesPaid))
				{
					foreach (var TPSA_loopTemp in ITR6.ScheduleTPSA.DtlsTaxesPaid)
					{
						var TPSA = TPSA_loopTemp;
						if (i >= checked(sprTPSAPaymentDetails_Sheet1.RowCount - 1))
						{
							FarPoint.Win.Spread.SheetView argsheetView2 = sprTPSAPaymentDetails_Sheet1;
							argsheetView2.RowCount = checked(argsheetView2.RowCount + 1);
						}
						sprTPSAPaymentDetails_Sheet1.Cells[i, 0].Text = TPSA.BSRCode;
						sprTPSAPaymentDetails_Sheet1.Cells[i, 1].Text = TPSA.BankBranchName;
						if (Information.IsDate(TPSA.DateDep))
						{
							sprTPSAPaymentDetails_Sheet1.Cells[i, 2].Text = Conversions.ToDate(TPSA.DateDep).ToString("dd/MM/yyyy");
						}
						sprTPSAPaymentDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(TPSA.SrlNoOfChaln);
						sprTPSAPaymentDetails_Sheet1.Cells[i, 4].Text = Conversions.ToString(TPSA.Amount);
						i = checked(i + 1);
					}
				}
			}
		}
		private void ImportSchedule115TD(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
		{
			if (!Information.IsNothing(ITR6.Schedule115TD))
			{
				txt115TD_1.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.FMVTotTrustInst));
				txt115TD_2.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.LessTotLiaTrustInst));
				txt115TD_3.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.NetValAsst));
				txt115TD_4i.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.FMVAsstAcqrdRfrdSec101));
				txt115TD_4ii.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn));
				txt115TD_4iii.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.FMVAsstTrnfsrdSec115TD2));
				txt115TD_4iv.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.FMVTotal));
				txt115TD_5.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.LiabilityRespectofAsset4Above));
				txt115TD_6.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.AccretedIncomeSection115TD));
				txt115TD_7.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.AddIncPay115TDMarginalRate));
				txt115TD_8.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.InterestPayable115TE));
				if (Information.IsDate(ITR6.Schedule115TD.SpecifiedDateUs115TD))
				{
					txt115TD_9.Text = Strings.Format(Conversions.ToDate(ITR6.Schedule115TD.SpecifiedDateUs115TD), "dd/MM/yyyy");
				}
				txt115TD_10.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.AddIncIntstPayb));
				txt115TD_11.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.TaxIntstPaid));
				txt115TD_12.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.NetPaybleRefble));
				i = 0;
				if (!Information.IsNothing(ITR6.Schedule115TD.DepositofTaxAccInc) && !Information.IsNothing(ITR6.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls))
				{
					foreach (var TPSA_loopTemp in ITR6.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls)
					{
						var TPSA = TPSA_loopTemp;
						if (i > checked(spr115TDPaymentDetails_Sheet1.RowCount - 1))
						{
							FarPoint.Win.Spread.SheetView argsheetView = spr115TDPaymentDetails_Sheet1;
							argsheetView.RowCount = checked(argsheetView.RowCount + 1);
						}
						spr115TDPaymentDetails_Sheet1.Cells[i, 0].Text = TPSA.BSRCode;
						spr115TDPaymentDetails_Sheet1.Cells[i, 1].Text = TPSA.NameBankBranch;
						if (Information.IsDate(TPSA.DateDep))
						{
							spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text = Conversions.ToDate(TPSA.DateDep).ToString("dd/MM/yyyy");
						}
						spr115TDPaymentDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(TPSA.SrlNoOfChaln));
						spr115TDPaymentDetails_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(TPSA.Amount));
						i = checked(i + 1);
					}
				}
			}
		}
		private void ImportSchedule80_IA(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
		{
			if (!Information.IsNothing(ITR6.Schedule80_IA))
			{
				i = 0;
				foreach (var Data1 in ITR6.Schedule80_IA.DeductUs80_IA_4_i.Sch80DeductAmtDtls)
				{
					if (i == 0)
					{
						sprSch80IA_Sheet1.Cells[0, 2].Value = Conversion.Val(Data1.DeductAmountSec80);
						ref int argIndex = ref i;
						ref var argref_i = ref argIndex;
						i = checked(argref_i + 1);
					}
					else
					{
						sprSch80IA_Sheet1.Cells[0, 3].Value = Conversion.Val(Data1.DeductAmountSec80);
					}
				}
				i = 0;
				foreach (var Data1 in ITR6.Schedule80_IA.DeductUs80_IA_4_iv.Sch80DeductAmtDtls)
				{
					if (i == 0)
					{
						sprSch80IA_Sheet1.Cells[1, 2].Value = Conversion.Val(Data1.DeductAmountSec80);
						ref int argIndex1 = ref i;
						ref var argref_i1 = ref argIndex1;
						i = checked(argref_i1 + 1);
					}
					else
					{
						sprSch80IA_Sheet1.Cells[1, 3].Value = Conversion.Val(Data1.DeductAmountSec80);
					}
				}
				i = 0;
				if (!Information.IsNothing(ITR6.Schedule80_IA.DeductUs80_IA_4_v))
				{
					foreach (var Data1 in ITR6.Schedule80_IA.DeductUs80_IA_4_v.Sch80DeductAmtDtls)
					{
						if (i == 0)
						{
							sprSch80IA_Sheet1.Cells[2, 2].Value = Conversion.Val(Data1.DeductAmountSec80);
							ref int argIndex2 = ref i;
							ref var argref_i2 = ref argIndex2;
							i = checked(argref_i2 + 1);
						}
						else
						{
							sprSch80IA_Sheet1.Cells[2, 3].Value = Conversion.Val(Data1.DeductAmountSec80);
						}
					}
					i = 0;
				}
				sprSch80IA_Sheet1.Cells[3, 2].Value = Conversion.Val(ITR6.Schedule80_IA.TotSchedule80_IA);
			}
		}
	}
}
