using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3U_24 : System.Windows.Forms.Form
	{
		#region Variables Declarations
		#endregion
		#region Properties

		#endregion

		private void ImportSTCGFor23(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
		{
			short col = 0;
			checked
			{
				if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild is object)
				{
					foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.SaleofLandBuildJson.SaleofLandBuildStcgTypeJson SOLLand in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild.SaleofLandBuildDtls)
					{
						if (col + 4 >= sprSTCGLand_Sheet1.ColumnCount)
						{
							sprSTCGLand_Sheet1.ColumnCount += 1;
							TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
						}
						if (Information.IsDate(SOLLand.DateofPurchase))
							sprSTCGLand_Sheet1.Cells[14, col + 4].Text = Strings.Format(Conversions.ToDate(SOLLand.DateofPurchase), "dd/MM/yyyy");
						if (Information.IsDate(SOLLand.DateofSale))
							sprSTCGLand_Sheet1.Cells[15, col + 4].Text = Strings.Format(Conversions.ToDate(SOLLand.DateofSale), "dd/MM/yyyy");
						sprSTCGLand_Sheet1.Cells[2, col + 4].Value = Conversion.Val(SOLLand.FullConsideration);
						sprSTCGLand_Sheet1.Cells[3, col + 4].Value = Conversion.Val(SOLLand.PropertyValuation);
						sprSTCGLand_Sheet1.Cells[4, col + 4].Value = Conversion.Val(SOLLand.FullConsideration50C);
						sprSTCGLand_Sheet1.Cells[6, col + 4].Value = Conversion.Val(SOLLand.AquisitCost);
						sprSTCGLand_Sheet1.Cells[7, col + 4].Value = Conversion.Val(SOLLand.ImproveCost);
						sprSTCGLand_Sheet1.Cells[8, col + 4].Value = Conversion.Val(SOLLand.ExpOnTrans);
						sprSTCGLand_Sheet1.Cells[9, col + 4].Value = Conversion.Val(SOLLand.TotalDedn);
						sprSTCGLand_Sheet1.Cells[10, col + 4].Value = Conversion.Val(SOLLand.Balance);
						if (SOLLand.ExemptionOrDednUs54 is object)
						{
							if (SOLLand.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls is object)
							{
								foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson dmExempDtl in SOLLand.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
								{
									var dRow = dtSTCG_LandDed.NewRow();
									dRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
									dRow["AY"] = TPITRMod1.strAY;
									dRow["Description"] = sprSTCGLand_Sheet1.Cells[11, col + 4].Tag;
									dRow["Col1"] = col + 1;
									dRow["Col2"] = dmExempDtl.ExemptionSecCode;
									dRow["Col3"] = dmExempDtl.ExemptionAmount;
									dRow["ITRType"] = "ITR-3";
									dtSTCG_LandDed.Rows.Add(dRow);
								}
							}
							var aCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
							if (Conversion.Val(SOLLand.ExemptionOrDednUs54.ExemptionGrandTotal) == 0d)
							{
								aCell.Text = "Details";
							}
							else
							{
								aCell.Text = Conversions.ToString(Conversion.Val(Conversion.Val(SOLLand.ExemptionOrDednUs54.ExemptionGrandTotal)));
							}
							sprSTCGLand_Sheet1.Cells[11, col + 4].Value = Conversion.Val(SOLLand.ExemptionOrDednUs54.ExemptionGrandTotal);
							sprSTCGLand_Sheet1.Cells[11, col + 4].CellType = aCell;
						}
						sprSTCGLand_Sheet1.Cells[12, col + 4].Value = Conversion.Val(SOLLand.CapgainonAssets);
						if (SOLLand.TrnsfImmblPrprty is object)
						{
							foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson SaleofProperty in SOLLand.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
							{
								var dRow = dtSTCG_Land.NewRow();
								dRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								dRow["AY"] = TPITRMod1.strAY;
								dRow["Description"] = sprSTCGLand_Sheet1.Cells[13, col + 4].Tag;
								dRow["Col1"] = col + 1;
								dRow["Col2"] = SaleofProperty.NameOfBuyer;
								dRow["Col3"] = SaleofProperty.PANofBuyer;
								dRow["Col4"] = SaleofProperty.AaadhaarOfBuyer;
								dRow["Col5"] = SaleofProperty.PercentageShare;
								dRow["Col6"] = SaleofProperty.Amount;
								dRow["Col7"] = SaleofProperty.AddressOfProperty;
								dRow["Col8"] = SaleofProperty.PinCode;
								dRow["Col9"] = TPITRMod1.DecodeState(SaleofProperty.StateCode);
								dRow["ITRType"] = "ITR-3";
								dtSTCG_Land.Rows.Add(dRow);
							}
						}
						col = (short)(col + 1);
					}
				}
				col = 4;
				if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg is object)
				{
					sprSTCG_Sheet1.Cells[1, col].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.FullConsideration;
					sprSTCG_Sheet1.Cells[2, col].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.NetWorthOfDivision;
					sprSTCG_Sheet1.Cells[3, col].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.CapgainonAssets;
					if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.FullConsideration is object)
					{
						var dRow = dtSTCG_2a.NewRow();
						dRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						dRow["AY"] = TPITRMod1.strAY;
						dRow["Description"] = sprSTCG_Sheet1.Cells[1, 2].Tag;
						dRow["Col1"] = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.FMV11UAEii;
						dRow["Col2"] = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.FMV11UAEiii;
						dRow["ITRType"] = "ITR-3";
						dtSTCG_2a.Rows.Add(dRow);
					}
				}
				if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT is object)
				{
					foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.EquityMFonSTTJson EMfSTT in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT)
					{
						if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT.Count >= sprSTCG_Sheet1.RowCount - 1)
							sprSTCG_Sheet1.RowCount += 1;
						if ((EMfSTT.MFSectionCode ?? "") == "1A")
						{
							sprSTCG_Sheet1.Cells[4, col].Text = "111A (For Others)";
						}
						else if ((EMfSTT.MFSectionCode ?? "") == "5AD1biip")
						{
							sprSTCG_Sheet1.Cells[4, col].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
						}
						sprSTCG_Sheet1.Cells[5, col].Text = Conversions.ToString(EMfSTT.EquityMFonSTTDtls.FullConsideration);
						sprSTCG_Sheet1.Cells[7, col].Text = Conversions.ToString(EMfSTT.EquityMFonSTTDtls.DeductSec48.AquisitCost);
						sprSTCG_Sheet1.Cells[8, col].Text = Conversions.ToString(EMfSTT.EquityMFonSTTDtls.DeductSec48.ImproveCost);
						sprSTCG_Sheet1.Cells[9, col].Text = Conversions.ToString(EMfSTT.EquityMFonSTTDtls.DeductSec48.ExpOnTrans);
						sprSTCG_Sheet1.Cells[10, col].Text = Conversions.ToString(EMfSTT.EquityMFonSTTDtls.DeductSec48.TotalDedn);
						sprSTCG_Sheet1.Cells[11, col].Text = Conversions.ToString(EMfSTT.EquityMFonSTTDtls.BalanceCG);
						sprSTCG_Sheet1.Cells[12, col].Text = Conversions.ToString(EMfSTT.EquityMFonSTTDtls.LossSec94of7Or94of8);
						sprSTCG_Sheet1.Cells[13, col].Text = Conversions.ToString(EMfSTT.EquityMFonSTTDtls.CapgainonAssets);
						break;
					}
				}
				if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl is object)
				{
					sprSTCG_Sheet1.Cells[15, col].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaid;
					sprSTCG_Sheet1.Cells[16, col].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTNotPaid;
				}
				sprSTCG_Sheet1.Cells[19, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdRecvUnqshr);
				sprSTCG_Sheet1.Cells[20, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FairMrktValueUnqshr);
				sprSTCG_Sheet1.Cells[21, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdSec50CA);
				sprSTCG_Sheet1.Cells[22, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdOthUnqshr);
				sprSTCG_Sheet1.Cells[23, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullConsideration);
				sprSTCG_Sheet1.Cells[25, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.AquisitCost);
				sprSTCG_Sheet1.Cells[26, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ImproveCost);
				sprSTCG_Sheet1.Cells[27, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ExpOnTrans);
				sprSTCG_Sheet1.Cells[28, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.TotalDedn);
				sprSTCG_Sheet1.Cells[29, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.BalanceCG);
				sprSTCG_Sheet1.Cells[30, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.LossSec94of7Or94of8);
				sprSTCG_Sheet1.Cells[31, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.CapgainonAssets);
				sprSTCG_Sheet1.Cells[34, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdRecvUnqshr);
				sprSTCG_Sheet1.Cells[35, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FairMrktValueUnqshr);
				sprSTCG_Sheet1.Cells[36, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdSec50CA);
				sprSTCG_Sheet1.Cells[37, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdOthUnqshr);
				sprSTCG_Sheet1.Cells[38, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullConsideration);
				sprSTCG_Sheet1.Cells[40, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.AquisitCost);
				sprSTCG_Sheet1.Cells[41, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ImproveCost);
				sprSTCG_Sheet1.Cells[42, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ExpOnTrans);
				sprSTCG_Sheet1.Cells[43, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.TotalDedn);
				sprSTCG_Sheet1.Cells[44, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.BalanceCG);
				sprSTCG_Sheet1.Cells[45, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.LossSec94of7Or94of8);
				sprSTCG_Sheet1.Cells[46, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeemedStcgOnAssets);
				if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54 is object)
				{
					if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls is object)
					{
						foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson dmExempDtl in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
						{
							var dRow = dtSTCG_6FDed.NewRow();
							dRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dRow["AY"] = TPITRMod1.strAY;
							dRow["Description"] = sprSTCG_Sheet1.Cells[47, col].Tag;
							dRow["Col1"] = dmExempDtl.ExemptionSecCode;
							dRow["Col2"] = dmExempDtl.ExemptionAmount;
							dRow["ITRType"] = "ITR-3";
							dtSTCG_6FDed.Rows.Add(dRow);
						}
					}
					var aCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
					if (Conversion.Val(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal) == 0d)
					{
						aCell.Text = "Details";
					}
					else
					{
						aCell.Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal));
					}
					sprSTCG_Sheet1.Cells[47, col].Value = Conversion.Val(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);
					sprSTCG_Sheet1.Cells[47, col].CellType = aCell;
				}
				sprSTCG_Sheet1.Cells[48, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.CapgainonAssets);
				if ((ITR3.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag ?? "") == "Y")
				{
					sprSTCG_Sheet1.Cells[49, col].Text = "Yes";
				}
				else if ((ITR3.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag ?? "") == "N")
				{
					sprSTCG_Sheet1.Cells[49, col].Text = "No";
				}
				else
				{
					sprSTCG_Sheet1.Cells[49, col].Text = "NA";
				}
				if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg is object)
				{
					double sumUnutilVal = 0d;
					foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson dUtCG in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg.UnutilizedCgPrvYrDtls)
					{
						var dRow = dtSTCG_DeemedCG.NewRow();
						dRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						dRow["AY"] = TPITRMod1.strAY;
						dRow["Description"] = sprSTCG_Sheet1.Cells[50, col].Tag;
						dRow["Col1"] = dUtCG.PrvYrInWhichAsstTrnsfrd;
						dRow["Col2"] = dUtCG.SectionClmd;
						dRow["Col3"] = dUtCG.YrInWhichAssetAcq;
						dRow["Col4"] = Conversion.Val(dUtCG.AmtUtilized);
						dRow["Col5"] = Conversion.Val(dUtCG.AmtUnutilized);
						sumUnutilVal += Conversion.Val(dUtCG.AmtUnutilized);
						dRow["ITRType"] = "ITR-3";
						dtSTCG_DeemedCG.Rows.Add(dRow);
					}
					var aCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
					if (sumUnutilVal != 0d)
					{
						aCell.Text = Conversions.ToString(sumUnutilVal);
						sprSTCG_Sheet1.Cells[50, col].Value = sumUnutilVal;
						sprSTCG_Sheet1.Cells[50, col].CellType = aCell;
					}
					else
					{
						aCell.Text = "Details";
						sprSTCG_Sheet1.Cells[50, col].CellType = aCell;
					}
				}
				sprSTCG_Sheet1.Cells[51, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.AmtDeemedStcg);
				sprSTCG_Sheet1.Cells[52, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtDeemedStcg);
				sprSTCG_Sheet1.Cells[53, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG);
				sprSTCG_Sheet1.Cells[54, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG15Per);
				sprSTCG_Sheet1.Cells[55, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG30Per);
				sprSTCG_Sheet1.Cells[56, col].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCGAppRate);
				col = 0;
				if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA is object)
				{
					foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.NRICgDTAAJson.NRIDTAADtlsJson STData in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls)
					{
						if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls.Count >= sprSTCG4_Sheet1.RowCount - 1)
							sprSTCG4_Sheet1.RowCount += 1;
						sprSTCG4_Sheet1.Cells[col, 0].Text = Conversions.ToString(STData.DTAAamt);
						sprSTCG4_Sheet1.Cells[col, 1].Text = STData.ItemNoincl;
						sprSTCG4_Sheet1.Cells[col, 2].Text = STData.CountryName;
						sprSTCG4_Sheet1.Cells[col, 3].Text = STData.CountryCodeExcludingIndia;
						sprSTCG4_Sheet1.Cells[col, 4].Text = STData.DTAAarticle;
						sprSTCG4_Sheet1.Cells[col, 5].Text = Conversions.ToString(STData.RateAsPerTreaty);
						sprSTCG4_Sheet1.Cells[col, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(STData.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "N"));
						sprSTCG4_Sheet1.Cells[col, 7].Text = STData.SecITAct;
						sprSTCG4_Sheet1.Cells[col, 8].Text = Conversions.ToString(STData.RateAsPerITAct);
						sprSTCG4_Sheet1.Cells[col, 9].Text = Conversions.ToString(STData.ApplicableRate);
						col = (short)(col + 1);
					}
				}
				txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtNotTaxUsDTAAStcg);
				txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtTaxUsDTAAStcg);
				txtTotalCGSTCG.Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.TotalSTCG);
				sprSTCG4_Change(null, null);
				btnSTCG4_Click(null, null);
			}
		}
	}
}
