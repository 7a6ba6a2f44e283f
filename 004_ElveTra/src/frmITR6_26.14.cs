/*
 * Copies the short-term capital gains part of an ITR-6 return object into this form's spreadsheet
 * grids, text boxes and detail DataTables. Each land or building sale gets its own column on the
 * land sheet, starting at column 4. The exemption and buyer lists nested under each sale become
 * rows in separate tables, and each row carries that column's number. Every other block fills
 * fixed rows of column 4 on the main STCG sheet, and treaty (DTAA) entries fill one row each on a
 * fourth sheet. Nothing is done when ScheduleCG is absent; otherwise two of the form's handlers
 * are invoked once everything else has been loaded.
 */
using System.Collections.Generic;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using SaleofLandBuildDtlsJSon = BriteRex.API21.ITR6_26MainJson.ITRJSon.ShortTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJSon;
using ExemptionOrDednUs54DtlsJson = BriteRex.API21.ITR6_26MainJson.ITRJSon.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson;
using OtherAssetsExemptionDtlsJson = BriteRex.API21.ITR6_26MainJson.ITRJSon.Exemptionordednus541.ExemptionOrDednUs54DtlsJson;
using TrnsfImmblPrprtyDtlsJson = BriteRex.API21.ITR6_26MainJson.ITRJSon.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson;
using EquityMFonSTTJSon = BriteRex.API21.ITR6_26MainJson.ITRJSon.ShortTermCapGainJSon.EquityMFonSTTJSon;
using UnutilizedCgPrvYrDtlsJson = BriteRex.API21.ITR6_26MainJson.ITRJSon.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson;
using NRIDTAADtlsJson = BriteRex.API21.ITR6_26MainJson.ITRJSon.NRICgDTAAJson.NRIDTAADtlsJson;
using CapitalLossBuyBackSharesDtlsJson = BriteRex.API21.ITR6_26MainJson.ITRJSon.ShortTermCapGainJSon.CapitalLossBuyBackSharesDtlsJson;

