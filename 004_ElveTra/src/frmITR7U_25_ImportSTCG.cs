/*
 * Loads the short-term capital gains part of an ITR-7 JSON return into this form's grids, detail
 * DataTables and total text boxes. ImportSTCG walks ScheduleCG.ShortTermCapGain one section at a
 * time. Each land and building sale fills its own column of sprSTCGLand_Sheet1, the single-block
 * sections all fill column 4 of sprSTCG_Sheet1, and each DTAA entry fills one row of
 * sprSTCG4_Sheet1. Nested lists such as deductions, buyers and unutilized gains become rows in
 * separate DataTables. Each of those rows is stamped with the assessee number, assessment year,
 * the Tag of the grid cell it belongs to and the type "ITR-7". Those tables must already exist,
 * because rows are created with NewRow on them.
 */
using Microsoft.VisualBasic.CompilerServices;
using System.Data;
using System.Data.OleDb;
using System.Windows.Forms;
using static BriteRex.API21.ITR7U_25MainJson;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Microsoft.VisualBasic;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Copies the short-term capital gain schedule of the passed return into the form. Grid
        /// cells are overwritten and child rows are appended, so it adds nothing for sections that
        /// are absent but never clears what earlier code put in the grids or tables.
        /// </summary>
        private void ImportSTCG(ref ITR7Json ITR7)
        {
            // Zero-based count of land and building entries read so far. The entry's grid column
            // is col + 4, and its one-based entry number, stored in child rows, is col + 1.
            short col = 0;
            short row = 0;
            // Running sum of the unutilized amounts in the UnutilizedCg details. It is reset just
            // before that loop.
            double dblTotalAmt = 0;
            // Shared scratch row reused by every child-table insert below. Each use gets a fresh
            // NewRow before filling.
            DataRow dr;
            int intCol = 0;

            {
                // Refers to the caller's ITR7 variable itself rather than a local copy, so every
                // withBlock access below reads the passed return.
                ref var withBlock = ref ITR7;
                // The whole land and building block is skipped when the return has no
                // SaleofLandBuild section, leaving col at 0.
                if (Information.IsNothing(withBlock.ScheduleCG.ShortTermCapGain.SaleofLandBuild) == false)
                {
                    foreach (var objSaleofLandBuildStcgTypeJson in withBlock.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
                    {
                        var SaleofLandBuildStcgTypeJson = objSaleofLandBuildStcgTypeJson;

                        // Adds one column when the next entry's column would be at or past the
                        // end. For example, with ColumnCount 6 the third entry (col 2, column 6)
                        // triggers 6 >= 6 and the sheet grows to 7 columns. SprLandWidth then runs
                        // so the new column gets the grid's width settings.
                        if (col + 4 >= sprSTCGLand_Sheet1.ColumnCount)
                        {
                            var withBlock1 = sprSTCGLand_Sheet1;
                            {
                                withBlock1.ColumnCount += 1;
                            }
                            TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
                        }

                        // Dates are written only when IsDate accepts them, re-formatted as
                        // dd/MM/yyyy. An unparseable or missing date leaves rows 14 and 15 of this
                        // column untouched.
                        if (Information.IsDate(SaleofLandBuildStcgTypeJson.DateofPurchase))
                            sprSTCGLand_Sheet1.Cells[14, col + 4].Text = Microsoft.VisualBasic.Strings.Format(Conversions.ToDate(SaleofLandBuildStcgTypeJson.DateofPurchase), "dd/MM/yyyy");
                        if (Information.IsDate(SaleofLandBuildStcgTypeJson.DateofSale))
                            sprSTCGLand_Sheet1.Cells[15, col + 4].Text = Strings.Format(Conversions.ToDate(SaleofLandBuildStcgTypeJson.DateofSale), "dd/MM/yyyy");
                        // Conversion.Val reads the leading number from the value's text.
                        // Non-numeric text becomes 0 and "12abc" becomes 12, so these amount cells
                        // always hold a number.
                        sprSTCGLand_Sheet1.Cells[2, col + 4].Value = Conversion.Val(SaleofLandBuildStcgTypeJson.FullConsideration);
                        sprSTCGLand_Sheet1.Cells[3, col + 4].Value = Conversion.Val(SaleofLandBuildStcgTypeJson.PropertyValuation);
                        sprSTCGLand_Sheet1.Cells[4, col + 4].Value = Conversion.Val(SaleofLandBuildStcgTypeJson.FullConsideration50C);
                        sprSTCGLand_Sheet1.Cells[6, col + 4].Value = Conversion.Val(SaleofLandBuildStcgTypeJson.AquisitCost);
                        sprSTCGLand_Sheet1.Cells[7, col + 4].Value = Conversion.Val(SaleofLandBuildStcgTypeJson.ImproveCost);
                        sprSTCGLand_Sheet1.Cells[8, col + 4].Value = Conversion.Val(SaleofLandBuildStcgTypeJson.ExpOnTrans);
                        sprSTCGLand_Sheet1.Cells[9, col + 4].Value = Conversion.Val(SaleofLandBuildStcgTypeJson.TotalDedn);
                        sprSTCGLand_Sheet1.Cells[10, col + 4].Value = Conversion.Val(SaleofLandBuildStcgTypeJson.Balance);

                        // If data vailable into .ExemptionOrDednUs54
                        if (Information.IsNothing(SaleofLandBuildStcgTypeJson.ExemptionOrDednUs54) == false)
                        {
                            // Deduction details and the row-11 button are handled only when
                            // ExemptionOrDednUs54 is present; otherwise row 11 of this column
                            // keeps its current value and cell type.
                            ButtonCellType objButtonCellType;

                            // Import: Section 54 Deduction Details into dtSTCG_LandDed
                            if (Information.IsNothing(SaleofLandBuildStcgTypeJson.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls) == false)
                            {
                                foreach (var ExemptionOrDednUs54DtlsJson in SaleofLandBuildStcgTypeJson.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                {
                                    // One dtSTCG_LandDed row is added per section-54 detail of
                                    // this property, so one property can own several rows.
                                    dr = dtSTCG_LandDed.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    // The description is whatever Tag the row-11 cell of this
                                    // column carries at import time, not text from the JSON.
                                    dr["Description"] = sprSTCGLand_Sheet1.Cells[11, col + 4].Tag;
                                    // Col1 ties the deduction row to its property by one-based
                                    // position. The third property (col 2, sheet column 6) stores
                                    // 3 here.
                                    dr["Col1"] = col + 1;
                                    dr["Col2"] = ExemptionOrDednUs54DtlsJson.ExemptionSecCode;
                                    dr["Col3"] = ExemptionOrDednUs54DtlsJson.ExemptionAmount;
                                    dr["ITRType"] = "ITR-7";
                                    dtSTCG_LandDed.Rows.Add(dr);
                                }
                            }

                            objButtonCellType = new ButtonCellType();
                            // The button caption is "Details" when the grand total reads as 0,
                            // including when it is missing or non-numeric under Val. Otherwise the
                            // caption shows the total, so 150000 displays as "150000".
                            if (Conversion.Val(SaleofLandBuildStcgTypeJson.ExemptionOrDednUs54.ExemptionGrandTotal) == 0d)
                            {
                                objButtonCellType.Text = "Details";
                            }
                            else
                            {
                                objButtonCellType.Text = Conversions.ToString(Conversion.Val(Conversion.Val(SaleofLandBuildStcgTypeJson.ExemptionOrDednUs54.ExemptionGrandTotal)));
                            }

                            // The cell value holds the numeric total even when the caption only
                            // says "Details".
                            sprSTCGLand_Sheet1.Cells[11, col + 4].Value = Conversion.Val(SaleofLandBuildStcgTypeJson.ExemptionOrDednUs54.ExemptionGrandTotal);

                            sprSTCGLand_Sheet1.Cells[11, col + 4].CellType = (ButtonCellType)objButtonCellType;
                        }

                        // Row 12 takes the gain figure as given in the JSON; it is not recomputed
                        // from the rows above.
                        sprSTCGLand_Sheet1.Cells[12, col + 4].Value = Conversion.Val(SaleofLandBuildStcgTypeJson.CapgainonAssets);

                        // Import into dtSTCG_Land
                        if (Information.IsNothing(SaleofLandBuildStcgTypeJson.TrnsfImmblPrprty) == false)
                        {
                            // Each buyer detail becomes one dtSTCG_Land row, keyed to the property
                            // by the same col + 1 number used for deductions.
                            foreach (var TrnsfImmblPrprtyDtlsJson in SaleofLandBuildStcgTypeJson.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                            {
                                dr = dtSTCG_Land.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                // Buyer rows take their description from the row-13 cell Tag, not
                                // the row-11 Tag used for deductions.
                                dr["Description"] = sprSTCGLand_Sheet1.Cells[13, col + 4].Tag;
                                dr["Col1"] = col + 1;
                                dr["Col2"] = TrnsfImmblPrprtyDtlsJson.NameOfBuyer;
                                dr["Col3"] = TrnsfImmblPrprtyDtlsJson.PANofBuyer;
                                dr["Col4"] = TrnsfImmblPrprtyDtlsJson.AaadhaarOfBuyer;
                                dr["Col5"] = TrnsfImmblPrprtyDtlsJson.PercentageShare;
                                dr["Col6"] = TrnsfImmblPrprtyDtlsJson.Amount;
                                dr["Col7"] = TrnsfImmblPrprtyDtlsJson.AddressOfProperty;
                                dr["Col8"] = TrnsfImmblPrprtyDtlsJson.PinCode;
                                // The state code goes through DecodeState before it is stored, so
                                // Col9 holds that method's result rather than the raw code.
                                dr["Col9"] = TPITRMod1.DecodeState(TrnsfImmblPrprtyDtlsJson.StateCode);
                                dr["ITRType"] = "ITR-7";
                                dtSTCG_Land.Rows.Add(dr);
                            }
                        }

                        // Advances to the next entry; the next pass writes column col + 4 with the
                        // new value.
                        col = Conversions.ToShort(Conversion.Val(col + 1));
                    }
                }

                // Every single-block section from here on writes to column 4 of sprSTCG_Sheet1.
                intCol = 4;
                if (Information.IsNothing(withBlock.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg) == false)
                {
                    // Slump-sale values are assigned as they come from the JSON, without Val, so
                    // cell contents follow the JSON types directly.
                    sprSTCG_Sheet1.Cells[1, intCol].Value = withBlock.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration;
                    sprSTCG_Sheet1.Cells[2, intCol].Value = withBlock.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.NetWorthOfDivision;
                    sprSTCG_Sheet1.Cells[3, intCol].Value = withBlock.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.CapgainonAssets;

                    // The dtSTCG_2a row is added only when FullConsideration is present, even
                    // though rows 1 to 3 were already filled for any non-null slump sale.
                    if (Information.IsNothing(withBlock.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration) == false)
                    {
                        // Import into DataTable Sec-2A
                        dr = dtSTCG_2a.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        // This description comes from the Tag of column 2, not intCol, unlike the
                        // other Tag lookups in this block.
                        dr["Description"] = sprSTCG_Sheet1.Cells[1, 2].Tag;
                        dr["Col1"] = withBlock.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEii;
                        dr["Col2"] = withBlock.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEiii;
                        dr["ITRType"] = "ITR-7";
                        dtSTCG_2a.Rows.Add(dr);
                    }
                }

                // 4.Equity Shares/Equity Oriented MF/Business Trust taxable u/s 111A/112A

                if (Information.IsNothing(withBlock.ScheduleCG.ShortTermCapGain.EquityMFonSTT) == false)
                {
                    // All entries share column 4. The break at the end of the body means only the
                    // first entry of EquityMFonSTT is written.
                    foreach (var EquityMFonSTTJson in withBlock.ScheduleCG.ShortTermCapGain.EquityMFonSTT)
                    {
                        {
                            var withBlock1 = sprSTCG_Sheet1;
                            // The check compares the list's total count with RowCount - 1, not the
                            // current entry, so a list of 5 on a 5-row sheet adds one row.
                            if (withBlock.ScheduleCG.ShortTermCapGain.EquityMFonSTT.Count >= withBlock1.RowCount - 1)
                            {
                                withBlock1.RowCount += 1;
                            }

                            // The comparison is case-sensitive. Only "1A" and "5AD1biip" set a
                            // label in row 4; any other code leaves that cell as it was.
                            if (Operators.CompareString(EquityMFonSTTJson.MFSectionCode, "1A", false) == 0)
                            {
                                // 111A 
                                withBlock1.Cells[4, intCol].Text = "111A (For Others)";
                            }
                            else if (Operators.CompareString(EquityMFonSTTJson.MFSectionCode, "5AD1biip", false) == 0)
                            {
                                withBlock1.Cells[4, intCol].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
                            }

                            // Values are written as text via Conversions.ToString; row 6 is not
                            // written by this block.
                            withBlock1.Cells[5, intCol].Text = Conversions.ToString(EquityMFonSTTJson.EquityMFonSTTDtls.FullConsideration);
                            withBlock1.Cells[7, intCol].Text = Conversions.ToString(EquityMFonSTTJson.EquityMFonSTTDtls.DeductSec48.AquisitCost);
                            withBlock1.Cells[8, intCol].Text = Conversions.ToString(EquityMFonSTTJson.EquityMFonSTTDtls.DeductSec48.ImproveCost);
                            withBlock1.Cells[9, intCol].Text = Conversions.ToString(EquityMFonSTTJson.EquityMFonSTTDtls.DeductSec48.ExpOnTrans);
                            withBlock1.Cells[10, intCol].Text = Conversions.ToString(EquityMFonSTTJson.EquityMFonSTTDtls.DeductSec48.TotalDedn);
                            withBlock1.Cells[11, intCol].Text = Conversions.ToString(EquityMFonSTTJson.EquityMFonSTTDtls.BalanceCG);
                            withBlock1.Cells[12, intCol].Text = Conversions.ToString(EquityMFonSTTJson.EquityMFonSTTDtls.LossSec94of7Or94of8);
                            withBlock1.Cells[13, intCol].Text = Conversions.ToString(EquityMFonSTTJson.EquityMFonSTTDtls.CapgainonAssets);
                        }

                        // Ends the loop after the first entry.
                        break;
                    }
                }

                {
                    // The remaining single-block sections and flags all go to column 4 of
                    // sprSTCG_Sheet1.
                    var withBlock1 = sprSTCG_Sheet1;

                    // 5.STCG on transaction on which tax is payable u/s 115(1)(c) [Managed account transacting in offshore derivative instruments (not in India)]
                    if (Information.IsNothing(withBlock.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl) == false)
                    {
                        // Rows 15 and 16 are filled only when NRITransacSec48Dtl is present;
                        // otherwise they keep their current contents.
                        withBlock1.Cells[15, intCol].Value = withBlock.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaid;
                        withBlock1.Cells[16, intCol].Value = withBlock.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTNotPaid;
                    }

                    // 6
                    withBlock1.Cells[19, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdRecvUnqshr);
                    // The NRISecur115AD block fills rows 19 to 23 and 25 to 31 as text. Unlike the
                    // sections above, there is no presence check, so NRISecur115AD and its
                    // DeductSec48 are read unconditionally. Rows 24 and 32 are skipped.
                    withBlock1.Cells[20, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.NRISecur115AD.FairMrktValueUnqshr);
                    withBlock1.Cells[21, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdSec50CA);
                    withBlock1.Cells[22, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdOthUnqshr);
                    withBlock1.Cells[23, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullConsideration);
                    withBlock1.Cells[25, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.AquisitCost);
                    withBlock1.Cells[26, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ImproveCost);
                    withBlock1.Cells[27, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ExpOnTrans);
                    withBlock1.Cells[28, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.TotalDedn);
                    withBlock1.Cells[29, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.NRISecur115AD.BalanceCG);
                    withBlock1.Cells[30, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.NRISecur115AD.LossSec94of7Or94of8);
                    withBlock1.Cells[31, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.NRISecur115AD.CapgainonAssets);

                    // 7.
                    withBlock1.Cells[34, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdRecvUnqshr);
                    // SaleOnOtherAssets fills rows 34 to 38 and 40 to 46 the same way, also with
                    // no presence check; row 39 is skipped.
                    withBlock1.Cells[35, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FairMrktValueUnqshr);
                    withBlock1.Cells[36, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdSec50CA);
                    withBlock1.Cells[37, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdOthUnqshr);
                    withBlock1.Cells[38, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullConsideration);
                    withBlock1.Cells[40, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.AquisitCost);
                    withBlock1.Cells[41, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ImproveCost);
                    withBlock1.Cells[42, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ExpOnTrans);
                    withBlock1.Cells[43, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.TotalDedn);
                    withBlock1.Cells[44, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.BalanceCG);
                    withBlock1.Cells[45, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.LossSec94of7Or94of8);
                    withBlock1.Cells[46, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeemedSTCGDeprAsset);

                    // Data available into .ExemptionOrDednUs54
                    if (Information.IsNothing(withBlock.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54) == false)
                    {
                        // Each deduction detail for other assets becomes a dtSTCG_6FDed row. There
                        // is only one column here, so no entry number is stored and Col1 holds the
                        // section code.
                        if (Information.IsNothing(withBlock.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls) == false)
                        {
                            foreach (var ExemptionOrDednUs54DtlsJson in withBlock.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                            {
                                dr = dtSTCG_6FDed.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                // The description is the Tag of the row-47 cell, the same cell
                                // that gets the button below.
                                dr["Description"] = sprSTCG_Sheet1.Cells[47, intCol].Tag;
                                dr["Col1"] = ExemptionOrDednUs54DtlsJson.ExemptionSecCode;
                                dr["Col2"] = ExemptionOrDednUs54DtlsJson.ExemptionAmount;
                                dr["ITRType"] = "ITR-7";
                                dtSTCG_6FDed.Rows.Add(dr);
                            }
                        }

                        ButtonCellType objButtonCellType;
                        objButtonCellType = new ButtonCellType();
                        // Same caption rule as the land deductions: "Details" when the total reads
                        // as 0, otherwise the total's numeric text.
                        if (Conversion.Val(withBlock.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal) == 0d)
                        {
                            objButtonCellType.Text = "Details";
                        }
                        else
                        {
                            objButtonCellType.Text = Conversions.ToString(Conversion.Val(withBlock.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal));
                        }

                        // Row 47 keeps the numeric total as its value, whatever the caption shows.
                        withBlock1.Cells[47, intCol].Value = Conversion.Val(withBlock.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);
                        withBlock1.Cells[47, intCol].CellType = (ButtonCellType)objButtonCellType;
                    }

                    // Row 48 holds the gain figure from the JSON as text; it is not derived from
                    // rows 34 to 47.
                    withBlock1.Cells[48, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.CapgainonAssets);


                    // UnutilisedSTCG
                    if (Operators.CompareString(withBlock.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag, "Y", false) == 0)
                    {
                        // Only an exact "Y" or "N" maps to "Yes" or "No". Anything else, including
                        // lowercase or a missing flag, shows "NA".
                        withBlock1.Cells[49, intCol].Text = "Yes";
                    }
                    else if (Operators.CompareString(withBlock.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag, "N", false) == 0)
                    {
                        withBlock1.Cells[49, intCol].Text = "No";
                    }
                    else
                    {
                        withBlock1.Cells[49, intCol].Text = "NA";
                    }

                    // Row 50 is left untouched when the return has no UnutilizedCg block.
                    if (Information.IsNothing(withBlock.ScheduleCG.ShortTermCapGain.UnutilizedCg) == false)
                    {
                        ButtonCellType objButtonCellType;
                        // Resetting here keeps the sum limited to this block's details.
                        dblTotalAmt = 0;
                        foreach (var UnutilizedCgPrvYrDtlsJson in withBlock.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)
                        {
                            dr = dtSTCG_DeemedCG.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprSTCG_Sheet1.Cells[50, intCol].Tag;
                            dr["Col1"] = UnutilizedCgPrvYrDtlsJson.PrvYrInWhichAsstTrnsfrd;
                            dr["Col2"] = UnutilizedCgPrvYrDtlsJson.SectionClmd;
                            dr["Col3"] = UnutilizedCgPrvYrDtlsJson.YrInWhichAssetAcq;
                            dr["Col4"] = Conversion.Val(UnutilizedCgPrvYrDtlsJson.AmtUtilized);
                            dr["Col5"] = Conversion.Val(UnutilizedCgPrvYrDtlsJson.AmtUnutilized);
                            // The total uses Val of each unutilized amount. Entries of 5000 and
                            // 2500 give 7500, which becomes both the button caption and the row-50
                            // value.
                            dblTotalAmt += Conversion.Val(UnutilizedCgPrvYrDtlsJson.AmtUnutilized);
                            dr["ITRType"] = "ITR-7";
                            dtSTCG_DeemedCG.Rows.Add(dr);
                        }

                        objButtonCellType = new ButtonCellType();
                        // A non-zero total sets both caption and value. A zero total, including an
                        // empty detail list, only sets the "Details" caption and leaves the row-50
                        // value as it was.
                        if (dblTotalAmt != 0d)
                        {
                            objButtonCellType.Text = Conversions.ToString(dblTotalAmt);
                            withBlock1.Cells[50, intCol].Value = dblTotalAmt;
                            withBlock1.Cells[50, intCol].CellType = (ButtonCellType)objButtonCellType;
                        }
                        else
                        {
                            objButtonCellType.Text = "Details";
                            withBlock1.Cells[50, intCol].CellType = (ButtonCellType)objButtonCellType;
                        }
                    }

                    // Rows 51 and 52 take the deemed-gain amounts as given in the JSON.
                    withBlock1.Cells[51, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.AmtDeemedStcg);
                    withBlock1.Cells[52, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.TotalAmtDeemedStcg);

                    // Rows 53 to 56 take the pass-through amounts in the order of the four JSON
                    // fields.
                    withBlock1.Cells[53, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG);
                    withBlock1.Cells[54, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG15Per);
                    withBlock1.Cells[55, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG30Per);
                    withBlock1.Cells[56, intCol].Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCGAppRate);
                }

                // row indexes sprSTCG4_Sheet1 from 0, one grid row per DTAA detail.
                row = 0;
                if (Information.IsNothing(withBlock.ScheduleCG.ShortTermCapGain.NRICgDTAA) == false)
                {
                    foreach (var NRIDTAADtlsJson in withBlock.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls)
                    {
                        {
                            var withBlock1 = sprSTCG4_Sheet1;
                            // The test uses the list's total count, not the current row, so it can
                            // add a row on several passes. With 3 details and RowCount 2, the
                            // sheet grows to 3, then 4, then 5, stopping once RowCount exceeds the
                            // count plus one.
                            if (withBlock.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= withBlock1.RowCount - 1)
                            {
                                withBlock1.RowCount += 1;
                            }

                            // Columns 0 to 9 follow the order of the DTAA fields; numeric fields
                            // go through Conversions.ToString.
                            withBlock1.Cells[row, 0].Text = Conversions.ToString(NRIDTAADtlsJson.DTAAamt);
                            withBlock1.Cells[row, 1].Text = NRIDTAADtlsJson.ItemNoincl;
                            withBlock1.Cells[row, 2].Text = NRIDTAADtlsJson.CountryName;
                            withBlock1.Cells[row, 3].Text = NRIDTAADtlsJson.CountryCodeExcludingIndia;
                            withBlock1.Cells[row, 4].Text = NRIDTAADtlsJson.DTAAarticle;
                            withBlock1.Cells[row, 5].Text = Conversions.ToString(NRIDTAADtlsJson.RateAsPerTreaty);
                            // Only an exact "Y" shows "Yes"; every other value, including
                            // lowercase or missing, shows "No".
                            withBlock1.Cells[row, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(NRIDTAADtlsJson.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
                            withBlock1.Cells[row, 7].Text = NRIDTAADtlsJson.SecITAct;
                            withBlock1.Cells[row, 8].Text = Conversions.ToString(NRIDTAADtlsJson.RateAsPerITAct);
                            withBlock1.Cells[row, 9].Text = Conversions.ToString(NRIDTAADtlsJson.ApplicableRate);
                        }

                        row = Conversions.ToShort(row + 1);
                    }
                }

                // The three total text boxes take the JSON totals as given; they are not summed
                // from the grids filled above.
                txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.TotalAmtNotTaxUsDTAAStcg);
                txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.TotalAmtTaxUsDTAAStcg);
                txtTotalCGSTCG.Text = Conversions.ToString(withBlock.ScheduleCG.ShortTermCapGain.TotalSTCG);
            }
        }
    }
}
