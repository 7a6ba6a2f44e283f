/*
 * Copies the short-term capital gain part of a parsed ITR-7 JSON return into this form's
 * spreadsheet grids, text boxes and detail DataTables. ImportSTCG handles land and building sales
 * first, giving each sale its own column in the land grid, starting at column 4. It then fills
 * fixed rows of column 4 in the main STCG grid, writes treaty rows into a separate grid, and ends
 * with buy-back losses and three total text boxes. Nested lists become DataRows stamped with
 * TPITRMod1.intAssesseeNo, TPITRMod1.strAY and "ITR-7", with Description copied from the Tag of
 * the grid cell they belong to. Cells that have detail rows get a button that shows either the
 * total or "Details".
 */
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra;

public partial class frmITR7_26 : Form
{

	/// <summary>
	/// The return is only read here, although it is passed by ref. ShortTermCapGain, NRISecur115AD,
	/// SaleOnOtherAssets and their DeductSec48 objects are used without null checks, so the return
	/// must contain them or a NullReferenceException is thrown part-way through, after some cells
	/// have already been filled.
	/// </summary>
	private void ImportSTCG(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
	{
		// Zero-based index of the current land sale. The grid column is num + 4, and Col1 of the
		// detail rows stores num + 1 as a one-based sale number. For example, the third sale has
		// num = 2, is written to column 6 and tags its rows with Col1 = 3.
		short num = 0;
		if (ITR7.ScheduleCG.ShortTermCapGain.SaleofLandBuild != null)
		{
			// Only SaleofLandBuild is checked for null here; its SaleofLandBuildDtls list is
			// enumerated directly.
			foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCGJson.SaleofLandBuildJson.SaleofLandBuildStcgTypeJson saleofLandBuildDtl in ITR7.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
			{
				// Adds one column when the sale's column does not exist yet, then reapplies the
				// land column widths. With ColumnCount 5, the second sale (num = 1) needs column
				// 5, so 5 >= 5 grows the grid to 6. One column per pass is enough because num
				// rises by one each pass.
				if ((int)checked(num + 4) >= sprSTCGLand_Sheet1.ColumnCount)
				{
					FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet = sprSTCGLand_Sheet1;
					FarPoint.Win.Spread.SheetView sheetView = sprSTCGLand_Sheet;
					sprSTCGLand_Sheet.ColumnCount = checked(sheetView.ColumnCount + 1);
					TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
				}
				// A date is written as dd/MM/yyyy text only when it parses as a date; otherwise
				// the cell keeps whatever it already held.
				if (Information.IsDate(saleofLandBuildDtl.DateofPurchase))
				{
					sprSTCGLand_Sheet1.Cells[14, checked((int)num + 4)].Text = Strings.Format(Conversions.ToDate(saleofLandBuildDtl.DateofPurchase), "dd/MM/yyyy");
				}
				if (Information.IsDate(saleofLandBuildDtl.DateofSale))
				{
					sprSTCGLand_Sheet1.Cells[15, checked((int)num + 4)].Text = Strings.Format(Conversions.ToDate(saleofLandBuildDtl.DateofSale), "dd/MM/yyyy");
				}
				// Conversion.Val turns a null or non-numeric string into 0, so amounts that are
				// missing appear as 0 rather than blank. Rows 11 and 13 are filled separately
				// below, and row 5 is not written.
				sprSTCGLand_Sheet1.Cells[2, checked((int)num + 4)].Value = Conversion.Val(saleofLandBuildDtl.FullConsideration);
				sprSTCGLand_Sheet1.Cells[3, checked((int)num + 4)].Value = Conversion.Val(saleofLandBuildDtl.PropertyValuation);
				sprSTCGLand_Sheet1.Cells[4, checked((int)num + 4)].Value = Conversion.Val(saleofLandBuildDtl.FullConsideration50C);
				sprSTCGLand_Sheet1.Cells[6, checked((int)num + 4)].Value = Conversion.Val(saleofLandBuildDtl.AquisitCost);
				sprSTCGLand_Sheet1.Cells[7, checked((int)num + 4)].Value = Conversion.Val(saleofLandBuildDtl.ImproveCost);
				sprSTCGLand_Sheet1.Cells[8, checked((int)num + 4)].Value = Conversion.Val(saleofLandBuildDtl.ExpOnTrans);
				sprSTCGLand_Sheet1.Cells[9, checked((int)num + 4)].Value = Conversion.Val(saleofLandBuildDtl.TotalDedn);
				sprSTCGLand_Sheet1.Cells[10, checked((int)num + 4)].Value = Conversion.Val(saleofLandBuildDtl.Balance);
				// Section 54-style exemptions for this sale go to dtSTCG_LandDed, and their grand
				// total goes into a button cell in row 11.
				if (saleofLandBuildDtl.ExemptionOrDednUs54 != null)
				{
					if (saleofLandBuildDtl.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls != null)
					{
						foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCGJson.ExemptionOrDednUs54Json.ExemptionOrDednUs54DtlsJson exemptionOrDednUs54Dtl in saleofLandBuildDtl.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
						{
							DataRow dataRow = dtSTCG_LandDed.NewRow();
							dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dataRow["AY"] = TPITRMod1.strAY;
							// The row-11 Tag together with Col1 (the sale number) ties each detail
							// row to the exact button cell of its sale.
							dataRow["Description"] = sprSTCGLand_Sheet1.Cells[11, checked((int)num + 4)].Tag;
							dataRow["Col1"] = (int)checked(num + 1);
							dataRow["Col2"] = exemptionOrDednUs54Dtl.ExemptionSecCode;
							dataRow["Col3"] = exemptionOrDednUs54Dtl.ExemptionAmount;
							dataRow["ITRType"] = "ITR-7";
							dtSTCG_LandDed.Rows.Add(dataRow);
						}
					}
					// When the grand total is zero or unparsable, the button reads "Details";
					// otherwise it shows the number. The cell Value is set to the total in both
					// cases.
					FarPoint.Win.Spread.CellType.ButtonCellType buttonCellType = new FarPoint.Win.Spread.CellType.ButtonCellType();
					if (Conversion.Val(saleofLandBuildDtl.ExemptionOrDednUs54.ExemptionGrandTotal) == 0.0)
					{
						buttonCellType.Text = "Details";
					}
					else
					{
						buttonCellType.Text = Conversions.ToString(Conversion.Val(Conversion.Val(saleofLandBuildDtl.ExemptionOrDednUs54.ExemptionGrandTotal)));
					}
					sprSTCGLand_Sheet1.Cells[11, checked((int)num + 4)].Value = Conversion.Val(saleofLandBuildDtl.ExemptionOrDednUs54.ExemptionGrandTotal);
					sprSTCGLand_Sheet1.Cells[11, checked((int)num + 4)].CellType = buttonCellType;
				}
				sprSTCGLand_Sheet1.Cells[12, checked((int)num + 4)].Value = Conversion.Val(saleofLandBuildDtl.CapgainonAssets);
				// Buyer details for the transferred property go to dtSTCG_Land under the row-13
				// Tag. The TrnsfImmblPrprtyDtls list itself is not null-checked.
				if (saleofLandBuildDtl.TrnsfImmblPrprty != null)
				{
					foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCGJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson trnsfImmblPrprtyDtl in saleofLandBuildDtl.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
					{
						DataRow dataRow = dtSTCG_Land.NewRow();
						dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						dataRow["AY"] = TPITRMod1.strAY;
						dataRow["Description"] = sprSTCGLand_Sheet1.Cells[13, checked((int)num + 4)].Tag;
						dataRow["Col1"] = (int)checked(num + 1);
						dataRow["Col2"] = trnsfImmblPrprtyDtl.NameOfBuyer;
						dataRow["Col3"] = trnsfImmblPrprtyDtl.PANofBuyer;
						dataRow["Col4"] = trnsfImmblPrprtyDtl.AaadhaarOfBuyer;
						dataRow["Col5"] = trnsfImmblPrprtyDtl.PercentageShare;
						dataRow["Col6"] = trnsfImmblPrprtyDtl.Amount;
						dataRow["Col7"] = trnsfImmblPrprtyDtl.AddressOfProperty;
						dataRow["Col8"] = trnsfImmblPrprtyDtl.PinCode;
						// The state code is passed through TPITRMod1.DecodeState before it is
						// stored, rather than being stored as received.
						dataRow["Col9"] = TPITRMod1.DecodeState(trnsfImmblPrprtyDtl.StateCode);
						dataRow["ITRType"] = "ITR-7";
						dtSTCG_Land.Rows.Add(dataRow);
					}
				}
				// The increment is checked, so a count beyond short.MaxValue would throw
				// OverflowException instead of wrapping to a negative column.
				checked
				{
					num++;
				}
			}
		}
		// Column 4 of the main STCG grid holds every single-valued field from here on.
		int num2 = 4;
		if (ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg != null)
		{
			// These three values are assigned as they are, without Val, so the cell receives the
			// JSON property value unchanged.
			sprSTCG_Sheet1.Cells[1, num2].Value = ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration;
			sprSTCG_Sheet1.Cells[2, num2].Value = ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.NetWorthOfDivision;
			sprSTCG_Sheet1.Cells[3, num2].Value = ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.CapgainonAssets;
			// A 2a detail row is added only when FullConsideration is present. Its Description is
			// taken from the Tag of cell [1, 2], not from column num2.
			if (ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration != null)
			{
				DataRow dataRow = dtSTCG_2a.NewRow();
				dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dataRow["AY"] = TPITRMod1.strAY;
				dataRow["Description"] = sprSTCG_Sheet1.Cells[1, 2].Tag;
				dataRow["Col1"] = ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEii;
				dataRow["Col2"] = ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEiii;
				dataRow["ITRType"] = "ITR-7";
				dtSTCG_2a.Rows.Add(dataRow);
			}
		}
		// Only the first entry is imported, because the loop body ends with break.
		if (ITR7.ScheduleCG.ShortTermCapGain.EquityMFonSTT != null)
		{
			foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCGJson.ShortTermCapGainJson.EquityMFonSTTJson equityMFonSTTJson in ITR7.ScheduleCG.ShortTermCapGain.EquityMFonSTT)
			{
				// Grows the grid by at most one row, and only when the list has at least RowCount
				// - 1 entries.
				if (ITR7.ScheduleCG.ShortTermCapGain.EquityMFonSTT.Count >= checked(sprSTCG_Sheet1.RowCount - 1))
				{
					FarPoint.Win.Spread.SheetView sprSTCG_Sheet = sprSTCG_Sheet1;
					FarPoint.Win.Spread.SheetView sheetView = sprSTCG_Sheet;
					sprSTCG_Sheet.RowCount = checked(sheetView.RowCount + 1);
				}
				// The comparison is binary and case-sensitive. Section codes other than these two
				// leave row 4 unchanged.
				if (Operators.CompareString(equityMFonSTTJson.MFSectionCode, "1A", TextCompare: false) == 0)
				{
					sprSTCG_Sheet1.Cells[4, num2].Text = "111A (For Others)";
				}
				else if (Operators.CompareString(equityMFonSTTJson.MFSectionCode, "5AD1biip", TextCompare: false) == 0)
				{
					sprSTCG_Sheet1.Cells[4, num2].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
				}
				// EquityMFonSTTDtls and its DeductSec48 are dereferenced without null checks.
				// Conversions.ToString turns null into an empty string.
				sprSTCG_Sheet1.Cells[5, num2].Text = Conversions.ToString(equityMFonSTTJson.EquityMFonSTTDtls.FullConsideration);
				sprSTCG_Sheet1.Cells[7, num2].Text = Conversions.ToString(equityMFonSTTJson.EquityMFonSTTDtls.DeductSec48.AquisitCost);
				sprSTCG_Sheet1.Cells[8, num2].Text = Conversions.ToString(equityMFonSTTJson.EquityMFonSTTDtls.DeductSec48.ImproveCost);
				sprSTCG_Sheet1.Cells[9, num2].Text = Conversions.ToString(equityMFonSTTJson.EquityMFonSTTDtls.DeductSec48.ExpOnTrans);
				sprSTCG_Sheet1.Cells[10, num2].Text = Conversions.ToString(equityMFonSTTJson.EquityMFonSTTDtls.DeductSec48.TotalDedn);
				sprSTCG_Sheet1.Cells[11, num2].Text = Conversions.ToString(equityMFonSTTJson.EquityMFonSTTDtls.BalanceCG);
				sprSTCG_Sheet1.Cells[12, num2].Text = Conversions.ToString(equityMFonSTTJson.EquityMFonSTTDtls.LossSec94of7Or94of8);
				sprSTCG_Sheet1.Cells[13, num2].Text = Conversions.ToString(equityMFonSTTJson.EquityMFonSTTDtls.CapgainonAssets);
				break;
			}
		}
		// The two NRI amounts go to rows 15 and 18, and the rows between them are left alone.
		if (ITR7.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl != null)
		{
			sprSTCG_Sheet1.Cells[15, num2].Value = ITR7.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaid;
			sprSTCG_Sheet1.Cells[18, num2].Value = ITR7.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTNotPaid;
		}
		// The 115AD block fills rows 21 to 33, skipping row 26.
		sprSTCG_Sheet1.Cells[21, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdRecvUnqshr);
		sprSTCG_Sheet1.Cells[22, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.FairMrktValueUnqshr);
		sprSTCG_Sheet1.Cells[23, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdSec50CA);
		sprSTCG_Sheet1.Cells[24, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdOthUnqshr);
		sprSTCG_Sheet1.Cells[25, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullConsideration);
		sprSTCG_Sheet1.Cells[27, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.AquisitCost);
		sprSTCG_Sheet1.Cells[28, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ImproveCost);
		sprSTCG_Sheet1.Cells[29, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ExpOnTrans);
		sprSTCG_Sheet1.Cells[30, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.TotalDedn);
		sprSTCG_Sheet1.Cells[31, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.BalanceCG);
		sprSTCG_Sheet1.Cells[32, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.LossSec94of7Or94of8);
		sprSTCG_Sheet1.Cells[33, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.CapgainonAssets);
		// The other-assets block fills rows 36 to 48, skipping row 41. Its exemption button is in
		// row 49 and its gain is in row 50.
		sprSTCG_Sheet1.Cells[36, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdRecvUnqshr);
		sprSTCG_Sheet1.Cells[37, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FairMrktValueUnqshr);
		sprSTCG_Sheet1.Cells[38, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdSec50CA);
		sprSTCG_Sheet1.Cells[39, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdOthUnqshr);
		sprSTCG_Sheet1.Cells[40, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullConsideration);
		sprSTCG_Sheet1.Cells[42, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.AquisitCost);
		sprSTCG_Sheet1.Cells[43, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ImproveCost);
		sprSTCG_Sheet1.Cells[44, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ExpOnTrans);
		sprSTCG_Sheet1.Cells[45, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.TotalDedn);
		sprSTCG_Sheet1.Cells[46, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.BalanceCG);
		sprSTCG_Sheet1.Cells[47, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.LossSec94of7Or94of8);
		sprSTCG_Sheet1.Cells[48, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeemedSTCGDeprAsset);
		// Unlike the land rows, these exemption rows carry no sale number, because this block
		// occurs only once. Col1 therefore holds the section code.
		if (ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54 != null)
		{
			if (ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls != null)
			{
				foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCGJson.ExemptionOrDednUs54Json.ExemptionOrDednUs54DtlsJson exemptionOrDednUs54Dtl in ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
				{
					DataRow dataRow = dtSTCG_6FDed.NewRow();
					dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["Description"] = sprSTCG_Sheet1.Cells[49, num2].Tag;
					dataRow["Col1"] = exemptionOrDednUs54Dtl.ExemptionSecCode;
					dataRow["Col2"] = exemptionOrDednUs54Dtl.ExemptionAmount;
					dataRow["ITRType"] = "ITR-7";
					dtSTCG_6FDed.Rows.Add(dataRow);
				}
			}
			FarPoint.Win.Spread.CellType.ButtonCellType buttonCellType = new FarPoint.Win.Spread.CellType.ButtonCellType();
			if (Conversion.Val(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal) == 0.0)
			{
				buttonCellType.Text = "Details";
			}
			else
			{
				buttonCellType.Text = Conversions.ToString(Conversion.Val(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal));
			}
			sprSTCG_Sheet1.Cells[49, num2].Value = Conversion.Val(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);
			sprSTCG_Sheet1.Cells[49, num2].CellType = buttonCellType;
		}
		sprSTCG_Sheet1.Cells[50, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.CapgainonAssets);
		// The flag maps "Y" to "Yes" and "N" to "No". Any other value, including null or lower
		// case, shows "NA".
		if (Operators.CompareString(ITR7.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag, "Y", TextCompare: false) == 0)
		{
			sprSTCG_Sheet1.Cells[51, num2].Text = "Yes";
		}
		else if (Operators.CompareString(ITR7.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag, "N", TextCompare: false) == 0)
		{
			sprSTCG_Sheet1.Cells[51, num2].Text = "No";
		}
		else
		{
			sprSTCG_Sheet1.Cells[51, num2].Text = "NA";
		}
		// Imports the previous-year unutilized gain rows and adds up their unutilized amounts for
		// the row-52 button. UnutilizedCgPrvYrDtls is not null-checked.
		if (ITR7.ScheduleCG.ShortTermCapGain.UnutilizedCg != null)
		{
			// Running total of AmtUnutilized. For example, rows of 1000 and 500 give 1500, which
			// becomes both the button text and the cell Value.
			double num3 = 0.0;
			foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCGJson.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson unutilizedCgPrvYrDtl in ITR7.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)
			{
				DataRow dataRow = dtSTCG_DeemedCG.NewRow();
				dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dataRow["AY"] = TPITRMod1.strAY;
				dataRow["Description"] = sprSTCG_Sheet1.Cells[52, num2].Tag;
				dataRow["Col1"] = unutilizedCgPrvYrDtl.PrvYrInWhichAsstTrnsfrd;
				dataRow["Col2"] = unutilizedCgPrvYrDtl.SectionClmd;
				dataRow["Col3"] = unutilizedCgPrvYrDtl.YrInWhichAssetAcq;
				dataRow["Col4"] = Conversion.Val(unutilizedCgPrvYrDtl.AmtUtilized);
				dataRow["Col5"] = Conversion.Val(unutilizedCgPrvYrDtl.AmtUnutilized);
				num3 += Conversion.Val(unutilizedCgPrvYrDtl.AmtUnutilized);
				dataRow["ITRType"] = "ITR-7";
				dtSTCG_DeemedCG.Rows.Add(dataRow);
			}
			FarPoint.Win.Spread.CellType.ButtonCellType buttonCellType = new FarPoint.Win.Spread.CellType.ButtonCellType();
			// When the total is zero, the cell gets a "Details" button but its Value is not
			// changed.
			if (num3 != 0.0)
			{
				buttonCellType.Text = Conversions.ToString(num3);
				sprSTCG_Sheet1.Cells[52, num2].Value = num3;
				sprSTCG_Sheet1.Cells[52, num2].CellType = buttonCellType;
			}
			else
			{
				buttonCellType.Text = "Details";
				sprSTCG_Sheet1.Cells[52, num2].CellType = buttonCellType;
			}
		}
		// The pass-through amounts fill rows 55 to 59, skipping row 56.
		sprSTCG_Sheet1.Cells[53, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.AmtDeemedStcg);
		sprSTCG_Sheet1.Cells[54, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.TotalAmtDeemedStcg);
		sprSTCG_Sheet1.Cells[55, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG);
		sprSTCG_Sheet1.Cells[57, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG20Per);
		sprSTCG_Sheet1.Cells[58, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG30Per);
		sprSTCG_Sheet1.Cells[59, num2].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCGAppRate);
		// Zero-based row index in the treaty grid sprSTCG4. Each DTAA entry takes one row, written
		// to columns 0 to 9.
		short num4 = 0;
		if (ITR7.ScheduleCG.ShortTermCapGain.NRICgDTAA != null)
		{
			foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCGJson.NRICgDTAAJson.NRIDTAADtlsJson nRIDTAADtl in ITR7.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls)
			{
				// The list count is fixed while RowCount grows, so the grid can gain a row on
				// several passes. For example, with 3 entries and RowCount 2, the passes give 3,
				// then 4, then 5 rows.
				if (ITR7.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= checked(sprSTCG4_Sheet1.RowCount - 1))
				{
					FarPoint.Win.Spread.SheetView sprSTCG_Sheet = sprSTCG4_Sheet1;
					FarPoint.Win.Spread.SheetView sheetView = sprSTCG_Sheet;
					sprSTCG_Sheet.RowCount = checked(sheetView.RowCount + 1);
				}
				sprSTCG4_Sheet1.Cells[(int)num4, 0].Text = Conversions.ToString(nRIDTAADtl.DTAAamt);
				sprSTCG4_Sheet1.Cells[(int)num4, 1].Text = nRIDTAADtl.ItemNoincl;
				sprSTCG4_Sheet1.Cells[(int)num4, 2].Text = nRIDTAADtl.CountryName;
				sprSTCG4_Sheet1.Cells[(int)num4, 3].Text = nRIDTAADtl.CountryCodeExcludingIndia;
				sprSTCG4_Sheet1.Cells[(int)num4, 4].Text = nRIDTAADtl.DTAAarticle;
				sprSTCG4_Sheet1.Cells[(int)num4, 5].Text = Conversions.ToString(nRIDTAADtl.RateAsPerTreaty);
				// "Y" is shown as "Yes"; every other value, including null, is shown as "N".
				sprSTCG4_Sheet1.Cells[(int)num4, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(nRIDTAADtl.TaxRescertifiedFlag, "Y", TextCompare: false) == 0, "Yes", "N"));
				sprSTCG4_Sheet1.Cells[(int)num4, 7].Text = nRIDTAADtl.SecITAct;
				sprSTCG4_Sheet1.Cells[(int)num4, 8].Text = Conversions.ToString(nRIDTAADtl.RateAsPerITAct);
				sprSTCG4_Sheet1.Cells[(int)num4, 9].Text = Conversions.ToString(nRIDTAADtl.ApplicableRate);
				checked
				{
					num4 = (short)(num4 + 1);
				}
			}
		}
		// Buy-back capital losses are placed by rate code: STL20 in row 62, STL30 in row 63 and
		// STLAR in row 64. Unknown codes are ignored, and a repeated code overwrites the earlier
		// amount.
		if (ITR7.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares != null)
		{
			if (ITR7.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls != null)
			{
				foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCGJson.ShortTermCapGainJson.CapitalLossBuyBackSharesDtlsJson capitalLossBuyBackSharesDtl in ITR7.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls)
				{
					if (Operators.CompareString(capitalLossBuyBackSharesDtl.Rate, "STL20", TextCompare: false) == 0)
					{
						sprSTCG_Sheet1.Cells[62, num2].Value = capitalLossBuyBackSharesDtl.Amount;
					}
					if (Operators.CompareString(capitalLossBuyBackSharesDtl.Rate, "STL30", TextCompare: false) == 0)
					{
						sprSTCG_Sheet1.Cells[63, num2].Value = capitalLossBuyBackSharesDtl.Amount;
					}
					if (Operators.CompareString(capitalLossBuyBackSharesDtl.Rate, "STLAR", TextCompare: false) == 0)
					{
						sprSTCG_Sheet1.Cells[64, num2].Value = capitalLossBuyBackSharesDtl.Amount;
					}
				}
			}
			// The total is written to row 61 whenever the buy-back block exists, even when it has
			// no detail list.
			sprSTCG_Sheet1.Cells[61, num2].Value = ITR7.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
		}
		// The three STCG totals go to text boxes rather than grid cells, with null shown as an
		// empty string.
		txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.TotalAmtNotTaxUsDTAAStcg);
		txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.TotalAmtTaxUsDTAAStcg);
		txtTotalCGSTCG.Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.TotalSTCG);
	}
}
