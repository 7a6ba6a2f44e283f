/*
 * Copies the short-term capital gain part of a parsed ITR-3 return into the form's spread sheets,
 * detail data tables and text boxes. Each land or building sale fills its own column of
 * sprSTCGLand_Sheet1, starting at column 4. Most other sections fill fixed rows of column 4 in
 * sprSTCG_Sheet1. Treaty entries fill one row each in sprSTCG4_Sheet1. Nested lists go into
 * DataTables as rows tagged with the assessee number, assessment year, ITR type and the Tag of the
 * sheet cell they belong to. The method ends by calling the sprSTCG4 change and btnSTCG4 click
 * handlers so they run against the filled grid.
 */
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ITRJSon = BriteRex.API21.ITR3_24MainJson.ITRJSon;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;
using Syncfusion.DocIO;
using ElveTra.My;
using OpenQA.Selenium;
using OpenQA.Selenium.IE;
using ElvaTec;
using FarPoint.CalcEngine;

namespace ElveTra
{
	public partial class frmITR3_24 : Form
	{
		/// <summary>
		/// Reads only from ITR3 and writes to form state: sprSTCGLand_Sheet1, sprSTCG_Sheet1,
		/// sprSTCG4_Sheet1, the dtSTCG_* tables and three text boxes. It does not clear any of
		/// these first, so it adds to whatever rows and cells they already hold.
		/// </summary>
		private void ImportSTCGFor23(ref ITRJSon.ITR3JSon ITR3)
		{
			// Counts the land and building entries, starting at 0. The sheet column for each entry
			// is colLand + 4, so the first sale goes to column 4, the second to column 5, and so
			// on. Later the same variable is reset and reused as a row index for sprSTCG4_Sheet1.
			short colLand = 0;
			
			if (!Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild))
			{
				
				
				foreach (ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.SaleofLandBuildJson.SaleofLandBuildStcgTypeJson current in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild.SaleofLandBuildDtls)
				{
					checked
					{
						// Adds one column when the next entry's column would fall outside the
						// sheet. For example, with 5 columns and colLand at 1, the target is
						// column 5, so ColumnCount becomes 6. TPITRMod1.SprLandWidth is then
						// called on the sheet.
						if ((int)(colLand + 4) >= sprSTCGLand_Sheet1.ColumnCount)
						{
							SheetView sprSTCGLand_Sheet = sprSTCGLand_Sheet1;
							sprSTCGLand_Sheet.ColumnCount++;
							TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
						}
						// The dates are written only when IsDate accepts the string, and they are
						// reformatted as dd/MM/yyyy. An unparsable or missing date leaves the cell
						// as it was.
						if (Information.IsDate(current.DateofPurchase))
						{
							sprSTCGLand_Sheet1.Cells[14, (int)(colLand + 4)].Text = Strings.Format(Conversions.ToDate(current.DateofPurchase), "dd/MM/yyyy");
						}
						if (Information.IsDate(current.DateofSale))
						{
							sprSTCGLand_Sheet1.Cells[15, (int)(colLand + 4)].Text = Strings.Format(Conversions.ToDate(current.DateofSale), "dd/MM/yyyy");
						}
						// Conversion.Val turns each amount string into a double. It reads the
						// leading numeric part, so an empty or non-numeric value is stored as 0.
						sprSTCGLand_Sheet1.Cells[2, (int)(colLand + 4)].Value = Conversion.Val(current.FullConsideration);
						sprSTCGLand_Sheet1.Cells[3, (int)(colLand + 4)].Value = Conversion.Val(current.PropertyValuation);
						sprSTCGLand_Sheet1.Cells[4, (int)(colLand + 4)].Value = Conversion.Val(current.FullConsideration50C);
						sprSTCGLand_Sheet1.Cells[6, (int)(colLand + 4)].Value = Conversion.Val(current.AquisitCost);
						sprSTCGLand_Sheet1.Cells[7, (int)(colLand + 4)].Value = Conversion.Val(current.ImproveCost);
						sprSTCGLand_Sheet1.Cells[8, (int)(colLand + 4)].Value = Conversion.Val(current.ExpOnTrans);
						sprSTCGLand_Sheet1.Cells[9, (int)(colLand + 4)].Value = Conversion.Val(current.TotalDedn);
						sprSTCGLand_Sheet1.Cells[10, (int)(colLand + 4)].Value = Conversion.Val(current.Balance);
						// The exemption block runs only when ExemptionOrDednUs54 is present.
						// Without it, row 11 of this column gets neither a value nor a button.
						if (!Information.IsNothing(current.ExemptionOrDednUs54))
						{
							if (!Information.IsNothing(current.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
							{
								foreach (ITRJSon.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson current2 in current.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
								{
									DataRow dataRow = dtSTCG_LandDed.NewRow();
									dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
									dataRow["AY"] = TPITRMod1.strAY;
									// Description is taken from the Tag of the row-11 cell in this
									// entry's column. This ties each detail row to the sheet cell
									// it belongs to.
									dataRow["Description"] = RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, (int)(colLand + 4)].Tag);
									// Col1 holds the 1-based position of the land entry, which is
									// its sheet column minus 3. For example, the entry in column 4
									// is stored as 1. Several detail rows can share one index.
									dataRow["Col1"] = (int)(colLand + 1);
									dataRow["Col2"] = current2.ExemptionSecCode;
									dataRow["Col3"] = current2.ExemptionAmount;
									dataRow["ITRType"] = "ITR-3";
									dtSTCG_LandDed.Rows.Add(dataRow);
								}
							}
							// Row 11 becomes a button. Its caption is "Details" when the grand
							// total converts to 0, and otherwise it shows the total. For example,
							// a total of "150000" produces a caption of 150000.
							ButtonCellType buttonCellType = new ButtonCellType();
							if (Conversion.Val(current.ExemptionOrDednUs54.ExemptionGrandTotal) == 0.0)
							{
								buttonCellType.Text = "Details";
							}
							else
							{
								buttonCellType.Text = Conversions.ToString(Conversion.Val(Conversion.Val(current.ExemptionOrDednUs54.ExemptionGrandTotal)));
							}
							sprSTCGLand_Sheet1.Cells[11, (int)(colLand + 4)].Value = Conversion.Val(current.ExemptionOrDednUs54.ExemptionGrandTotal);
							sprSTCGLand_Sheet1.Cells[11, (int)(colLand + 4)].CellType = buttonCellType;
						}
						sprSTCGLand_Sheet1.Cells[12, (int)(colLand + 4)].Value = Conversion.Val(current.CapgainonAssets);
						if (!Information.IsNothing(current.TrnsfImmblPrprty))
						{
							// Every buyer of this property becomes one dtSTCG_Land row. The row is
							// tied to the row-13 cell Tag and uses the same 1-based entry index in
							// Col1 as the exemption rows.
							foreach (ITRJSon.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson current3 in current.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
							{
								DataRow dataRow2 = dtSTCG_Land.NewRow();
								dataRow2["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								dataRow2["AY"] = TPITRMod1.strAY;
								dataRow2["Description"] = RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[13, (int)(colLand + 4)].Tag);
								dataRow2["Col1"] = (int)(colLand + 1);
								dataRow2["Col2"] = current3.NameOfBuyer;
								dataRow2["Col3"] = current3.PANofBuyer;
								dataRow2["Col4"] = current3.AaadhaarOfBuyer;
								dataRow2["Col5"] = current3.PercentageShare;
								dataRow2["Col6"] = current3.Amount;
								dataRow2["Col7"] = current3.AddressOfProperty;
								dataRow2["Col8"] = current3.PinCode;
								// The state code is stored only after passing through
								// TPITRMod1.DecodeState, not as the raw code.
								dataRow2["Col9"] = TPITRMod1.DecodeState(current3.StateCode);
								dataRow2["ITRType"] = "ITR-3";
								dtSTCG_Land.Rows.Add(dataRow2);
							}
						}
						// Advances to the next column. Because the block is checked, an overflow
						// of the short counter throws instead of wrapping around.
						colLand += 1;
					}
				}
			}
			
			// All single-value STCG sections write into column 4 of sprSTCG_Sheet1.
			int colLand2 = 4;
			if (!Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg))
			{
				// The slump-sale figures are assigned as they are, without Conversion.Val, so the
				// cells take whatever values the JSON objects hold.
				sprSTCG_Sheet1.Cells[1, checked(colLand2)].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.FullConsideration;
				sprSTCG_Sheet1.Cells[2, checked(colLand2)].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.NetWorthOfDivision;
				sprSTCG_Sheet1.Cells[3, checked(colLand2)].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.CapgainonAssets;
				
				// The fair-market-value detail row is added only when FullConsideration is
				// present. Its Description comes from the Tag of cell [1, 2], not from column 4.
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.FullConsideration))
				{
					DataRow dataRow3 = dtSTCG_2a.NewRow();
					dataRow3["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow3["AY"] = TPITRMod1.strAY;
					dataRow3["Description"] = RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[1, 2].Tag);
					dataRow3["Col1"] = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.FMV11UAEii;
					dataRow3["Col2"] = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.FMV11UAEiii;
					dataRow3["ITRType"] = "ITR-3";
					dtSTCG_2a.Rows.Add(dataRow3);
				}
			}
			
