/*
 * Copies the long-term capital gains part of a parsed ITR-6 return object into this form's
 * spreadsheet sheets, text boxes and in-memory DataTables. A single method walks the nested
 * schedule objects from the top down, and guards each level with a null check so that any missing
 * section is skipped and the rest still loads. Values that have one slot go straight into fixed
 * sheet cells. Repeating details become rows in the form's DataTables, each stamped with the
 * assessee number and year from TPITRMod1 and linked back to its sheet row through the label
 * cell's Tag. Once every cell is filled, two of the form's event handlers are called directly, so
 * the logic behind them runs on the imported values.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using Syncfusion.Pdf;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR6_25 : System.Windows.Forms.Form
	{

		/// <summary>
		/// Fills the land sheet, the main long-term sheet, the treaty grid and the totals text
		/// boxes from ITR6.ScheduleCG. Sheet columns and detail tables are form fields, so this
		/// method writes over form state rather than returning anything. Cells the return has no
		/// value for keep whatever they held before, except where a block below sets them
		/// explicitly.
		/// </summary>
		private void ImportLTCGFor23(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
		{
			// Only the improvement table is emptied on entry. The other detail tables filled below
			// receive new rows on top of whatever they already hold.
			dtLTCG_Improve.Clear();
			// With no capital gains schedule, nothing is imported, and the two handler calls at
			// the end don't run either.
			if (!(ITR6.ScheduleCG is null))
			{
				// Without a long-term section, only the three overall capital gains totals near
				// the end are written.
				if (!(ITR6.ScheduleCG.LongTermCapGain is null))
				{
					DataRow dr;
					double TotalCost, TotalIndexCost;
					SheetView sheetView;
					BriteRex.API21.ITR6_25MainJson.ITRJSon.LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson saleofLandBuildDtls;
					ButtonCellType btn;
					BriteRex.API21.ITR6_25MainJson.ITRJSon.NRIOnSec112and115JSon.NRIOnSec115ADDtlsJson nRIOnSec115ADDtl;
					BriteRex.API21.ITR6_25MainJson.ITRJSon.NRIOnSec112and115JSon.NRIOnSec112and115DtlsJson nRIOnSec112and115Dtls;
					BriteRex.API21.ITR6_25MainJson.ITRJSon.LongTermCapGainJSon.CapitalLossBuyBackSharesDtlsJson capitalLossBuyBackSharesDtls;
					if (!(ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild is null))
					{
						if (!(ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls is null))
						{
							// Land sales are laid out one per column, with the first sale in
							// column 4. Columns 0 to 3 are left for the row labels.
							i = 4;
							foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson currentSaleofLandBuildDtls in ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
							{
								saleofLandBuildDtls = currentSaleofLandBuildDtls;
								// When the next sale would fall past the last column, the sheet
								// grows by one column and TPITRMod1.SprLandWidth is applied to it
								// again. For example, with 5 columns and a third sale at index 6,
								// the sheet gets one more column before that sale is written. The
								// checked block throws OverflowException rather than wrapping.
								if (i >= sprLTCGLand_Sheet1.ColumnCount)
								{
									sheetView = sprLTCGLand_Sheet1;
									sheetView.ColumnCount = checked(sheetView.ColumnCount + 1);
									TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
								}

								sprLTCGLand_Sheet1.Cells[2, i].Text = Conversions.ToString(saleofLandBuildDtls.FullConsideration);
								sprLTCGLand_Sheet1.Cells[3, i].Text = Conversions.ToString(saleofLandBuildDtls.PropertyValuation);
								sprLTCGLand_Sheet1.Cells[4, i].Text = Conversions.ToString(saleofLandBuildDtls.FullConsideration50C);
								sprLTCGLand_Sheet1.Cells[6, i].Text = Conversions.ToString(saleofLandBuildDtls.AquisitCost);
								sprLTCGLand_Sheet1.Cells[7, i].Text = Conversions.ToString(saleofLandBuildDtls.AquisitCostIndex);
								// IsDate guards the conversion, so a missing or unparsable
								// purchase date leaves the cell untouched instead of throwing.
								// Valid dates are shown as dd/MM/yyyy.
								if (Information.IsDate(saleofLandBuildDtls.DateofPurchase))
								{
									sprLTCGLand_Sheet1.Cells[15, i].Text = Strings.Format(Conversions.ToDate(saleofLandBuildDtls.DateofPurchase), "dd/MM/yyyy");
								}

								if (Information.IsDate(saleofLandBuildDtls.DateofSale))
								{
									sprLTCGLand_Sheet1.Cells[16, i].Text = Strings.Format(Conversions.ToDate(saleofLandBuildDtls.DateofSale), "dd/MM/yyyy");
								}

								// The two sums restart for each sale, so improvements are totalled
								// per column and never across sales.
								TotalCost = 0;
								TotalIndexCost = 0;
								if (!(saleofLandBuildDtls.CostOfImprovements is null))
								{
									if (!(saleofLandBuildDtls.CostOfImprovements.CostOfImprovementsDtls is null))
									{
										foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson currentCostOfImprovementsDtls in saleofLandBuildDtls.CostOfImprovements.CostOfImprovementsDtls)
										{
											BriteRex.API21.ITR6_25MainJson.ITRJSon.LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson CostOfImprovementsDtls = currentCostOfImprovementsDtls;
											// Each improvement becomes one row of dtLTCG_Improve.
											// Its Col1 is the 1-based sale number: column 4 gives
											// 1 and column 5 gives 2. The Description comes from
											// the Tag of the row 8 label cell, which ties the rows
											// to that sheet row.
											dr = dtLTCG_Improve.NewRow();
											dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
											dr["AY"] = TPITRMod1.strAY;
											dr["Description"] = RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[8, 3].Tag);
											dr["Col1"] = checked(i - 3);
											dr["Col2"] = CostOfImprovementsDtls.ImproveCost;
											TotalCost += CostOfImprovementsDtls.ImproveCost;
											dr["Col3"] = CostOfImprovementsDtls.ImproveDate;
											dr["Col4"] = CostOfImprovementsDtls.CostOfImpIndex;
											TotalIndexCost += CostOfImprovementsDtls.CostOfImpIndex;
											dr["ITRType"] = "ITR-6";
											dtLTCG_Improve.Rows.Add(dr);
										}
									}

									// Row 8 is set only when the sale-date cell, read back from
									// the sheet after the formatting above, holds a date. If the
									// sale date is on or after the cutoff date in the literal, the
									// plain cost sum is used; otherwise the indexed sum is used.
									// For example, improvements of 100000 and 50000, with indexed
									// values of 150000 and 70000, put 150000 in row 8 for a later
									// sale and 220000 for an earlier one. This check sits inside
									// the improvements block, so a sale without improvements
									// leaves row 8 as it was.
									if (Information.IsDate(sprLTCGLand_Sheet1.Cells[16, i].Text))
									{
										if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[16, i].Text), Conversions.ToDate("23/07/2024")) >= 0)
										{
											sprLTCGLand_Sheet1.Cells[8, i].Value = TotalCost;
										}
										else
										{
											sprLTCGLand_Sheet1.Cells[8, i].Value = TotalIndexCost;
										}
									}
								}

								sprLTCGLand_Sheet1.Cells[9, i].Text = Conversions.ToString(saleofLandBuildDtls.ExpOnTrans);
								sprLTCGLand_Sheet1.Cells[10, i].Text = Conversions.ToString(saleofLandBuildDtls.TotalDedn);
								sprLTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(saleofLandBuildDtls.Balance);
								if (!(saleofLandBuildDtls.ExemptionOrDednUs54 is null))
								{
									if (!(saleofLandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls is null))
									{
										foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson currentExemptionOrDednUs54Dtls in saleofLandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
										{
											BriteRex.API21.ITR6_25MainJson.ITRJSon.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson ExemptionDtls = currentExemptionOrDednUs54Dtls;
											// Each section 54 exemption line for this sale becomes
											// a dtLTCG_LandDed row. It is keyed by the same
											// 1-based sale number and holds the section code and
											// the amount.
											dr = dtLTCG_LandDed.NewRow();
											dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
											dr["AY"] = TPITRMod1.strAY;
											dr["Description"] = RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[13, i].Tag);
											dr["Col1"] = checked(i - 3);
											dr["Col2"] = ExemptionDtls.ExemptionSecCode;
											dr["Col3"] = ExemptionDtls.ExemptionAmount;
											dr["ITRType"] = "ITR-6";
											dtLTCG_LandDed.Rows.Add(dr);
										}
									}

									// Row 12 becomes a button cell. Its caption is the grand
									// total, or "Details" when Val of that total is 0. For
									// example, a total of 250000 gives the caption "250000". The
									// cell's value holds the same number, so the caption and the
									// value always agree.
									btn = new ButtonCellType();
									if (Conversion.Val(saleofLandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal) == 0)
									{
										btn.Text = "Details";
									}
									else
									{
										btn.Text = Conversions.ToString(Conversion.Val(saleofLandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal));
									}

									sprLTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(saleofLandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal);
									sprLTCGLand_Sheet1.Cells[12, i].CellType = btn;
								}

								sprLTCGLand_Sheet1.Cells[13, i].Text = Conversions.ToString(saleofLandBuildDtls.CapgainonAssets);
								if (!(saleofLandBuildDtls.TrnsfImmblPrprty is null))
								{
									if (!(saleofLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls is null))
									{
										foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson currentTrnsfImmblPrprtyDtls in saleofLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
										{
											BriteRex.API21.ITR6_25MainJson.ITRJSon.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson ObjTrnsfDtls = currentTrnsfImmblPrprtyDtls;
											// Each buyer of the property becomes a dtLTCG_Land
											// row, keyed by the sale number. The state code is
											// passed through TPITRMod1.DecodeState before it is
											// stored in Col9.
											dr = dtLTCG_Land.NewRow();
											dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
											dr["AY"] = TPITRMod1.strAY;
											dr["Description"] = RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[14, i].Tag);
											dr["Col1"] = checked(i - 3);
											dr["Col2"] = ObjTrnsfDtls.NameOfBuyer;
											dr["Col3"] = ObjTrnsfDtls.PANofBuyer;
											dr["Col4"] = ObjTrnsfDtls.AaadhaarOfBuyer;
											dr["Col5"] = ObjTrnsfDtls.PercentageShare;
											dr["Col6"] = ObjTrnsfDtls.Amount;
											dr["Col7"] = ObjTrnsfDtls.AddressOfProperty;
											dr["Col8"] = ObjTrnsfDtls.PinCode;
											dr["Col9"] = TPITRMod1.DecodeState(ObjTrnsfDtls.StateCode);
											dr["ITRType"] = "ITR-6";
											dtLTCG_Land.Rows.Add(dr);
										}
									}
								}

								checked
								{
									// Moves on to the next sheet column for the next sale. The
									// same index also feeds the sale number stored in the detail
									// rows.
									i += 1;
								}
							}
						}

						// Conversion.Val keeps only the leading numeric part of the value, so text
						// that doesn't start with a number shows as 0. These totals are written
						// whenever the land section exists, even if it lists no sales.
						txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprty));
						txtTotLTCGBF23July.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprtyBE));
						txtTotLTCGAF23July.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprtyAE));
					}

					if (!(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls is null))
					{
						if (!(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE is null))
						{
							// In each paired block of this sheet, the _BE object fills column 4
							// and its counterpart fills column 5, on the same rows.
							sprLTCG_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FullConsideration);
							sprLTCG_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.NetWorthOfDivision);
							sprLTCG_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.SlumpBalance);
							sprLTCG_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.DeductionUnderSec54);
							sprLTCG_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.CapgainonAssets_BE);
							dtLTCG_2a.Clear();
							// The dtLTCG_2a row is added only when FullConsideration is present.
							// Its two columns are the FMV11UAEii and FMV11UAEiii values.
							if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FullConsideration))
							{
								dr = dtLTCG_2a.NewRow();
								dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								dr["AY"] = TPITRMod1.strAY;
								dr["Description"] = RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[1, 2].Tag);
								dr["Col1"] = ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FMV11UAEii;
								dr["Col2"] = ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FMV11UAEiii;
								dr["ITRType"] = "ITR-6";
								dtLTCG_2a.Rows.Add(dr);
							}
						}

						if (!(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg is null))
						{
							sprLTCG_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FullConsideration);
							sprLTCG_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.NetWorthOfDivision);
							sprLTCG_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.SlumpBalance);
							sprLTCG_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.DeductionUnderSec54);
							sprLTCG_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.CapgainonAssets);
							// The table is cleared again here, so if both slump-sale objects are
							// present, it ends up holding only the row built in this block.
							dtLTCG_2a.Clear();
							if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FullConsideration))
							{
								dr = dtLTCG_2a.NewRow();
								dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								dr["AY"] = TPITRMod1.strAY;
								dr["Description"] = RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[1, 2].Tag);
								dr["Col1"] = ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FMV11UAEii;
								dr["Col2"] = ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FMV11UAEiii;
								dr["ITRType"] = "ITR-6";
								dtLTCG_2a.Rows.Add(dr);
							}
						}
					}

					if (!(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr is null))
					{
						// Bonds and debentures fill column 4 only. The section 48 deduction rows
						// are written only if DeductSec48 is present, while the balance in row 13
						// is written either way.
						sprLTCG_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.FullConsideration);
						if (!(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48 is null))
						{
							sprLTCG_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.AquisitCost);
							sprLTCG_Sheet1.Cells[10, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ImproveCost);
							sprLTCG_Sheet1.Cells[11, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ExpOnTrans);
							sprLTCG_Sheet1.Cells[12, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.TotalDedn);
						}

						sprLTCG_Sheet1.Cells[13, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.BalanceCG);
					}

					if (!(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable is null))
					{
						if (!(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE is null))
						{
							// The _BE proviso block fills both indexed and unindexed cost rows, as
							// well as the tax rows 29 to 32. The other block below fills only the
							// unindexed rows and the balance, in column 5.
							sprLTCG_Sheet1.Cells[17, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.FullConsideration);
							if (!(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48 is null))
							{
								sprLTCG_Sheet1.Cells[19, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.AquisitCostIndexed);
								sprLTCG_Sheet1.Cells[20, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.AquisitCost);
								sprLTCG_Sheet1.Cells[21, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ImproveCostIndexed);
								sprLTCG_Sheet1.Cells[22, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ImproveCost);
								sprLTCG_Sheet1.Cells[23, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ExpOnTrans);
								sprLTCG_Sheet1.Cells[24, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.TotalDedn);
								sprLTCG_Sheet1.Cells[25, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.TotalDednForExcess);
								sprLTCG_Sheet1.Cells[26, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.CapgainonAssets);
								sprLTCG_Sheet1.Cells[29, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.CapgainonAssetsForExcess);
								sprLTCG_Sheet1.Cells[30, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.Tax_S1121P_10);
								sprLTCG_Sheet1.Cells[31, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.Tax_S1121_20);
								sprLTCG_Sheet1.Cells[32, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.ExcessTax);
							}
						}

						if (!(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls is null))
						{
							sprLTCG_Sheet1.Cells[17, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.FullConsideration);
							if (!(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48 is null))
							{
								sprLTCG_Sheet1.Cells[20, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.AquisitCost);
								sprLTCG_Sheet1.Cells[22, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ImproveCost);
								sprLTCG_Sheet1.Cells[23, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ExpOnTrans);
								sprLTCG_Sheet1.Cells[24, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.TotalDedn);
							}

							sprLTCG_Sheet1.Cells[26, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.BalanceCG);
						}
					}

					if (!(ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A is null))
					{
						// Equity share gains under 112A take rows 47 to 49 of column 4. The two
						// transfer columns come from the _BE and _AE fields of the same object.
						sprLTCG_Sheet1.Cells[47, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssets);
						sprLTCG_Sheet1.Cells[48, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssetsTransferBE);
						sprLTCG_Sheet1.Cells[49, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssetsTransferAE);
					}

					if (!(ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48 is null))
					{
						sprLTCG_Sheet1.Cells[51, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48.BalanceCG);
						sprLTCG_Sheet1.Cells[52, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferBEListDb);
						sprLTCG_Sheet1.Cells[53, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferBE);
						sprLTCG_Sheet1.Cells[54, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferAE);
					}

					if (!(ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115 is null))
					{
						if (!(ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls is null))
						{
							// Every entry writes to the same fixed cells, so when the list has
							// several entries, only the last one stays visible. The _BE part fills
							// column 4 and the _AE part fills column 5, but both balances land in
							// column 4: the _BE balance in row 70 and the _AE balance in row 71.
							foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.NRIOnSec112and115JSon.NRIOnSec112and115DtlsJson currentNRIOnSec112and115Dtls in ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls)
							{
								nRIOnSec112and115Dtls = currentNRIOnSec112and115Dtls;
								sprLTCG_Sheet1.Cells[57, 4].Value = nRIOnSec112and115Dtls.SectionCode;
								sprLTCG_Sheet1.Cells[57, 5].Value = nRIOnSec112and115Dtls.SectionCode;
								sprLTCG_Sheet1.Cells[59, 4].Text = Conversions.ToString(nRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.FullValueConsdRecvUnqshr);
								sprLTCG_Sheet1.Cells[60, 4].Text = Conversions.ToString(nRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.FairMrktValueUnqshr);
								sprLTCG_Sheet1.Cells[61, 4].Text = Conversions.ToString(nRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.FullValueConsdSec50CA);
								sprLTCG_Sheet1.Cells[62, 4].Text = Conversions.ToString(nRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.FullValueConsdOthUnqshr);
								sprLTCG_Sheet1.Cells[63, 4].Text = Conversions.ToString(nRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.FullConsideration);
								if (!(nRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.DeductSec48 is null))
								{
									sprLTCG_Sheet1.Cells[65, 4].Text = Conversions.ToString(nRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.DeductSec48.AquisitCost);
									sprLTCG_Sheet1.Cells[66, 4].Text = Conversions.ToString(nRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.DeductSec48.ImproveCost);
									sprLTCG_Sheet1.Cells[67, 4].Text = Conversions.ToString(nRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.DeductSec48.ExpOnTrans);
									sprLTCG_Sheet1.Cells[68, 4].Text = Conversions.ToString(nRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.DeductSec48.TotalDedn);
								}

								sprLTCG_Sheet1.Cells[70, 4].Value = nRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.BalanceCG;
								sprLTCG_Sheet1.Cells[59, 5].Text = Conversions.ToString(nRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.FullValueConsdRecvUnqshr);
								sprLTCG_Sheet1.Cells[60, 5].Text = Conversions.ToString(nRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.FairMrktValueUnqshr);
								sprLTCG_Sheet1.Cells[61, 5].Text = Conversions.ToString(nRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.FullValueConsdSec50CA);
								sprLTCG_Sheet1.Cells[62, 5].Text = Conversions.ToString(nRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.FullValueConsdOthUnqshr);
								sprLTCG_Sheet1.Cells[63, 5].Text = Conversions.ToString(nRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.FullConsideration);
								if (!(nRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.DeductSec48 is null))
								{
									sprLTCG_Sheet1.Cells[65, 5].Text = Conversions.ToString(nRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.DeductSec48.AquisitCost);
									sprLTCG_Sheet1.Cells[66, 5].Text = Conversions.ToString(nRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.DeductSec48.ImproveCost);
									sprLTCG_Sheet1.Cells[67, 5].Text = Conversions.ToString(nRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.DeductSec48.ExpOnTrans);
									sprLTCG_Sheet1.Cells[68, 5].Text = Conversions.ToString(nRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.DeductSec48.TotalDedn);
								}

								// The _AE balance is written only when it is non-null. Otherwise
								// row 71 keeps its earlier value.
								if (!Information.IsNothing(nRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.BalanceCG))
								{
									sprLTCG_Sheet1.Cells[71, 4].Value = nRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.BalanceCG;
								}
							}
						}
					}

					if (!(ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115 is null))
					{
						if (!(ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls is null))
						{
							// This loop runs after the section 112/115 loop, so for an entry coded
							// "5ADiii" it writes over rows 57 to 68 of column 4 and puts its
							// balance in row 72. The comparison is an exact, case-sensitive match,
							// and any other section code is ignored.
							foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.NRIOnSec112and115JSon.NRIOnSec115ADDtlsJson currentNRIOnSec115ADDtl in ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls)
							{
								nRIOnSec115ADDtl = currentNRIOnSec115ADDtl;
								if (Operators.CompareString(nRIOnSec115ADDtl.SectionCode, "5ADiii", false) == 0)
								{
									sprLTCG_Sheet1.Cells[57, 4].Text = nRIOnSec115ADDtl.SectionCode;
									sprLTCG_Sheet1.Cells[57, 5].Text = nRIOnSec115ADDtl.SectionCode;
									sprLTCG_Sheet1.Cells[59, 4].Text = Conversions.ToString(nRIOnSec115ADDtl.FullValueConsdRecvUnqshr);
									sprLTCG_Sheet1.Cells[60, 4].Text = Conversions.ToString(nRIOnSec115ADDtl.FairMrktValueUnqshr);
									sprLTCG_Sheet1.Cells[61, 4].Text = Conversions.ToString(nRIOnSec115ADDtl.FullValueConsdSec50CA);
									sprLTCG_Sheet1.Cells[62, 4].Text = Conversions.ToString(nRIOnSec115ADDtl.FullValueConsdOthUnqshr);
									sprLTCG_Sheet1.Cells[63, 4].Text = Conversions.ToString(nRIOnSec115ADDtl.FullConsideration);
									sprLTCG_Sheet1.Cells[65, 4].Text = Conversions.ToString(nRIOnSec115ADDtl.DeductSec48.AquisitCost);
									sprLTCG_Sheet1.Cells[66, 4].Text = Conversions.ToString(nRIOnSec115ADDtl.DeductSec48.ImproveCost);
									sprLTCG_Sheet1.Cells[67, 4].Text = Conversions.ToString(nRIOnSec115ADDtl.DeductSec48.ExpOnTrans);
									sprLTCG_Sheet1.Cells[68, 4].Text = Conversions.ToString(nRIOnSec115ADDtl.DeductSec48.TotalDedn);
									sprLTCG_Sheet1.Cells[72, 4].Value = nRIOnSec115ADDtl.BalanceCG;
								}
							}
						}
					}

					if (!(ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A is null))
					{
						// The NRI 112A gains use the same three-row layout as the resident 112A
						// block, placed at rows 87 to 89.
						sprLTCG_Sheet1.Cells[87, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssets);
						sprLTCG_Sheet1.Cells[88, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssetsTransferBE);
						sprLTCG_Sheet1.Cells[89, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssetsTransferAE);
					}

					if (!(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls is null))
					{
						if (!(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE is null))
						{
							// The _BE object fills column 4 and the other fills column 5 across
							// rows 92 to 104. Row 103 holds the exemption grand total and row 104
							// the resulting gain.
							sprLTCG_Sheet1.Cells[92, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdRecvUnqshr);
							sprLTCG_Sheet1.Cells[93, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FairMrktValueUnqshr);
							sprLTCG_Sheet1.Cells[94, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdSec50CA);
							sprLTCG_Sheet1.Cells[95, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdOthUnqshr);
							sprLTCG_Sheet1.Cells[96, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullConsideration);
							if (!(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48 is null))
							{
								sprLTCG_Sheet1.Cells[98, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.AquisitCost);
								sprLTCG_Sheet1.Cells[99, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.ImproveCost);
								sprLTCG_Sheet1.Cells[100, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.ExpOnTrans);
								sprLTCG_Sheet1.Cells[101, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.TotalDedn);
							}

							sprLTCG_Sheet1.Cells[102, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.BalanceCG);
							if (!(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54 is null))
							{
								if (!(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls is null))
								{
									foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson currentSaleofAssetNAExemptionOrDednUs54Dtls in ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
									{
										BriteRex.API21.ITR6_25MainJson.ITRJSon.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson ExemptionDtls = currentSaleofAssetNAExemptionOrDednUs54Dtls;
										// Every exemption line from both objects goes into
										// dtLTCG_9dDed, and only the Description tells them apart.
										// _BE lines take the Tag of row 106 and the others take
										// the Tag of row 103.
										dr = dtLTCG_9dDed.NewRow();
										dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
										dr["AY"] = TPITRMod1.strAY;
										dr["Description"] = RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[106, 3].Tag);
										dr["Col1"] = ExemptionDtls.ExemptionSecCode;
										dr["Col2"] = ExemptionDtls.ExemptionAmount;
										dr["ITRType"] = "ITR-6";
										dtLTCG_9dDed.Rows.Add(dr);
									}
								}

								sprLTCG_Sheet1.Cells[103, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionGrandTotal);
							}

							sprLTCG_Sheet1.Cells[104, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.CapgainonAssets);
						}

						if (!(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA is null))
						{
							sprLTCG_Sheet1.Cells[92, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdRecvUnqshr);
							sprLTCG_Sheet1.Cells[93, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FairMrktValueUnqshr);
							sprLTCG_Sheet1.Cells[94, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdSec50CA);
							sprLTCG_Sheet1.Cells[95, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdOthUnqshr);
							sprLTCG_Sheet1.Cells[96, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullConsideration);
							if (!(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48 is null))
							{
								sprLTCG_Sheet1.Cells[98, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.AquisitCost);
								sprLTCG_Sheet1.Cells[99, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ImproveCost);
								sprLTCG_Sheet1.Cells[100, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ExpOnTrans);
								sprLTCG_Sheet1.Cells[101, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.TotalDedn);
							}

							sprLTCG_Sheet1.Cells[102, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.BalanceCG);
							if (!(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54 is null))
							{
								if (!(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls is null))
								{
									foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson currentSaleofAssetNAExemptionOrDednUs54Dtls1 in ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
									{
										BriteRex.API21.ITR6_25MainJson.ITRJSon.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson ExemptionDtls = currentSaleofAssetNAExemptionOrDednUs54Dtls1;
										dr = dtLTCG_9dDed.NewRow();
										dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
										dr["AY"] = TPITRMod1.strAY;
										dr["Description"] = RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[103, 3].Tag);
										dr["Col1"] = ExemptionDtls.ExemptionSecCode;
										dr["Col2"] = ExemptionDtls.ExemptionAmount;
										dr["ITRType"] = "ITR-6";
										dtLTCG_9dDed.Rows.Add(dr);
									}
								}

								sprLTCG_Sheet1.Cells[103, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionGrandTotal);
							}

							sprLTCG_Sheet1.Cells[104, 5].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.CapgainonAssets);
						}
					}

					// A null flag becomes an empty string and falls to the default case. Only "Y"
					// shows Yes and only "No" shows No; any other value, such as "N", clears the
					// cell.
					switch (ITR6.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag ?? "")
					{
						case "Y":
						{
							sprLTCG_Sheet1.Cells[107, 4].Text = "Yes";
							break;
						}

						case "No":
						{
							sprLTCG_Sheet1.Cells[107, 4].Text = "No";
							break;
						}

						default:
						{
							sprLTCG_Sheet1.Cells[107, 4].Text = "";
							break;
						}
					}

					// These sums split the unutilized amounts by the withdrawal flag. An entry
					// whose DateofWithdrawalBE is "Y" counts toward TotalBE, and any other entry
					// counts toward TotalAE.
					double TotalBE = 0;
					double TotalAE = 0;
					if (!(ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg is null))
					{
						if (!(ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls is null))
						{
							foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson currentUnutilizedCgPrvYrDtls in ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)
							{
								BriteRex.API21.ITR6_25MainJson.ITRJSon.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson DeemedGain = currentUnutilizedCgPrvYrDtls;
								// Each previous-year entry becomes a dtLTCG_DeemedInc row. Col6
								// turns the "Y" flag into "Yes" and anything else into "No", which
								// is the same test used to choose the sum below.
								dr = dtLTCG_DeemedInc.NewRow();
								dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								dr["AY"] = TPITRMod1.strAY;
								dr["Description"] = RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[108, 4].Tag);
								dr["Col1"] = DeemedGain.PrvYrInWhichAsstTrnsfrd;
								dr["Col2"] = DeemedGain.SectionClmd;
								dr["Col3"] = DeemedGain.YrInWhichAssetAcq;
								dr["Col4"] = DeemedGain.AmtUtilized;
								dr["Col5"] = DeemedGain.AmtUnutilized;
								dr["Col6"] = RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.CompareString(DeemedGain.DateofWithdrawalBE, "Y", false) == 0, "Yes", "No"));
								if (Operators.CompareString(DeemedGain.DateofWithdrawalBE, "Y", false) == 0)
								{
									// Val keeps only the leading numeric part of the amount. For
									// example, entries of 30000 with flag "Y" and 20000 with flag
									// "N" give TotalBE 30000 and TotalAE 20000.
									TotalBE += Conversion.Val(DeemedGain.AmtUnutilized);
								}
								else
								{
									TotalAE += Conversion.Val(DeemedGain.AmtUnutilized);
								}

								dr["ITRType"] = "ITR-6";
								dtLTCG_DeemedInc.Rows.Add(dr);
							}

							// Row 108 is filled only when the detail list exists. An empty list
							// writes 0 to both columns.
							sprLTCG_Sheet1.Cells[108, 4].Value = TotalBE;
							sprLTCG_Sheet1.Cells[108, 5].Value = TotalAE;
						}
					}

					// The deemed-gain and pass-through rows 109 to 120 are written whenever the
					// long-term section exists, with no check on each field.
					sprLTCG_Sheet1.Cells[109, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.AmtDeemedLtcg);
					sprLTCG_Sheet1.Cells[110, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.AmtDeemedLtcgTransferBE);
					sprLTCG_Sheet1.Cells[111, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.AmtDeemedLtcgTransferAE);
					sprLTCG_Sheet1.Cells[112, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcg);
					sprLTCG_Sheet1.Cells[113, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcgTransferBE);
					sprLTCG_Sheet1.Cells[114, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcgTransferAE);
					sprLTCG_Sheet1.Cells[115, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG);
					sprLTCG_Sheet1.Cells[116, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A);
					sprLTCG_Sheet1.Cells[117, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A12_5Per);
					sprLTCG_Sheet1.Cells[118, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG10Per);
					sprLTCG_Sheet1.Cells[119, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG12_5Per);
					sprLTCG_Sheet1.Cells[120, 4].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG20Per);
					if (!(ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA is null))
					{
						if (!(ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls is null))
						{
							// Treaty entries fill the grid one per row, starting at row 0.
							j = 0;
							foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.NRICgDTAAJson.NRIDTAADtlsJson currentNRIDTAADtls in ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls)
							{
								BriteRex.API21.ITR6_25MainJson.ITRJSon.NRICgDTAAJson.NRIDTAADtlsJson LTCGDetails = currentNRIDTAADtls;
								// The grid gains one row when the entry count is at least the
								// current row count minus one. This test doesn't depend on j, so
								// it is made again on every pass of the loop.
								if (ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= checked(sprDeduct9_Sheet1.RowCount - 1))
								{
									sheetView = sprDeduct9_Sheet1;
									sheetView.RowCount = checked(sheetView.RowCount + 1);
								}

								sprDeduct9_Sheet1.Cells[j, 0].Text = Conversions.ToString(LTCGDetails.DTAAamt);
								sprDeduct9_Sheet1.Cells[j, 1].Text = LTCGDetails.ItemNoincl;
								// Column 2 shows the country as its name and its code joined by
								// "-". Column 3 holds the bare code again.
								sprDeduct9_Sheet1.Cells[j, 2].Text = LTCGDetails.CountryName + "-" + LTCGDetails.CountryCodeExcludingIndia;
								sprDeduct9_Sheet1.Cells[j, 3].Text = LTCGDetails.CountryCodeExcludingIndia;
								sprDeduct9_Sheet1.Cells[j, 4].Text = LTCGDetails.DTAAarticle;
								sprDeduct9_Sheet1.Cells[j, 5].Text = Conversions.ToString(LTCGDetails.RateAsPerTreaty);
								// The tax residency flag is shown as "Yes" only for an exact "Y";
								// any other value shows "No".
								sprDeduct9_Sheet1.Cells[j, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(LTCGDetails.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
								sprDeduct9_Sheet1.Cells[j, 7].Text = LTCGDetails.SecITAct;
								sprDeduct9_Sheet1.Cells[j, 8].Text = Conversions.ToString(LTCGDetails.RateAsPerITAct);
								sprDeduct9_Sheet1.Cells[j, 9].Text = Conversions.ToString(LTCGDetails.ApplicableRate);
								checked
								{
									j += 1;
								}
							}
						}

						// The two treaty totals are written whenever the treaty section exists,
						// even when it has no detail list.
						txtTotalAmtNotTaxUsDTAALtcg.Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalAmtNotTaxUsDTAALtcg);
						txtTotalAmtTaxUsDTAALtcg.Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalAmtTaxUsDTAALtcg);
					}

					if (!(ITR6.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares is null))
					{
						// Only the rate codes "LTL10" and "LTL12_5" are mapped, to rows 123 and
						// 124, and entries with other codes are skipped. If a code appears twice,
						// its last amount is the one that stays.
						foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.LongTermCapGainJSon.CapitalLossBuyBackSharesDtlsJson currentCapitalLossBuyBackSharesDtls in ITR6.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls)
						{
							capitalLossBuyBackSharesDtls = currentCapitalLossBuyBackSharesDtls;
							if (Operators.CompareString(capitalLossBuyBackSharesDtls.Rate, "LTL10", false) == 0)
							{
								sprLTCG_Sheet1.Cells[123, 4].Value = capitalLossBuyBackSharesDtls.Amount;
							}

							if (Operators.CompareString(capitalLossBuyBackSharesDtls.Rate, "LTL12_5", false) == 0)
							{
								sprLTCG_Sheet1.Cells[124, 4].Value = capitalLossBuyBackSharesDtls.Amount;
							}
						}

						// Row 122 takes the reported total as it is. It is not summed from the
						// detail amounts above.
						sprLTCG_Sheet1.Cells[122, 4].Value = ITR6.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
					}

					txtTotalLTCG.Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalLTCG);
				}

				// These three totals are written whenever the capital gains schedule exists, even
				// when the long-term section is null.
				txtTotalCG.Text = Conversions.ToString(ITR6.ScheduleCG.SumOfCGIncm);
				txtCGC2.Text = Conversions.ToString(ITR6.ScheduleCG.IncmFromVDATrnsf);
				txtCGC3.Text = Conversions.ToString(ITR6.ScheduleCG.IncChargeableHeadCapGain);
				// Both handlers are called directly with null sender and event arguments, after
				// every cell above has been filled, so whatever they compute sees the imported
				// values. Any handler logic that reads sender or e gets null here.
				sprDeduct9_Change(null, null);
				btnLTCG9_Click(null, null);
			}
		}
	}
}
