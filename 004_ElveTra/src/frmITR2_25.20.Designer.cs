using System;
using System.Data;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra {
    public partial class frmITR2_25 {
        private void ImportLTCG23(ref BriteRex.API21.ITR2_25MainJson objJSon)
		{
            short i = 0;
			short k = 4;
			
			
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild)) {
				foreach (ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson femLand in objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.SaleofLandBuildDtls) {
                    if (i + 4 >= sprLTCGLand_Sheet1.ColumnCount)
					{
						sprLTCGLand_Sheet1.ColumnCount = sprLTCGLand_Sheet1.ColumnCount + 1;
						TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
					}
					if (Information.IsDate(femLand.DateofPurchase)) {
						
						sprLTCGLand_Sheet1.Cells[22, i + 4].Text = Strings.Format(Conversions.ToDate(femLand.DateofPurchase), "dd/MM/yyyy");
					}
					if (Information.IsDate(femLand.DateofSale)) {
						
						sprLTCGLand_Sheet1.Cells[23, i + 4].Text = Strings.Format(Conversions.ToDate(femLand.DateofSale), "dd/MM/yyyy");
					}
					sprLTCGLand_Sheet1.Cells[2, i + 4].Value = femLand.FullConsideration;
					sprLTCGLand_Sheet1.Cells[3, i + 4].Value = femLand.PropertyValuation;
					sprLTCGLand_Sheet1.Cells[4, i + 4].Value = femLand.FullConsideration50C;
					sprLTCGLand_Sheet1.Cells[6, i + 4].Value = femLand.AquisitCost;
					
					sprLTCGLand_Sheet1.Cells[7, i + 4].Value = femLand.AquisitCostIndex;
					
					double mImprCost = 0d, mImprCostIND = 0d;
					if (!Information.IsNothing(femLand.CostOfImprovements) && !Information.IsNothing(femLand.CostOfImprovements.CostOfImprovementsDtls)) {
                        foreach (ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson cstImpr in femLand.CostOfImprovements.CostOfImprovementsDtls) {
							
							DataRow drImprove = dtLTCG_Improve.NewRow();
							drImprove["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							drImprove["AY"] = TPITRMod1.strAY;
							drImprove["Description"] = "LTCG_ImproveIndex";
							drImprove["Col1"] = i + 1;
							drImprove["Col2"] = cstImpr.ImproveCost;
							mImprCost += cstImpr.ImproveCost;
							drImprove["Col3"] = cstImpr.ImproveDate;
							drImprove["Col4"] = cstImpr.CostOfImpIndex;
							mImprCostIND += cstImpr.CostOfImpIndex;
							drImprove["ITRType"] = "ITR-2";
							dtLTCG_Improve.Rows.Add(drImprove);
						}
					}
					if (Information.IsDate(sprLTCGLand_Sheet1.Cells[23, i + 4].Text)) {
						if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[23, i + 4].Text), Conversions.ToDate("23/07/2024")) >= 0) {
							sprLTCGLand_Sheet1.Cells[8, i + 4].Value = mImprCost;
							sprLTCGLand_Sheet1.Cells[24, i + 4].Value = mImprCostIND;
						}
						else {
							sprLTCGLand_Sheet1.Cells[8, i + 4].Value = mImprCostIND;
						}
					}
					
					sprLTCGLand_Sheet1.Cells[9, i + 4].Value = femLand.ExpOnTrans;
					sprLTCGLand_Sheet1.Cells[10, i + 4].Value = femLand.TotalDedn;
					sprLTCGLand_Sheet1.Cells[11, i + 4].Value = femLand.TotalDednForEiB;
					sprLTCGLand_Sheet1.Cells[12, i + 4].Value = Conversion.Val(femLand.Balance);
					
					
					short j = 0;
					if (!Information.IsNothing(femLand.ExemptionOrDednUs54)) {
						if (!Information.IsNothing(femLand.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)) {
                            foreach (ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.ExemptionOrDednUs54SaleLandTypeJson.ExemptionOrDednUs54DtlsJson frmexDedn54j in femLand.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls) {
								j = (short)sprLTCGDeduct1_Sheet1.NonEmptyRowCount;
								if (j < 0)
									j = 0;
								
								if (j >= sprLTCGDeduct1_Sheet1.RowCount - 1) {
									sprLTCGDeduct1_Sheet1.RowCount = sprLTCGDeduct1_Sheet1.RowCount + 1;
								}
								
								
								sprLTCGDeduct1_Sheet1.Cells[j, 0].Value = i + 1;
								sprLTCGDeduct1_Sheet1.Cells[j, 1].Value = frmexDedn54j.ExemptionSecCode;
								sprLTCGDeduct1_Sheet1.Cells[j, 2].Text = frmexDedn54j.ExemptionAmount.ToString();
								j = (short)(j + 1);
								
							}
						}
						FarPoint.Win.Spread.CellType.ButtonCellType buTTCEll = new FarPoint.Win.Spread.CellType.ButtonCellType();
						if (Conversion.Val(femLand.ExemptionOrDednUs54.ExemptionGrandTotal) == 0) {
							buTTCEll.Text = "Details";
						}
						else {
							buTTCEll.Text = Conversions.ToString(Conversion.Val(femLand.ExemptionOrDednUs54.ExemptionGrandTotal));
						}
						sprLTCGLand_Sheet1.Cells[14, i + 4].Value = Conversion.Val(femLand.ExemptionOrDednUs54.ExemptionGrandTotal);
						sprLTCGLand_Sheet1.Cells[14, i + 4].CellType = buTTCEll;
					}
					sprLTCGLand_Sheet1.Cells[15, i + 4].Value = Conversion.Val(femLand.LTCGonImmvblPrprty);
					
					sprLTCGLand_Sheet1.Cells[16, i + 4].Value = Conversion.Val(femLand.LTCGonImmvblPrprtyBE);
					
					sprLTCGLand_Sheet1.Cells[18, i + 4].Value = Conversion.Val(femLand.TaxSec1121aiiB);
					
					sprLTCGLand_Sheet1.Cells[19, i + 4].Value = Conversion.Val(femLand.TaxSec1121a);
					
					sprLTCGLand_Sheet1.Cells[20, i + 4].Value = Conversion.Val(femLand.ExcessAmtSec1121a);
					
					j = 0;
					
					if (!Information.IsNothing(femLand.TrnsfImmblPrprty)) {
						j = (short)sprLTCGBuyer_Sheet1.NonEmptyRowCount;
						if (j < 0)
							j = 0;
                        foreach (ITR2_25MainJson.ITRJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson trnsfImbl in femLand.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls) {
                            if (j >= sprLTCGBuyer_Sheet1.RowCount - 1) {
								sprLTCGBuyer_Sheet1.RowCount = sprLTCGBuyer_Sheet1.RowCount + 1;
							}
							
							
							sprLTCGBuyer_Sheet1.Cells[j, 0].Value = i + 1;
							
							sprLTCGBuyer_Sheet1.Cells[j, 1].Value = trnsfImbl.NameOfBuyer;
							sprLTCGBuyer_Sheet1.Cells[j, 2].Text = trnsfImbl.PANofBuyer;
							sprLTCGBuyer_Sheet1.Cells[j, 3].Text = trnsfImbl.AaadhaarOfBuyer;
							sprLTCGBuyer_Sheet1.Cells[j, 4].Value = trnsfImbl.PercentageShare;
							sprLTCGBuyer_Sheet1.Cells[j, 5].Value = trnsfImbl.Amount;
							sprLTCGBuyer_Sheet1.Cells[j, 6].Value = trnsfImbl.AddressOfProperty;
							sprLTCGBuyer_Sheet1.Cells[j, 7].Value = trnsfImbl.PinCode;
							
							sprLTCGBuyer_Sheet1.Cells[j, 8].Value = TPITRMod1.DecodeState(trnsfImbl.StateCode);
							
							j = (short)(j + 1);
						}
					}
					
					i = (short)(i + 1);
				}
				sprLTCGLand_Change(null, null);
			}
			
			sprLTCG_Sheet1.Cells[1, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.FullConsideration.ToString();
			
			sprLTCG_Sheet1.Cells[3, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.AquisitCost.ToString();
			sprLTCG_Sheet1.Cells[4, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.ImproveCost.ToString();
			sprLTCG_Sheet1.Cells[5, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.ExpOnTrans.ToString();
			sprLTCG_Sheet1.Cells[6, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.TotalDedn.ToString();
			
			sprLTCG_Sheet1.Cells[7, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.BalanceCG.ToString();
			
			sprLTCG_Sheet1.Cells[8, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductionUs54F.ToString();
			
			
			sprLTCG_Sheet1.Cells[9, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.CapgainonAssets.ToString();
			
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable)) {
                foreach (ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.Proviso112ApplicableJson pro112 in objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable) {
					sprLTCG_Sheet1.Cells[11, k].Value = pro112.Proviso112Applicabledtls_BE.FullConsideration;
					
					sprLTCG_Sheet1.Cells[13, k].Text = pro112.Proviso112Applicabledtls_BE.DeductSec48.AquisitCostIndexed.ToString();
					sprLTCG_Sheet1.Cells[14, k].Text = pro112.Proviso112Applicabledtls_BE.DeductSec48.AquisitCost.ToString();
					sprLTCG_Sheet1.Cells[15, k].Text = pro112.Proviso112Applicabledtls_BE.DeductSec48.ImproveCostIndexed.ToString();
					sprLTCG_Sheet1.Cells[16, k].Text = pro112.Proviso112Applicabledtls_BE.DeductSec48.ImproveCost.ToString();
					sprLTCG_Sheet1.Cells[17, k].Text = pro112.Proviso112Applicabledtls_BE.DeductSec48.ExpOnTrans.ToString();
					sprLTCG_Sheet1.Cells[18, k].Text = pro112.Proviso112Applicabledtls_BE.DeductSec48.TotalDedn.ToString();
					
					
					sprLTCG_Sheet1.Cells[19, k].Text = pro112.Proviso112Applicabledtls_BE.DeductSec48.TotalDednForExcess.ToString();
					
					sprLTCG_Sheet1.Cells[20, k].Text = pro112.Proviso112Applicabledtls_BE.BalanceCG.ToString();
					
					sprLTCG_Sheet1.Cells[21, k].Text = pro112.Proviso112Applicabledtls_BE.BalanceCGForExcess.ToString();
					
					sprLTCG_Sheet1.Cells[22, k].Text = pro112.Proviso112Applicabledtls_BE.DeductionUs54F.ToString();
					
					sprLTCG_Sheet1.Cells[24, k].Text = pro112.Proviso112Applicabledtls_BE.CapgainonAssets.ToString();
					
					sprLTCG_Sheet1.Cells[26, k].Text = pro112.Proviso112Applicabledtls_BE.CapgainonAssetsForExcess.ToString();
					
					sprLTCG_Sheet1.Cells[27, k].Text = pro112.Proviso112Applicabledtls_BE.Tax_S1121_20.ToString();
					sprLTCG_Sheet1.Cells[28, k].Text = pro112.Proviso112Applicabledtls_BE.Tax_S1121P_10.ToString();
					sprLTCG_Sheet1.Cells[29, k].Text = pro112.Proviso112Applicabledtls_BE.ExcessTax.ToString();
					
					sprLTCG_Sheet1.Cells[11, 5].Value = pro112.Proviso112Applicabledtls.FullConsideration;
					sprLTCG_Sheet1.Cells[14, 5].Text = pro112.Proviso112Applicabledtls.DeductSec48.AquisitCost.ToString();
					sprLTCG_Sheet1.Cells[16, 5].Text = pro112.Proviso112Applicabledtls.DeductSec48.ImproveCost.ToString();
					sprLTCG_Sheet1.Cells[17, 5].Text = pro112.Proviso112Applicabledtls.DeductSec48.ExpOnTrans.ToString();
					sprLTCG_Sheet1.Cells[18, 5].Text = pro112.Proviso112Applicabledtls.DeductSec48.TotalDedn.ToString();
					
					sprLTCG_Sheet1.Cells[20, 5].Text = pro112.Proviso112Applicabledtls.BalanceCG.ToString();
					
					sprLTCG_Sheet1.Cells[22, 5].Text = pro112.Proviso112Applicabledtls.DeductionUs54F.ToString();
					
					sprLTCG_Sheet1.Cells[25, k].Text = pro112.Proviso112Applicabledtls.CapgainonAssets.ToString();
				}
			}
			
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA)) {
				if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE)) {
					sprLTCG_Sheet1.Cells[31, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.FullConsideration;
					
					sprLTCG_Sheet1.Cells[33, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.DeductSec48.AquisitCost.ToString();
					sprLTCG_Sheet1.Cells[34, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.DeductSec48.ImproveCost.ToString();
					sprLTCG_Sheet1.Cells[35, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.DeductSec48.ExpOnTrans.ToString();
					sprLTCG_Sheet1.Cells[36, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.DeductSec48.TotalDedn.ToString();
					sprLTCG_Sheet1.Cells[37, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.BalanceCG.ToString();
					
					sprLTCG_Sheet1.Cells[38, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.DeductionUs54F.ToString();
					
					sprLTCG_Sheet1.Cells[40, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.CapgainonAssets.ToString();
				}
				if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls)) {
					sprLTCG_Sheet1.Cells[31, 5].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.FullConsideration;
					
					sprLTCG_Sheet1.Cells[33, 5].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.DeductSec48.AquisitCost.ToString();
					sprLTCG_Sheet1.Cells[34, 5].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.DeductSec48.ImproveCost.ToString();
					sprLTCG_Sheet1.Cells[35, 5].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.DeductSec48.ExpOnTrans.ToString();
					sprLTCG_Sheet1.Cells[36, 5].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.DeductSec48.TotalDedn.ToString();
					sprLTCG_Sheet1.Cells[37, 5].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.BalanceCG.ToString();
					
					sprLTCG_Sheet1.Cells[38, 5].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.DeductionUs54F.ToString();
					
					sprLTCG_Sheet1.Cells[41, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.CapgainonAssets.ToString();
				}
			}
			//Capital Gain on EquityShare
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A)) {
				sprLTCG_Sheet1.Cells[53, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.BalanceCG;
				sprLTCG_Sheet1.Cells[55, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.BalanceCGTransferBE;
				sprLTCG_Sheet1.Cells[56, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.BalanceCGTransferAE;
				
				sprLTCG_Sheet1.Cells[57, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.DeductionUs54F;
				sprLTCG_Sheet1.Cells[58, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.DeductionUs54FBE;
				sprLTCG_Sheet1.Cells[59, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.DeductionUs54FAE;
				
				sprLTCG_Sheet1.Cells[60, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.CapgainonAssets;
				sprLTCG_Sheet1.Cells[61, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.CapgainonAssetsTransferBE;
				sprLTCG_Sheet1.Cells[62, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.CapgainonAssetsTransferAE;
			}
			
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48)) {
				sprLTCG_Sheet1.Cells[64, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.LTCGWithoutBenefit;
				
				sprLTCG_Sheet1.Cells[65, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.LTCGWithoutBenefitTransferBEListDb;
				sprLTCG_Sheet1.Cells[66, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.LTCGWithoutBenefitTransferBE;
				sprLTCG_Sheet1.Cells[67, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.LTCGWithoutBenefitTransferAE;
				
				sprLTCG_Sheet1.Cells[68, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.DeductionUs54F;
				
				sprLTCG_Sheet1.Cells[69, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.DeductionUs54FTransferBEListDb;
				sprLTCG_Sheet1.Cells[70, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.DeductionUs54FTransferBE;
				sprLTCG_Sheet1.Cells[71, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.DeductionUs54FTransferAE;
				
				sprLTCG_Sheet1.Cells[72, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.BalanceCG;
				
				sprLTCG_Sheet1.Cells[73, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.BalanceCGTransferBEListDb;
				sprLTCG_Sheet1.Cells[74, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.BalanceCGTransferBE;
				sprLTCG_Sheet1.Cells[75, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.BalanceCGTransferAE;
			}
			
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115)) {
                foreach (ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson NRIOnSec in objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115.NRIOnSec112and115Dtls) {
					sprLTCG_Sheet1.Cells[76, k].Text = NRIOnSec.SectionCode;
					sprLTCG_Sheet1.Cells[78, k].Text = NRIOnSec.NRIOnSec112and115Dtls_BE.FullValueConsdRecvUnqshr.ToString();
					sprLTCG_Sheet1.Cells[79, k].Text = NRIOnSec.NRIOnSec112and115Dtls_BE.FairMrktValueUnqshr.ToString();
					sprLTCG_Sheet1.Cells[80, k].Text = NRIOnSec.NRIOnSec112and115Dtls_BE.FullValueConsdSec50CA.ToString();
					sprLTCG_Sheet1.Cells[81, k].Text = NRIOnSec.NRIOnSec112and115Dtls_BE.FullValueConsdOthUnqshr.ToString();
					sprLTCG_Sheet1.Cells[82, k].Text = NRIOnSec.NRIOnSec112and115Dtls_BE.FullConsideration.ToString();
					sprLTCG_Sheet1.Cells[84, k].Text = NRIOnSec.NRIOnSec112and115Dtls_BE.DeductSec48.AquisitCost.ToString();
					sprLTCG_Sheet1.Cells[85, k].Text = NRIOnSec.NRIOnSec112and115Dtls_BE.DeductSec48.ImproveCost.ToString();
					sprLTCG_Sheet1.Cells[86, k].Text = NRIOnSec.NRIOnSec112and115Dtls_BE.DeductSec48.ExpOnTrans.ToString();
					sprLTCG_Sheet1.Cells[87, k].Text = NRIOnSec.NRIOnSec112and115Dtls_BE.DeductSec48.TotalDedn.ToString();
					
					sprLTCG_Sheet1.Cells[88, k].Value = NRIOnSec.NRIOnSec112and115Dtls_BE.BalanceCG;
					
					sprLTCG_Sheet1.Cells[89, k].Text = NRIOnSec.NRIOnSec112and115Dtls_BE.DeductionUs54F.ToString();
					
					sprLTCG_Sheet1.Cells[91, k].Text = NRIOnSec.NRIOnSec112and115Dtls_BE.CapgainonAssets.ToString();
					
					sprLTCG_Sheet1.Cells[76, 5].Text = NRIOnSec.SectionCode;
					sprLTCG_Sheet1.Cells[78, 5].Text = NRIOnSec.NRIOnSec112and115Dtls_AE.FullValueConsdRecvUnqshr.ToString();
					sprLTCG_Sheet1.Cells[79, 5].Text = NRIOnSec.NRIOnSec112and115Dtls_AE.FairMrktValueUnqshr.ToString();
					sprLTCG_Sheet1.Cells[80, 5].Text = NRIOnSec.NRIOnSec112and115Dtls_AE.FullValueConsdSec50CA.ToString();
					sprLTCG_Sheet1.Cells[81, 5].Text = NRIOnSec.NRIOnSec112and115Dtls_AE.FullValueConsdOthUnqshr.ToString();
					sprLTCG_Sheet1.Cells[82, 5].Text = NRIOnSec.NRIOnSec112and115Dtls_AE.FullConsideration.ToString();
					sprLTCG_Sheet1.Cells[84, 5].Text = NRIOnSec.NRIOnSec112and115Dtls_AE.DeductSec48.AquisitCost.ToString();
					sprLTCG_Sheet1.Cells[85, 5].Text = NRIOnSec.NRIOnSec112and115Dtls_AE.DeductSec48.ImproveCost.ToString();
					sprLTCG_Sheet1.Cells[86, 5].Text = NRIOnSec.NRIOnSec112and115Dtls_AE.DeductSec48.ExpOnTrans.ToString();
					sprLTCG_Sheet1.Cells[87, 5].Text = NRIOnSec.NRIOnSec112and115Dtls_AE.DeductSec48.TotalDedn.ToString();
					
					sprLTCG_Sheet1.Cells[88, 5].Value = NRIOnSec.NRIOnSec112and115Dtls_AE.BalanceCG;
					
					sprLTCG_Sheet1.Cells[89, 5].Text = NRIOnSec.NRIOnSec112and115Dtls_AE.DeductionUs54F.ToString();
					
					
					sprLTCG_Sheet1.Cells[92, k].Text = NRIOnSec.NRIOnSec112and115Dtls_AE.CapgainonAssets.ToString();
				}
				if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115.NRIOnSec115ADDtls)) {
                    foreach (ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec115ADDtlsJson NRISec115AD in objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115.NRIOnSec115ADDtls) {
						sprLTCG_Sheet1.Cells[76, k].Text = NRISec115AD.SectionCode;
						sprLTCG_Sheet1.Cells[78, k].Text = NRISec115AD.FullValueConsdRecvUnqshr.ToString();
						sprLTCG_Sheet1.Cells[79, k].Text = NRISec115AD.FairMrktValueUnqshr.ToString();
						sprLTCG_Sheet1.Cells[80, k].Text = NRISec115AD.FullValueConsdSec50CA.ToString();
						sprLTCG_Sheet1.Cells[81, k].Text = NRISec115AD.FullValueConsdOthUnqshr.ToString();
						sprLTCG_Sheet1.Cells[82, k].Text = NRISec115AD.FullConsideration.ToString();
						sprLTCG_Sheet1.Cells[84, k].Text = NRISec115AD.DeductSec48.AquisitCost.ToString();
						sprLTCG_Sheet1.Cells[85, k].Text = NRISec115AD.DeductSec48.ImproveCost.ToString();
						sprLTCG_Sheet1.Cells[86, k].Text = NRISec115AD.DeductSec48.ExpOnTrans.ToString();
						sprLTCG_Sheet1.Cells[87, k].Text = NRISec115AD.DeductSec48.TotalDedn.ToString();
						
						sprLTCG_Sheet1.Cells[88, k].Value = NRISec115AD.BalanceCG;
						
						sprLTCG_Sheet1.Cells[89, k].Text = NRISec115AD.DeductionUs54F.ToString();
						
						sprLTCG_Sheet1.Cells[93, k].Text = NRISec115AD.CapgainonAssets.ToString();
					}
				}
			}
			
			sprLTCG_Sheet1.Cells[105, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.BalanceCG;
			sprLTCG_Sheet1.Cells[107, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.BalanceCGTransferBE;
			sprLTCG_Sheet1.Cells[108, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.BalanceCGTransferAE;
			
			
			sprLTCG_Sheet1.Cells[109, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.DeductionUs54F;
			sprLTCG_Sheet1.Cells[110, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.DeductionUs54FBE;
			sprLTCG_Sheet1.Cells[111, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.DeductionUs54FAE;
			sprLTCG_Sheet1.Cells[112, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.CapgainonAssets;
			sprLTCG_Sheet1.Cells[113, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.CapgainonAssetsTransferBE;
			sprLTCG_Sheet1.Cells[114, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.CapgainonAssetsTransferAE;
			
			sprLTCG_Sheet1.Cells[116, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.SaleonSpecAsset.ToString();
			sprLTCG_Sheet1.Cells[117, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.SaleonSpecAssetTransferBE.ToString();
			sprLTCG_Sheet1.Cells[118, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.SaleonSpecAssetTransferAE.ToString();
			sprLTCG_Sheet1.Cells[119, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.DednSpecAssetus115.ToString();
			sprLTCG_Sheet1.Cells[120, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.DednSpecAssetus115BE.ToString();
			sprLTCG_Sheet1.Cells[121, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.DednSpecAssetus115AE.ToString();
			sprLTCG_Sheet1.Cells[122, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.BalonSpeciAsset.ToString();
			sprLTCG_Sheet1.Cells[123, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.BalonSpeciAssetTransferBE.ToString();
			sprLTCG_Sheet1.Cells[124, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.BalonSpeciAssetTransferAE.ToString();
			
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE)) {
				sprLTCG_Sheet1.Cells[127, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdRecvUnqshr.ToString();
				sprLTCG_Sheet1.Cells[128, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.FairMrktValueUnqshr.ToString();
				sprLTCG_Sheet1.Cells[129, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdSec50CA.ToString();
				sprLTCG_Sheet1.Cells[130, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdOthUnqshr.ToString();
				sprLTCG_Sheet1.Cells[131, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.FullConsideration.ToString();
				sprLTCG_Sheet1.Cells[133, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.AquisitCost.ToString();
				sprLTCG_Sheet1.Cells[134, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.ImproveCost.ToString();
				sprLTCG_Sheet1.Cells[135, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.ExpOnTrans.ToString();
				sprLTCG_Sheet1.Cells[136, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.TotalDedn.ToString();
				sprLTCG_Sheet1.Cells[137, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.DeductionUs54F.ToString();
				
				sprLTCG_Sheet1.Cells[138, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.DeductionUs54F.ToString();
				sprLTCG_Sheet1.Cells[140, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.CapgainonAssets.ToString();
			}
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA)) {
				sprLTCG_Sheet1.Cells[127, 5].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdRecvUnqshr.ToString();
				sprLTCG_Sheet1.Cells[128, 5].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FairMrktValueUnqshr.ToString();
				sprLTCG_Sheet1.Cells[129, 5].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdSec50CA.ToString();
				sprLTCG_Sheet1.Cells[130, 5].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdOthUnqshr.ToString();
				sprLTCG_Sheet1.Cells[131, 5].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FullConsideration.ToString();
				sprLTCG_Sheet1.Cells[133, 5].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.AquisitCost.ToString();
				sprLTCG_Sheet1.Cells[134, 5].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ImproveCost.ToString();
				sprLTCG_Sheet1.Cells[135, 5].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ExpOnTrans.ToString();
				sprLTCG_Sheet1.Cells[136, 5].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.TotalDedn.ToString();
				sprLTCG_Sheet1.Cells[137, 5].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductionUs54F.ToString();
				
				sprLTCG_Sheet1.Cells[138, 5].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductionUs54F.ToString();
				sprLTCG_Sheet1.Cells[141, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.CapgainonAssets.ToString();
			}
			sprLTCG_Sheet1.Cells[139, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.TotalCapgainonAssets.ToString();
			sprLTCG_Sheet1.Cells[142, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedLtcgFlag;
			
			//Unutilized LTCG
			i = 0;
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg)) {
                foreach (ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.UnutilizedCgPrvYrLtcgJson.UnutilizedCgPrvYrDtlsJson unUtilized in objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg.UnutilizedCgPrvYrDtls) {
                    if (i >= sprDeduct7_Sheet1.RowCount - 1) {
						sprDeduct7_Sheet1.RowCount = sprDeduct7_Sheet1.RowCount + 1;
					}
					sprDeduct7_Sheet1.Cells[i, 0].Text = unUtilized.PrvYrInWhichAsstTrnsfrd;
					sprDeduct7_Sheet1.Cells[i, 1].Text = unUtilized.SectionClmd;
					sprDeduct7_Sheet1.Cells[i, 2].Text = unUtilized.YrInWhichAssetAcq;
					sprDeduct7_Sheet1.Cells[i, 3].Value = Conversion.Val(unUtilized.AmtUtilized);
					sprDeduct7_Sheet1.Cells[i, 4].Value = Conversion.Val(unUtilized.AmtUnutilized);
					sprDeduct7_Sheet1.Cells[i, 5].Value = unUtilized.DateofWithdrawalBE;
					i = (short)(i + 1);
				}
			}
			sprLTCG_Sheet1.Cells[144, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.AmtDeemedLtcg.ToString();
			sprLTCG_Sheet1.Cells[145, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.AmtDeemedLtcgTransferBE.ToString();
			sprLTCG_Sheet1.Cells[146, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.AmtDeemedLtcgTransferAE.ToString();
			sprLTCG_Sheet1.Cells[147, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtDeemedLtcg.ToString();
			sprLTCG_Sheet1.Cells[148, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtDeemedLtcgTransferBE.ToString();
			sprLTCG_Sheet1.Cells[149, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtDeemedLtcgTransferAE.ToString();
			
			sprLTCG_Sheet1.Cells[150, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG.ToString();
			sprLTCG_Sheet1.Cells[151, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCGUs112A.ToString();
			sprLTCG_Sheet1.Cells[152, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCGUs112A12_5Per.ToString();
			sprLTCG_Sheet1.Cells[153, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG10Per.ToString();
			sprLTCG_Sheet1.Cells[154, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG12_5Per.ToString();
			sprLTCG_Sheet1.Cells[155, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG20Per.ToString();
			
			i = 0;
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA)) {
                foreach (ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRITaxUsDTAALtcgTypeJson.NRIDTAADtlsJson DTAA in objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA.NRIDTAADtls) {
					if (objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA.NRIDTAADtls.Count >= sprDeduct8_Sheet1.RowCount - 1) {
						sprDeduct8_Sheet1.RowCount = sprDeduct8_Sheet1.RowCount + 1;
					}
					sprDeduct8_Sheet1.Cells[i, 0].Value = DTAA.DTAAamt;
					sprDeduct8_Sheet1.Cells[i, 1].Text = DTAA.ItemNoincl;
					sprDeduct8_Sheet1.Cells[i, 2].Text = DTAA.CountryName;
					sprDeduct8_Sheet1.Cells[i, 3].Text = DTAA.CountryCodeExcludingIndia;
					sprDeduct8_Sheet1.Cells[i, 4].Text = DTAA.DTAAarticle;
					sprDeduct8_Sheet1.Cells[i, 5].Value = Conversion.Val(DTAA.RateAsPerTreaty);
					sprDeduct8_Sheet1.Cells[i, 6].Text = ((string.Compare(DTAA.TaxRescertifiedFlag,"Y",false) == 0) ? "Yes" : "No").ToString();
					sprDeduct8_Sheet1.Cells[i, 7].Value = Conversion.Val(DTAA.SecITAct);
					sprDeduct8_Sheet1.Cells[i, 8].Value = Conversion.Val(DTAA.RateAsPerITAct);
					sprDeduct8_Sheet1.Cells[i, 9].Value = Conversion.Val(DTAA.ApplicableRate);
					i = (short)(i + 1);
				}
			}
			sprLTCG_Sheet1.Cells[156, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtNotTaxUsDTAALtcg.ToString();
			txtLTCGNotChargeableTaxDTAA.Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtNotTaxUsDTAALtcg.ToString();
			txtLTCGSpecialRateIndiaDTAA.Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtTaxUsDTAALtcg.ToString();
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.CapitalLossBuyBackShares)) {
				foreach (ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.CapitalLossBuyBackSharesJson.CapitalLossBuyBackSharesDtlsDtlsJson frmCapBuyBackSh in objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls) {
					if (string.Compare(frmCapBuyBackSh.Rate,"LTL10",false) == 0) {
						
						sprLTCG_Sheet1.Cells[158, k].Value = frmCapBuyBackSh.Amount;
					}
					if (string.Compare(frmCapBuyBackSh.Rate,"LTL12_5",false) == 0) {
						sprLTCG_Sheet1.Cells[159, k].Value = frmCapBuyBackSh.Amount;
					}
				}
				sprLTCG_Sheet1.Cells[157, k].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
			}
			txtTotalLTCG.Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalLTCG.ToString();
			
			btnLTCG7_Click(RuntimeHelpers.GetObjectValue(new object()), new EventArgs());
			btnLTCG8_Click(RuntimeHelpers.GetObjectValue(new object()), new EventArgs());
		}

    }
}