			if (!Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT))
			{
				foreach (ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.EquityMFonSTTJson current4 in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT)
				{
					checked
					{
						// The sheet gains at most one row on each pass, and only when the list
						// length reaches RowCount - 1. The equity values themselves still go into
						// fixed rows 4 to 13.
						if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT.Count >= sprSTCG_Sheet1.RowCount - 1)
						{
							SheetView sprSTCG_Sheet = sprSTCG_Sheet1;
							sprSTCG_Sheet.RowCount++;
						}
						// Section code "1A" and "5AD1biip" each map to a display label. Any other
						// code leaves row 4 unchanged. The comparison is case-sensitive because
						// its third argument is false.
						if (Operators.CompareString(current4.MFSectionCode, "1A", false) == 0)
						{
							sprSTCG_Sheet1.Cells[4, (int)colLand2].Text = "111A (For Others)";
						}
						else if (Operators.CompareString(current4.MFSectionCode, "5AD1biip", false) == 0)
						{
							sprSTCG_Sheet1.Cells[4, (int)colLand2].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
						}
						sprSTCG_Sheet1.Cells[5, (int)colLand2].Text = Conversions.ToString(current4.EquityMFonSTTDtls.FullConsideration);
						sprSTCG_Sheet1.Cells[7, (int)colLand2].Text = Conversions.ToString(current4.EquityMFonSTTDtls.DeductSec48.AquisitCost);
						sprSTCG_Sheet1.Cells[8, (int)colLand2].Text = Conversions.ToString(current4.EquityMFonSTTDtls.DeductSec48.ImproveCost);
						sprSTCG_Sheet1.Cells[9, (int)colLand2].Text = Conversions.ToString(current4.EquityMFonSTTDtls.DeductSec48.ExpOnTrans);
						sprSTCG_Sheet1.Cells[10, (int)colLand2].Text = Conversions.ToString(current4.EquityMFonSTTDtls.DeductSec48.TotalDedn);
						sprSTCG_Sheet1.Cells[11, (int)colLand2].Text =Conversions.ToString(current4.EquityMFonSTTDtls.BalanceCG);
						sprSTCG_Sheet1.Cells[12,(int)colLand2].Text = Conversions.ToString(current4.EquityMFonSTTDtls.LossSec94of7Or94of8);
						sprSTCG_Sheet1.Cells[13, (int)colLand2].Text = Conversions.ToString(current4.EquityMFonSTTDtls.CapgainonAssets);
					}
					// The break ends the loop after its first pass. Only the first EquityMFonSTT
					// entry is written to the sheet.
					break;
				}
			}
			// Rows 15 and 16 receive the NRI transaction amounts only when that section exists.
			if (!Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl))
			{
				sprSTCG_Sheet1.Cells[15, (int)colLand2].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaid;
				sprSTCG_Sheet1.Cells[16, (int)colLand2].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTNotPaid;
			}
			// Rows 19 to 31 take the NRISecur115AD figures as text. Row 24 is not written in this
			// block.
			sprSTCG_Sheet1.Cells[19, (int)colLand2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdRecvUnqshr);
			sprSTCG_Sheet1.Cells[20, (int)colLand2].Text =Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FairMrktValueUnqshr);
			sprSTCG_Sheet1.Cells[21, (int)colLand2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdSec50CA);
			sprSTCG_Sheet1.Cells[22, (int)colLand2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdOthUnqshr);
			sprSTCG_Sheet1.Cells[23, (int)colLand2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullConsideration);
			sprSTCG_Sheet1.Cells[25, (int)colLand2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.AquisitCost);
			sprSTCG_Sheet1.Cells[26, (int)colLand2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ImproveCost);
			sprSTCG_Sheet1.Cells[27, (int)colLand2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ExpOnTrans);
			sprSTCG_Sheet1.Cells[28, (int)colLand2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.TotalDedn);
			sprSTCG_Sheet1.Cells[29, (int)colLand2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.BalanceCG);
			sprSTCG_Sheet1.Cells[30, (int)colLand2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.LossSec94of7Or94of8);
			sprSTCG_Sheet1.Cells[31, (int)colLand2].Text =Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.CapgainonAssets);
			// Rows 34 to 46 take the figures for sales of other assets in the same order as the
			// 115AD block. Row 46 holds the deemed STCG amount.
			sprSTCG_Sheet1.Cells[34, (int)colLand2].Text =Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdRecvUnqshr);
			sprSTCG_Sheet1.Cells[35, (int)colLand2].Text =  Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FairMrktValueUnqshr);
			sprSTCG_Sheet1.Cells[36, (int)colLand2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdSec50CA);
			sprSTCG_Sheet1.Cells[37, (int)colLand2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdOthUnqshr);
			sprSTCG_Sheet1.Cells[38, (int)colLand2].Text =Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullConsideration);
			sprSTCG_Sheet1.Cells[40, (int)colLand2].Text =Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.AquisitCost);
			sprSTCG_Sheet1.Cells[41, (int)colLand2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ImproveCost);
			sprSTCG_Sheet1.Cells[42, (int)colLand2].Text =Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ExpOnTrans);
			sprSTCG_Sheet1.Cells[43, (int)colLand2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.TotalDedn);
			sprSTCG_Sheet1.Cells[44, (int)colLand2].Text =Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.BalanceCG);
			sprSTCG_Sheet1.Cells[45, (int)colLand2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.LossSec94of7Or94of8);
			sprSTCG_Sheet1.Cells[46, (int)colLand2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeemedStcgOnAssets);

			// Exemption details for other assets go to dtSTCG_6FDed. This sheet has a single value
			// column, so the rows carry no entry index. Col1 is the section code and Col2 is the
			// amount.
			if (!Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54))
			{
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
				{
					foreach (ITRJSon.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson current5 in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
					{
						DataRow dataRow4 = dtSTCG_6FDed.NewRow();
						dataRow4["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						dataRow4["AY"] = TPITRMod1.strAY;
						dataRow4["Description"] = RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[47, (int)colLand2].Tag);
						dataRow4["Col1"] = current5.ExemptionSecCode;
						dataRow4["Col2"] = current5.ExemptionAmount;
						dataRow4["ITRType"] = "ITR-3";
						dtSTCG_6FDed.Rows.Add(dataRow4);
					}
				}
				// The row-47 button follows the same rule as the land exemption button: "Details"
				// when the grand total converts to 0, otherwise the total.
				ButtonCellType buttonCellType2 = new ButtonCellType();
				if (Conversion.Val(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal) == 0.0)
				{
					buttonCellType2.Text = "Details";
				}
				else
				{
					buttonCellType2.Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal));
				}
				sprSTCG_Sheet1.Cells[47, (int)colLand2].Value = Conversion.Val(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);
				sprSTCG_Sheet1.Cells[47, (int)colLand2].CellType = buttonCellType2;
			}
			sprSTCG_Sheet1.Cells[48, (int)colLand2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.CapgainonAssets);
			// A flag of "Y" shows "Yes" and "N" shows "No". Any other value, including an empty or
			// null string, shows "NA".
			if (Operators.CompareString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag, "Y", false) == 0)
			{
				sprSTCG_Sheet1.Cells[49, (int)colLand2].Text = "Yes";
			}
			else if (Operators.CompareString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag, "N", false) == 0)
			{
				sprSTCG_Sheet1.Cells[49, (int)colLand2].Text = "No";
			}
			else
			{
				sprSTCG_Sheet1.Cells[49, (int)colLand2].Text = "NA";
			}


			if (!Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg))
			{
				// Holds the running total of unutilized amounts across all previous-year rows. For
				// example, rows of 1000 and 250.5 give 1250.5.
				double num = 0.0;
				foreach (ITRJSon.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson current6 in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg.UnutilizedCgPrvYrDtls)
				{
					DataRow dataRow5 = dtSTCG_DeemedCG.NewRow();
					dataRow5["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow5["AY"] = TPITRMod1.strAY;
					// Every previous-year row is tied to the row-50 cell Tag. Its utilized and
					// unutilized amounts are stored as numbers after Conversion.Val.
					dataRow5["Description"] = RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[50, (int)colLand2].Tag);
					dataRow5["Col1"] = current6.PrvYrInWhichAsstTrnsfrd;
					dataRow5["Col2"] =  current6.SectionClmd;
					dataRow5["Col3"] = current6.YrInWhichAssetAcq;
					dataRow5["Col4"] = Conversion.Val(current6.AmtUtilized);
					dataRow5["Col5"] = Conversion.Val(current6.AmtUnutilized);
					num += Conversion.Val(current6.AmtUnutilized);
					dataRow5["ITRType"] = "ITR-3";
					dtSTCG_DeemedCG.Rows.Add(dataRow5);
				}
				ButtonCellType buttonCellType3 = new ButtonCellType();
				// A non-zero total becomes both the cell value and the button caption. A zero
				// total gives a "Details" button and leaves the cell value untouched.
				if (num != 0.0)
				{
					buttonCellType3.Text = Conversions.ToString(num);
					sprSTCG_Sheet1.Cells[50, (int)colLand2].Value = num;
					sprSTCG_Sheet1.Cells[50, (int)colLand2].CellType = buttonCellType3;
				}
				else
				{
					buttonCellType3.Text = "Details";
					sprSTCG_Sheet1.Cells[50, (int)colLand2].CellType = buttonCellType3;
				}
			}
			// Rows 51 to 56 take the deemed STCG totals and the pass-through STCG amounts at each
			// rate as text.
			sprSTCG_Sheet1.Cells[51, (int)colLand2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.AmtDeemedStcg);
			sprSTCG_Sheet1.Cells[52, (int)colLand2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtDeemedStcg);
			sprSTCG_Sheet1.Cells[53, (int)colLand2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG);
			sprSTCG_Sheet1.Cells[54, (int)colLand2].Text =Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG15Per);
			sprSTCG_Sheet1.Cells[55, (int)colLand2].Text =Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG30Per);
			sprSTCG_Sheet1.Cells[56, (int)colLand2].Text =Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCGAppRate);
			// colLand is reused as a zero-based row index in sprSTCG4_Sheet1, so the first treaty
			// entry lands in row 0.
			colLand = 0;
			
			if (!Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA))
			{
				foreach (ITRJSon.NRICgDTAAJson.NRIDTAADtlsJson current7 in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls)
				{
					checked
					{
						// Adds a row while the entry count is at least RowCount - 1. For example,
						// 3 entries on a 2-row sheet grow it to 3, 4, then 5 rows across the three
						// passes. Rows 0 to 2 are written.
						if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls.Count >= sprSTCG4_Sheet1.RowCount - 1)
						{
							SheetView sprSTCG4_Sheet = sprSTCG4_Sheet1;
							sprSTCG4_Sheet.RowCount++;
						}
						sprSTCG4_Sheet1.Cells[(int)colLand, 0].Text = Conversions.ToString(current7.DTAAamt);
						sprSTCG4_Sheet1.Cells[(int)colLand, 1].Text =current7.ItemNoincl;
						sprSTCG4_Sheet1.Cells[(int)colLand, 2].Text = current7.CountryName;
						sprSTCG4_Sheet1.Cells[(int)colLand, 3].Text =current7.CountryCodeExcludingIndia;
						sprSTCG4_Sheet1.Cells[(int)colLand, 4].Text = current7.DTAAarticle;
						sprSTCG4_Sheet1.Cells[(int)colLand, 5].Text =Conversions.ToString(current7.RateAsPerTreaty);
						// A certificate flag of "Y" shows "Yes". Any other value shows "N".
						sprSTCG4_Sheet1.Cells[(int)colLand, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(current7.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "N"));
						sprSTCG4_Sheet1.Cells[(int)colLand, 7].Text = current7.SecITAct;
						sprSTCG4_Sheet1.Cells[(int)colLand, 8].Text = Conversions.ToString(current7.RateAsPerITAct);
						sprSTCG4_Sheet1.Cells[(int)colLand, 9].Text = Conversions.ToString(current7.ApplicableRate);
						colLand += 1;
					}
				}
			}
			// The DTAA totals and the overall STCG total go to text boxes as strings, not to sheet
			// cells.
			txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtNotTaxUsDTAAStcg);
			txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtTaxUsDTAAStcg);
			txtTotalCGSTCG.Text=Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.TotalSTCG);
			// Both handlers are called directly with null sender and arguments. This runs their
			// logic after the grid rows are filled, without waiting for a user event.
			sprSTCG4_Change(null, null);
			btnSTCG4_Click(null, null);
		}
	}
}
