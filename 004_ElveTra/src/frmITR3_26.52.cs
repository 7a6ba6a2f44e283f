/*
 * Copies the short-term capital gains section of a parsed ITR-3 return into the form's grids, text
 * boxes and detail tables. Each land or building sale gets its own column on sprSTCGLand_Sheet1,
 * starting at column 4. All other short-term items go into the single column 4 of sprSTCG_Sheet1,
 * and treaty rows go one per row into sprSTCG4_Sheet1. List-type details, such as exemptions,
 * buyers, slump sale values and unutilised gains, are added as new rows to DataTables stamped with
 * TPITRMod1.intAssesseeNo, TPITRMod1.strAY and "ITR-3". Cells whose figures are backed by such
 * rows become buttons showing the total or "Details".
 */
using System.Data;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using static BriteRex.API21.ITR3_26MainJson.ITRJSon;
using static BriteRex.API21.ITR3_26MainJson.ITRJSon.ExemptionOrDednUs54JSon;
using static BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon;

namespace ElveTra
{
	public partial class frmITR3_26
	{

		/// <summary>
		/// Reads from ITR3 and writes only to form state: grid cells, text boxes and the dtSTCG_*
		/// tables. Rows are appended to the tables and never cleared, so importing the same return
		/// twice adds duplicate detail rows.
		/// </summary>
		private void ImportSTCGFor23(ref ITR3JSon ITR3)
		{
			// Row cursor for the treaty grid; it is reset to 0 again just before that grid is
			// filled.
			short intRow = 0;
			if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild is object)
			{
				// Zero-based index of the current sale; its grid column is this value plus 4.
				short intLandConstruct = default;
				foreach (var SaleofLand in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild.SaleofLandBuildDtls)
				{
					// Grows the land grid one column at a time as sales need it. Example: with
					// ColumnCount 5, sale 0 uses column 4 with no change, while sale 1 needs
					// column 5, so ColumnCount becomes 6 and the widths are reset by SprLandWidth.
					if (intLandConstruct + 4 >= sprSTCGLand_Sheet1.ColumnCount)
					{
						var withBlock = sprSTCGLand_Sheet1;
						withBlock.ColumnCount += 1;
						TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
					}
					// Dates that Information.IsDate rejects are skipped, so the row 14 and 15
					// cells keep their existing text; accepted dates are re-rendered as
					// day/month/year.
					if (Information.IsDate(SaleofLand.DateofPurchase))
					{
						sprSTCGLand_Sheet1.Cells[14, intLandConstruct + 4].Text = Strings.Format(Conversions.ToDate(SaleofLand.DateofPurchase), "dd/MM/yyyy");
					}
					if (Information.IsDate(SaleofLand.DateofSale))
					{
						sprSTCGLand_Sheet1.Cells[15, intLandConstruct + 4].Text = Strings.Format(Conversions.ToDate(SaleofLand.DateofSale), "dd/MM/yyyy");
					}
					// Conversion.Val turns each amount into a double before it goes into the cell,
					// so these rows hold numbers rather than text.
					sprSTCGLand_Sheet1.Cells[2, intLandConstruct + 4].Value = Conversion.Val(SaleofLand.FullConsideration);
					sprSTCGLand_Sheet1.Cells[3, intLandConstruct + 4].Value = Conversion.Val(SaleofLand.PropertyValuation);
					sprSTCGLand_Sheet1.Cells[4, intLandConstruct + 4].Value = Conversion.Val(SaleofLand.FullConsideration50C);
					sprSTCGLand_Sheet1.Cells[6, intLandConstruct + 4].Value = Conversion.Val(SaleofLand.AquisitCost);
					sprSTCGLand_Sheet1.Cells[7, intLandConstruct + 4].Value = Conversion.Val(SaleofLand.ImproveCost);
					sprSTCGLand_Sheet1.Cells[8, intLandConstruct + 4].Value = Conversion.Val(SaleofLand.ExpOnTrans);
					sprSTCGLand_Sheet1.Cells[9, intLandConstruct + 4].Value = Conversion.Val(SaleofLand.TotalDedn);
					sprSTCGLand_Sheet1.Cells[10, intLandConstruct + 4].Value = Conversion.Val(SaleofLand.Balance);
					if (SaleofLand.ExemptionOrDednUs54 is object)
					{
						if (SaleofLand.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls is object)
						{
							foreach (var ExemptionOrDednUs54Dtls in SaleofLand.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
							{
								// One table row per exemption claim on this sale. Description
								// comes from the Tag of the sale's row 11 cell, and Col1 is the
								// one-based sale number, so the claim can be matched back to its
								// column.
								DataRow dataRow = dtSTCG_LandDed.NewRow();
								dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								dataRow["AY"] = TPITRMod1.strAY;
								dataRow["Description"] = sprSTCGLand_Sheet1.Cells[11, intLandConstruct + 4].Tag;
								dataRow["Col1"] = intLandConstruct + 1;
								dataRow["Col2"] = ExemptionOrDednUs54Dtls.ExemptionSecCode;
								dataRow["Col3"] = ExemptionOrDednUs54Dtls.ExemptionAmount;
								dataRow["ITRType"] = "ITR-3";
								dtSTCG_LandDed.Rows.Add(dataRow);
							}
						}
						// Row 11 becomes a button cell whose caption shows the grand total, or
						// "Details" when the total is 0; its Value is set to the total in both
						// cases.
						var ButtonFour = new ButtonCellType();
						if (Conversion.Val(SaleofLand.ExemptionOrDednUs54.ExemptionGrandTotal) == 0d)
						{
							ButtonFour.Text = "Details";
						}
						else
						{
							ButtonFour.Text = Conversions.ToString(Conversion.Val(Conversion.Val(SaleofLand.ExemptionOrDednUs54.ExemptionGrandTotal)));
						}
						sprSTCGLand_Sheet1.Cells[11, intLandConstruct + 4].Value = Conversion.Val(SaleofLand.ExemptionOrDednUs54.ExemptionGrandTotal);
						sprSTCGLand_Sheet1.Cells[11, intLandConstruct + 4].CellType = ButtonFour;
					}
					sprSTCGLand_Sheet1.Cells[12, intLandConstruct + 4].Value = Conversion.Val(SaleofLand.CapgainonAssets);
					// Buyer details for the transferred property go to dtSTCG_Land under the same
					// one-based sale number. TPITRMod1.DecodeState turns the state code into the
					// stored value.
					if (SaleofLand.TrnsfImmblPrprty is object)
					{
						foreach (var Transfer in SaleofLand.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
						{
							DataRow dataRow = dtSTCG_Land.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							dataRow["Description"] = sprSTCGLand_Sheet1.Cells[13, intLandConstruct + 4].Tag;
							dataRow["Col1"] = intLandConstruct + 1;
							dataRow["Col2"] = Transfer.NameOfBuyer;
							dataRow["Col3"] = Transfer.PANofBuyer;
							dataRow["Col4"] = Transfer.AaadhaarOfBuyer;
							dataRow["Col5"] = Transfer.PercentageShare;
							dataRow["Col6"] = Transfer.Amount;
							dataRow["Col7"] = Transfer.AddressOfProperty;
							dataRow["Col8"] = Transfer.PinCode;
							dataRow["Col9"] = TPITRMod1.DecodeState(Transfer.StateCode);
							dataRow["ITRType"] = "ITR-3";
							dtSTCG_Land.Rows.Add(dataRow);
						}
					}
					// Advanced only after every row for this sale has been written, because the
					// column index and the Col1 sale number both come from it.
					intLandConstruct = (short)(intLandConstruct + 1);
				}
			}
			// Every remaining sprSTCG_Sheet1 value is written into this single column.
			int intColEquity = 4;
			if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg is object)
			{
				// Slump sale figures are assigned as they are, without Conversion.Val, so whatever
				// type the JSON model holds lands in the cell.
				sprSTCG_Sheet1.Cells[1, intColEquity].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.FullConsideration;
				sprSTCG_Sheet1.Cells[2, intColEquity].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.NetWorthOfDivision;
				sprSTCG_Sheet1.Cells[3, intColEquity].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.CapgainonAssets;
				// The fair-market-value pair is recorded in dtSTCG_2a only when FullConsideration
				// is present. Its Description is taken from the Tag of cell [1, 2], not from the
				// data column.
				if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.FullConsideration is object)
				{
					DataRow dataRow = dtSTCG_2a.NewRow();
					dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["Description"] = sprSTCG_Sheet1.Cells[1, 2].Tag;
					dataRow["Col1"] = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.FMV11UAEii;
					dataRow["Col2"] = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.FMV11UAEiii;
					dataRow["ITRType"] = "ITR-3";
					dtSTCG_2a.Rows.Add(dataRow);
				}
			}
			if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT is object)
			{
				foreach (var EquityMFonSTT in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT)
				{
					// Adds one row per pass while the entry count is at least RowCount - 1. For
					// example, 3 entries with RowCount 3 add a row on the first pass, making
					// RowCount 4.
					if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT.Count >= sprSTCG_Sheet1.RowCount - 1)
					{
						var withBlock1 = sprSTCG_Sheet1;
						withBlock1.RowCount += 1;
					}
					// Only the two known section codes set a label in row 4; any other code,
					// including null, leaves the cell as it was.
					if ((EquityMFonSTT.MFSectionCode ?? "") == "1A")
					{
						sprSTCG_Sheet1.Cells[4, intColEquity].Text = "111A (For Others)";
					}
					else if ((EquityMFonSTT.MFSectionCode ?? "") == "5AD1biip")
					{
						sprSTCG_Sheet1.Cells[4, intColEquity].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
					}
					// These values are written as text through Conversions.ToString rather than as
					// numeric Values.
					sprSTCG_Sheet1.Cells[5, intColEquity].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls.FullConsideration);
					sprSTCG_Sheet1.Cells[7, intColEquity].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls.DeductSec48.AquisitCost);
					sprSTCG_Sheet1.Cells[8, intColEquity].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls.DeductSec48.ImproveCost);
					sprSTCG_Sheet1.Cells[9, intColEquity].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls.DeductSec48.ExpOnTrans);
					sprSTCG_Sheet1.Cells[10, intColEquity].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls.DeductSec48.TotalDedn);
					sprSTCG_Sheet1.Cells[11, intColEquity].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls.BalanceCG);
					sprSTCG_Sheet1.Cells[12, intColEquity].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls.LossSec94of7Or94of8);
					sprSTCG_Sheet1.Cells[13, intColEquity].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls.CapgainonAssets);
					// The loop stops after its first pass, so only the first entry in
					// EquityMFonSTT is shown; later entries are never read.
					break;
				}
			}
			// Without a NRITransacSec48Dtl block, rows 15 and 16 keep their previous contents.
			if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl is object)
			{
				sprSTCG_Sheet1.Cells[15, intColEquity].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaid;
				sprSTCG_Sheet1.Cells[16, intColEquity].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTNotPaid;
			}
			// Values for 115AD securities fill rows 19 to 31, and sales of other assets fill rows
			// 34 to 48. Both groups are written as text, and both objects are dereferenced
			// directly here.
			sprSTCG_Sheet1.Cells[19, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdRecvUnqshr);
			sprSTCG_Sheet1.Cells[20, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FairMrktValueUnqshr);
			sprSTCG_Sheet1.Cells[21, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdSec50CA);
			sprSTCG_Sheet1.Cells[22, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdOthUnqshr);
			sprSTCG_Sheet1.Cells[23, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullConsideration);
			sprSTCG_Sheet1.Cells[25, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.AquisitCost);
			sprSTCG_Sheet1.Cells[26, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ImproveCost);
			sprSTCG_Sheet1.Cells[27, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ExpOnTrans);
			sprSTCG_Sheet1.Cells[28, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.TotalDedn);
			sprSTCG_Sheet1.Cells[29, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.BalanceCG);
			sprSTCG_Sheet1.Cells[30, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.LossSec94of7Or94of8);
			sprSTCG_Sheet1.Cells[31, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.CapgainonAssets);
			sprSTCG_Sheet1.Cells[34, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdRecvUnqshr);
			sprSTCG_Sheet1.Cells[35, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FairMrktValueUnqshr);
			sprSTCG_Sheet1.Cells[36, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdSec50CA);
			sprSTCG_Sheet1.Cells[37, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdOthUnqshr);
			sprSTCG_Sheet1.Cells[38, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullConsideration);
			sprSTCG_Sheet1.Cells[40, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.AquisitCost);
			sprSTCG_Sheet1.Cells[41, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ImproveCost);
			sprSTCG_Sheet1.Cells[42, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ExpOnTrans);
			sprSTCG_Sheet1.Cells[43, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.TotalDedn);
			sprSTCG_Sheet1.Cells[44, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.BalanceCG);
			sprSTCG_Sheet1.Cells[45, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.LossSec94of7Or94of8);
			sprSTCG_Sheet1.Cells[46, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeemedStcgOnAssets);
			// Exemption claims on other assets go to dtSTCG_6FDed. Unlike the land claims, they
			// carry no sale number, because this section has only one column.
			if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54 is object)
			{
				if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls is object)
				{
					foreach (var ExcemptionOrDedn in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
					{
						DataRow dataRow = dtSTCG_6FDed.NewRow();
						dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						dataRow["AY"] = TPITRMod1.strAY;
						dataRow["Description"] = sprSTCG_Sheet1.Cells[47, intColEquity].Tag;
						dataRow["Col1"] = ExcemptionOrDedn.ExemptionSecCode;
						dataRow["Col2"] = ExcemptionOrDedn.ExemptionAmount;
						dataRow["ITRType"] = "ITR-3";
						dtSTCG_6FDed.Rows.Add(dataRow);
					}
				}
				// Same button pattern as for land: the row 47 caption is the numeric total, or
				// "Details" when it is 0, and the Value always holds the total.
				var ButtonFour = new ButtonCellType();
				if (Conversion.Val(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal) == 0d)
				{
					ButtonFour.Text = "Details";
				}
				else
				{
					ButtonFour.Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal));
				}
				sprSTCG_Sheet1.Cells[47, intColEquity].Value = Conversion.Val(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);
				sprSTCG_Sheet1.Cells[47, intColEquity].CellType = ButtonFour;
			}
			sprSTCG_Sheet1.Cells[48, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.CapgainonAssets);
			// "Y" maps to "Yes" and "N" maps to "No". Any other value, including a missing flag,
			// shows "NA".
			if ((ITR3.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag ?? "") == "Y")
			{
				sprSTCG_Sheet1.Cells[49, intColEquity].Text = "Yes";
			}
			else if ((ITR3.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag ?? "") == "N")
			{
				sprSTCG_Sheet1.Cells[49, intColEquity].Text = "No";
			}
			else
			{
				sprSTCG_Sheet1.Cells[49, intColEquity].Text = "NA";
			}
			if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg is object)
			{
				// Running sum of AmtUnutilized across all previous-year rows, used as the row 50
				// button total.
				double dblTotalDeemedCG = 0d;
				foreach (var UnutilizedDeemedCG in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg.UnutilizedCgPrvYrDtls)
				{
					DataRow dataRow = dtSTCG_DeemedCG.NewRow();
					dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["Description"] = sprSTCG_Sheet1.Cells[50, intColEquity].Tag;
					dataRow["Col1"] = UnutilizedDeemedCG.PrvYrInWhichAsstTrnsfrd;
					dataRow["Col2"] = UnutilizedDeemedCG.SectionClmd;
					dataRow["Col3"] = UnutilizedDeemedCG.YrInWhichAssetAcq;
					dataRow["Col4"] = Conversion.Val(UnutilizedDeemedCG.AmtUtilized);
					dataRow["Col5"] = Conversion.Val(UnutilizedDeemedCG.AmtUnutilized);
					// Example: two rows with unutilised amounts 1000 and 500 give a total of 1500,
					// which becomes both the caption and the Value of row 50.
					dblTotalDeemedCG = dblTotalDeemedCG + Conversion.Val(UnutilizedDeemedCG.AmtUnutilized);
					dataRow["ITRType"] = "ITR-3";
					dtSTCG_DeemedCG.Rows.Add(dataRow);
				}
				var ButtonSecVII = new ButtonCellType();
				// When the sum is 0, the caption is "Details" and the cell Value is left
				// untouched, unlike rows 11 and 47, where the Value is always set.
				if (!(dblTotalDeemedCG == 0d))
				{
					ButtonSecVII.Text = Conversions.ToString(dblTotalDeemedCG);
					sprSTCG_Sheet1.Cells[50, intColEquity].Value = dblTotalDeemedCG;
					sprSTCG_Sheet1.Cells[50, intColEquity].CellType = ButtonSecVII;
				}
				else
				{
					ButtonSecVII.Text = "Details";
					sprSTCG_Sheet1.Cells[50, intColEquity].CellType = ButtonSecVII;
				}
			}
			sprSTCG_Sheet1.Cells[51, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.AmtDeemedStcg);
			sprSTCG_Sheet1.Cells[52, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtDeemedStcg);
			sprSTCG_Sheet1.Cells[53, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG);
			sprSTCG_Sheet1.Cells[54, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG20Per);
			sprSTCG_Sheet1.Cells[55, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG30Per);
			sprSTCG_Sheet1.Cells[56, intColEquity].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCGAppRate);
			// Treaty rows start at the top of sprSTCG4_Sheet1.
			intRow = 0;
			if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA is object)
			{
				foreach (var DTAANRISTCG in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls)
				{
					// Adds a row on each pass while the list count is at least RowCount - 1.
					// Example: 5 entries and RowCount 3 grow the grid to 4, 5, 6 and then 7 rows,
					// and the fifth pass stops because 5 < 6, which leaves room for rows 0 to 4.
					if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls.Count >= sprSTCG4_Sheet1.RowCount - 1)
					{
						var withBlock2 = sprSTCG4_Sheet1;
						withBlock2.RowCount += 1;
					}
					sprSTCG4_Sheet1.Cells[intRow, 0].Text = Conversions.ToString(DTAANRISTCG.DTAAamt);
					sprSTCG4_Sheet1.Cells[intRow, 1].Text = DTAANRISTCG.ItemNoincl;
					sprSTCG4_Sheet1.Cells[intRow, 2].Text = DTAANRISTCG.CountryName;
					sprSTCG4_Sheet1.Cells[intRow, 3].Text = DTAANRISTCG.CountryCodeExcludingIndia;
					sprSTCG4_Sheet1.Cells[intRow, 4].Text = DTAANRISTCG.DTAAarticle;
					sprSTCG4_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(DTAANRISTCG.RateAsPerTreaty);
					// A "Y" flag shows "Yes"; anything else shows "N".
					sprSTCG4_Sheet1.Cells[intRow, 6].Text = Conversions.ToString(Interaction.IIf((DTAANRISTCG.TaxRescertifiedFlag ?? "") == "Y", "Yes", "N"));
					sprSTCG4_Sheet1.Cells[intRow, 7].Text = DTAANRISTCG.SecITAct;
					sprSTCG4_Sheet1.Cells[intRow, 8].Text = Conversions.ToString(DTAANRISTCG.RateAsPerITAct);
					sprSTCG4_Sheet1.Cells[intRow, 9].Text = Conversions.ToString(DTAANRISTCG.ApplicableRate);
					// Kept as short to match its declaration, so the cast is needed after the
					// addition.
					intRow = (short)(intRow + 1);
				}
			}
			// Treaty totals and the overall short-term gain go to standalone text boxes, not to
			// the grid.
			txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtNotTaxUsDTAAStcg);
			txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtTaxUsDTAAStcg);
			txtTotalCGSTCG.Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.TotalSTCG);
			if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares is object)
			{
				if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls is object)
				{
					foreach (var CapBuyBack in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls)
					{
						// The rate code picks the target row: STL20 goes to row 59, STL30 to row
						// 60 and STLAR to row 61. A later detail with the same code overwrites the
						// earlier amount instead of adding to it.
						if ((CapBuyBack.Rate ?? "") == "STL20")
						{
							sprSTCG_Sheet1.Cells[59, intColEquity].Value = CapBuyBack.Amount;
						}
						if ((CapBuyBack.Rate ?? "") == "STL30")
						{
							sprSTCG_Sheet1.Cells[60, intColEquity].Value = CapBuyBack.Amount;
						}
						if ((CapBuyBack.Rate ?? "") == "STLAR")
						{
							sprSTCG_Sheet1.Cells[61, intColEquity].Value = CapBuyBack.Amount;
						}
					}
				}
				// The buy-back loss total goes to row 58 whenever the block exists, even if it has
				// no detail list.
				sprSTCG_Sheet1.Cells[58, intColEquity].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
			}
			// Both handlers are called directly with null sender and event arguments after every
			// cell is filled, so they must not depend on either argument.
			sprSTCG4_Change(null, null);
			btnSTCG4_Click(null, null);
		}
	}
}
