/*
 * Copies the long-term capital gain part of an ITR-6 JSON object into this form's spreadsheets,
 * text boxes and detail tables. Each land or building sale fills its own column of the land sheet,
 * starting at column 4 and tracked by the shared field i. Every other long-term section goes into
 * the fixed column 4 of the LTCG sheet. Repeating sub-entries, such as improvement costs,
 * exemptions, buyers, earlier-year gains and DTAA rows, become DataRows or grid rows. Once the
 * values are in place, the method calls sprDeduct9_Change and btnLTCG9_Click directly.
 */
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6_24 : System.Windows.Forms.Form
	{
		private void ImportLTCG23(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
		{
			// Column 4 on the LTCG sheet takes every non-land value. The field i starts at the
			// same column on the land sheet and then moves right by one for each sale.
			int a = 4;
			i = 4;
			// Each section is checked for null before it is read, so a missing schedule or
			// sub-object leaves its cells as they were. A missing ScheduleCG skips the whole
			// import, including the handler calls at the end.
			if (!Information.IsNothing(ITR6.ScheduleCG))
			{
				if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain))
				{
					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild) && !Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls))
					{
						foreach (var SaleofLandBuildDtls in ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
						{
							// Adds a column when the next sale would fall past the last one. For
							// example, with ColumnCount 5, the first sale goes in column 4, and
							// the second sale (i = 5) raises the count to 6.
							// TPITRMod1.SprLandWidth is called on the sheet after each column is
							// added.
							if (i >= sprLTCGLand_Sheet1.ColumnCount)
							{
								sprLTCGLand_Sheet1.ColumnCount++;
								TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
							}

							// Rows 2 to 11 hold the sale figures for this property's column. Row 5
							// is not written here.
							sprLTCGLand_Sheet1.Cells[2, i].Text = Conversions.ToString(SaleofLandBuildDtls.FullConsideration);
							sprLTCGLand_Sheet1.Cells[3, i].Text = Conversions.ToString(SaleofLandBuildDtls.PropertyValuation);
							sprLTCGLand_Sheet1.Cells[4, i].Text = Conversions.ToString(SaleofLandBuildDtls.FullConsideration50C);
							sprLTCGLand_Sheet1.Cells[6, i].Text = Conversions.ToString(SaleofLandBuildDtls.AquisitCost);
							sprLTCGLand_Sheet1.Cells[7, i].Text = Conversions.ToString(SaleofLandBuildDtls.AquisitCostIndex);
							sprLTCGLand_Sheet1.Cells[8, i].Text = Conversions.ToString(SaleofLandBuildDtls.ImproveCost);
							sprLTCGLand_Sheet1.Cells[9, i].Text = Conversions.ToString(SaleofLandBuildDtls.ExpOnTrans);
							sprLTCGLand_Sheet1.Cells[10, i].Text = Conversions.ToString(SaleofLandBuildDtls.TotalDedn);
							sprLTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(SaleofLandBuildDtls.Balance);

							// Each improvement-cost entry becomes one row of dtLTCG_Improve. The
							// row is stamped with the assessee number and AY from TPITRMod1 and
							// with the ITR-6 type.
							if (!Information.IsNothing(SaleofLandBuildDtls.CostOfImprovements) && !Information.IsNothing(SaleofLandBuildDtls.CostOfImprovements.CostOfImprovementsDtls))
							{
								foreach (var CostOfImprovementsDtls in SaleofLandBuildDtls.CostOfImprovements.CostOfImprovementsDtls)
								{
									DataRow dr = dtLTCG_Improve.NewRow();
									dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
									dr["AY"] = TPITRMod1.strAY;
									dr["Description"] = RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[8, 3].Tag);
									// Col1 = i - 3 turns the sheet column into a 1-based property
									// number: column 4 gives 1 and column 5 gives 2. This links
									// each detail row to its sale.
									dr["Col1"] = i - 3;
									dr["Col2"] = CostOfImprovementsDtls.ImproveCost;
									dr["Col3"] = CostOfImprovementsDtls.ImproveDate;
									dr["Col4"] = CostOfImprovementsDtls.CostOfImpIndex;
									dr["ITRType"] = "ITR-6";
									dtLTCG_Improve.Rows.Add(dr);
								}
							}

							// The date is written only when it is non-null and parses as a date,
							// and it is reformatted as dd/MM/yyyy. Otherwise the cell keeps its
							// earlier text.
							if (!Information.IsNothing(SaleofLandBuildDtls.DateofPurchase) && Information.IsDate(SaleofLandBuildDtls.DateofPurchase))
							{
								sprLTCGLand_Sheet1.Cells[15, i].Text = Strings.Format(Conversions.ToDate(SaleofLandBuildDtls.DateofPurchase), "dd/MM/yyyy");
							}

							if (!Information.IsNothing(SaleofLandBuildDtls.DateofSale) && Information.IsDate(SaleofLandBuildDtls.DateofSale))
							{
								sprLTCGLand_Sheet1.Cells[16, i].Text = Strings.Format(Conversions.ToDate(SaleofLandBuildDtls.DateofSale), "dd/MM/yyyy");
							}

							// Each exemption entry is added to dtLTCG_LandDed under the Tag of row
							// 12 of this column. The grand total is written to row 12 whenever the
							// exemption object exists, even if it has no detail list.
							if (!Information.IsNothing(SaleofLandBuildDtls.ExemptionOrDednUs54))
							{
								if (!Information.IsNothing(SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
								{
									foreach (var ExemptionOrDednUs54Dtls in SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
									{
										DataRow dr = dtLTCG_LandDed.NewRow();
										dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
										dr["AY"] = TPITRMod1.strAY;
										dr["Description"] = RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Tag);
										dr["Col1"] = i - 3;
										dr["Col2"] = ExemptionOrDednUs54Dtls.ExemptionSecCode;
										dr["Col3"] = ExemptionOrDednUs54Dtls.ExemptionAmount;
										dr["ITRType"] = "ITR-6";
										dtLTCG_LandDed.Rows.Add(dr);
									}
								}
								sprLTCGLand_Sheet1.Cells[12, i].Text = Conversions.ToString(SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal);
							}

							sprLTCGLand_Sheet1.Cells[13, i].Text = Conversions.ToString(SaleofLandBuildDtls.CapgainonAssets);

							// Each buyer of the property becomes one dtLTCG_Land row, using the
							// Tag of row 14 as its Description. The state code is passed through
							// TPITRMod1.DecodeState before it is stored.
							if (!Information.IsNothing(SaleofLandBuildDtls.TrnsfImmblPrprty) && !Information.IsNothing(SaleofLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls))
							{
								foreach (var TrnsfImmblPrprtyDtls in SaleofLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
								{
									DataRow dr = dtLTCG_Land.NewRow();
									dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
									dr["AY"] = TPITRMod1.strAY;
									dr["Description"] = RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[14, i].Tag);
									dr["Col1"] = i - 3;
									dr["Col2"] = TrnsfImmblPrprtyDtls.NameOfBuyer;
									dr["Col3"] = TrnsfImmblPrprtyDtls.PANofBuyer;
									dr["Col4"] = TrnsfImmblPrprtyDtls.AaadhaarOfBuyer;
									dr["Col5"] = TrnsfImmblPrprtyDtls.PercentageShare;
									dr["Col6"] = TrnsfImmblPrprtyDtls.Amount;
									dr["Col7"] = TrnsfImmblPrprtyDtls.AddressOfProperty;
									dr["Col8"] = TrnsfImmblPrprtyDtls.PinCode;
									dr["Col9"] = TPITRMod1.DecodeState(TrnsfImmblPrprtyDtls.StateCode);
									dr["ITRType"] = "ITR-6";
									dtLTCG_Land.Rows.Add(dr);
								}
							}
							// Moves on to the next column only after every cell and detail row for
							// this sale has been written, because the detail rows above read i for
							// their Col1.
							i += 1;
						}
					}

					// Slump sale values go in rows 1 to 5 of the single LTCG column.
					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg))
					{
						sprLTCG_Sheet1.Cells[1, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.FullConsideration);
						sprLTCG_Sheet1.Cells[2, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.NetWorthOfDivision);
						sprLTCG_Sheet1.Cells[3, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.SlumpBalance);
						sprLTCG_Sheet1.Cells[4, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.DeductionUnderSec54);
						sprLTCG_Sheet1.Cells[5, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.CapgainonAssets);
					}

					// Bonds and debentures: the consideration goes in row 7, the deductions in
					// rows 9 to 12 (only when DeductSec48 is present), and the balance in row 13.
					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr))
					{
						sprLTCG_Sheet1.Cells[7, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.FullConsideration);
						if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48))
						{
							sprLTCG_Sheet1.Cells[9, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.AquisitCost);
							sprLTCG_Sheet1.Cells[10, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ImproveCost);
							sprLTCG_Sheet1.Cells[11, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ExpOnTrans);
							sprLTCG_Sheet1.Cells[12, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.TotalDedn);
						}

						sprLTCG_Sheet1.Cells[13, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.BalanceCG);
					}

					// Proviso112Applicabledtls is read as a single object, not a list. It fills
					// rows 17 to 23 in the same layout as the bonds block.
					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable) && !Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls))
					{
						sprLTCG_Sheet1.Cells[17, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.FullConsideration);
						if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48))
						{
							sprLTCG_Sheet1.Cells[19, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.AquisitCost);
							sprLTCG_Sheet1.Cells[20, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ImproveCost);
							sprLTCG_Sheet1.Cells[21, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ExpOnTrans);
							sprLTCG_Sheet1.Cells[22, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.TotalDedn);
						}

						sprLTCG_Sheet1.Cells[23, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.BalanceCG);
					}

					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A))
					{
						sprLTCG_Sheet1.Cells[40, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssets);
					}

					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48))
					{
						sprLTCG_Sheet1.Cells[42, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48.BalanceCG);
					}

					// Each NRI entry writes the same cells in column 4, rows 45 to 57. The section
					// code is set through Value rather than Text.
					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115) && !Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls))
					{
						foreach (var Nrionsec112and115dtls in ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls)
						{
							sprLTCG_Sheet1.Cells[45, a].Value = Nrionsec112and115dtls.SectionCode;
							sprLTCG_Sheet1.Cells[47, a].Text = Conversions.ToString(Nrionsec112and115dtls.FullValueConsdRecvUnqshr);
							sprLTCG_Sheet1.Cells[48, a].Text = Conversions.ToString(Nrionsec112and115dtls.FairMrktValueUnqshr);
							sprLTCG_Sheet1.Cells[49, a].Text = Conversions.ToString(Nrionsec112and115dtls.FullValueConsdSec50CA);
							sprLTCG_Sheet1.Cells[50, a].Text = Conversions.ToString(Nrionsec112and115dtls.FullValueConsdOthUnqshr);
							sprLTCG_Sheet1.Cells[51, a].Text = Conversions.ToString(Nrionsec112and115dtls.FullConsideration);
							if (!Information.IsNothing(Nrionsec112and115dtls.DeductSec48))
							{
								sprLTCG_Sheet1.Cells[53, a].Text = Conversions.ToString(Nrionsec112and115dtls.DeductSec48.AquisitCost);
								sprLTCG_Sheet1.Cells[54, a].Text = Conversions.ToString(Nrionsec112and115dtls.DeductSec48.ImproveCost);
								sprLTCG_Sheet1.Cells[55, a].Text = Conversions.ToString(Nrionsec112and115dtls.DeductSec48.ExpOnTrans);
								sprLTCG_Sheet1.Cells[56, a].Text = Conversions.ToString(Nrionsec112and115dtls.DeductSec48.TotalDedn);
							}

							sprLTCG_Sheet1.Cells[57, a].Text = Conversions.ToString(Nrionsec112and115dtls.BalanceCG);
						}
					}

					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A))
					{
						sprLTCG_Sheet1.Cells[74, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssets);
					}

					// The other-assets block fills rows 77 to 89. Its exemption entries go to
					// dtLTCG_9dDed with the section code in Col1, because this block has no
					// property number.
					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA))
					{
						sprLTCG_Sheet1.Cells[77, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdRecvUnqshr);
						sprLTCG_Sheet1.Cells[78, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.FairMrktValueUnqshr);
						sprLTCG_Sheet1.Cells[79, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdSec50CA);
						sprLTCG_Sheet1.Cells[80, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdOthUnqshr);
						sprLTCG_Sheet1.Cells[81, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullConsideration);
						if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48))
						{
							sprLTCG_Sheet1.Cells[83, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.AquisitCost);
							sprLTCG_Sheet1.Cells[84, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.ImproveCost);
							sprLTCG_Sheet1.Cells[85, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.ExpOnTrans);
							sprLTCG_Sheet1.Cells[86, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.TotalDedn);
						}

						sprLTCG_Sheet1.Cells[87, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.BalanceCG);

						if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54))
						{
							if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
							{
								foreach (var ExemptionOrDednUs54Dtls in ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
								{
									DataRow dr = dtLTCG_9dDed.NewRow();
									dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
									dr["AY"] = TPITRMod1.strAY;
									dr["Description"] = RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[88, a].Tag);
									dr["Col1"] = ExemptionOrDednUs54Dtls.ExemptionSecCode;
									dr["Col2"] = ExemptionOrDednUs54Dtls.ExemptionAmount;
									dr["ITRType"] = "ITR-6";
									dtLTCG_9dDed.Rows.Add(dr);
								}
							}
							sprLTCG_Sheet1.Cells[88, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionGrandTotal);
						}

						sprLTCG_Sheet1.Cells[89, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.CapgainonAssets);
					}

					// Operators.CompareString with false compares exactly, case included, and
					// treats null as an empty string. So only "Y" and "N" map to Yes and No, and
					// any other value, null included, clears the cell.
					string UnutilizedLtcgFlag = ITR6.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag;
					if (Operators.CompareString(UnutilizedLtcgFlag, "Y", false) == 0)
					{
						sprLTCG_Sheet1.Cells[80, a].Text = "Yes";
					}
					else if (Operators.CompareString(UnutilizedLtcgFlag, "N", false) == 0)
					{
						sprLTCG_Sheet1.Cells[80, a].Text = "No";
					}
					else
					{
						sprLTCG_Sheet1.Cells[80, a].Text = "";
					}

					// Each earlier-year unused gain entry becomes one dtLTCG_DeemedInc row,
					// labelled with the Tag of row 98.
					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg) && !Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls))
					{
						foreach (var UnutilizedCgPrvYrDtls in ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)
						{
							DataRow dr = dtLTCG_DeemedInc.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[98, a].Tag);
							dr["Col1"] = UnutilizedCgPrvYrDtls.PrvYrInWhichAsstTrnsfrd;
							dr["Col2"] = UnutilizedCgPrvYrDtls.SectionClmd;
							dr["Col3"] = UnutilizedCgPrvYrDtls.YrInWhichAssetAcq;
							dr["Col4"] = UnutilizedCgPrvYrDtls.AmtUtilized;
							dr["Col5"] = UnutilizedCgPrvYrDtls.AmtUnutilized;
							dr["ITRType"] = "ITR-6";
							dtLTCG_DeemedInc.Rows.Add(dr);
						}
					}

					// These totals are written whenever LongTermCapGain exists, with no null check
					// of their own.
					sprLTCG_Sheet1.Cells[92, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.AmtDeemedLtcg);
					sprLTCG_Sheet1.Cells[93, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcg);
					sprLTCG_Sheet1.Cells[94, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG);
					sprLTCG_Sheet1.Cells[95, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A);
					sprLTCG_Sheet1.Cells[96, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG10Per);
					sprLTCG_Sheet1.Cells[97, a].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG20Per);
					
					if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA) && !Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls))
					{
						// The DTAA grid is filled from row 0, and j counts the rows written.
						j = 0;
						foreach (var NRIDTAADtls in ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls)
						{
							// The grid grows by one row on each pass while the list count is at
							// least RowCount - 1. For example, with 3 entries and RowCount 2, it
							// grows to 3, then 4, then 5 over the three passes.
							if (ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= sprDeduct9_Sheet1.RowCount - 1)
							{
								sprDeduct9_Sheet1.RowCount = sprDeduct9_Sheet1.RowCount + 1;
							}

							sprDeduct9_Sheet1.Cells[j, 0].Text = Conversions.ToString(NRIDTAADtls.DTAAamt);
							sprDeduct9_Sheet1.Cells[j, 1].Text = NRIDTAADtls.ItemNoincl;
							sprDeduct9_Sheet1.Cells[j, 2].Text = NRIDTAADtls.CountryName;
							sprDeduct9_Sheet1.Cells[j, 3].Text = NRIDTAADtls.CountryCodeExcludingIndia;
							sprDeduct9_Sheet1.Cells[j, 4].Text = NRIDTAADtls.DTAAarticle;
							sprDeduct9_Sheet1.Cells[j, 5].Text = Conversions.ToString(NRIDTAADtls.RateAsPerTreaty);
							// Only an exact "Y" shows Yes, and every other flag value shows No.
							sprDeduct9_Sheet1.Cells[j, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(NRIDTAADtls.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
							sprDeduct9_Sheet1.Cells[j, 7].Text = NRIDTAADtls.SecITAct;
							sprDeduct9_Sheet1.Cells[j, 8].Text = Conversions.ToString(NRIDTAADtls.RateAsPerITAct);
							sprDeduct9_Sheet1.Cells[j, 9].Text = Conversions.ToString(NRIDTAADtls.ApplicableRate);
							j += 1;
						}
					}

					txtTotalAmtNotTaxUsDTAALtcg.Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalAmtNotTaxUsDTAALtcg);
					txtTotalAmtTaxUsDTAALtcg.Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalAmtTaxUsDTAALtcg);
					// Conversion.Val turns the text box contents into a number, and non-numeric
					// text gives 0. The result is placed in row 98, column 4 of the LTCG sheet.
					sprLTCG_Sheet1.Cells[98, 4].Value = Conversion.Val(txtTotalAmtNotTaxUsDTAALtcg.Text);
					txtTotalLTCG.Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalLTCG);
				}

				// These capital gain totals are filled even when LongTermCapGain is missing, as
				// long as ScheduleCG is present.
				txtTotalCG.Text = Conversions.ToString(ITR6.ScheduleCG.SumOfCGIncm);
				txtCGC2.Text = Conversions.ToString(ITR6.ScheduleCG.IncmFromVDATrnsf);
				txtCGC3.Text = Conversions.ToString(ITR6.ScheduleCG.IncChargeableHeadCapGain);
				// These handlers are called directly with null sender and arguments after all
				// values are in place, so whatever they compute works from the imported data.
				sprDeduct9_Change(null, null);
				btnLTCG9_Click(null, null);
			}
		}
	}
}
