namespace ElveTra
{
	using System;
	using System.ComponentModel;
	using System.Data;
	using System.Runtime.CompilerServices;
	using Microsoft.VisualBasic;
	using Microsoft.VisualBasic.CompilerServices;
	using Syncfusion.DocIO;
	using Syncfusion.DocIO.DLS;
	using Syncfusion.DocToPDFConverter;
	using Syncfusion.Pdf;
	using System.Windows.Forms;

	public partial class frmITR6U_25 : Form
	{
		private void ImportLTCGFor23(ref global::BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
		{
			int colNo = 4;
			dtLTCG_Improve.Clear();
			if (!Information.IsNothing(ITR6.ScheduleCG))
			{
				if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain))
				{
					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild))
					{
						if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls))
						{
							i = 4;
							var _list0 = ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls;
							foreach (var LandBuildDtls in _list0)
							{
								if (i >= sprLTCGLand_Sheet1.ColumnCount)
								{
									sprLTCGLand_Sheet1.ColumnCount += 1;
									TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
								}
								sprLTCGLand_Sheet1.Cells[2, i].Text = Conversions.ToString(LandBuildDtls.FullConsideration);
								sprLTCGLand_Sheet1.Cells[3, i].Text = Conversions.ToString(LandBuildDtls.PropertyValuation);
								sprLTCGLand_Sheet1.Cells[4, i].Text = Conversions.ToString(LandBuildDtls.FullConsideration50C);
								sprLTCGLand_Sheet1.Cells[6, i].Text = Conversions.ToString(LandBuildDtls.AquisitCost);
								sprLTCGLand_Sheet1.Cells[7, i].Text = Conversions.ToString(LandBuildDtls.AquisitCostIndex);
								if (Information.IsDate(LandBuildDtls.DateofPurchase))
								{
									sprLTCGLand_Sheet1.Cells[15, i].Text = Strings.Format(Conversions.ToDate(LandBuildDtls.DateofPurchase), "dd/MM/yyyy");
								}
								if (Information.IsDate(LandBuildDtls.DateofSale))
								{
									sprLTCGLand_Sheet1.Cells[16, i].Text = Strings.Format(Conversions.ToDate(LandBuildDtls.DateofSale), "dd/MM/yyyy");
								}
								double impcost = 0d;
								double impCostIndex = 0d;
								if (!Information.IsNothing(LandBuildDtls.CostOfImprovements))
								{
									if (!Information.IsNothing(LandBuildDtls.CostOfImprovements.CostOfImprovementsDtls))
									{
										var _list1 = LandBuildDtls.CostOfImprovements.CostOfImprovementsDtls;
										foreach (var costImp in _list1)
										{
											DataRow dtrow = dtLTCG_Improve.NewRow();
											dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
											dtrow["AY"] = TPITRMod1.strAY;
											dtrow["Description"] = sprLTCGLand_Sheet1.Cells[8, 3].Tag;
											dtrow["Col1"] = i - 3;
											dtrow["Col2"] = costImp.ImproveCost;
											impcost += costImp.ImproveCost;
											dtrow["Col3"] = costImp.ImproveDate;
											dtrow["Col4"] = costImp.CostOfImpIndex;
											impCostIndex += costImp.CostOfImpIndex;
											dtrow["ITRType"] = "ITR-6";
											dtLTCG_Improve.Rows.Add(dtrow);
										}
									}
									if (Information.IsDate(sprLTCGLand_Sheet1.Cells[16, i].Text))
									{
										if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[16, i].Text), Conversions.ToDate("23/07/2024")) >= 0)
										{
											sprLTCGLand_Sheet1.Cells[8, i].Value = impcost;
										}
										else
										{
											sprLTCGLand_Sheet1.Cells[8, i].Value = impCostIndex;
										}
									}
								}
								sprLTCGLand_Sheet1.Cells[9, i].Text = Conversions.ToString(LandBuildDtls.ExpOnTrans);
								sprLTCGLand_Sheet1.Cells[10, i].Text = Conversions.ToString(LandBuildDtls.TotalDedn);
								sprLTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(LandBuildDtls.Balance);
								if (!Information.IsNothing(LandBuildDtls.ExemptionOrDednUs54))
								{
									if (!Information.IsNothing(LandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
									{
										var _list2 = LandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls;
										foreach (var EDU54L2 in _list2)
										{
											DataRow dtrow = dtLTCG_LandDed.NewRow();
											dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
											dtrow["AY"] = TPITRMod1.strAY;
											dtrow["Description"] = sprLTCGLand_Sheet1.Cells[13, i].Tag;
											dtrow["Col1"] = i - 3;
											dtrow["Col2"] = EDU54L2.ExemptionSecCode;
											dtrow["Col3"] = EDU54L2.ExemptionAmount;
											dtrow["ITRType"] = "ITR-6";
											dtLTCG_LandDed.Rows.Add(dtrow);
										}
									}
									FarPoint.Win.Spread.CellType.ButtonCellType btn = new FarPoint.Win.Spread.CellType.ButtonCellType();
									if (Conversion.Val(LandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal) == 0d)
									{
										btn.Text = "Details";
									}
									else
									{
										btn.Text = Conversions.ToString(Conversion.Val(LandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal));
									}
									sprLTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(LandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal);
									sprLTCGLand_Sheet1.Cells[12, i].CellType = btn;
								}
								sprLTCGLand_Sheet1.Cells[13, i].Text = Conversions.ToString(LandBuildDtls.CapgainonAssets);
								if (!Information.IsNothing(LandBuildDtls.TrnsfImmblPrprty))
								{
									if (!Information.IsNothing(LandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls))
									{
										var _list3 = LandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls;
										foreach (var TrnsImmblPrtyDtls in _list3)
										{
											DataRow dtrow = dtLTCG_Land.NewRow();
											dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
											dtrow["AY"] = TPITRMod1.strAY;
											dtrow["Description"] = sprLTCGLand_Sheet1.Cells[14, i].Tag;
											dtrow["Col1"] = i - 3;
											dtrow["Col2"] = TrnsImmblPrtyDtls.NameOfBuyer;
											dtrow["Col3"] = TrnsImmblPrtyDtls.PANofBuyer;
											dtrow["Col4"] = TrnsImmblPrtyDtls.AaadhaarOfBuyer;
											dtrow["Col5"] = TrnsImmblPrtyDtls.PercentageShare;
											dtrow["Col6"] = TrnsImmblPrtyDtls.Amount;
											dtrow["Col7"] = TrnsImmblPrtyDtls.AddressOfProperty;
											dtrow["Col8"] = TrnsImmblPrtyDtls.PinCode;
											dtrow["Col9"] = TPITRMod1.DecodeState(TrnsImmblPrtyDtls.StateCode);
											dtrow["ITRType"] = "ITR-6";
											dtLTCG_Land.Rows.Add(dtrow);
										}
									}
								}
								i += 1;
							}
						}
						txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprty));
						txtTotLTCGBF23July.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprtyBE));
						txtTotLTCGAF23July.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprtyAE));
					}
					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls))
					{
						if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE))
						{
							sprLTCG_Sheet1.Cells[1, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FullConsideration);
							sprLTCG_Sheet1.Cells[2, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.NetWorthOfDivision);
							sprLTCG_Sheet1.Cells[3, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.SlumpBalance);
							sprLTCG_Sheet1.Cells[4, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.DeductionUnderSec54);
							sprLTCG_Sheet1.Cells[5, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.CapgainonAssets_BE);
							dtLTCG_2a.Clear();
							if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FullConsideration))
							{
								DataRow dtrow = dtLTCG_2a.NewRow();
								dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								dtrow["AY"] = TPITRMod1.strAY;
								dtrow["Description"] = sprLTCG_Sheet1.Cells[1, 2].Tag;
								dtrow["Col1"] = ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FMV11UAEii;
								dtrow["Col2"] = ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FMV11UAEiii;
								dtrow["ITRType"] = "ITR-6";
								dtLTCG_2a.Rows.Add(dtrow);
							}
						}
						if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg))
						{
							sprLTCG_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FullConsideration);
							sprLTCG_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.NetWorthOfDivision);
							sprLTCG_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.SlumpBalance);
							sprLTCG_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.DeductionUnderSec54);
							sprLTCG_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.CapgainonAssets);
							dtLTCG_2a.Clear();
							if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FullConsideration))
							{
								DataRow dtrow = dtLTCG_2a.NewRow();
								dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								dtrow["AY"] = TPITRMod1.strAY;
								dtrow["Description"] = sprLTCG_Sheet1.Cells[1, 2].Tag;
								dtrow["Col1"] = ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FMV11UAEii;
								dtrow["Col2"] = ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FMV11UAEiii;
								dtrow["ITRType"] = "ITR-6";
								dtLTCG_2a.Rows.Add(dtrow);
							}
						}
					}
					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr))
					{
						sprLTCG_Sheet1.Cells[7, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.FullConsideration);
						if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48))
						{
							sprLTCG_Sheet1.Cells[9, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.AquisitCost);
							sprLTCG_Sheet1.Cells[10, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ImproveCost);
							sprLTCG_Sheet1.Cells[11, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ExpOnTrans);
							sprLTCG_Sheet1.Cells[12, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.TotalDedn);
						}
						sprLTCG_Sheet1.Cells[13, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.BalanceCG);
					}
					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable))
					{
						if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE))
						{
							sprLTCG_Sheet1.Cells[17, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.FullConsideration);
							if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48))
							{
								sprLTCG_Sheet1.Cells[19, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.AquisitCostIndexed);
								sprLTCG_Sheet1.Cells[20, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.AquisitCost);
								sprLTCG_Sheet1.Cells[21, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ImproveCostIndexed);
								sprLTCG_Sheet1.Cells[22, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ImproveCost);
								sprLTCG_Sheet1.Cells[23, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ExpOnTrans);
								sprLTCG_Sheet1.Cells[24, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.TotalDedn);
								sprLTCG_Sheet1.Cells[25, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.TotalDednForExcess);
								sprLTCG_Sheet1.Cells[26, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.CapgainonAssets);
								sprLTCG_Sheet1.Cells[29, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.CapgainonAssetsForExcess);
								sprLTCG_Sheet1.Cells[30, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.Tax_S1121P_10);
								sprLTCG_Sheet1.Cells[31, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.Tax_S1121_20);
								sprLTCG_Sheet1.Cells[32, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.ExcessTax);
							}
						}
						if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls))
						{
							sprLTCG_Sheet1.Cells[17, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.FullConsideration);
							if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48))
							{
								sprLTCG_Sheet1.Cells[20, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.AquisitCost);
								sprLTCG_Sheet1.Cells[22, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ImproveCost);
								sprLTCG_Sheet1.Cells[23, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ExpOnTrans);
								sprLTCG_Sheet1.Cells[24, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.TotalDedn);
							}
							sprLTCG_Sheet1.Cells[26, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.BalanceCG);
						}
					}
					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A))
					{
						sprLTCG_Sheet1.Cells[47, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssets);
						sprLTCG_Sheet1.Cells[48, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssetsTransferBE);
						sprLTCG_Sheet1.Cells[49, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssetsTransferAE);
					}
					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48))
					{
						sprLTCG_Sheet1.Cells[51, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48.BalanceCG);
						sprLTCG_Sheet1.Cells[52, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferBEListDb);
						sprLTCG_Sheet1.Cells[53, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferBE);
						sprLTCG_Sheet1.Cells[54, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferAE);
					}
					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115))
					{
						if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls))
						{
							var _list4 = ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls;
							foreach (var NRIDtls in _list4)
							{
								sprLTCG_Sheet1.Cells[57, colNo].Value = NRIDtls.SectionCode;
								sprLTCG_Sheet1.Cells[57, 5].Value = NRIDtls.SectionCode;
								sprLTCG_Sheet1.Cells[59, colNo].Text = Conversions.ToString(NRIDtls.NRIOnSec112and115Dtls_BE.FullValueConsdRecvUnqshr);
								sprLTCG_Sheet1.Cells[60, colNo].Text = Conversions.ToString(NRIDtls.NRIOnSec112and115Dtls_BE.FairMrktValueUnqshr);
								sprLTCG_Sheet1.Cells[61, colNo].Text = Conversions.ToString(NRIDtls.NRIOnSec112and115Dtls_BE.FullValueConsdSec50CA);
								sprLTCG_Sheet1.Cells[62, colNo].Text = Conversions.ToString(NRIDtls.NRIOnSec112and115Dtls_BE.FullValueConsdOthUnqshr);
								sprLTCG_Sheet1.Cells[63, colNo].Text = Conversions.ToString(NRIDtls.NRIOnSec112and115Dtls_BE.FullConsideration);
								if (!Information.IsNothing(NRIDtls.NRIOnSec112and115Dtls_BE.DeductSec48))
								{
									sprLTCG_Sheet1.Cells[65, colNo].Text = Conversions.ToString(NRIDtls.NRIOnSec112and115Dtls_BE.DeductSec48.AquisitCost);
									sprLTCG_Sheet1.Cells[66, colNo].Text = Conversions.ToString(NRIDtls.NRIOnSec112and115Dtls_BE.DeductSec48.ImproveCost);
									sprLTCG_Sheet1.Cells[67, colNo].Text = Conversions.ToString(NRIDtls.NRIOnSec112and115Dtls_BE.DeductSec48.ExpOnTrans);
									sprLTCG_Sheet1.Cells[68, colNo].Text = Conversions.ToString(NRIDtls.NRIOnSec112and115Dtls_BE.DeductSec48.TotalDedn);
								}
								sprLTCG_Sheet1.Cells[70, colNo].Value = NRIDtls.NRIOnSec112and115Dtls_BE.BalanceCG;
								sprLTCG_Sheet1.Cells[59, 5].Text = Conversions.ToString(NRIDtls.NRIOnSec112and115Dtls_AE.FullValueConsdRecvUnqshr);
								sprLTCG_Sheet1.Cells[60, 5].Text = Conversions.ToString(NRIDtls.NRIOnSec112and115Dtls_AE.FairMrktValueUnqshr);
								sprLTCG_Sheet1.Cells[61, 5].Text = Conversions.ToString(NRIDtls.NRIOnSec112and115Dtls_AE.FullValueConsdSec50CA);
								sprLTCG_Sheet1.Cells[62, 5].Text = Conversions.ToString(NRIDtls.NRIOnSec112and115Dtls_AE.FullValueConsdOthUnqshr);
								sprLTCG_Sheet1.Cells[63, 5].Text = Conversions.ToString(NRIDtls.NRIOnSec112and115Dtls_AE.FullConsideration);
								if (!Information.IsNothing(NRIDtls.NRIOnSec112and115Dtls_AE.DeductSec48))
								{
									sprLTCG_Sheet1.Cells[65, 5].Text = Conversions.ToString(NRIDtls.NRIOnSec112and115Dtls_AE.DeductSec48.AquisitCost);
									sprLTCG_Sheet1.Cells[66, 5].Text = Conversions.ToString(NRIDtls.NRIOnSec112and115Dtls_AE.DeductSec48.ImproveCost);
									sprLTCG_Sheet1.Cells[67, 5].Text = Conversions.ToString(NRIDtls.NRIOnSec112and115Dtls_AE.DeductSec48.ExpOnTrans);
									sprLTCG_Sheet1.Cells[68, 5].Text = Conversions.ToString(NRIDtls.NRIOnSec112and115Dtls_AE.DeductSec48.TotalDedn);
								}
								if (!Information.IsNothing(NRIDtls.NRIOnSec112and115Dtls_AE.BalanceCG))
								{
									sprLTCG_Sheet1.Cells[71, colNo].Value = NRIDtls.NRIOnSec112and115Dtls_AE.BalanceCG;
								}
							}
						}
					}
					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115))
					{
						if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls))
						{
							var _list5 = ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls;
							foreach (var NRIDtls in _list5)
							{
								if (Operators.CompareString(NRIDtls.SectionCode, "5ADiii", false) == 0)
								{
									sprLTCG_Sheet1.Cells[57, colNo].Text = NRIDtls.SectionCode;
									sprLTCG_Sheet1.Cells[57, 5].Text = NRIDtls.SectionCode;
									sprLTCG_Sheet1.Cells[59, colNo].Text = Conversions.ToString(NRIDtls.FullValueConsdRecvUnqshr);
									sprLTCG_Sheet1.Cells[60, colNo].Text = Conversions.ToString(NRIDtls.FairMrktValueUnqshr);
									sprLTCG_Sheet1.Cells[61, colNo].Text = Conversions.ToString(NRIDtls.FullValueConsdSec50CA);
									sprLTCG_Sheet1.Cells[62, colNo].Text = Conversions.ToString(NRIDtls.FullValueConsdOthUnqshr);
									sprLTCG_Sheet1.Cells[63, colNo].Text = Conversions.ToString(NRIDtls.FullConsideration);
									sprLTCG_Sheet1.Cells[65, colNo].Text = Conversions.ToString(NRIDtls.DeductSec48.AquisitCost);
									sprLTCG_Sheet1.Cells[66, colNo].Text = Conversions.ToString(NRIDtls.DeductSec48.ImproveCost);
									sprLTCG_Sheet1.Cells[67, colNo].Text = Conversions.ToString(NRIDtls.DeductSec48.ExpOnTrans);
									sprLTCG_Sheet1.Cells[68, colNo].Text = Conversions.ToString(NRIDtls.DeductSec48.TotalDedn);
									sprLTCG_Sheet1.Cells[72, colNo].Value = NRIDtls.BalanceCG;
								}
							}
						}
					}
					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A))
					{
						sprLTCG_Sheet1.Cells[87, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssets);
						sprLTCG_Sheet1.Cells[88, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssetsTransferBE);
						sprLTCG_Sheet1.Cells[89, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssetsTransferAE);
					}
					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls))
					{
						if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE))
						{
							sprLTCG_Sheet1.Cells[92, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdRecvUnqshr);
							sprLTCG_Sheet1.Cells[93, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FairMrktValueUnqshr);
							sprLTCG_Sheet1.Cells[94, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdSec50CA);
							sprLTCG_Sheet1.Cells[95, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdOthUnqshr);
							sprLTCG_Sheet1.Cells[96, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullConsideration);
							if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48))
							{
								sprLTCG_Sheet1.Cells[98, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.AquisitCost);
								sprLTCG_Sheet1.Cells[99, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.ImproveCost);
								sprLTCG_Sheet1.Cells[100, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.ExpOnTrans);
								sprLTCG_Sheet1.Cells[101, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.TotalDedn);
							}
							sprLTCG_Sheet1.Cells[102, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.BalanceCG);
							if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54))
							{
								if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
								{
									var _list6 = ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls;
									foreach (var EDU54L2_9d in _list6)
									{
										DataRow dtrow = dtLTCG_9dDed.NewRow();
										dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
										dtrow["AY"] = TPITRMod1.strAY;
										dtrow["Description"] = sprLTCG_Sheet1.Cells[106, 3].Tag;
										dtrow["Col1"] = EDU54L2_9d.ExemptionSecCode;
										dtrow["Col2"] = EDU54L2_9d.ExemptionAmount;
										dtrow["ITRType"] = "ITR-6";
										dtLTCG_9dDed.Rows.Add(dtrow);
									}
								}
								sprLTCG_Sheet1.Cells[103, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionGrandTotal);
							}
							sprLTCG_Sheet1.Cells[104, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.CapgainonAssets);
						}
						if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA))
						{
							sprLTCG_Sheet1.Cells[92, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdRecvUnqshr);
							sprLTCG_Sheet1.Cells[93, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FairMrktValueUnqshr);
							sprLTCG_Sheet1.Cells[94, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdSec50CA);
							sprLTCG_Sheet1.Cells[95, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdOthUnqshr);
							sprLTCG_Sheet1.Cells[96, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullConsideration);
							if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48))
							{
								sprLTCG_Sheet1.Cells[98, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.AquisitCost);
								sprLTCG_Sheet1.Cells[99, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ImproveCost);
								sprLTCG_Sheet1.Cells[100, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ExpOnTrans);
								sprLTCG_Sheet1.Cells[101, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.TotalDedn);
							}
							sprLTCG_Sheet1.Cells[102, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.BalanceCG);
							if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54))
							{
								if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
								{
									var _list7 = ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls;
									foreach (var EDU54L2_9d in _list7)
									{
										DataRow dtrow = dtLTCG_9dDed.NewRow();
										dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
										dtrow["AY"] = TPITRMod1.strAY;
										dtrow["Description"] = sprLTCG_Sheet1.Cells[103, 3].Tag;
										dtrow["Col1"] = EDU54L2_9d.ExemptionSecCode;
										dtrow["Col2"] = EDU54L2_9d.ExemptionAmount;
										dtrow["ITRType"] = "ITR-6";
										dtLTCG_9dDed.Rows.Add(dtrow);
									}
								}
								sprLTCG_Sheet1.Cells[103, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionGrandTotal);
							}
							sprLTCG_Sheet1.Cells[104, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.CapgainonAssets);
						}
					}
					switch (ITR6.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag ?? "")
					{
						case "Y":
							{
								sprLTCG_Sheet1.Cells[107, colNo].Text = "Yes";
								break;
							}

						case "No":
							{
								sprLTCG_Sheet1.Cells[107, colNo].Text = "No";
								break;
							}

						default:
							{
								sprLTCG_Sheet1.Cells[107, colNo].Text = "";
								break;
							}
					}
					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg))
					{
						if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls))
						{
							double tlsValue = 0d;
							double AmtUtilTlsValue = 0d;
							var _list8 = ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls;
							foreach (var UnutilizedDtls in _list8)
							{
								DataRow dtrow = dtLTCG_DeemedInc.NewRow();
								dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								dtrow["AY"] = TPITRMod1.strAY;
								dtrow["Description"] = sprLTCG_Sheet1.Cells[108, colNo].Tag;
								dtrow["Col1"] = UnutilizedDtls.PrvYrInWhichAsstTrnsfrd;
								dtrow["Col2"] = UnutilizedDtls.SectionClmd;
								dtrow["Col3"] = UnutilizedDtls.YrInWhichAssetAcq;
								dtrow["Col4"] = UnutilizedDtls.AmtUtilized;
								dtrow["Col5"] = UnutilizedDtls.AmtUnutilized;
								dtrow["Col6"] = RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.CompareString(UnutilizedDtls.DateofWithdrawalBE, "Y", false) == 0, "Yes", "No"));
								if (Operators.CompareString(UnutilizedDtls.DateofWithdrawalBE, "Y", false) == 0)
								{
									tlsValue += Conversion.Val(UnutilizedDtls.AmtUnutilized);
								}
								else
								{
									AmtUtilTlsValue += Conversion.Val(UnutilizedDtls.AmtUnutilized);
								}
								dtrow["ITRType"] = "ITR-6";
								dtLTCG_DeemedInc.Rows.Add(dtrow);
							}
							sprLTCG_Sheet1.Cells[108, colNo].Value = tlsValue;
							sprLTCG_Sheet1.Cells[108, 5].Value = AmtUtilTlsValue;
						}
					}
					sprLTCG_Sheet1.Cells[109, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.AmtDeemedLtcg);
					sprLTCG_Sheet1.Cells[110, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.AmtDeemedLtcgTransferBE);
					sprLTCG_Sheet1.Cells[111, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.AmtDeemedLtcgTransferAE);
					sprLTCG_Sheet1.Cells[112, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcg);
					sprLTCG_Sheet1.Cells[113, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcgTransferBE);
					sprLTCG_Sheet1.Cells[114, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcgTransferAE);
					sprLTCG_Sheet1.Cells[115, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG);
					sprLTCG_Sheet1.Cells[116, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A);
					sprLTCG_Sheet1.Cells[117, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A12_5Per);
					sprLTCG_Sheet1.Cells[118, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG10Per);
					sprLTCG_Sheet1.Cells[119, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG12_5Per);
					sprLTCG_Sheet1.Cells[120, colNo].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG20Per);
					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA))
					{
						if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls))
						{
							j = 0;
							var _list9 = ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls;
							foreach (var DTAA9d in _list9)
							{
								if (ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= sprDeduct9_Sheet1.RowCount - 1)
								{
									sprDeduct9_Sheet1.RowCount += 1;
								}
								sprDeduct9_Sheet1.Cells[j, 0].Text = Conversions.ToString(DTAA9d.DTAAamt);
								sprDeduct9_Sheet1.Cells[j, 1].Text = DTAA9d.ItemNoincl;
								sprDeduct9_Sheet1.Cells[j, 2].Text = DTAA9d.CountryName + "-" + DTAA9d.CountryCodeExcludingIndia;
								sprDeduct9_Sheet1.Cells[j, 3].Text = DTAA9d.CountryCodeExcludingIndia;
								sprDeduct9_Sheet1.Cells[j, 4].Text = DTAA9d.DTAAarticle;
								sprDeduct9_Sheet1.Cells[j, 5].Text = Conversions.ToString(DTAA9d.RateAsPerTreaty);
								sprDeduct9_Sheet1.Cells[j, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(DTAA9d.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
								sprDeduct9_Sheet1.Cells[j, 7].Text = DTAA9d.SecITAct;
								sprDeduct9_Sheet1.Cells[j, 8].Text = Conversions.ToString(DTAA9d.RateAsPerITAct);
								sprDeduct9_Sheet1.Cells[j, 9].Text = Conversions.ToString(DTAA9d.ApplicableRate);
								j += 1;
							}
						}
						txtTotalAmtNotTaxUsDTAALtcg.Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalAmtNotTaxUsDTAALtcg);
						txtTotalAmtTaxUsDTAALtcg.Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalAmtTaxUsDTAALtcg);
					}
					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares))
					{
						var _list10 = ITR6.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls;
						foreach (var BuyBackShrDtls in _list10)
						{
							if (Operators.CompareString(BuyBackShrDtls.Rate, "LTL10", false) == 0)
							{
								sprLTCG_Sheet1.Cells[123, colNo].Value = BuyBackShrDtls.Amount;
							}
							if (Operators.CompareString(BuyBackShrDtls.Rate, "LTL12_5", false) == 0)
							{
								sprLTCG_Sheet1.Cells[124, colNo].Value = BuyBackShrDtls.Amount;
							}
						}
						sprLTCG_Sheet1.Cells[122, colNo].Value = ITR6.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
					}
					txtTotalLTCG.Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalLTCG);
				}
				txtTotalCG.Text = Conversions.ToString(ITR6.ScheduleCG.SumOfCGIncm);
				txtCGC2.Text = Conversions.ToString(ITR6.ScheduleCG.IncmFromVDATrnsf);
				txtCGC3.Text = Conversions.ToString(ITR6.ScheduleCG.IncChargeableHeadCapGain);
				sprDeduct9_Change(null, null);
				btnLTCG9_Click(null, null);
			}
		}
	}
}
