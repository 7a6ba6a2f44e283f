/*
 * Copies the long-term capital gain part of an ITR-5 JSON object into this form's spread sheets,
 * text boxes and data tables. Each land or building sale fills one column of sprLTCGLand, starting
 * at column 4 and tracked in the form field i. Its improvement, exemption and buyer lists become
 * rows in separate data tables, linked back to that column by a 1-based entry number. The other
 * parts of the schedule go to fixed rows of sprLTCG: properties with a "_BE" suffix go to column 4
 * and the unsuffixed ones to column 5. Treaty entries fill rows of sprDeduct9, tracked in the
 * field j. Once the values are loaded, the sheets' change handlers and the LTCG button handler are
 * called directly with null arguments.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR5U_25MainJson.ITRJson;

namespace ElveTra
{
	public partial class frmITR5U_25 : Form
	{
		/// <summary>
		/// Reads only from ITR5 and never reassigns it despite the ref. It writes into form fields
		/// i and j, the shared tables dtLTCG_Improve, dtLTCG_LandDed, dtLTCG_Land, dtLTCG_2a,
		/// dtLTCG_9dDed and dtLTCG_DeemedInc, and the sheets. Every data row is stamped with
		/// TPITRMod1.intAssesseeNo and TPITRMod1.strAY, so those must be set before this runs.
		/// </summary>
		private void ImportLongTermCapGain(ref BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json ITR5)
		{
			// The checked context makes integer arithmetic such as i++ and i - 3 throw
			// OverflowException instead of wrapping. The double totals further down are not
			// affected by it.
			checked
			{
				// The whole long-term block is skipped when either ScheduleCG or its
				// LongTermCapGain is null. The summary text boxes after the block are still
				// written.
				if (ITR5.ScheduleCG != null && ITR5.ScheduleCG.LongTermCapGain != null)
				{
					// The land section is optional: when it is null, sprLTCGLand keeps its current
					// contents and its change handler is not called.
					if (ITR5.ScheduleCG.LongTermCapGain.SaleofLandBuild != null)
					{
						if (ITR5.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls != null)
						{
							// Column 4 is the first data column for land entries. Each entry's
							// entry number is i - 3, so column 4 gives 1 and column 5 gives 2.
							i = 4;
							// The using block disposes the enumerator even if a cell write inside
							// the loop throws.
							using (IEnumerator<ITR5Json.ScheduleCGJson.LongTermCapGainJson.SaleofLandBuildJson.SaleofLandBuildDtlsJson> landEnumerator = ITR5.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.GetEnumerator())
							{
								while (landEnumerator.MoveNext())
								{
									ITR5Json.ScheduleCGJson.LongTermCapGainJson.SaleofLandBuildJson.SaleofLandBuildDtlsJson landDetail = landEnumerator.Current;
									// Because i grows by exactly one per entry, at most one column
									// is ever missing on a pass. For example, with ColumnCount 6,
									// entries 1 and 2 use columns 4 and 5; entry 3 has i = 6,
									// which is at least 6, so a seventh column is added.
									// SprLandWidth is called only after such a growth.
									bool needsColumn = i >= sprLTCGLand_Sheet1.ColumnCount;
									if (needsColumn)
									{
										FarPoint.Win.Spread.SheetView landSheet = sprLTCGLand_Sheet1;
										landSheet.ColumnCount = landSheet.ColumnCount + 1;
										TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
									}
									// Sheet rows 2, 3, 4, 6, 7 and 8 of the current column take
									// the entry's scalar values as text. Row 5 is not written
									// here.
									sprLTCGLand_Sheet1.Cells[2, i].Text = Conversions.ToString(landDetail.FullConsideration);
									sprLTCGLand_Sheet1.Cells[3, i].Text = Conversions.ToString(landDetail.PropertyValuation);
									sprLTCGLand_Sheet1.Cells[4, i].Text = Conversions.ToString(landDetail.FullConsideration50C);
									sprLTCGLand_Sheet1.Cells[6, i].Text = Conversions.ToString(landDetail.Reduction48iii);
									sprLTCGLand_Sheet1.Cells[7, i].Text = Conversions.ToString(landDetail.AquisitCost);
									sprLTCGLand_Sheet1.Cells[8, i].Text = Conversions.ToString(landDetail.AquisitCostIndex);
									dtLTCG_Improve.Clear();
									// These two running sums total the plain and the indexed
									// improvement cost over this entry's improvement list. They
									// are used only by the date test below.
									double totalImproveCost = 0.0;
									double totalImproveIndexed = 0.0;
									// When there is no improvement list, both sums stay at zero
									// and rows 9 and 18 of this column are left as they were.
									if (landDetail.CostOfImprovements != null && landDetail.CostOfImprovements.CostOfImprovementsDtls != null)
									{
										using (IEnumerator<ITR5Json.ScheduleCGJson.LongTermCapGainJson.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson> improveEnumerator = landDetail.CostOfImprovements.CostOfImprovementsDtls.GetEnumerator())
										{
											while (improveEnumerator.MoveNext())
											{
												ITR5Json.ScheduleCGJson.LongTermCapGainJson.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson improvement = improveEnumerator.Current;
												// One table row is added per improvement. Col1
												// carries the entry number i - 3, which ties the row
												// back to its sheet column.
												DataRow improveRow = dtLTCG_Improve.NewRow();
												improveRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
												improveRow["AY"] = TPITRMod1.strAY;
												improveRow["Description"] = RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[9, 3].Tag);
												improveRow["Col1"] = i - 3;
												improveRow["Col2"] = improvement.ImproveCost;
												// Example: two improvements costing 100 and 50, with
												// indexed costs 160 and 70, give totalImproveCost
												// 150 and totalImproveIndexed 230.
												totalImproveCost += improvement.ImproveCost;
												improveRow["Col3"] = improvement.ImproveDate;
												improveRow["Col4"] = improvement.CostOfImpIndex;
												totalImproveIndexed += improvement.CostOfImpIndex;
												improveRow["ITRType"] = "ITR-5";
												dtLTCG_Improve.Rows.Add(improveRow);
											}
										}
										// The sum placement depends on the text in row 17 of this
										// column. If it is not a parsable date, neither sum is
										// written.
										if (Information.IsDate(sprLTCGLand_Sheet1.Cells[17, i].Text))
										{
											// The fixed cutoff literal is parsed by
											// Conversions.ToDate. DateTime.Compare returning 0 or
											// more means the sale date is on or after the cutoff.
											bool soldOnOrAfterCutoff = DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[17, i].Text), Conversions.ToDate("23/07/2024")) >= 0;
											if (soldOnOrAfterCutoff)
											{
												// In the example above, on or after the cutoff, row
												// 9 gets 150 and row 18 gets 230. Before the cutoff,
												// row 9 gets 230 and row 18 is untouched.
												sprLTCGLand_Sheet1.Cells[9, i].Value = totalImproveCost;
												sprLTCGLand_Sheet1.Cells[18, i].Value = totalImproveIndexed;
											}
											else
											{
												sprLTCGLand_Sheet1.Cells[9, i].Value = totalImproveIndexed;
											}
										}
									}
									sprLTCGLand_Sheet1.Cells[10, i].Text = Conversions.ToString(landDetail.ExpOnTrans);
									sprLTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(landDetail.TotalDedn);
									sprLTCGLand_Sheet1.Cells[12, i].Text = Conversions.ToString(landDetail.Balance);
									// Both dates are rewritten as dd/MM/yyyy only when
									// Information.IsDate accepts them. Otherwise rows 16 and 17
									// keep their earlier text.
									if (Information.IsDate(landDetail.DateofPurchase))
									{
										sprLTCGLand_Sheet1.Cells[16, i].Text = Strings.Format(Conversions.ToDate(landDetail.DateofPurchase), "dd/MM/yyyy");
									}
									if (Information.IsDate(landDetail.DateofSale))
									{
										sprLTCGLand_Sheet1.Cells[17, i].Text = Strings.Format(Conversions.ToDate(landDetail.DateofSale), "dd/MM/yyyy");
									}
									// The button cell in row 13 is replaced only when the
									// exemption object exists, even if it has no detail list.
									if (landDetail.ExemptionOrDednUs54 != null)
									{
										if (landDetail.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls != null)
										{
											using (IEnumerator<ITR5Json.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson> exemptionEnumerator = landDetail.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.GetEnumerator())
											{
												while (exemptionEnumerator.MoveNext())
												{
													ITR5Json.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson exemption = exemptionEnumerator.Current;
													// Exemption rows carry the same entry number as the
													// improvement rows. The description is taken from
													// the Tag of row 13 in the current column.
													DataRow deductionRow = dtLTCG_LandDed.NewRow();
													deductionRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
													deductionRow["AY"] = TPITRMod1.strAY;
													deductionRow["Description"] = RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[13, i].Tag);
													deductionRow["Col1"] = i - 3;
													deductionRow["Col2"] = exemption.ExemptionSecCode;
													deductionRow["Col3"] = exemption.ExemptionAmount;
													deductionRow["ITRType"] = "ITR-5";
													dtLTCG_LandDed.Rows.Add(deductionRow);
												}
											}
										}
										// A fresh ButtonCellType is created per entry so that each
										// column's button shows its own caption.
										FarPoint.Win.Spread.CellType.ButtonCellType buttonCellType = new FarPoint.Win.Spread.CellType.ButtonCellType();
										// Conversion.Val reads the leading number from the total's
										// text form and gives 0 when there is none. A total of 0
										// shows the caption "Details"; any other total, for
										// example 2500, shows "2500" as the caption.
										if (Conversion.Val(landDetail.ExemptionOrDednUs54.ExemptionGrandTotal) == 0.0)
										{
											buttonCellType.Text = "Details";
										}
										else
										{
											buttonCellType.Text = Conversions.ToString(Conversion.Val(landDetail.ExemptionOrDednUs54.ExemptionGrandTotal));
										}
										// The cell Value holds the numeric total whatever caption
										// the button shows.
										sprLTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(landDetail.ExemptionOrDednUs54.ExemptionGrandTotal);
										sprLTCGLand_Sheet1.Cells[13, i].CellType = buttonCellType;
									}
									sprLTCGLand_Sheet1.Cells[14, i].Text = Conversions.ToString(landDetail.CapgainonAssets);
									// Each buyer or transferee becomes one dtLTCG_Land row keyed
									// by the entry number. The Aadhaar and PIN values pass through
									// TPITRMod1.TrimSpaces before storing.
									if (landDetail.TrnsfImmblPrprty != null && landDetail.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls != null)
									{
										using (IEnumerator<ITR5Json.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson> buyerEnumerator = landDetail.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls.GetEnumerator())
										{
											while (buyerEnumerator.MoveNext())
											{
												ITR5Json.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson buyer = buyerEnumerator.Current;
												DataRow buyerRow = dtLTCG_Land.NewRow();
												buyerRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
												buyerRow["AY"] = TPITRMod1.strAY;
												buyerRow["Description"] = RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[15, i].Tag);
												buyerRow["Col1"] = i - 3;
												buyerRow["Col2"] = buyer.NameOfBuyer;
												buyerRow["Col3"] = buyer.PANofBuyer;
												buyerRow["Col4"] = TPITRMod1.TrimSpaces(buyer.AaadhaarOfBuyer);
												buyerRow["Col5"] = buyer.PercentageShare;
												buyerRow["Col6"] = buyer.Amount;
												buyerRow["Col7"] = buyer.AddressOfProperty;
												buyerRow["Col8"] = TPITRMod1.TrimSpaces(Conversions.ToString(buyer.PinCode));
												buyerRow["Col9"] = TPITRMod1.DecodeState(buyer.StateCode);
												buyerRow["ITRType"] = "ITR-5";
												dtLTCG_Land.Rows.Add(buyerRow);
											}
										}
									}
									// Advancing i here, after all writes, keeps every child row of
									// this entry tagged with the same column.
									i++;
								}
							}
						}
						// Conversion.Val turns each total into a number before it is shown, so
						// text without a leading number shows as 0.
						txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprty));
						txtTotLTCGBF23July.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprtyBE));
						txtTotLTCGAF23July.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprtyAE));
						// The change handler is invoked directly with null sender and arguments
						// after every column is filled, so it must tolerate nulls.
						sprLTCGLand_Change(null, null);
					}
					// Column 4 of sprLTCG receives the "_BE" values and the sections that have
					// only one set of values. Column 5 receives the unsuffixed counterparts.
					int beColumn = 4;
					if (ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls != null)
					{
						if (ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE != null)
						{
							// Rows 1 to 5 hold the slump-sale figures, with the _BE set in column
							// 4.
							sprLTCG_Sheet1.Cells[1, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FullConsideration);
							sprLTCG_Sheet1.Cells[2, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.NetWorthOfDivision);
							sprLTCG_Sheet1.Cells[3, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.SlumpBalance);
							sprLTCG_Sheet1.Cells[4, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.DeductionUnderSec54);
							sprLTCG_Sheet1.Cells[5, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.CapgainonAssets_BE);
							dtLTCG_2a.Clear();
							// A dtLTCG_2a row is added only when FullConsideration is present. Its
							// Col1 and Col2 take the two FMV values, and its description comes
							// from the Tag of row 1, column 2.
							if (ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FullConsideration != null)
							{
								DataRow slumpBERow = dtLTCG_2a.NewRow();
								slumpBERow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								slumpBERow["AY"] = TPITRMod1.strAY;
								slumpBERow["Description"] = RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[1, 2].Tag);
								slumpBERow["Col1"] = ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FMV11UAEii;
								slumpBERow["Col2"] = ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FMV11UAEiii;
								slumpBERow["ITRType"] = "ITR-5";
								dtLTCG_2a.Rows.Add(slumpBERow);
							}
						}
						if (ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg != null)
						{
							// The unsuffixed slump-sale set fills rows 1 to 5 of column 5.
							sprLTCG_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FullConsideration);
							sprLTCG_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.NetWorthOfDivision);
							sprLTCG_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.SlumpBalance);
							sprLTCG_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.DeductionUnderSec54);
							sprLTCG_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.CapgainonAssets);
							dtLTCG_2a.Clear();
							if (ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FullConsideration != null)
							{
								DataRow slumpRow = dtLTCG_2a.NewRow();
								slumpRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								slumpRow["AY"] = TPITRMod1.strAY;
								slumpRow["Description"] = RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[1, 2].Tag);
								slumpRow["Col1"] = ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FMV11UAEii;
								slumpRow["Col2"] = ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FMV11UAEiii;
								slumpRow["ITRType"] = "ITR-5";
								dtLTCG_2a.Rows.Add(slumpRow);
							}
						}
					}
					// Bond and debenture figures fill only column 4: row 7 takes the
					// consideration, rows 9 to 13 the section 48 deductions, and row 14 the
					// balance.
					if (ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr != null)
					{
						sprLTCG_Sheet1.Cells[7, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.FullConsideration);
						// When DeductSec48 is null, rows 9 to 13 keep their earlier text while
						// rows 7 and 14 are still written.
						if (ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48 != null)
						{
							sprLTCG_Sheet1.Cells[9, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.Reduction48iii);
							sprLTCG_Sheet1.Cells[10, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.AquisitCost);
							sprLTCG_Sheet1.Cells[11, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ImproveCost);
							sprLTCG_Sheet1.Cells[12, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ExpOnTrans);
							sprLTCG_Sheet1.Cells[13, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.TotalDedn);
						}
						sprLTCG_Sheet1.Cells[14, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.BalanceCG);
					}
					// The proviso-112 block uses rows 18 to 33. The _BE set fills rows 20 to 27
					// and 30 to 33 of column 4, but only when its DeductSec48 is present.
					if (ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable != null)
					{
						if (ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE != null)
						{
							sprLTCG_Sheet1.Cells[18, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.FullConsideration);
							if (ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48 != null)
							{
								sprLTCG_Sheet1.Cells[20, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.Reduction48iii);
								sprLTCG_Sheet1.Cells[21, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.AquisitCostIndexed);
								sprLTCG_Sheet1.Cells[22, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.AquisitCost);
								sprLTCG_Sheet1.Cells[23, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ImproveCostIndexed);
								sprLTCG_Sheet1.Cells[24, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ImproveCost);
								sprLTCG_Sheet1.Cells[25, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ExpOnTrans);
								sprLTCG_Sheet1.Cells[26, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.TotalDedn);
								sprLTCG_Sheet1.Cells[27, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.TotalDednForExcess);
								sprLTCG_Sheet1.Cells[28, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.CapgainonAssets);
								sprLTCG_Sheet1.Cells[30, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.CapgainonAssetsForExcess);
								sprLTCG_Sheet1.Cells[31, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.Tax_S1121P_10);
								sprLTCG_Sheet1.Cells[32, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.Tax_S1121_20);
								sprLTCG_Sheet1.Cells[33, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.ExcessTax);
							}
						}
						// The unsuffixed set writes a subset of those rows in column 5: row 18,
						// rows 20, 22, 24, 25 and 26, and row 28.
						if (ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls != null)
						{
							sprLTCG_Sheet1.Cells[18, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.FullConsideration);
							if (ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48 != null)
							{
								sprLTCG_Sheet1.Cells[20, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.Reduction48iii);
								sprLTCG_Sheet1.Cells[22, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.AquisitCost);
								sprLTCG_Sheet1.Cells[24, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ImproveCost);
								sprLTCG_Sheet1.Cells[25, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ExpOnTrans);
								sprLTCG_Sheet1.Cells[26, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.TotalDedn);
							}
							sprLTCG_Sheet1.Cells[28, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.BalanceCG);
						}
					}
					// Rows 48 to 50 of column 4 take the section 112A equity gain and its two
					// split amounts.
					if (ITR5.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A != null)
					{
						sprLTCG_Sheet1.Cells[48, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssets);
						sprLTCG_Sheet1.Cells[49, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssetsTransferBE);
						sprLTCG_Sheet1.Cells[50, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssetsTransferAE);
					}
					// Rows 52 and 55 to 57 of column 4 take the section 48 proviso figures.
					if (ITR5.ScheduleCG.LongTermCapGain.NRIProvisoSec48 != null)
					{
						sprLTCG_Sheet1.Cells[52, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.NRIProvisoSec48.BalanceCG);
						sprLTCG_Sheet1.Cells[55, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferBEListDb);
						sprLTCG_Sheet1.Cells[56, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferBE);
						sprLTCG_Sheet1.Cells[57, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferAE);
					}
					// Every entry in this list writes to the same fixed cells, so when there are
					// several entries, the last one's values remain.
					if (ITR5.ScheduleCG.LongTermCapGain.NRIOnSec112and115 != null && ITR5.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls != null)
					{
						using (IEnumerator<ITR5Json.ScheduleCGJson.LongTermCapGainJson.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson> nriEnumerator = ITR5.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls.GetEnumerator())
						{
							while (nriEnumerator.MoveNext())
							{
								ITR5Json.ScheduleCGJson.LongTermCapGainJson.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson nriDetail = nriEnumerator.Current;
								// The section code is set as the cell Value in both columns of row
								// 58.
								sprLTCG_Sheet1.Cells[58, beColumn].Value = nriDetail.SectionCode;
								sprLTCG_Sheet1.Cells[58, 5].Value = nriDetail.SectionCode;
								// Rows 60 to 64 and 66 to 70 of column 4 take the _BE figures, and
								// the same rows of column 5 take the _AE figures. Each deduction
								// group is skipped when its DeductSec48 is null.
								sprLTCG_Sheet1.Cells[60, beColumn].Text = Conversions.ToString(nriDetail.NRIOnSec112and115Dtls_BE.FullValueConsdRecvUnqshr);
								sprLTCG_Sheet1.Cells[61, beColumn].Text = Conversions.ToString(nriDetail.NRIOnSec112and115Dtls_BE.FairMrktValueUnqshr);
								sprLTCG_Sheet1.Cells[62, beColumn].Text = Conversions.ToString(nriDetail.NRIOnSec112and115Dtls_BE.FullValueConsdSec50CA);
								sprLTCG_Sheet1.Cells[63, beColumn].Text = Conversions.ToString(nriDetail.NRIOnSec112and115Dtls_BE.FullValueConsdOthUnqshr);
								sprLTCG_Sheet1.Cells[64, beColumn].Text = Conversions.ToString(nriDetail.NRIOnSec112and115Dtls_BE.FullConsideration);
								if (nriDetail.NRIOnSec112and115Dtls_BE.DeductSec48 != null)
								{
									sprLTCG_Sheet1.Cells[66, beColumn].Text = Conversions.ToString(nriDetail.NRIOnSec112and115Dtls_BE.DeductSec48.Reduction48iii);
									sprLTCG_Sheet1.Cells[67, beColumn].Text = Conversions.ToString(nriDetail.NRIOnSec112and115Dtls_BE.DeductSec48.AquisitCost);
									sprLTCG_Sheet1.Cells[68, beColumn].Text = Conversions.ToString(nriDetail.NRIOnSec112and115Dtls_BE.DeductSec48.ImproveCost);
									sprLTCG_Sheet1.Cells[69, beColumn].Text = Conversions.ToString(nriDetail.NRIOnSec112and115Dtls_BE.DeductSec48.ExpOnTrans);
									sprLTCG_Sheet1.Cells[70, beColumn].Text = Conversions.ToString(nriDetail.NRIOnSec112and115Dtls_BE.DeductSec48.TotalDedn);
								}
								sprLTCG_Sheet1.Cells[72, beColumn].Text = Conversions.ToString(nriDetail.NRIOnSec112and115Dtls_BE.BalanceCG);
								sprLTCG_Sheet1.Cells[60, 5].Text = Conversions.ToString(nriDetail.NRIOnSec112and115Dtls_AE.FullValueConsdRecvUnqshr);
								sprLTCG_Sheet1.Cells[61, 5].Text = Conversions.ToString(nriDetail.NRIOnSec112and115Dtls_AE.FairMrktValueUnqshr);
								sprLTCG_Sheet1.Cells[62, 5].Text = Conversions.ToString(nriDetail.NRIOnSec112and115Dtls_AE.FullValueConsdSec50CA);
								sprLTCG_Sheet1.Cells[63, 5].Text = Conversions.ToString(nriDetail.NRIOnSec112and115Dtls_AE.FullValueConsdOthUnqshr);
								sprLTCG_Sheet1.Cells[64, 5].Text = Conversions.ToString(nriDetail.NRIOnSec112and115Dtls_AE.FullConsideration);
								if (nriDetail.NRIOnSec112and115Dtls_AE.DeductSec48 != null)
								{
									sprLTCG_Sheet1.Cells[66, 5].Text = Conversions.ToString(nriDetail.NRIOnSec112and115Dtls_AE.DeductSec48.Reduction48iii);
									sprLTCG_Sheet1.Cells[67, 5].Text = Conversions.ToString(nriDetail.NRIOnSec112and115Dtls_AE.DeductSec48.AquisitCost);
									sprLTCG_Sheet1.Cells[68, 5].Text = Conversions.ToString(nriDetail.NRIOnSec112and115Dtls_AE.DeductSec48.ImproveCost);
									sprLTCG_Sheet1.Cells[69, 5].Text = Conversions.ToString(nriDetail.NRIOnSec112and115Dtls_AE.DeductSec48.ExpOnTrans);
									sprLTCG_Sheet1.Cells[70, 5].Text = Conversions.ToString(nriDetail.NRIOnSec112and115Dtls_AE.DeductSec48.TotalDedn);
								}
								sprLTCG_Sheet1.Cells[73, beColumn].Text = Conversions.ToString(nriDetail.NRIOnSec112and115Dtls_BE.BalanceCG);
							}
						}
					}
					// The section 115AD entries reuse rows 58 to 70 of the section 112/115 block.
					// When both lists are present, this block runs second and overwrites those
					// cells.
					if (ITR5.ScheduleCG.LongTermCapGain.NRIOnSec112and115 != null && ITR5.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls != null)
					{
						using (IEnumerator<ITR5Json.ScheduleCGJson.LongTermCapGainJson.NRIOnSec112and115Json.NRIOnSec115ADDtlsJson> sec115ADEnumerator = ITR5.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls.GetEnumerator())
						{
							while (sec115ADEnumerator.MoveNext())
							{
								ITR5Json.ScheduleCGJson.LongTermCapGainJson.NRIOnSec112and115Json.NRIOnSec115ADDtlsJson sec115AD = sec115ADEnumerator.Current;
								// CompareString with false makes a case-sensitive binary
								// comparison. Only entries whose code is exactly "5ADiii" are
								// written, and the last matching entry wins.
								if (Operators.CompareString(sec115AD.SectionCode, "5ADiii", false) == 0)
								{
									sprLTCG_Sheet1.Cells[58, beColumn].Text = sec115AD.SectionCode;
									sprLTCG_Sheet1.Cells[58, 5].Text = sec115AD.SectionCode;
									sprLTCG_Sheet1.Cells[60, beColumn].Text = Conversions.ToString(sec115AD.FullValueConsdRecvUnqshr);
									sprLTCG_Sheet1.Cells[61, beColumn].Text = Conversions.ToString(sec115AD.FairMrktValueUnqshr);
									sprLTCG_Sheet1.Cells[62, beColumn].Text = Conversions.ToString(sec115AD.FullValueConsdSec50CA);
									sprLTCG_Sheet1.Cells[63, beColumn].Text = Conversions.ToString(sec115AD.FullValueConsdOthUnqshr);
									sprLTCG_Sheet1.Cells[64, beColumn].Text = Conversions.ToString(sec115AD.FullConsideration);
									sprLTCG_Sheet1.Cells[66, beColumn].Text = Conversions.ToString(sec115AD.DeductSec48.Reduction48iii);
									sprLTCG_Sheet1.Cells[67, beColumn].Text = Conversions.ToString(sec115AD.DeductSec48.AquisitCost);
									sprLTCG_Sheet1.Cells[68, beColumn].Text = Conversions.ToString(sec115AD.DeductSec48.ImproveCost);
									sprLTCG_Sheet1.Cells[69, beColumn].Text = Conversions.ToString(sec115AD.DeductSec48.ExpOnTrans);
									sprLTCG_Sheet1.Cells[70, beColumn].Text = Conversions.ToString(sec115AD.DeductSec48.TotalDedn);
									// The balance is stored as the cell Value in row 74, not as
									// text.
									sprLTCG_Sheet1.Cells[74, beColumn].Value = sec115AD.BalanceCG;
								}
							}
						}
					}
					// Rows 89 to 91 of column 4 take the non-resident section 112A equity figures.
					if (ITR5.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A != null)
					{
						sprLTCG_Sheet1.Cells[89, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssets);
						sprLTCG_Sheet1.Cells[90, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssetsTransferBE);
						sprLTCG_Sheet1.Cells[91, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssetsTransferAE);
					}
					// The asset block uses rows 94 to 109. The _BE set fills column 4 rows 94 to
					// 108, and the unsuffixed set fills column 5 rows 94 to 106 plus its gain in
					// row 109.
					if (ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls != null)
					{
						if (ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE != null)
						{
							sprLTCG_Sheet1.Cells[94, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdRecvUnqshr);
							sprLTCG_Sheet1.Cells[95, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FairMrktValueUnqshr);
							sprLTCG_Sheet1.Cells[96, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdSec50CA);
							sprLTCG_Sheet1.Cells[97, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdOthUnqshr);
							sprLTCG_Sheet1.Cells[98, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullConsideration);
							if (ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48 != null)
							{
								sprLTCG_Sheet1.Cells[100, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.Reduction48iii);
								sprLTCG_Sheet1.Cells[101, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.AquisitCost);
								sprLTCG_Sheet1.Cells[102, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.ImproveCost);
								sprLTCG_Sheet1.Cells[103, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.ExpOnTrans);
								sprLTCG_Sheet1.Cells[104, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.TotalDedn);
							}
							sprLTCG_Sheet1.Cells[105, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.BalanceCG);
							// Exemption rows from both sets go into dtLTCG_9dDed without an entry
							// number. Col1 holds the section code and Col2 the amount, both
							// described by the Tag of row 106, column 3.
							if (ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54 != null)
							{
								if (ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls != null)
								{
									using (IEnumerator<ITR5Json.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson> exemptionBEEnumerator = ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.GetEnumerator())
									{
										while (exemptionBEEnumerator.MoveNext())
										{
											ITR5Json.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson exemptionBE = exemptionBEEnumerator.Current;
											DataRow exemptionBERow = dtLTCG_9dDed.NewRow();
											exemptionBERow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
											exemptionBERow["AY"] = TPITRMod1.strAY;
											exemptionBERow["Description"] = RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[106, 3].Tag);
											exemptionBERow["Col1"] = exemptionBE.ExemptionSecCode;
											exemptionBERow["Col2"] = exemptionBE.ExemptionAmount;
											exemptionBERow["ITRType"] = "ITR-5";
											dtLTCG_9dDed.Rows.Add(exemptionBERow);
										}
									}
								}
								// The grand total is written only when the exemption object
								// exists, even if its detail list is null.
								sprLTCG_Sheet1.Cells[106, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionGrandTotal);
							}
							sprLTCG_Sheet1.Cells[108, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.CapgainonAssets);
						}
						if (ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA != null)
						{
							sprLTCG_Sheet1.Cells[94, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdRecvUnqshr);
							sprLTCG_Sheet1.Cells[95, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FairMrktValueUnqshr);
							sprLTCG_Sheet1.Cells[96, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdSec50CA);
							sprLTCG_Sheet1.Cells[97, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdOthUnqshr);
							sprLTCG_Sheet1.Cells[98, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullConsideration);
							if (ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48 != null)
							{
								sprLTCG_Sheet1.Cells[100, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.Reduction48iii);
								sprLTCG_Sheet1.Cells[101, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.AquisitCost);
								sprLTCG_Sheet1.Cells[102, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ImproveCost);
								sprLTCG_Sheet1.Cells[103, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ExpOnTrans);
								sprLTCG_Sheet1.Cells[104, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.TotalDedn);
							}
							sprLTCG_Sheet1.Cells[105, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.BalanceCG);
							if (ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54 != null)
							{
								if (ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls != null)
								{
									using (IEnumerator<ITR5Json.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson> exemptionAEEnumerator = ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.GetEnumerator())
									{
										while (exemptionAEEnumerator.MoveNext())
										{
											ITR5Json.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson exemptionAE = exemptionAEEnumerator.Current;
											DataRow exemptionAERow = dtLTCG_9dDed.NewRow();
											exemptionAERow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
											exemptionAERow["AY"] = TPITRMod1.strAY;
											exemptionAERow["Description"] = RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[106, 3].Tag);
											exemptionAERow["Col1"] = exemptionAE.ExemptionSecCode;
											exemptionAERow["Col2"] = exemptionAE.ExemptionAmount;
											exemptionAERow["ITRType"] = "ITR-5";
											dtLTCG_9dDed.Rows.Add(exemptionAERow);
										}
									}
								}
								sprLTCG_Sheet1.Cells[106, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionGrandTotal);
							}
							sprLTCG_Sheet1.Cells[109, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.CapgainonAssets);
						}
					}
					// The flag maps "Y" to "Yes" and "No" to "No". Any other text, including null,
					// which CompareString treats as empty, clears the cell.
					string unutilizedLtcgFlag = ITR5.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag;
					if (Operators.CompareString(unutilizedLtcgFlag, "Y", false) == 0)
					{
						sprLTCG_Sheet1.Cells[110, beColumn].Text = "Yes";
					}
					else if (Operators.CompareString(unutilizedLtcgFlag, "No", false) == 0)
					{
						sprLTCG_Sheet1.Cells[110, beColumn].Text = "No";
					}
					else
					{
						sprLTCG_Sheet1.Cells[110, beColumn].Text = "";
					}
					// Each earlier-year entry becomes a dtLTCG_DeemedInc row, and its unutilised
					// amount is also added to one of two sums.
					if (ITR5.ScheduleCG.LongTermCapGain.UnutilizedCg != null && ITR5.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls != null)
					{
						double unutilizedBefore = 0.0;
						double unutilizedAfter = 0.0;
						using (IEnumerator<ITR5Json.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson> unutilizedEnumerator = ITR5.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls.GetEnumerator())
						{
							while (unutilizedEnumerator.MoveNext())
							{
								ITR5Json.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson unutilized = unutilizedEnumerator.Current;
								DataRow unutilizedRow = dtLTCG_DeemedInc.NewRow();
								unutilizedRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								unutilizedRow["AY"] = TPITRMod1.strAY;
								unutilizedRow["Description"] = RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[111, beColumn].Tag);
								unutilizedRow["Col1"] = unutilized.PrvYrInWhichAsstTrnsfrd;
								unutilizedRow["Col2"] = unutilized.SectionClmd;
								unutilizedRow["Col3"] = unutilized.YrInWhichAssetAcq;
								unutilizedRow["Col4"] = unutilized.AmtUtilized;
								unutilizedRow["Col5"] = unutilized.AmtUnutilized;
								// Col6 stores "Yes" only for a DateofWithdrawalBE of exactly "Y".
								// Null or any other text stores "No", and the same test picks
								// which sum grows.
								unutilizedRow["Col6"] = RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.CompareString(unutilized.DateofWithdrawalBE, "Y", false) == 0, "Yes", "No"));
								if (Operators.CompareString(unutilized.DateofWithdrawalBE, "Y", false) == 0)
								{
									// Example: an entry of 1000 marked "Y" and an entry of 400
									// marked otherwise put 1000 into row 111 of column 4 and 400
									// into row 111 of column 5.
									unutilizedBefore += Conversion.Val(unutilized.AmtUnutilized);
								}
								else
								{
									unutilizedAfter += Conversion.Val(unutilized.AmtUnutilized);
								}
								unutilizedRow["ITRType"] = "ITR-5";
								dtLTCG_DeemedInc.Rows.Add(unutilizedRow);
							}
						}
						sprLTCG_Sheet1.Cells[111, beColumn].Value = unutilizedBefore;
						sprLTCG_Sheet1.Cells[111, 5].Value = unutilizedAfter;
					}
					// Rows 112 to 126 of column 4 take the deemed-gain and pass-through amounts.
					// They are written whenever LongTermCapGain exists, with no null check on the
					// values.
					sprLTCG_Sheet1.Cells[112, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.AmtDeemedLtcg);
					sprLTCG_Sheet1.Cells[113, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.AmtDeemedLtcgTransferBE);
					sprLTCG_Sheet1.Cells[114, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.AmtDeemedLtcgTransferAE);
					sprLTCG_Sheet1.Cells[115, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.AmtDeemedLtcg45iv);
					sprLTCG_Sheet1.Cells[116, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.AmtDeemedLtcg45ivTransferBE);
					sprLTCG_Sheet1.Cells[117, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.AmtDeemedLtcg45ivTransferAE);
					sprLTCG_Sheet1.Cells[118, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcg);
					sprLTCG_Sheet1.Cells[119, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcgTransferBE);
					sprLTCG_Sheet1.Cells[120, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcgTransferAE);
					sprLTCG_Sheet1.Cells[121, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG);
					sprLTCG_Sheet1.Cells[122, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A);
					sprLTCG_Sheet1.Cells[123, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A12_5Per);
					sprLTCG_Sheet1.Cells[124, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG10Per);
					sprLTCG_Sheet1.Cells[125, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG12_5Per);
					sprLTCG_Sheet1.Cells[126, beColumn].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG20Per);
					// The two DTAA totals below are written whenever NRICgDTAA exists, even when
					// it has no detail list.
					if (ITR5.ScheduleCG.LongTermCapGain.NRICgDTAA != null)
					{
						if (ITR5.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls != null)
						{
							// j is the next free row of sprDeduct9 and starts at the top for each
							// import.
							j = 0;
							using (IEnumerator<ITR5Json.NRICgDTAAJson.NRIDTAADtlsJson> dtaaEnumerator = ITR5.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls.GetEnumerator())
							{
								while (dtaaEnumerator.MoveNext())
								{
									ITR5Json.NRICgDTAAJson.NRIDTAADtlsJson dtaa = dtaaEnumerator.Current;
									// The test compares the total entry count, not j, with
									// RowCount - 1, and adds one row per pass while it holds.
									// Example: 3 entries and RowCount 3 add a row (3 ≥ 2), then
									// another (3 ≥ 3), then stop (3 < 4), ending at 5 rows.
									bool needsRow = ITR5.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= sprDeduct9_Sheet1.RowCount - 1;
									if (needsRow)
									{
										FarPoint.Win.Spread.SheetView dtaaSheet = sprDeduct9_Sheet1;
										dtaaSheet.RowCount = dtaaSheet.RowCount + 1;
									}
									sprDeduct9_Sheet1.Cells[j, 0].Text = Conversions.ToString(dtaa.DTAAamt);
									sprDeduct9_Sheet1.Cells[j, 1].Text = dtaa.ItemNoincl;
									// Column 2 shows the country name joined to its code with a
									// hyphen, and column 3 keeps the bare code.
									sprDeduct9_Sheet1.Cells[j, 2].Text = dtaa.CountryName + "-" + dtaa.CountryCode;
									sprDeduct9_Sheet1.Cells[j, 3].Text = dtaa.CountryCode;
									sprDeduct9_Sheet1.Cells[j, 4].Text = dtaa.DTAAarticle;
									sprDeduct9_Sheet1.Cells[j, 5].Text = Conversions.ToString(dtaa.RateAsPerTreaty);
									// The certification flag shows "Yes" only for exactly "Y";
									// anything else, null included, shows "No".
									sprDeduct9_Sheet1.Cells[j, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dtaa.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
									sprDeduct9_Sheet1.Cells[j, 7].Text = dtaa.SecITAct;
									sprDeduct9_Sheet1.Cells[j, 8].Text = Conversions.ToString(dtaa.RateAsPerITAct);
									sprDeduct9_Sheet1.Cells[j, 9].Text = Conversions.ToString(dtaa.ApplicableRate);
									j++;
								}
							}
						}
						txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.TotalAmtNotTaxUsDTAALtcg);
						txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.TotalAmtTaxUsDTAALtcg);
					}
					// Buy-back loss amounts are routed by their rate text. "LTL10" goes to row 129
					// and "LTL12_5" to row 130; other rates are ignored, and repeated rates
					// overwrite each other.
					if (ITR5.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares != null)
					{
						using (IEnumerator<ITR5Json.ScheduleCGJson.LongTermCapGainJson.CapitalLossBuyBackSharesDtlsJson> buyBackEnumerator = ITR5.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls.GetEnumerator())
						{
							while (buyBackEnumerator.MoveNext())
							{
								ITR5Json.ScheduleCGJson.LongTermCapGainJson.CapitalLossBuyBackSharesDtlsJson buyBack = buyBackEnumerator.Current;
								if (Operators.CompareString(buyBack.Rate, "LTL10", false) == 0)
								{
									sprLTCG_Sheet1.Cells[129, beColumn].Value = buyBack.Amount;
								}
								if (Operators.CompareString(buyBack.Rate, "LTL12_5", false) == 0)
								{
									sprLTCG_Sheet1.Cells[130, beColumn].Value = buyBack.Amount;
								}
							}
						}
						// Row 128 takes the buy-back total from the JSON as given, not a sum of
						// the rows above.
						sprLTCG_Sheet1.Cells[128, beColumn].Value = ITR5.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
					}
					txtTotalLTCG.Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.TotalLTCG);
				}
				// These three summary boxes are filled from ScheduleCG after the long-term block,
				// whether or not LongTermCapGain was present.
				txtTotalCG.Text = Conversions.ToString(ITR5.ScheduleCG.SumOfCGIncm);
				txtCGC2.Text = Conversions.ToString(ITR5.ScheduleCG.IncmFromVDATrnsf);
				txtCGC3.Text = Conversions.ToString(ITR5.ScheduleCG.IncChargeableHeadCapGain);
				// The handlers are called only after all data is in place, each with null sender
				// and arguments.
				sprDeduct9_Change(null, null);
				btnLTCG9_Click(null, null);
			}
		}
	}
}
