/*
 * Copies the short-term capital gain section of a parsed ITR-3 object into the form's grids, text
 * boxes and detail DataTables. Each land or building sale gets its own column in sprSTCGLand,
 * starting at column 4, and the sheet grows as entries arrive. The other sections fill fixed rows
 * of column 4 in sprSTCG, and the equity block also fills column 5. Nested lists become rows in
 * separate DataTables stamped with the assessee number, the AY and the Tag of the grid cell they
 * belong to. DTAA entries fill sprSTCG4 one row each, and sprSTCG4_Change and btnSTCG4_Click then
 * run with null arguments once every cell is written.
 */
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR3_25MainJson.ITRJSon;
using static BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon;
using static BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.SaleofLandBuildJson;

namespace ElveTra
{
	public partial class frmITR3_25 : Form
	{
		// JSON to Code
		private void ImportSTCGFor23(ref ITR3JSon ITR3)
		{
			// Zero-based count of land entries handled so far. The entry's sheet column is this
			// plus 4, and the Col1 link stored in its detail rows is this plus 1. For example, the
			// third entry has index 2, so it lands in column 6 with Col1 = 3.
			short stcgColIndex = default;
			// When SaleofLandBuild is absent the whole land block is skipped, and stcgColIndex
			// stays 0.
			if (Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild) == false)
			{
				foreach (SaleofLandBuildStcgTypeJson SaleofLandBuildStcgTypeNode in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild.SaleofLandBuildDtls)
				{
					// Adds one column when the target column is not yet inside the sheet. For
					// example, ColumnCount 5 and index 1 give target column 5, and 5 <= 5 grows
					// the sheet to 6. Only one column is added per pass, so this keeps pace only
					// if the sheet already has at least four columns before the first entry, since
					// the target rises by exactly one per entry.
					if (sprSTCGLand_Sheet1.ColumnCount <= (int)Math.Round(Conversion.Val(stcgColIndex + 4d)))
					{
						sprSTCGLand_Sheet1.ColumnCount = sprSTCGLand_Sheet1.ColumnCount + 1;
						// The land-sheet sizing helper is rerun after each added column.
						TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
					}

					// A date is written only when IsDate accepts it, reformatted as dd/MM/yyyy.
					// Otherwise the cell keeps whatever text it already had.
					if (Information.IsDate(SaleofLandBuildStcgTypeNode.DateofPurchase))
					{
						sprSTCGLand_Sheet1.Cells[14, (int)Math.Round(Conversion.Val(stcgColIndex + 4d))].Text = Strings.Format(Conversions.ToDate(SaleofLandBuildStcgTypeNode.DateofPurchase), "dd/MM/yyyy");
					}
					if (Information.IsDate(SaleofLandBuildStcgTypeNode.DateofSale))
					{
						sprSTCGLand_Sheet1.Cells[15, (int)Math.Round(Conversion.Val(stcgColIndex + 4d))].Text = Strings.Format(Conversions.ToDate(SaleofLandBuildStcgTypeNode.DateofSale), "dd/MM/yyyy");
					}
					// Amounts pass through Conversion.Val, which reads only the leading numeric
					// part of its input, so "12abc" gives 12. Rows 2 to 4 and 6 to 10 are filled
					// here, and row 5 is not touched.
					sprSTCGLand_Sheet1.Cells[2, (int)Math.Round(Conversion.Val(stcgColIndex + 4d))].Value = Conversion.Val(SaleofLandBuildStcgTypeNode.FullConsideration);
					sprSTCGLand_Sheet1.Cells[3, (int)Math.Round(Conversion.Val(stcgColIndex + 4d))].Value = Conversion.Val(SaleofLandBuildStcgTypeNode.PropertyValuation);
					sprSTCGLand_Sheet1.Cells[4, (int)Math.Round(Conversion.Val(stcgColIndex + 4d))].Value = Conversion.Val(SaleofLandBuildStcgTypeNode.FullConsideration50C);
					sprSTCGLand_Sheet1.Cells[6, (int)Math.Round(Conversion.Val(stcgColIndex + 4d))].Value = Conversion.Val(SaleofLandBuildStcgTypeNode.AquisitCost);
					sprSTCGLand_Sheet1.Cells[7, (int)Math.Round(Conversion.Val(stcgColIndex + 4d))].Value = Conversion.Val(SaleofLandBuildStcgTypeNode.ImproveCost);
					sprSTCGLand_Sheet1.Cells[8, (int)Math.Round(Conversion.Val(stcgColIndex + 4d))].Value = Conversion.Val(SaleofLandBuildStcgTypeNode.ExpOnTrans);
					sprSTCGLand_Sheet1.Cells[9, (int)Math.Round(Conversion.Val(stcgColIndex + 4d))].Value = Conversion.Val(SaleofLandBuildStcgTypeNode.TotalDedn);
					sprSTCGLand_Sheet1.Cells[10, (int)Math.Round(Conversion.Val(stcgColIndex + 4d))].Value = Conversion.Val(SaleofLandBuildStcgTypeNode.Balance);
					// The exemption detail rows and the row 11 button are set only when this entry
					// carries an ExemptionOrDednUs54 object. Otherwise row 11 keeps its previous
					// value and cell type.
					if (Information.IsNothing(SaleofLandBuildStcgTypeNode.ExemptionOrDednUs54) == false)
					{
						var SaleofLandBuildStcgTypeNode_ExemptionOrDednUs54 = SaleofLandBuildStcgTypeNode.ExemptionOrDednUs54;
						if (Information.IsNothing(SaleofLandBuildStcgTypeNode_ExemptionOrDednUs54.ExemptionOrDednUs54Dtls) == false)
						{
							foreach (ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson SaleofLandBuildStcgTypeNode_ExemptionOrDednUs54_ExemptionOrDednUs54DtlsNode in SaleofLandBuildStcgTypeNode_ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
							{
								// Adds one dtSTCG_LandDed row per exemption detail. The
								// Description comes from the Tag of this column's row 11 cell, and
								// Col1 ties the row back to the 1-based entry number.
								DataRow dr = dtSTCG_LandDed.NewRow();
								dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								dr["AY"] = TPITRMod1.strAY;
								dr["Description"] = RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, (int)Math.Round(Conversion.Val(stcgColIndex + 4d))].Tag);
								dr["Col1"] = stcgColIndex + 1;
								dr["Col2"] = SaleofLandBuildStcgTypeNode_ExemptionOrDednUs54_ExemptionOrDednUs54DtlsNode.ExemptionSecCode;
								dr["Col3"] = SaleofLandBuildStcgTypeNode_ExemptionOrDednUs54_ExemptionOrDednUs54DtlsNode.ExemptionAmount;
								dr["ITRType"] = "ITR-3";
								dtSTCG_LandDed.Rows.Add(dr);
							}
						}
						// Row 11 becomes a button showing "Details" when the grand total reads as
						// 0, and showing the total otherwise. The cell's Value holds the numeric
						// total in both cases.
						ButtonCellType DednCell = new ButtonCellType();
						if (Conversion.Val(SaleofLandBuildStcgTypeNode_ExemptionOrDednUs54.ExemptionGrandTotal) == 0.0)
						{
							DednCell.Text = "Details";
						}
						else
						{
							DednCell.Text = Conversions.ToString(Conversion.Val(Conversion.Val(SaleofLandBuildStcgTypeNode_ExemptionOrDednUs54.ExemptionGrandTotal)));
						}
						// Value is set before the cell type is replaced, so the numeric total
						// remains stored on the cell under the button.
						sprSTCGLand_Sheet1.Cells[11, (int)Math.Round(Conversion.Val(stcgColIndex + 4d))].Value = Conversion.Val(SaleofLandBuildStcgTypeNode_ExemptionOrDednUs54.ExemptionGrandTotal);
						sprSTCGLand_Sheet1.Cells[11, (int)Math.Round(Conversion.Val(stcgColIndex + 4d))].CellType = DednCell;
					}
					// Row 12 receives the gain for this entry, whether or not exemptions were
					// present.
					sprSTCGLand_Sheet1.Cells[12, (int)Math.Round(Conversion.Val(stcgColIndex + 4d))].Value = Conversion.Val(SaleofLandBuildStcgTypeNode.CapgainonAssets);
					// Each buyer or transfer detail becomes a dtSTCG_Land row, described by the
					// Tag of this column's row 13 cell and linked by Col1 just like the exemption
					// rows.
					if (Information.IsNothing(SaleofLandBuildStcgTypeNode.TrnsfImmblPrprty) == false)
					{
						var SaleofLandBuildStcgTypeNode_TransferPropertyType = SaleofLandBuildStcgTypeNode.TrnsfImmblPrprty;
						foreach (TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson SaleofLandBuildStcgTypeNode_TransferPropertyType_TransferPropertyTypeNode in SaleofLandBuildStcgTypeNode_TransferPropertyType.TrnsfImmblPrprtyDtls)
						{
							DataRow dr = dtSTCG_Land.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[13, (int)Math.Round(Conversion.Val(stcgColIndex + 4d))].Tag);
							dr["Col1"] = stcgColIndex + 1;
							dr["Col2"] = SaleofLandBuildStcgTypeNode_TransferPropertyType_TransferPropertyTypeNode.NameOfBuyer;
							dr["Col3"] = SaleofLandBuildStcgTypeNode_TransferPropertyType_TransferPropertyTypeNode.PANofBuyer;
							dr["Col4"] = SaleofLandBuildStcgTypeNode_TransferPropertyType_TransferPropertyTypeNode.AaadhaarOfBuyer;
							dr["Col5"] = SaleofLandBuildStcgTypeNode_TransferPropertyType_TransferPropertyTypeNode.PercentageShare;
							dr["Col6"] = SaleofLandBuildStcgTypeNode_TransferPropertyType_TransferPropertyTypeNode.Amount;
							dr["Col7"] = SaleofLandBuildStcgTypeNode_TransferPropertyType_TransferPropertyTypeNode.AddressOfProperty;
							dr["Col8"] = SaleofLandBuildStcgTypeNode_TransferPropertyType_TransferPropertyTypeNode.PinCode;
							// The state code is passed through TPITRMod1.DecodeState before
							// storage, rather than being stored raw.
							dr["Col9"] = TPITRMod1.DecodeState(SaleofLandBuildStcgTypeNode_TransferPropertyType_TransferPropertyTypeNode.StateCode);
							dr["ITRType"] = "ITR-3";
							dtSTCG_Land.Rows.Add(dr);
						}
					}
					// Advanced only after every write for the entry, so all of its cells and
					// detail rows share one column number.
					stcgColIndex = (short)(stcgColIndex + 1);
				}
			}
			// Every remaining write to sprSTCG uses column 4. The equity block and row 4 also
			// write column 5 directly.
			int colExceptOther = 4;
			if (Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg) == false)
			{
				// Slump-sale values are assigned as the raw objects, with no Val conversion,
				// unlike the land amounts.
				sprSTCG_Sheet1.Cells[1, colExceptOther].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.FullConsideration;
				sprSTCG_Sheet1.Cells[2, colExceptOther].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.NetWorthOfDivision;
				sprSTCG_Sheet1.Cells[3, colExceptOther].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.CapgainonAssets;
				// A dtSTCG_2a row is added only when FullConsideration is present. Its Description
				// comes from the Tag of row 1, column 2, not column 4.
				if (Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.FullConsideration) == false)
				{
					DataRow dr = dtSTCG_2a.NewRow();
					dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dr["AY"] = TPITRMod1.strAY;
					dr["Description"] = RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[1, 2].Tag);
					dr["Col1"] = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.FMV11UAEii;
					dr["Col2"] = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.FMV11UAEiii;
					dr["ITRType"] = "ITR-3";
					dtSTCG_2a.Rows.Add(dr);
				}
			}
			// Only the first equity node is used, because the loop ends with a break after one
			// pass.
			if (Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT) == false)
			{
				foreach (EquityMFonSTTJson MFonSTTNode in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT)
				{
					// Grows the sheet by one row when the list count reaches RowCount - 1. For
					// example, Count 1 and RowCount 2 give 1 >= 1, so RowCount becomes 3. Because
					// of the break, this check runs at most once.
					if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT.Count >= sprSTCG_Sheet1.RowCount - 1)
					{
						sprSTCG_Sheet1.RowCount = sprSTCG_Sheet1.RowCount + 1;
					}
					// Row 4 of columns 4 and 5 gets a section label only for the two exact codes
					// matched here. Any other code leaves row 4 as it was.
					if (Operators.CompareString(MFonSTTNode.MFSectionCode, "1A", false) == 0)
					{
						sprSTCG_Sheet1.Cells[4, colExceptOther].Text = "111A (For Others)";
						sprSTCG_Sheet1.Cells[4, 5].Text = "111A (For Others)";
					}
					else if (Operators.CompareString(MFonSTTNode.MFSectionCode, "5AD1biip", false) == 0)
					{
						sprSTCG_Sheet1.Cells[4, colExceptOther].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
						sprSTCG_Sheet1.Cells[4, 5].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
					}
					// Column 4 takes the EquityMFonSTTDtls_BE figures and column 5 takes the
					// EquityMFonSTTDtls figures, both written to rows 5 and 7 to 13. Row 6 is not
					// written.
					sprSTCG_Sheet1.Cells[5, colExceptOther].Text = Conversions.ToString(MFonSTTNode.EquityMFonSTTDtls_BE.FullConsideration);
					sprSTCG_Sheet1.Cells[7, colExceptOther].Text = Conversions.ToString(MFonSTTNode.EquityMFonSTTDtls_BE.DeductSec48.AquisitCost);
					sprSTCG_Sheet1.Cells[8, colExceptOther].Text = Conversions.ToString(MFonSTTNode.EquityMFonSTTDtls_BE.DeductSec48.ImproveCost);
					sprSTCG_Sheet1.Cells[9, colExceptOther].Text = Conversions.ToString(MFonSTTNode.EquityMFonSTTDtls_BE.DeductSec48.ExpOnTrans);
					sprSTCG_Sheet1.Cells[10, colExceptOther].Text = Conversions.ToString(MFonSTTNode.EquityMFonSTTDtls_BE.DeductSec48.TotalDedn);
					sprSTCG_Sheet1.Cells[11, colExceptOther].Text = Conversions.ToString(MFonSTTNode.EquityMFonSTTDtls_BE.BalanceCG);
					sprSTCG_Sheet1.Cells[12, colExceptOther].Text = Conversions.ToString(MFonSTTNode.EquityMFonSTTDtls_BE.LossSec94of7Or94of8);
					sprSTCG_Sheet1.Cells[13, colExceptOther].Text = Conversions.ToString(MFonSTTNode.EquityMFonSTTDtls_BE.CapgainonAssets);
					sprSTCG_Sheet1.Cells[5, 5].Text = Conversions.ToString(MFonSTTNode.EquityMFonSTTDtls.FullConsideration);
					sprSTCG_Sheet1.Cells[7, 5].Text = Conversions.ToString(MFonSTTNode.EquityMFonSTTDtls.DeductSec48.AquisitCost);
					sprSTCG_Sheet1.Cells[8, 5].Text = Conversions.ToString(MFonSTTNode.EquityMFonSTTDtls.DeductSec48.ImproveCost);
					sprSTCG_Sheet1.Cells[9, 5].Text = Conversions.ToString(MFonSTTNode.EquityMFonSTTDtls.DeductSec48.ExpOnTrans);
					sprSTCG_Sheet1.Cells[10, 5].Text = Conversions.ToString(MFonSTTNode.EquityMFonSTTDtls.DeductSec48.TotalDedn);
					sprSTCG_Sheet1.Cells[11, 5].Text = Conversions.ToString(MFonSTTNode.EquityMFonSTTDtls.BalanceCG);
					sprSTCG_Sheet1.Cells[12, 5].Text = Conversions.ToString(MFonSTTNode.EquityMFonSTTDtls.LossSec94of7Or94of8);
					sprSTCG_Sheet1.Cells[13, 5].Text = Conversions.ToString(MFonSTTNode.EquityMFonSTTDtls.CapgainonAssets);
					break;
				}
			}
			// The four NRI figures go to rows 15 to 18 only when that object exists.
			if (Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl) == false)
			{
				sprSTCG_Sheet1.Cells[15, colExceptOther].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaid;
				sprSTCG_Sheet1.Cells[16, colExceptOther].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaidTransferBE;
				sprSTCG_Sheet1.Cells[17, colExceptOther].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaidTransferAE;
				sprSTCG_Sheet1.Cells[18, colExceptOther].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTNotPaid;
			}
			// The NRISecur115AD figures fill rows 21 to 25 and 27 to 33 as text. Row 26 is not
			// written.
			sprSTCG_Sheet1.Cells[21, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdRecvUnqshr);
			sprSTCG_Sheet1.Cells[22, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FairMrktValueUnqshr);
			sprSTCG_Sheet1.Cells[23, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdSec50CA);
			sprSTCG_Sheet1.Cells[24, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdOthUnqshr);
			sprSTCG_Sheet1.Cells[25, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullConsideration);
			sprSTCG_Sheet1.Cells[27, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.AquisitCost);
			sprSTCG_Sheet1.Cells[28, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ImproveCost);
			sprSTCG_Sheet1.Cells[29, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ExpOnTrans);
			sprSTCG_Sheet1.Cells[30, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.TotalDedn);
			sprSTCG_Sheet1.Cells[31, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.BalanceCG);
			sprSTCG_Sheet1.Cells[32, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.LossSec94of7Or94of8);
			sprSTCG_Sheet1.Cells[33, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.CapgainonAssets);
			// The other-asset figures fill rows 36 to 40 and 42 to 48. Row 48 receives
			// DeemedStcgOnAssets, and the gain itself goes to row 50 further down.
			sprSTCG_Sheet1.Cells[36, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdRecvUnqshr);
			sprSTCG_Sheet1.Cells[37, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FairMrktValueUnqshr);
			sprSTCG_Sheet1.Cells[38, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdSec50CA);
			sprSTCG_Sheet1.Cells[39, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdOthUnqshr);
			sprSTCG_Sheet1.Cells[40, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullConsideration);
			sprSTCG_Sheet1.Cells[42, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.AquisitCost);
			sprSTCG_Sheet1.Cells[43, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ImproveCost);
			sprSTCG_Sheet1.Cells[44, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ExpOnTrans);
			sprSTCG_Sheet1.Cells[45, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.TotalDedn);
			sprSTCG_Sheet1.Cells[46, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.BalanceCG);
			sprSTCG_Sheet1.Cells[47, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.LossSec94of7Or94of8);
			sprSTCG_Sheet1.Cells[48, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeemedStcgOnAssets);
			if (Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54) == false)
			{
				if (Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls) == false)
				{
					// Adds one dtSTCG_6FDed row per exemption detail. There is only one column
					// here, so there is no column link, and Col1 and Col2 hold the section code
					// and amount.
					foreach (ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson OthExemptDtlNode in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
					{
						DataRow dr = dtSTCG_6FDed.NewRow();
						dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						dr["AY"] = TPITRMod1.strAY;
						dr["Description"] = RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[49, colExceptOther].Tag);
						dr["Col1"] = OthExemptDtlNode.ExemptionSecCode;
						dr["Col2"] = OthExemptDtlNode.ExemptionAmount;
						dr["ITRType"] = "ITR-3";
						dtSTCG_6FDed.Rows.Add(dr);
					}
				}
				// This is the same button rule as land row 11, applied to row 49: "Details" for a
				// zero total, otherwise the total. The numeric total is stored as Value.
				ButtonCellType DednCell = new ButtonCellType();
				if (Conversion.Val(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal) == 0.0)
				{
					DednCell.Text = "Details";
				}
				else
				{
					DednCell.Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal));
				}
				sprSTCG_Sheet1.Cells[49, colExceptOther].Value = Conversion.Val(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);
				sprSTCG_Sheet1.Cells[49, colExceptOther].CellType = DednCell;
			}
			sprSTCG_Sheet1.Cells[50, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.CapgainonAssets);
			// "Y" shows "Yes" and "N" shows "No". Any other value, including a missing flag, shows
			// "NA". The comparison is case-sensitive, so "y" also gives "NA".
			if (Operators.CompareString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag, "Y", false) == 0)
			{
				sprSTCG_Sheet1.Cells[51, colExceptOther].Text = "Yes";
			}
			else if (Operators.CompareString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag, "N", false) == 0)
			{
				sprSTCG_Sheet1.Cells[51, colExceptOther].Text = "No";
			}
			else
			{
				sprSTCG_Sheet1.Cells[51, colExceptOther].Text = "NA";
			}
			if (Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg) == false)
			{
				// Sums the Val of AmtUnutilized over every detail while the rows are added. For
				// example, amounts of 1500 and 2500 give 4000, which is shown on the row 52 button
				// and stored as its Value.
				double totalUnutilizedStGain = 0;
				foreach (UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson UnUtilizedDtlNode in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg.UnutilizedCgPrvYrDtls)
				{
					DataRow dr = dtSTCG_DeemedCG.NewRow();
					dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dr["AY"] = TPITRMod1.strAY;
					dr["Description"] = RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[52, colExceptOther].Tag);
					dr["Col1"] = UnUtilizedDtlNode.PrvYrInWhichAsstTrnsfrd;
					dr["Col2"] = UnUtilizedDtlNode.SectionClmd;
					dr["Col3"] = UnUtilizedDtlNode.YrInWhichAssetAcq;
					dr["Col4"] = Conversion.Val(UnUtilizedDtlNode.AmtUtilized);
					dr["Col5"] = Conversion.Val(UnUtilizedDtlNode.AmtUnutilized);
					// Only the unutilized amount feeds the total. The utilized amount is stored in
					// Col4 but never summed.
					totalUnutilizedStGain += Conversion.Val(UnUtilizedDtlNode.AmtUnutilized);
					dr["ITRType"] = "ITR-3";
					dtSTCG_DeemedCG.Rows.Add(dr);
				}
				ButtonCellType UnutilizeCell = new ButtonCellType();
				// With a zero total the button shows "Details" and no Value is assigned, so row 52
				// keeps any earlier Value.
				if (totalUnutilizedStGain != 0.0)
				{
					UnutilizeCell.Text = Conversions.ToString(totalUnutilizedStGain);
					sprSTCG_Sheet1.Cells[52, colExceptOther].Value = totalUnutilizedStGain;
					sprSTCG_Sheet1.Cells[52, colExceptOther].CellType = UnutilizeCell;
				}
				else
				{
					UnutilizeCell.Text = "Details";
					sprSTCG_Sheet1.Cells[52, colExceptOther].CellType = UnutilizeCell;
				}
			}
			// The deemed-gain and pass-through figures fill rows 53 to 59 as text, one field per
			// row.
			sprSTCG_Sheet1.Cells[53, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.AmtDeemedStcg);
			sprSTCG_Sheet1.Cells[54, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtDeemedStcg);
			sprSTCG_Sheet1.Cells[55, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG);
			sprSTCG_Sheet1.Cells[56, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG15Per);
			sprSTCG_Sheet1.Cells[57, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG20Per);
			sprSTCG_Sheet1.Cells[58, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG30Per);
			sprSTCG_Sheet1.Cells[59, colExceptOther].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCGAppRate);
			// Zero-based sprSTCG4 row for the next DTAA detail. It is incremented once per detail.
			short DTAARow = 0;
			if (Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA) == false)
			{
				foreach (NRICgDTAAJson.NRIDTAADtlsJson NRIDTAADtlsNode in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls)
				{
					// Compares the total count, not DTAARow, with RowCount - 1, so rows can be
					// added on several passes. For example, Count 3 and RowCount 2 give RowCount
					// 3, then 4, then 5 over the three passes, which covers rows 0 to 2.
					if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls.Count >= sprSTCG4_Sheet1.RowCount - 1)
					{
						sprSTCG4_Sheet1.RowCount = sprSTCG4_Sheet1.RowCount + 1;
					}
					sprSTCG4_Sheet1.Cells[(int)DTAARow, 0].Text = Conversions.ToString(NRIDTAADtlsNode.DTAAamt);
					sprSTCG4_Sheet1.Cells[(int)DTAARow, 1].Text = NRIDTAADtlsNode.ItemNoincl;
					sprSTCG4_Sheet1.Cells[(int)DTAARow, 2].Text = NRIDTAADtlsNode.CountryName;
					sprSTCG4_Sheet1.Cells[(int)DTAARow, 3].Text = NRIDTAADtlsNode.CountryCodeExcludingIndia;
					sprSTCG4_Sheet1.Cells[(int)DTAARow, 4].Text = NRIDTAADtlsNode.DTAAarticle;
					sprSTCG4_Sheet1.Cells[(int)DTAARow, 5].Text = Conversions.ToString(NRIDTAADtlsNode.RateAsPerTreaty);
					// The result is "Yes" only for an exact "Y". Every other flag value gives the
					// literal "N".
					sprSTCG4_Sheet1.Cells[(int)DTAARow, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(NRIDTAADtlsNode.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "N"));
					sprSTCG4_Sheet1.Cells[(int)DTAARow, 7].Text = NRIDTAADtlsNode.SecITAct;
					sprSTCG4_Sheet1.Cells[(int)DTAARow, 8].Text = Conversions.ToString(NRIDTAADtlsNode.RateAsPerITAct);
					sprSTCG4_Sheet1.Cells[(int)DTAARow, 9].Text = Conversions.ToString(NRIDTAADtlsNode.ApplicableRate);
					DTAARow = (short)(DTAARow + 1);
				}
			}
			// These three totals go into text boxes instead of grid cells.
			txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtNotTaxUsDTAAStcg);
			txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtTaxUsDTAAStcg);
			txtTotalCGSTCG.Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.TotalSTCG);
			// Buyback losses are written only when that object exists. Its total in row 61 is set
			// even when the detail list is missing.
			if (Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares) == false)
			{
				if (Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls) == false)
				{
					foreach (CapitalLossBuyBackSharesJson.CapitalLossBuyBackSharesDtlsJson CapitalLossBuyBackSharesDtlsNode in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls)
					{
						// Each rate code has its own row: "STL20" goes to row 62, "STL30" to row
						// 63 and "STLAR" to row 64. Other codes are ignored, and a repeated code
						// overwrites the earlier amount.
						if (Operators.CompareString(CapitalLossBuyBackSharesDtlsNode.Rate, "STL20", false) == 0)
						{
							sprSTCG_Sheet1.Cells[62, colExceptOther].Value = CapitalLossBuyBackSharesDtlsNode.Amount;
						}
						if (Operators.CompareString(CapitalLossBuyBackSharesDtlsNode.Rate, "STL30", false) == 0)
						{
							sprSTCG_Sheet1.Cells[63, colExceptOther].Value = CapitalLossBuyBackSharesDtlsNode.Amount;
						}
						if (Operators.CompareString(CapitalLossBuyBackSharesDtlsNode.Rate, "STLAR", false) == 0)
						{
							sprSTCG_Sheet1.Cells[64, colExceptOther].Value = CapitalLossBuyBackSharesDtlsNode.Amount;
						}
					}
				}
				sprSTCG_Sheet1.Cells[61, colExceptOther].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
			}
			// These run last, with null sender and arguments, so both handlers see the fully
			// loaded sheets. The change handler runs before the click handler.
			sprSTCG4_Change(null, null);
			btnSTCG4_Click(null, null);
		}
	}
}