namespace ElveTra
{
	public partial class frmITR6_26 : Form
	{
		/// <summary>
		/// Reads from ITR6 and never assigns it, so passing it by ref has no effect on the caller's
		/// object. Rows are only appended to the DataTables here and never cleared, so each call
		/// adds a new set of rows.
		/// </summary>
		private void ImportSTCGFor23(ref ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
		{
			int num = 4;
			if (!Information.IsNothing(ITR6.ScheduleCG))
			{
				if (!Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain))
				{
					SaleofLandBuildDtlsJSon current;
					if (!Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild) && !Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls))
					{
						// The land sheet's first data column is 4, and each sale in the list moves
						// one column to the right.
						i = 4;
						List<SaleofLandBuildDtlsJSon>.Enumerator enumerator = default(List<SaleofLandBuildDtlsJSon>.Enumerator);
						try
						{
							enumerator = ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.GetEnumerator();
							while (enumerator.MoveNext())
							{
								current = enumerator.Current;
								// When there are more sales than columns, the sheet grows by one
								// column. Because growth happens one sale at a time, the target
								// column always exists before its cells are written.
								if (i >= sprSTCGLand_Sheet1.ColumnCount)
								{
									SheetView sheetView;
									checked
									{
										sheetView = sprSTCGLand_Sheet1;
										sheetView.ColumnCount++;
									}
									// Runs after each added column, so the new column is included
									// in the sheet passed to SprLandWidth.
									TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
								}
								// Rows 2 to 4, 6 to 8 and 10 take the sale's amounts. Rows 5 and 9
								// are not written by this method.
								sprSTCGLand_Sheet1.Cells[2, i].Text = Conversions.ToString(current.FullConsideration);
								sprSTCGLand_Sheet1.Cells[3, i].Text = Conversions.ToString(current.PropertyValuation);
								sprSTCGLand_Sheet1.Cells[4, i].Text = Conversions.ToString(current.FullConsideration50C);
								sprSTCGLand_Sheet1.Cells[6, i].Text = Conversions.ToString(current.AquisitCost);
								sprSTCGLand_Sheet1.Cells[7, i].Text = Conversions.ToString(current.ImproveCost);
								sprSTCGLand_Sheet1.Cells[8, i].Text = Conversions.ToString(current.ExpOnTrans);
								sprSTCGLand_Sheet1.Cells[10, i].Text = Conversions.ToString(current.Balance);
								// A date is written only when it is non-null and parses as a date.
								// It is shown as dd/MM/yyyy, and any other value leaves the cell
								// untouched.
								if (!Information.IsNothing(current.DateofPurchase) && Information.IsDate(current.DateofPurchase))
								{
									sprSTCGLand_Sheet1.Cells[14, i].Text = Strings.Format(RuntimeHelpers.GetObjectValue(Conversions.ToDate(current.DateofPurchase)), "dd/MM/yyyy");
								}
								if (!Information.IsNothing(current.DateofSale) && Information.IsDate(current.DateofSale))
								{
									sprSTCGLand_Sheet1.Cells[15, i].Text = Strings.Format(RuntimeHelpers.GetObjectValue(Conversions.ToDate(current.DateofSale)), "dd/MM/yyyy");
								}
								if (!Information.IsNothing(current.ExemptionOrDednUs54))
								{
									if (!Information.IsNothing(current.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
									{
										List<ExemptionOrDednUs54DtlsJson>.Enumerator enumerator2 = default(List<ExemptionOrDednUs54DtlsJson>.Enumerator);
										try
										{
											enumerator2 = current.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.GetEnumerator();
											while (enumerator2.MoveNext())
											{
												ExemptionOrDednUs54DtlsJson current2 = enumerator2.Current;
												DataRow dataRow = dtSTCG_LandDed.NewRow();
												dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
												dataRow["AY"] = TPITRMod1.strAY;
												// Stores the Tag of row 11 in this sale's column as
												// the Description, tying each deduction row to its
												// sale.
												dataRow["Description"] = RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, i].Tag);
												// Converts the sheet column to a 1-based sale
												// number. For example, the first sale at column 4
												// gives 4 - 3 = 1, and the third sale at column 6
												// gives 3.
												dataRow["Col1"] = checked(i - 3);
												dataRow["Col2"] = current2.ExemptionSecCode;
												dataRow["Col3"] = current2.ExemptionAmount;
												dataRow["ITRType"] = "ITR-6";
												dtSTCG_LandDed.Rows.Add(dataRow);
											}
										}
										finally
										{
											enumerator2.Dispose();
										}
									}
									// The grand total is written whenever the ExemptionOrDednUs54
									// object exists, even if its detail list is null.
									sprSTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(current.ExemptionOrDednUs54.ExemptionGrandTotal);
								}
								sprSTCGLand_Sheet1.Cells[12, i].Text = Conversions.ToString(current.CapgainonAssets);
								if (!Information.IsNothing(current.TrnsfImmblPrprty) && !Information.IsNothing(current.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls))
								{
									// Every buyer of this property becomes one row in dtSTCG_Land,
									// with the Tag of row 13 as Description and the same 1-based
									// sale number in Col1.
									List<TrnsfImmblPrprtyDtlsJson>.Enumerator enumerator3 = current.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls.GetEnumerator();
									try
									{
										while (enumerator3.MoveNext())
										{
											TrnsfImmblPrprtyDtlsJson current3 = enumerator3.Current;
											DataRow dataRow2 = dtSTCG_Land.NewRow();
											dataRow2["AssesseeNo"] = TPITRMod1.intAssesseeNo;
											dataRow2["AY"] = TPITRMod1.strAY;
											dataRow2["Description"] = RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[13, i].Tag);
											dataRow2["Col1"] = checked(i - 3);
											dataRow2["Col2"] = current3.NameOfBuyer;
											dataRow2["Col3"] = current3.PANofBuyer;
											dataRow2["Col4"] = current3.AaadhaarOfBuyer;
											dataRow2["Col5"] = current3.PercentageShare;
											dataRow2["Col6"] = current3.Amount;
											dataRow2["Col7"] = current3.AddressOfProperty;
											dataRow2["Col8"] = current3.PinCode;
											// The state code is passed through
											// TPITRMod1.DecodeState before it is stored.
											dataRow2["Col9"] = TPITRMod1.DecodeState(current3.StateCode);
											dataRow2["ITRType"] = "ITR-6";
											dtSTCG_Land.Rows.Add(dataRow2);
										}
									}
									finally
									{
										enumerator3.Dispose();
									}
								}
								checked
								{
									// Advances to the next column even when a sale has no
									// exemptions or buyers, so the sales stay in list order across
									// the columns.
									i++;
								}
							}
						}
						finally
						{
							enumerator.Dispose();
						}
					}
					// An extra row goes to dtSTCG_2a, described by the Tag of cell [1,2], only
					// when FullConsideration is not Nothing. The three cells below are written in
					// either case.
					if (!Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration))
					{
						DataRow dataRow3 = dtSTCG_2a.NewRow();
						dataRow3["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						dataRow3["AY"] = TPITRMod1.strAY;
						dataRow3["Description"] = RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[1, 2].Tag);
						dataRow3["Col1"] = ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEii;
						dataRow3["Col2"] = ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEiii;
						dataRow3["ITRType"] = "ITR-6";
						dtSTCG_2a.Rows.Add(dataRow3);
					}
					sprSTCG_Sheet1.Cells[1, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration);
					sprSTCG_Sheet1.Cells[2, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.NetWorthOfDivision);
					sprSTCG_Sheet1.Cells[3, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.CapgainonAssets);
					if (!Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.EquityMFonSTT))
					{
						List<EquityMFonSTTJSon>.Enumerator enumerator4 = ITR6.ScheduleCG.ShortTermCapGain.EquityMFonSTT.GetEnumerator();
						try
						{
							while (enumerator4.MoveNext())
							{
								EquityMFonSTTJSon current4 = enumerator4.Current;
								string mFSectionCode = current4.MFSectionCode;
								// Only "1A" and "5AD1biip" get a label; any other code, null
								// included, clears the cell. Every entry in the list writes to the
								// same column, so the last entry in the list decides the label and
								// the amounts in rows 4 to 13.
								switch (mFSectionCode)
								{
								case "1A":
									sprSTCG_Sheet1.Cells[4, num].Text = "111A (For Others)";
									break;
								case "5AD1biip":
									sprSTCG_Sheet1.Cells[4, num].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
									break;
								default:
									sprSTCG_Sheet1.Cells[4, num].Text = "";
									break;
								}
								if (!Information.IsNothing(current4.EquityMFonSTTDtls))
								{
									sprSTCG_Sheet1.Cells[5, num].Text = Conversions.ToString(current4.EquityMFonSTTDtls.FullConsideration);
									// Rows 7 to 10 are written only when DeductSec48 exists.
									// Otherwise they keep whatever they held before.
									if (!Information.IsNothing(current4.EquityMFonSTTDtls.DeductSec48))
									{
										sprSTCG_Sheet1.Cells[7, num].Text = Conversions.ToString(current4.EquityMFonSTTDtls.DeductSec48.AquisitCost);
										sprSTCG_Sheet1.Cells[8, num].Text = Conversions.ToString(current4.EquityMFonSTTDtls.DeductSec48.ImproveCost);
										sprSTCG_Sheet1.Cells[9, num].Text = Conversions.ToString(current4.EquityMFonSTTDtls.DeductSec48.ExpOnTrans);
										sprSTCG_Sheet1.Cells[10, num].Text = Conversions.ToString(current4.EquityMFonSTTDtls.DeductSec48.TotalDedn);
									}
									sprSTCG_Sheet1.Cells[11, num].Text = Conversions.ToString(current4.EquityMFonSTTDtls.BalanceCG);
									sprSTCG_Sheet1.Cells[12, num].Text = Conversions.ToString(current4.EquityMFonSTTDtls.LossSec94of7Or94of8);
									sprSTCG_Sheet1.Cells[13, num].Text = Conversions.ToString(current4.EquityMFonSTTDtls.CapgainonAssets);
								}
							}
						}
						finally
						{
							enumerator4.Dispose();
						}
					}
					// Non-resident amounts go to rows 15 and 18, depending on whether STT was
					// paid.
					if (!Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl))
					{
						sprSTCG_Sheet1.Cells[15, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaid);
						sprSTCG_Sheet1.Cells[18, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTNotPaid);
					}
					// The 115AD block fills rows 21 to 33 with the same layout the other-assets
					// block uses for rows 36 to 50.
					if (!Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD))
					{
						sprSTCG_Sheet1.Cells[21, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdRecvUnqshr);
						sprSTCG_Sheet1.Cells[22, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FairMrktValueUnqshr);
						sprSTCG_Sheet1.Cells[23, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdSec50CA);
						sprSTCG_Sheet1.Cells[24, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdOthUnqshr);
						sprSTCG_Sheet1.Cells[25, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullConsideration);
						if (!Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48))
						{
							sprSTCG_Sheet1.Cells[27, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.AquisitCost);
							sprSTCG_Sheet1.Cells[28, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ImproveCost);
							sprSTCG_Sheet1.Cells[29, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ExpOnTrans);
							sprSTCG_Sheet1.Cells[30, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.TotalDedn);
						}
						sprSTCG_Sheet1.Cells[31, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.BalanceCG);
						sprSTCG_Sheet1.Cells[32, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.LossSec94of7Or94of8);
						sprSTCG_Sheet1.Cells[33, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.CapgainonAssets);
					}
					if (!Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets))
					{
						sprSTCG_Sheet1.Cells[36, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdRecvUnqshr);
						sprSTCG_Sheet1.Cells[37, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FairMrktValueUnqshr);
						sprSTCG_Sheet1.Cells[38, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdSec50CA);
						sprSTCG_Sheet1.Cells[39, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdOthUnqshr);
						sprSTCG_Sheet1.Cells[40, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullConsideration);
						// Rows 42 to 45 are written only when DeductSec48 exists.
						if (!Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48))
						{
							sprSTCG_Sheet1.Cells[42, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.AquisitCost);
							sprSTCG_Sheet1.Cells[43, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ImproveCost);
							sprSTCG_Sheet1.Cells[44, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ExpOnTrans);
							sprSTCG_Sheet1.Cells[45, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.TotalDedn);
						}
						sprSTCG_Sheet1.Cells[46, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.BalanceCG);
						sprSTCG_Sheet1.Cells[47, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.LossSec94of7Or94of8);
						sprSTCG_Sheet1.Cells[48, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeemedSTCGDeprAsset);
						if (!Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54))
						{
							if (!Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
							{
								// The exemption list for other assets adds one row per entry to
								// dtSTCG_6FDed, described by the Tag of cell [49,4]. Unlike the
								// land deductions, these rows carry no column number.
								i = 0;
								List<OtherAssetsExemptionDtlsJson>.Enumerator enumerator5 = default(List<OtherAssetsExemptionDtlsJson>.Enumerator);
								try
								{
									enumerator5 = ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.GetEnumerator();
									while (enumerator5.MoveNext())
									{
										OtherAssetsExemptionDtlsJson current5 = enumerator5.Current;
										DataRow dataRow4 = dtSTCG_6FDed.NewRow();
										dataRow4["AssesseeNo"] = TPITRMod1.intAssesseeNo;
										dataRow4["AY"] = TPITRMod1.strAY;
										dataRow4["Description"] = RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[49, num].Tag);
										dataRow4["Col1"] = current5.ExemptionSecCode;
										dataRow4["Col2"] = current5.ExemptionAmount;
										dataRow4["ITRType"] = "ITR-6";
										dtSTCG_6FDed.Rows.Add(dataRow4);
										checked
										{
											i++;
										}
									}
								}
								finally
								{
									enumerator5.Dispose();
								}
							}
							// As with land, the grand total is written whenever the exemption
							// object exists, even without details.
							sprSTCG_Sheet1.Cells[49, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);
						}
						sprSTCG_Sheet1.Cells[50, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.CapgainonAssets);
						// "Y" shows as "Yes", "N" as "No", and any other value blanks row 51. This
						// runs only when SaleOnOtherAssets is present.
						string unutilizedStcgFlag = ITR6.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag;
						switch (unutilizedStcgFlag)
						{
						case "Y":
							sprSTCG_Sheet1.Cells[51, num].Text = "Yes";
							break;
						case "N":
							sprSTCG_Sheet1.Cells[51, num].Text = "No";
							break;
						default:
							sprSTCG_Sheet1.Cells[51, num].Text = "";
							break;
						}
					}
					// Each earlier-year entry adds a row to dtSTCG_DeemedCG and adds its
					// unutilized amount to row 52.
					if (!Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg) && !Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls))
					{
						i = 0;
						List<UnutilizedCgPrvYrDtlsJson>.Enumerator enumerator6 = default(List<UnutilizedCgPrvYrDtlsJson>.Enumerator);
						try
						{
							enumerator6 = ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls.GetEnumerator();
							while (enumerator6.MoveNext())
							{
								UnutilizedCgPrvYrDtlsJson current6 = enumerator6.Current;
								DataRow dataRow5 = dtSTCG_DeemedCG.NewRow();
								dataRow5["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								dataRow5["AY"] = TPITRMod1.strAY;
								dataRow5["Description"] = RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[52, num].Tag);
								dataRow5["Col1"] = current6.PrvYrInWhichAsstTrnsfrd;
								dataRow5["Col2"] = current6.SectionClmd;
								dataRow5["Col3"] = current6.YrInWhichAssetAcq;
								dataRow5["Col4"] = current6.AmtUtilized;
								dataRow5["Col5"] = current6.AmtUnutilized;
								dataRow5["ITRType"] = "ITR-6";
								dtSTCG_DeemedCG.Rows.Add(dataRow5);
								// Keeps a running sum: the cell's current numeric value, read with
								// Conversion.Val, plus this entry's AmtUnutilized. For example,
								// entries of 1000 and 500 raise the cell by 1500 in total. Any
								// value already in the cell becomes part of the sum.
								sprSTCG_Sheet1.Cells[52, num].Text = Conversions.ToString(Conversion.Val(sprSTCG_Sheet1.Cells[52, num].Value) + current6.AmtUnutilized);
							}
						}
						finally
						{
							enumerator6.Dispose();
						}
					}
					// These deemed-gain and pass-through amounts are written whenever
					// ShortTermCapGain exists, with no null checks of their own.
					sprSTCG_Sheet1.Cells[53, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.AmtDeemedStcg);
					sprSTCG_Sheet1.Cells[54, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.TotalAmtDeemedStcg);
					sprSTCG_Sheet1.Cells[55, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG);
					sprSTCG_Sheet1.Cells[57, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG20Per);
					sprSTCG_Sheet1.Cells[58, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG30Per);
					sprSTCG_Sheet1.Cells[59, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCGAppRate);
					if (!Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA) && !Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls))
					{
						// Treaty entries fill sprSTCG4_Sheet1 from row 0 down, one row per entry,
						// in columns 0 to 9.
						i = 0;
						List<NRIDTAADtlsJson>.Enumerator enumerator7 = default(List<NRIDTAADtlsJson>.Enumerator);
						try
						{
							enumerator7 = ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls.GetEnumerator();
							while (enumerator7.MoveNext())
							{
								NRIDTAADtlsJson current7 = enumerator7.Current;
								// Adds one row per entry for as long as the list's count is at
								// least the sheet's row count minus one. The comparison uses the
								// total count, not the current row index.
								if (ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= checked(sprSTCG4_Sheet1.RowCount - 1))
								{
									SheetView sheetView2 = sprSTCG4_Sheet1;
									checked
									{
										sheetView2.RowCount++;
									}
								}
								sprSTCG4_Sheet1.Cells[i, 0].Text = Conversions.ToString(current7.DTAAamt);
								sprSTCG4_Sheet1.Cells[i, 1].Text = current7.ItemNoincl;
								sprSTCG4_Sheet1.Cells[i, 2].Text = current7.CountryName;
								sprSTCG4_Sheet1.Cells[i, 3].Text = current7.CountryCodeExcludingIndia;
								sprSTCG4_Sheet1.Cells[i, 4].Text = current7.DTAAarticle;
								sprSTCG4_Sheet1.Cells[i, 5].Text = Conversions.ToString(current7.RateAsPerTreaty);
								// Only an exact, case-sensitive "Y" shows "Yes". Any other value,
								// including null (which CompareString treats as an empty string),
								// shows "No".
								sprSTCG4_Sheet1.Cells[i, 6].Text = Conversions.ToString(((Operators.CompareString(current7.TaxRescertifiedFlag, "Y", false) != 0) ? "No" : "Yes"));
								sprSTCG4_Sheet1.Cells[i, 7].Text = current7.SecITAct;
								sprSTCG4_Sheet1.Cells[i, 8].Text = Conversions.ToString(current7.RateAsPerITAct);
								sprSTCG4_Sheet1.Cells[i, 9].Text = Conversions.ToString(current7.ApplicableRate);
								checked
								{
									i++;
								}
							}
						}
						finally
						{
							enumerator7.Dispose();
						}
					}
					txtTotalAmtNotTaxUsDTAAStcg.Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.TotalAmtNotTaxUsDTAAStcg);
					txtTotalAmtTaxUsDTAAStcg.Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.TotalAmtTaxUsDTAAStcg);
					// Copies the not-taxable DTAA total into row 60 of column 4. Conversion.Val
					// turns text that is not numeric into 0.
					sprSTCG_Sheet1.Cells[60, 4].Text = Conversions.ToString(Conversion.Val(txtTotalAmtNotTaxUsDTAAStcg.Text));
					txtTotalCGSTCG.Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.TotalSTCG);
					if (!Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares))
					{
						if (!Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls))
						{
							List<CapitalLossBuyBackSharesDtlsJson>.Enumerator enumerator8 = ITR6.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls.GetEnumerator();
							try
							{
								while (enumerator8.MoveNext())
								{
									CapitalLossBuyBackSharesDtlsJson current8 = enumerator8.Current;
									// Each buy-back loss goes to the row for its rate code: STL20
									// to row 66, STL30 to row 67 and STLAR to row 68. These cells
									// are set through Value, not Text. Codes that match none of
									// these are ignored, and a later entry with the same code
									// overwrites an earlier one.
									if (Operators.CompareString(current8.Rate, "STL20", false) == 0)
									{
										sprSTCG_Sheet1.Cells[66, num].Value = current8.Amount;
									}
									if (Operators.CompareString(current8.Rate, "STL30", false) == 0)
									{
										sprSTCG_Sheet1.Cells[67, num].Value = current8.Amount;
									}
									if (Operators.CompareString(current8.Rate, "STLAR", false) == 0)
									{
										sprSTCG_Sheet1.Cells[68, num].Value = current8.Amount;
									}
								}
							}
							finally
							{
								enumerator8.Dispose();
							}
						}
						// The buy-back total goes to row 65 whenever CapitalLossBuyBackShares
						// exists, even if its detail list is null.
						sprSTCG_Sheet1.Cells[65, num].Value = ITR6.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
					}
				}
				// Both handlers are called directly with a null sender and null event args. This
				// happens after all the imports above, and it happens whenever ScheduleCG exists,
				// even if ShortTermCapGain is absent.
				sprSTCG4_Change(null, null);
				btnSTCG4_Click(null, null);
			}
		}
	}
}
