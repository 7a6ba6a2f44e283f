/*
 * Loads the short-term capital gain section of a parsed ITR-5 JSON return into this form's
 * spreadsheet grids, text boxes and detail DataTables. Each land-and-building sale fills its own
 * column of sprSTCGLand_Sheet1, starting at column 4. The other provisions fill the single column
 * 4 of sprSTCG_Sheet1, and DTAA rows fill successive rows of sprSTCG4_Sheet1. Row-level
 * sub-details (section 54 exemptions, buyers of property, unutilised gains) go into the dtSTCG_*
 * tables, and the grid shows only a button cell with their total. The class field i is reused as a
 * column or row cursor in several blocks, and each block resets it first. At the end, two event
 * handlers are called with null arguments so they run after the grids are populated.
 */
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ITR5Json = BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json;
using ExemptionOrDednUs54JSon = BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ExemptionOrDednUs54JSon;
using NRICgDTAAJson = BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.NRICgDTAAJson;
using ScheduleCGJson = BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleCGJson;
using ShortTermCapGainJSon = BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleCGJson.ShortTermCapGainJSon;
using TrnsfImmblPrprtyJson = BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.TrnsfImmblPrprtyJson;
using UnutilizedCgJson = BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.UnutilizedCgJson;

namespace ElveTra
{
    public partial class frmITR5U_24 : Form
    {
        /// <summary>
        /// Reads ITR5 without replacing it. Nested parts of the return are checked for null before
        /// they are read, so sections missing from the JSON leave their cells untouched.
        /// </summary>
        private void ImportShortTermCapGain(ref ITR5Json ITR5)
        {
            // Fixed target column for every cell written to sprSTCG_Sheet1; unlike the land grid,
            // this sheet holds only one set of values.
            short a = 4;
            if (!Information.IsNothing(ITR5.ScheduleCG))
            {
                if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain))
                {
                    // Both the container and its detail list must exist before the per-transaction
                    // loop; otherwise the land grid is skipped entirely.
                    if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleofLandBuild) && !Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls))
                    {
                        // SPECIFIC PROVISIONS
                        // Land and Building Sale
                        i = 4;
                        // One grid column per land sale. i starts at 4, so the first sale fills
                        // column 4, the second column 5, and so on.
                        foreach (ShortTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson objLand in ITR5.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
                        {
                            // Grows the sheet by one column once the cursor reaches the current
                            // width, so any number of sales fits. For example, with ColumnCount 6,
                            // the third sale (i = 6) adds a column 6 before writing into it.
                            if (i >= sprSTCGLand_Sheet1.ColumnCount)
                            {
                                FarPoint.Win.Spread.SheetView argObj = sprSTCGLand_Sheet1;
                                argObj.ColumnCount = sprSTCGLand_Sheet1.ColumnCount + 1;

                                // Applied right after each added column, before any cell in it is
                                // written.
                                TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
                            }
                            // Rows 2 to 11 hold the amounts in the order they appear in the JSON.
                            // Row 5 is not written here.
                            sprSTCGLand_Sheet1.Cells[2, i].Text = Conversions.ToString(objLand.FullConsideration);
                            sprSTCGLand_Sheet1.Cells[3, i].Text = Conversions.ToString(objLand.PropertyValuation);
                            sprSTCGLand_Sheet1.Cells[4, i].Text = Conversions.ToString(objLand.FullConsideration50C);
                            sprSTCGLand_Sheet1.Cells[6, i].Text = Conversions.ToString(objLand.Reduction48iii);
                            sprSTCGLand_Sheet1.Cells[7, i].Text = Conversions.ToString(objLand.AquisitCost);
                            sprSTCGLand_Sheet1.Cells[8, i].Text = Conversions.ToString(objLand.ImproveCost);
                            sprSTCGLand_Sheet1.Cells[9, i].Text = Conversions.ToString(objLand.ExpOnTrans);
                            sprSTCGLand_Sheet1.Cells[10, i].Text = Conversions.ToString(objLand.TotalDedn);
                            sprSTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(objLand.Balance);
                            // A date is written only when the JSON text parses as a date, and is
                            // shown as day/month/year. An unparsable or empty value leaves the
                            // cell as it was.
                            if (Information.IsDate(objLand.DateofPurchase))
                            {
                                sprSTCGLand_Sheet1.Cells[15, i].Text = Strings.Format(Conversions.ToDate(objLand.DateofPurchase), "dd/MM/yyyy");
                            }
                            if (Information.IsDate(objLand.DateofSale))
                            {
                                sprSTCGLand_Sheet1.Cells[16, i].Text = Strings.Format(Conversions.ToDate(objLand.DateofSale), "dd/MM/yyyy");
                            }
                            if (!Information.IsNothing(objLand.ExemptionOrDednUs54))
                            {
                                if (!Information.IsNothing(objLand.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                                { 
                                    // Each exemption claim becomes a separate row in
                                    // dtSTCG_LandDed, linked to its sale by Col1. The grid itself
                                    // shows only the total.
                                    foreach (ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson exemptLand in objLand.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                    {
                                        DataRow NewRow = dtSTCG_LandDed.NewRow();
                                        NewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        NewRow["AY"] = TPITRMod1.strAY;
                                        // The Description comes from the Tag already stored on the
                                        // exemption cell of this column, so the table row carries
                                        // the same label as the grid cell it belongs to.
                                        NewRow["Description"] = sprSTCGLand_Sheet1.Cells[12, i].Tag;
                                        // Converts the grid column back to a 1-based sale number:
                                        // column 4 gives 1, column 5 gives 2.
                                        NewRow["Col1"] = i - 3;
                                        NewRow["Col2"] = exemptLand.ExemptionSecCode;
                                        NewRow["Col3"] = exemptLand.ExemptionAmount;
                                        NewRow["ITRType"] = "ITR-5";
                                        dtSTCG_LandDed.Rows.Add(NewRow);
                                    }
                                }
                                // The exemption cell becomes a button. Its caption is "Details"
                                // when the grand total is zero and the total itself otherwise.
                                // Conversion.Val turns non-numeric or empty text into 0, so such
                                // input also shows "Details".
                                var button1 = new ButtonCellType();
                                if (Conversion.Val(objLand.ExemptionOrDednUs54.ExemptionGrandTotal) == 0)
                                {
                                    button1.Text = "Details";
                                } 
                                else
                                {
                                    button1.Text = Conversions.ToString(Conversion.Val(objLand.ExemptionOrDednUs54.ExemptionGrandTotal));
                                }
                                // The numeric total goes into Value, and the caption is only what
                                // the user sees.
                                sprSTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(objLand.ExemptionOrDednUs54.ExemptionGrandTotal);
                                sprSTCGLand_Sheet1.Cells[12, i].CellType = button1;
                            }
                            // Col 14
                            sprSTCGLand_Sheet1.Cells[13, i].Text = Conversions.ToString(objLand.CapgainonAssets);
                            // Col 15
                            if (!Information.IsNothing(objLand.TrnsfImmblPrprty))
                            {
                                if (!Information.IsNothing(objLand.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls))
                                {
                                    // Each buyer of the transferred property becomes one row of
                                    // dtSTCG_Land, keyed by the same sale number in Col1 and
                                    // labelled from the Tag of row 14 of this column.
                                    foreach (TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson transLand in objLand.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                                    {
                                        DataRow NewRow = dtSTCG_Land.NewRow();
                                        NewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        NewRow["AY"] = TPITRMod1.strAY;
                                        NewRow["Description"] = sprSTCGLand_Sheet1.Cells[14, i].Tag;
                                        NewRow["Col1"] = i - 3;
                                        NewRow["Col2"] = transLand.NameOfBuyer;
                                        NewRow["Col3"] = transLand.PANofBuyer;
                                        NewRow["Col4"] = transLand.AaadhaarOfBuyer;
                                        NewRow["Col5"] = transLand.PercentageShare;
                                        NewRow["Col6"] = transLand.Amount;
                                        NewRow["Col7"] = transLand.AddressOfProperty;
                                        NewRow["Col8"] = transLand.PinCode;
                                        // The state code from the JSON is passed through
                                        // TPITRMod1.DecodeState before it is stored, so the table
                                        // holds that function's result rather than the raw code.
                                        NewRow["Col9"] = TPITRMod1.DecodeState(transLand.StateCode);
                                        NewRow["ITRType"] = "ITR-5";
                                        dtSTCG_Land.Rows.Add(NewRow);
                                    }
                                }
                            }
                            // Moves the cursor to the next column for the next sale.
                            i += 1;
                        }
                    }
                    // SPECIFIC PROVISIONS
                    sprSTCG_Sheet1.Cells[1, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration);
                    // Slump sale values go to rows 1 to 3 of the fixed column a.
                    sprSTCG_Sheet1.Cells[2, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.NetWorthOfDivision);
                    sprSTCG_Sheet1.Cells[3, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.CapgainonAssets);
                    if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.EquityMFonSTT))
                    {
                        // Col 4
                        foreach (ShortTermCapGainJSon.EquityMFonSTTJson objEqySTT in ITR5.ScheduleCG.ShortTermCapGain.EquityMFonSTT)
                        {
                            // Maps the section code to the label shown in row 4. Any code other
                            // than the two listed clears the cell.
                            switch (objEqySTT.MFSectionCode)
                            {
                                case "1A":
                                    {
                                        // Every entry in EquityMFonSTT writes to the same column
                                        // a, so with several entries the cells hold whatever the
                                        // last entry wrote. Cells that the last entry skips keep
                                        // values from earlier entries.
                                        sprSTCG_Sheet1.Cells[4, a].Text = "111A (For Others)";
                                        break;
                                    }
                                case "5AD1biip":
                                    {
                                        sprSTCG_Sheet1.Cells[4, a].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
                                        break;
                                    }

                                default:
                                    {
                                        sprSTCG_Sheet1.Cells[4, a].Text = "";
                                        break;
                                    }
                            }
                            // Rows 5 to 14 are written only when the detail object is present.
                            // Rows 7 to 11 also require DeductSec48.
                            if (!Information.IsNothing(objEqySTT.EquityMFonSTTDtls))
                            {
                                sprSTCG_Sheet1.Cells[5, a].Text = Conversions.ToString(objEqySTT.EquityMFonSTTDtls.FullConsideration);
                                if (!Information.IsNothing(objEqySTT.EquityMFonSTTDtls.DeductSec48))
                                {
                                    sprSTCG_Sheet1.Cells[7, a].Text = Conversions.ToString(objEqySTT.EquityMFonSTTDtls.DeductSec48.Reduction48iii);
                                    sprSTCG_Sheet1.Cells[8, a].Text = Conversions.ToString(objEqySTT.EquityMFonSTTDtls.DeductSec48.AquisitCost);
                                    sprSTCG_Sheet1.Cells[9, a].Text = Conversions.ToString(objEqySTT.EquityMFonSTTDtls.DeductSec48.ImproveCost);
                                    sprSTCG_Sheet1.Cells[10, a].Text = Conversions.ToString(objEqySTT.EquityMFonSTTDtls.DeductSec48.ExpOnTrans);
                                    sprSTCG_Sheet1.Cells[11, a].Text = Conversions.ToString(objEqySTT.EquityMFonSTTDtls.DeductSec48.TotalDedn);
                                }
                                sprSTCG_Sheet1.Cells[12, a].Text = Conversions.ToString(objEqySTT.EquityMFonSTTDtls.BalanceCG);
                                sprSTCG_Sheet1.Cells[13, a].Text = Conversions.ToString(objEqySTT.EquityMFonSTTDtls.LossSec94of7Or94of8);
                                sprSTCG_Sheet1.Cells[14, a].Text = Conversions.ToString(objEqySTT.EquityMFonSTTDtls.CapgainonAssets);
                            }
                        }
                    }
                    if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl))
                    {
                        // Rows 16 and 17 take the two NRI section 48 amounts, split by whether STT
                        // was paid.
                        sprSTCG_Sheet1.Cells[16, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaid);
                        sprSTCG_Sheet1.Cells[17, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTNotPaid);
                    }
                    if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD))
                    {
                        // Rows 20 to 33 mirror the layout used for other assets at rows 36 to 51:
                        // consideration parts first, then the section 48 deductions, then balance,
                        // loss and gain.
                        sprSTCG_Sheet1.Cells[20, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdRecvUnqshr);
                        sprSTCG_Sheet1.Cells[21, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FairMrktValueUnqshr);
                        sprSTCG_Sheet1.Cells[22, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdSec50CA);
                        sprSTCG_Sheet1.Cells[23, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdOthUnqshr);
                        sprSTCG_Sheet1.Cells[24, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullConsideration);
                        if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48))
                        {
                            sprSTCG_Sheet1.Cells[26, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.Reduction48iii);
                            sprSTCG_Sheet1.Cells[27, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.AquisitCost);
                            sprSTCG_Sheet1.Cells[28, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ImproveCost);
                            sprSTCG_Sheet1.Cells[29, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ExpOnTrans);
                            sprSTCG_Sheet1.Cells[30, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.TotalDedn);
                        }
                        sprSTCG_Sheet1.Cells[31, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.BalanceCG);
                        sprSTCG_Sheet1.Cells[32, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.LossSec94of7Or94of8);
                        sprSTCG_Sheet1.Cells[33, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.CapgainonAssets);
                    }
                    if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets))
                    {
                        //col 7
                        sprSTCG_Sheet1.Cells[36, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdRecvUnqshr);
                        // Consideration figures for other assets fill rows 36 to 40. The
                        // deductions follow at rows 42 to 46, only when DeductSec48 exists.
                        sprSTCG_Sheet1.Cells[37, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FairMrktValueUnqshr);
                        sprSTCG_Sheet1.Cells[38, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdSec50CA);
                        sprSTCG_Sheet1.Cells[39, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdOthUnqshr);
                        sprSTCG_Sheet1.Cells[40, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullConsideration);
                        if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48))
                        {
                            //col 9
                            sprSTCG_Sheet1.Cells[42, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.Reduction48iii);
                            sprSTCG_Sheet1.Cells[43, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.AquisitCost);
                            sprSTCG_Sheet1.Cells[44, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ImproveCost);
                            sprSTCG_Sheet1.Cells[45, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ExpOnTrans);
                            sprSTCG_Sheet1.Cells[46, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.TotalDedn);
                        }
                        sprSTCG_Sheet1.Cells[47, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.BalanceCG);
                        sprSTCG_Sheet1.Cells[48, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.LossSec94of7Or94of8);
                        // Row 49 holds the deemed short-term gain on a depreciable asset, which
                        // the 115AD block does not have.
                        sprSTCG_Sheet1.Cells[49, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeemedSTCGDeprAsset);
                        if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54))
                        {
                            if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                            {
                                // i is reset here because the land loop left it past the last land
                                // column. In this loop it only counts the exemption entries, and
                                // no cell position depends on it.
                                i = 0;
                                foreach (ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson objExmpt in ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                {
                                    // Each exemption claim on other assets becomes one row in
                                    // dtSTCG_6FDed, labelled from the Tag of row 50. This table
                                    // has no column number because the grid has only one column
                                    // here.
                                    DataRow NewRow = dtSTCG_6FDed.NewRow();
                                    NewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    NewRow["AY"] = TPITRMod1.strAY;
                                    NewRow["Description"] = sprSTCG_Sheet1.Cells[50, a].Tag;
                                    NewRow["Col1"] = objExmpt.ExemptionSecCode;
                                    NewRow["Col2"] = objExmpt.ExemptionAmount;
                                    NewRow["ITRType"] = "ITR-5";
                                    dtSTCG_6FDed.Rows.Add(NewRow);
                                    i += 1;
                                }
                            }
                            // The text written here is replaced in effect by the button cell type
                            // set below, which shows "Details" for a zero total and the number
                            // otherwise.
                            sprSTCG_Sheet1.Cells[50, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);
                            var button1= new ButtonCellType();
                            if (Conversion.Val(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal) == 0)
                            {
                                button1.Text = "Details";
                            } else
                            {
                                button1.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal));
                            }
                            // Value keeps the numeric total, with 0 for empty or non-numeric JSON
                            // text.
                            sprSTCG_Sheet1.Cells[50, a].Value = Conversion.Val(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);
                            sprSTCG_Sheet1.Cells[50, a].CellType = button1;
                        }
                        sprSTCG_Sheet1.Cells[51, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.CapgainonAssets);
                        // Row 52 shows "Yes" or "No" for the flags Y and N. Any other value,
                        // including null, clears the cell. This runs only when SaleOnOtherAssets
                        // is present.
                        switch (ITR5.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag)
                        {
                            case "Y":
                                {
                                    sprSTCG_Sheet1.Cells[52, a].Text = "Yes";
                                    break;
                                }
                            case "N":
                                {
                                    sprSTCG_Sheet1.Cells[52, a].Text = "No";
                                    break;
                                }
                            default:
                                {
                                    sprSTCG_Sheet1.Cells[52, a].Text = "";
                                    break;
                                }
                        }

                    }
                    if(!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.UnutilizedCg))
                    {
                        // Running total of unutilised amounts across the previous-year entries,
                        // starting at 0.
                        var dblTotUnutilzed = default(double);
                        if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls))
                        {
                            foreach (UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson objUnitCg in ITR5.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)
                            {
                                // Each previous-year entry becomes one row of dtSTCG_DeemedCG,
                                // labelled from the Tag of row 53.
                                DataRow NewRow = dtSTCG_DeemedCG.NewRow();
                                NewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                NewRow["AY"] = TPITRMod1.strAY;
                                NewRow["Description"] = sprSTCG_Sheet1.Cells[53, a].Tag;
                                NewRow["Col1"] = objUnitCg.PrvYrInWhichAsstTrnsfrd;
                                NewRow["Col2"] = objUnitCg.SectionClmd;
                                NewRow["Col3"] = objUnitCg.YrInWhichAssetAcq;
                                NewRow["Col4"] = objUnitCg.AmtUtilized;
                                NewRow["Col5"] = objUnitCg.AmtUnutilized;
                                // Conversion.Val adds non-numeric amounts as 0. For example,
                                // entries of 1000 and 250.5 give a total of 1250.5.
                                dblTotUnutilzed += Conversion.Val(objUnitCg.AmtUnutilized);
                                NewRow["ITRType"] = "ITR-5";
                                dtSTCG_DeemedCG.Rows.Add(NewRow);
                            }
                        }
                        // The button is set even when the detail list is null. In that case the
                        // total stays 0, so the button shows "Details".
                        var button1 = new ButtonCellType();
                        if (dblTotUnutilzed == 0)
                        {
                            button1.Text = "Details";
                        } 
                        else
                        {
                            button1.Text = Conversions.ToString(dblTotUnutilzed);
                        }
                        // The grid cell keeps the computed total, not any total from the JSON.
                        sprSTCG_Sheet1.Cells[53, a].Value = dblTotUnutilzed;
                        sprSTCG_Sheet1.Cells[53, a].CellType = button1;
                    }
                    // Rows 54 to 60 are written without a null check on each value, so absent JSON
                    // values still overwrite these cells.
                    sprSTCG_Sheet1.Cells[54, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.AmtDeemedStcg);
                    // This one row takes the raw value into Value instead of converted text.
                    sprSTCG_Sheet1.Cells[55, a].Value = ITR5.ScheduleCG.ShortTermCapGain.AmtDeemedStcg45iv;
                    sprSTCG_Sheet1.Cells[56, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.TotalAmtDeemedStcg);
                    sprSTCG_Sheet1.Cells[57, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG);
                    sprSTCG_Sheet1.Cells[58, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG15Per);
                    sprSTCG_Sheet1.Cells[59, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG30Per);
                    sprSTCG_Sheet1.Cells[60, a].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCGAppRate);

                    if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.NRICgDTAA) && !Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls))
                    {
                        // Reset because i may still hold the last land column or the exemption
                        // count from the blocks above. Here it is the target row in
                        // sprSTCG4_Sheet1, starting at 0.
                        i = 0;
                        foreach(NRICgDTAAJson.NRIDTAADtlsJson objCGNRI in ITR5.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls)
                        {
                            // Adds one row on each pass while the total entry count is at least
                            // RowCount − 1. With 3 entries and RowCount 2, the passes raise
                            // RowCount to 3, 4 and then 5.
                            if (ITR5.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= sprSTCG4_Sheet1.RowCount - 1)
                            {
                                FarPoint.Win.Spread.SheetView argObj4 = sprSTCG4_Sheet1;
                                argObj4.RowCount = sprSTCG4_Sheet1.RowCount + 1;
                            }
                            // Makes sure row i exists and is not the sheet's last row before it is
                            // written.
                            if (i >= sprSTCG4_Sheet1.RowCount - 1)
                            {
                                FarPoint.Win.Spread.SheetView argObj5 = sprSTCG4_Sheet1;
                                argObj5.RowCount = sprSTCG4_Sheet1.RowCount + 1;
                            }
                            // row4 and row_val4 are i boxed as object, and Convert.ToInt32 unboxes
                            // them back to the same row index.
                            object row4 = i;
                            object row_val4 = row4;
                            sprSTCG4_Sheet1.Cells[Convert.ToInt32(row_val4), 0].Text = Conversions.ToString(objCGNRI.DTAAamt);
                            sprSTCG4_Sheet1.Cells[Convert.ToInt32(row4), 1].Text = objCGNRI.ItemNoincl;
                            // Column 2 shows the country name and code joined by a hyphen. Column
                            // 3 repeats the bare code.
                            sprSTCG4_Sheet1.Cells[Convert.ToInt32(row4), 2].Text = objCGNRI.CountryName + "-" + objCGNRI.CountryCode;
                            sprSTCG4_Sheet1.Cells[Convert.ToInt32(row4), 3].Text = objCGNRI.CountryCode;
                            sprSTCG4_Sheet1.Cells[Convert.ToInt32(row4), 4].Text = objCGNRI.DTAAarticle;
                            sprSTCG4_Sheet1.Cells[Convert.ToInt32(row4), 5].Text = Conversions.ToString(objCGNRI.RateAsPerTreaty);
                            // Only the exact, case-sensitive flag "Y" shows "Yes". Any other
                            // value, including null, shows "No".
                            sprSTCG4_Sheet1.Cells[Convert.ToInt32(row4), 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(objCGNRI.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
                            sprSTCG4_Sheet1.Cells[Convert.ToInt32(row4), 7].Text = objCGNRI.SecITAct;
                            sprSTCG4_Sheet1.Cells[Convert.ToInt32(row4), 8].Text = Conversions.ToString(objCGNRI.RateAsPerITAct);
                            sprSTCG4_Sheet1.Cells[Convert.ToInt32(row4), 9].Text = Conversions.ToString(objCGNRI.ApplicableRate);
                            // Adds one to i through late-bound object addition. The result is the
                            // same as i += 1.
                            i = Conversions.ToInteger(Operators.AddObject(i, 1));
                        }
                    }

                    // These three totals are read directly from the JSON. They are not recomputed
                    // from the grid rows above.
                    txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.TotalAmtNotTaxUsDTAAStcg);
                    txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.TotalAmtTaxUsDTAAStcg);
                    txtTotalCGSTCG.Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.TotalSTCG);
                }
                // Both handlers run with null sender and event arguments once ScheduleCG exists,
                // even when ShortTermCapGain is null, so they must not depend on either argument.
                sprSTCG4_Change(null, null);
                btnSTCG4_Click(null, null);
            }
        }
    }
}
