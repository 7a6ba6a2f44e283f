/*
 * Copies the short-term capital gain part of a parsed ITR-5 return into this form's spreadsheets,
 * data tables and text boxes. Each land or building sale gets its own column in
 * sprSTCGLand_Sheet1, starting at column 4, and the sheet widens as needed. Nested exemption and
 * buyer lists go as rows into dtSTCG_LandDed and dtSTCG_Land, tagged with that sale's number. The
 * other sub-sections fill fixed rows of one column of sprSTCG_Sheet1. Treaty (DTAA) entries fill
 * rows of sprSTCG4_Sheet1. The class field i is reused as a column or row counter, and the method
 * ends by calling two of the form's handlers.
 */
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data;
using System.Windows.Forms;

namespace ElveTra;

public partial class frmITR5_24 : Form
{
	private void ImportShortTermCapGain(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5)
	{
		// Column of sprSTCG_Sheet1 that gets every fixed-section value. Each sub-section below
		// writes only to this column and uses the row to tell fields apart.
		int clmStart = 4;
		// Integer arithmetic on i and on the sheet's column and row counts throws
		// OverflowException rather than wrapping.
		checked
		{
			// With no ScheduleCG nothing is imported, and the handler calls at the end are skipped
			// too.
			if (!Information.IsNothing(ITR5.ScheduleCG))
			{
				// With no ShortTermCapGain no values are imported, but the handler calls at the
				// end still run.
				if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain))
				{
					if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleofLandBuild) && !Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls))
					{
						// i is a form field, not a local. It is reset here so the first sale lands
						// in column 4. Later blocks reset it to 0, so its value after this method
						// depends on which blocks ran last.
						i = 4;
						foreach (BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleCGJson.ShortTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson saleofLandBuildDtlsJson in ITR5.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
						{
							// Adds one column when the sale count outruns the sheet, then
							// reapplies the land-sheet widths. Example: with ColumnCount 6, sales
							// go to columns 4 and 5, and a third sale (i = 6) raises ColumnCount
							// to 7.
							if (i >= sprSTCGLand_Sheet1.ColumnCount)
							{
								FarPoint.Win.Spread.SheetView sheetView = sprSTCGLand_Sheet1;
								sheetView.ColumnCount += 1;
								TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
							}
							// Amounts go to rows 2–4 and 6–11 as text. Rows 0, 1 and 5 of the
							// column are left as they are.
							sprSTCGLand_Sheet1.Cells[2, i].Text = Conversions.ToString(saleofLandBuildDtlsJson.FullConsideration);
							sprSTCGLand_Sheet1.Cells[3, i].Text = Conversions.ToString(saleofLandBuildDtlsJson.PropertyValuation);
							sprSTCGLand_Sheet1.Cells[4, i].Text = Conversions.ToString(saleofLandBuildDtlsJson.FullConsideration50C);
							sprSTCGLand_Sheet1.Cells[6, i].Text = Conversions.ToString(saleofLandBuildDtlsJson.Reduction48iii);
							sprSTCGLand_Sheet1.Cells[7, i].Text = Conversions.ToString(saleofLandBuildDtlsJson.AquisitCost);
							sprSTCGLand_Sheet1.Cells[8, i].Text = Conversions.ToString(saleofLandBuildDtlsJson.ImproveCost);
							sprSTCGLand_Sheet1.Cells[9, i].Text = Conversions.ToString(saleofLandBuildDtlsJson.ExpOnTrans);
							sprSTCGLand_Sheet1.Cells[10, i].Text = Conversions.ToString(saleofLandBuildDtlsJson.TotalDedn);
							sprSTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(saleofLandBuildDtlsJson.Balance);
							// A missing or unparseable date leaves row 15 (and row 16 below)
							// unchanged. Valid dates are shown as day/month/year.
							if (Information.IsDate(saleofLandBuildDtlsJson.DateofPurchase))
							{
								sprSTCGLand_Sheet1.Cells[15, i].Text = Strings.Format(Conversions.ToDate(saleofLandBuildDtlsJson.DateofPurchase), "dd/MM/yyyy");
							}
							if (Information.IsDate(saleofLandBuildDtlsJson.DateofSale))
							{
								sprSTCGLand_Sheet1.Cells[16, i].Text = Strings.Format(Conversions.ToDate(saleofLandBuildDtlsJson.DateofSale), "dd/MM/yyyy");
							}
							// Row 12 only becomes a button cell when the sale has an exemption
							// block. Otherwise it keeps its existing cell type and value.
							if (!Information.IsNothing(saleofLandBuildDtlsJson.ExemptionOrDednUs54))
							{
								if (!Information.IsNothing(saleofLandBuildDtlsJson.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
								{
									foreach (BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson exemptionOrDednUs54Dtls in saleofLandBuildDtlsJson.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
									{
										// Col1 = i - 3 turns the sheet column into a 1-based sale
										// number: column 4 gives 1, column 5 gives 2. This links
										// the row back to its sale. The description comes from row
										// 12's Tag.
										DataRow dataRow = dtSTCG_LandDed.NewRow();
										dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
										dataRow["AY"] = TPITRMod1.strAY;
										dataRow["Description"] = sprSTCGLand_Sheet1.Cells[12, i].Tag;
										dataRow["Col1"] = i - 3;
										dataRow["Col2"] = exemptionOrDednUs54Dtls.ExemptionSecCode;
										dataRow["Col3"] = exemptionOrDednUs54Dtls.ExemptionAmount;
										dataRow["ITRType"] = "ITR-5";
										dtSTCG_LandDed.Rows.Add(dataRow);
									}
								}
								// The button shows the exemption grand total, or "Details" when
								// the total is 0. Conversion.Val gives 0 for text with no leading
								// number. The cell's Value holds the numeric total.
								ButtonCellType buttonCellType = new ButtonCellType();
								if (Conversion.Val(saleofLandBuildDtlsJson.ExemptionOrDednUs54.ExemptionGrandTotal) == 0.0)
								{
									buttonCellType.Text = "Details";
								}
								else
								{
									buttonCellType.Text = Conversions.ToString(Conversion.Val(saleofLandBuildDtlsJson.ExemptionOrDednUs54.ExemptionGrandTotal));
								}
								sprSTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(saleofLandBuildDtlsJson.ExemptionOrDednUs54.ExemptionGrandTotal);
								sprSTCGLand_Sheet1.Cells[12, i].CellType = buttonCellType;
							}
							// Row 13 holds the capital gain for the sale and is written whether or
							// not exemptions exist.
							sprSTCGLand_Sheet1.Cells[13, i].Text = Conversions.ToString(saleofLandBuildDtlsJson.CapgainonAssets);
							// Each buyer of the property becomes one dtSTCG_Land row. The
							// description comes from row 14's Tag, and Col1 uses the same sale
							// number as the exemption rows.
							if (!Information.IsNothing(saleofLandBuildDtlsJson.TrnsfImmblPrprty) && !Information.IsNothing(saleofLandBuildDtlsJson.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls))
							{
								foreach (BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson trnsfImmblPrprtyDtls in saleofLandBuildDtlsJson.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
								{
									DataRow dataRow2 = dtSTCG_Land.NewRow();
									dataRow2["AssesseeNo"] = TPITRMod1.intAssesseeNo;
									dataRow2["AY"] = TPITRMod1.strAY;
									dataRow2["Description"] = sprSTCGLand_Sheet1.Cells[14, i].Tag;
									dataRow2["Col1"] = i - 3;
									dataRow2["Col2"] = trnsfImmblPrprtyDtls.NameOfBuyer;
									dataRow2["Col3"] = trnsfImmblPrprtyDtls.PANofBuyer;
									dataRow2["Col4"] = trnsfImmblPrprtyDtls.AaadhaarOfBuyer;
									dataRow2["Col5"] = trnsfImmblPrprtyDtls.PercentageShare;
									dataRow2["Col6"] = trnsfImmblPrprtyDtls.Amount;
									dataRow2["Col7"] = trnsfImmblPrprtyDtls.AddressOfProperty;
									dataRow2["Col8"] = trnsfImmblPrprtyDtls.PinCode;
									// The state code is turned into a stored value by
									// TPITRMod1.DecodeState before it is saved.
									dataRow2["Col9"] = TPITRMod1.DecodeState(trnsfImmblPrprtyDtls.StateCode);
									dataRow2["ITRType"] = "ITR-5";
									dtSTCG_Land.Rows.Add(dataRow2);
								}
							}
							// Moves to the next sale's column. This also drives the widening check
							// above.
							i++;
						}
					}
					// Slump sale figures fill rows 1–3 of column clmStart.
					sprSTCG_Sheet1.Cells[1, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration);
					sprSTCG_Sheet1.Cells[2, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.NetWorthOfDivision);
					sprSTCG_Sheet1.Cells[3, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.CapgainonAssets);
					if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.EquityMFonSTT))
					{
						// Every equity/mutual-fund entry writes to the same rows 4–14 of the same
						// column. With several entries, the later ones overwrite the earlier ones.
						// If a later entry lacks DeductSec48, rows 7–11 keep the earlier entry's
						// values.
						foreach (BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleCGJson.ShortTermCapGainJSon.EquityMFonSTTJson equityMFonSTT in ITR5.ScheduleCG.ShortTermCapGain.EquityMFonSTT)
						{
							// Only the codes "1A" and "5AD1biip" get a label in row 4. Any other
							// code blanks the row.
							switch (equityMFonSTT.MFSectionCode)
							{
							case "1A":
								sprSTCG_Sheet1.Cells[4, clmStart].Text = "111A (For Others)";
								break;
							case "5AD1biip":
								sprSTCG_Sheet1.Cells[4, clmStart].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
								break;
							default:
								sprSTCG_Sheet1.Cells[4, clmStart].Text = "";
								break;
							}
							if (!Information.IsNothing(equityMFonSTT.EquityMFonSTTDtls))
							{
								sprSTCG_Sheet1.Cells[5, clmStart].Text = Conversions.ToString(equityMFonSTT.EquityMFonSTTDtls.FullConsideration);
								if (!Information.IsNothing(equityMFonSTT.EquityMFonSTTDtls.DeductSec48))
								{
									sprSTCG_Sheet1.Cells[7, clmStart].Text = Conversions.ToString(equityMFonSTT.EquityMFonSTTDtls.DeductSec48.Reduction48iii);
									sprSTCG_Sheet1.Cells[8, clmStart].Text = Conversions.ToString(equityMFonSTT.EquityMFonSTTDtls.DeductSec48.AquisitCost);
									sprSTCG_Sheet1.Cells[9, clmStart].Text = Conversions.ToString(equityMFonSTT.EquityMFonSTTDtls.DeductSec48.ImproveCost);
									sprSTCG_Sheet1.Cells[10, clmStart].Text = Conversions.ToString(equityMFonSTT.EquityMFonSTTDtls.DeductSec48.ExpOnTrans);
									sprSTCG_Sheet1.Cells[11, clmStart].Text = Conversions.ToString(equityMFonSTT.EquityMFonSTTDtls.DeductSec48.TotalDedn);
								}
								sprSTCG_Sheet1.Cells[12, clmStart].Text = Conversions.ToString(equityMFonSTT.EquityMFonSTTDtls.BalanceCG);
								sprSTCG_Sheet1.Cells[13, clmStart].Text = Conversions.ToString(equityMFonSTT.EquityMFonSTTDtls.LossSec94of7Or94of8);
								sprSTCG_Sheet1.Cells[14, clmStart].Text = Conversions.ToString(equityMFonSTT.EquityMFonSTTDtls.CapgainonAssets);
							}
						}
					}
					// NRI section-48 figures for STT paid and not paid go to rows 16 and 17.
					if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl))
					{
						sprSTCG_Sheet1.Cells[16, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaid);
						sprSTCG_Sheet1.Cells[17, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTNotPaid);
					}
					// Section 115AD figures fill rows 20–24, deductions rows 26–30 when present,
					// and results rows 31–33. Rows 25 and 34–35 are not touched.
					if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD))
					{
						sprSTCG_Sheet1.Cells[20, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdRecvUnqshr);
						sprSTCG_Sheet1.Cells[21, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FairMrktValueUnqshr);
						sprSTCG_Sheet1.Cells[22, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdSec50CA);
						sprSTCG_Sheet1.Cells[23, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdOthUnqshr);
						sprSTCG_Sheet1.Cells[24, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullConsideration);
						if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48))
						{
							sprSTCG_Sheet1.Cells[26, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.Reduction48iii);
							sprSTCG_Sheet1.Cells[27, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.AquisitCost);
							sprSTCG_Sheet1.Cells[28, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ImproveCost);
							sprSTCG_Sheet1.Cells[29, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ExpOnTrans);
							sprSTCG_Sheet1.Cells[30, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.TotalDedn);
						}
						sprSTCG_Sheet1.Cells[31, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.BalanceCG);
						sprSTCG_Sheet1.Cells[32, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.LossSec94of7Or94of8);
						sprSTCG_Sheet1.Cells[33, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.CapgainonAssets);
					}
					// Other-asset sale figures use rows 36–51 of the same layout. Row 49 carries
					// the deemed STCG on depreciable assets.
					if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets))
					{
						sprSTCG_Sheet1.Cells[36, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdRecvUnqshr);
						sprSTCG_Sheet1.Cells[37, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FairMrktValueUnqshr);
						sprSTCG_Sheet1.Cells[38, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdSec50CA);
						sprSTCG_Sheet1.Cells[39, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdOthUnqshr);
						sprSTCG_Sheet1.Cells[40, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullConsideration);
						if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48))
						{
							sprSTCG_Sheet1.Cells[42, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.Reduction48iii);
							sprSTCG_Sheet1.Cells[43, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.AquisitCost);
							sprSTCG_Sheet1.Cells[44, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ImproveCost);
							sprSTCG_Sheet1.Cells[45, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ExpOnTrans);
							sprSTCG_Sheet1.Cells[46, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.TotalDedn);
						}
						sprSTCG_Sheet1.Cells[47, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.BalanceCG);
						sprSTCG_Sheet1.Cells[48, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.LossSec94of7Or94of8);
						sprSTCG_Sheet1.Cells[49, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeemedSTCGDeprAsset);
						if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54))
						{
							if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
							{
								i = 0;
								foreach (BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson exemptionOrDednUs54Dtls2 in ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
								{
									// Each exemption for other assets becomes one dtSTCG_6FDed
									// row. Col1 is the section code and Col2 is the amount, with
									// no sale number because this section has a single column. The
									// description comes from row 50's Tag.
									DataRow dataRow3 = dtSTCG_6FDed.NewRow();
									dataRow3["AssesseeNo"] = TPITRMod1.intAssesseeNo;
									dataRow3["AY"] = TPITRMod1.strAY;
									dataRow3["Description"] = sprSTCG_Sheet1.Cells[50, clmStart].Tag;
									dataRow3["Col1"] = exemptionOrDednUs54Dtls2.ExemptionSecCode;
									dataRow3["Col2"] = exemptionOrDednUs54Dtls2.ExemptionAmount;
									dataRow3["ITRType"] = "ITR-5";
									dtSTCG_6FDed.Rows.Add(dataRow3);
									i++;
								}
							}
							// The text is set first and then the cell is turned into a button.
							// What the user sees comes from the button's Text, and the numeric
							// total is stored in Value.
							sprSTCG_Sheet1.Cells[50, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);
							ButtonCellType buttonCellType2 = new ButtonCellType();
							if (Conversion.Val(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal) == 0.0)
							{
								buttonCellType2.Text = "Details";
							}
							else
							{
								buttonCellType2.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal));
							}
							sprSTCG_Sheet1.Cells[50, clmStart].Value = Conversion.Val(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);
							sprSTCG_Sheet1.Cells[50, clmStart].CellType = buttonCellType2;
						}
						sprSTCG_Sheet1.Cells[51, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.CapgainonAssets);
						// Row 52 shows "Yes" for "Y", "No" for "N" and blank for anything else.
						// This runs only inside the other-assets block, so without
						// SaleOnOtherAssets the row is left unchanged.
						string unutilizedStcgFlag = ITR5.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag;
						if (!(unutilizedStcgFlag == "Y"))
						{
							if (unutilizedStcgFlag == "N")
							{
								sprSTCG_Sheet1.Cells[52, clmStart].Text = "No";
							}
							else
							{
								sprSTCG_Sheet1.Cells[52, clmStart].Text = "";
							}
						}
						else
						{
							sprSTCG_Sheet1.Cells[52, clmStart].Text = "Yes";
						}
					}
					if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.UnutilizedCg))
					{
						// Running total of unutilized amounts from earlier years. Each entry adds
						// Conversion.Val of its AmtUnutilized. Example: "1000" and "250" give
						// 1250, and non-numeric text adds 0.
						double num2 = 0.0;
						if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls))
						{
							foreach (BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson unutilizedCgPrvYrDtls in ITR5.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)
							{
								// Each earlier-year entry becomes one dtSTCG_DeemedCG row. The
								// description comes from row 53's Tag.
								DataRow dataRow4 = dtSTCG_DeemedCG.NewRow();
								dataRow4["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								dataRow4["AY"] = TPITRMod1.strAY;
								dataRow4["Description"] = sprSTCG_Sheet1.Cells[53, clmStart].Tag;
								dataRow4["Col1"] = unutilizedCgPrvYrDtls.PrvYrInWhichAsstTrnsfrd;
								dataRow4["Col2"] = unutilizedCgPrvYrDtls.SectionClmd;
								dataRow4["Col3"] = unutilizedCgPrvYrDtls.YrInWhichAssetAcq;
								dataRow4["Col4"] = unutilizedCgPrvYrDtls.AmtUtilized;
								dataRow4["Col5"] = unutilizedCgPrvYrDtls.AmtUnutilized;
								num2 += Conversion.Val(unutilizedCgPrvYrDtls.AmtUnutilized);
								dataRow4["ITRType"] = "ITR-5";
								dtSTCG_DeemedCG.Rows.Add(dataRow4);
							}
						}
						// Row 53's button shows the summed unutilized amount, or "Details" when
						// the sum is 0. The numeric sum goes into Value.
						ButtonCellType buttonCellType3 = new ButtonCellType();
						if (num2 == 0.0)
						{
							buttonCellType3.Text = "Details";
						}
						else
						{
							buttonCellType3.Text = Conversions.ToString(num2);
						}
						sprSTCG_Sheet1.Cells[53, clmStart].Value = num2;
						sprSTCG_Sheet1.Cells[53, clmStart].CellType = buttonCellType3;
					}
					// Deemed and pass-through STCG totals fill rows 54–60. Row 55 is set through
					// Value, not Text, so its raw value is stored as is.
					sprSTCG_Sheet1.Cells[54, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.AmtDeemedStcg);
					sprSTCG_Sheet1.Cells[55, clmStart].Value = ITR5.ScheduleCG.ShortTermCapGain.AmtDeemedStcg45iv;
					sprSTCG_Sheet1.Cells[56, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.TotalAmtDeemedStcg);
					sprSTCG_Sheet1.Cells[57, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG);
					sprSTCG_Sheet1.Cells[58, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG15Per);
					sprSTCG_Sheet1.Cells[59, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG30Per);
					sprSTCG_Sheet1.Cells[60, clmStart].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCGAppRate);
					if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.NRICgDTAA) && !Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls))
					{
						i = 0;
						// Each treaty entry fills one row of sprSTCG4_Sheet1, starting at row 0.
						foreach (BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.NRICgDTAAJson.NRIDTAADtlsJson nRIDTAADtls in ITR5.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls)
						{
							// The two checks add rows so one row past the last written row stays
							// free. Example: RowCount 3 and 5 entries. The first check raises
							// RowCount to 4, 5, 6 and 7 over the first four passes. The second
							// never fires. Rows 0–4 get data and rows 5–6 stay empty.
							if (ITR5.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= sprSTCG4_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheetView2 = sprSTCG4_Sheet1;
								sheetView2.RowCount += 1;
							}
							// Covers the case the first check misses, when i itself reaches the
							// last row. This keeps the Cells index inside the sheet.
							if (i >= sprSTCG4_Sheet1.RowCount - 1)
							{
								FarPoint.Win.Spread.SheetView sheetView3 = sprSTCG4_Sheet1;
								sheetView3.RowCount += 1;
							}
							sprSTCG4_Sheet1.Cells[i, 0].Text = Conversions.ToString(nRIDTAADtls.DTAAamt);
							sprSTCG4_Sheet1.Cells[i, 1].Text = nRIDTAADtls.ItemNoincl;
							// Column 2 shows "Name-Code" for display, and column 3 repeats the
							// bare country code on its own.
							sprSTCG4_Sheet1.Cells[i, 2].Text = nRIDTAADtls.CountryName + "-" + nRIDTAADtls.CountryCode;
							sprSTCG4_Sheet1.Cells[i, 3].Text = nRIDTAADtls.CountryCode;
							sprSTCG4_Sheet1.Cells[i, 4].Text = nRIDTAADtls.DTAAarticle;
							sprSTCG4_Sheet1.Cells[i, 5].Text = Conversions.ToString(nRIDTAADtls.RateAsPerTreaty);
							// Only an exact, case-sensitive "Y" shows "Yes". Any other flag value
							// shows "No".
							sprSTCG4_Sheet1.Cells[i, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(nRIDTAADtls.TaxRescertifiedFlag, "Y", TextCompare: false) == 0, "Yes", "No"));
							sprSTCG4_Sheet1.Cells[i, 7].Text = nRIDTAADtls.SecITAct;
							sprSTCG4_Sheet1.Cells[i, 8].Text = Conversions.ToString(nRIDTAADtls.RateAsPerITAct);
							sprSTCG4_Sheet1.Cells[i, 9].Text = Conversions.ToString(nRIDTAADtls.ApplicableRate);
							i++;
						}
					}
					// The three DTAA and overall STCG totals go into text boxes rather than sheet
					// cells.
					txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.TotalAmtNotTaxUsDTAAStcg);
					txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.TotalAmtTaxUsDTAAStcg);
					txtTotalCGSTCG.Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.TotalSTCG);
				}
				// Both calls run once every ShortTermCapGain value has been written, with null
				// sender and event arguments.
				sprSTCG4_Change(null, null);
				btnSTCG4_Click(null, null);
			}
		}
	}
}
