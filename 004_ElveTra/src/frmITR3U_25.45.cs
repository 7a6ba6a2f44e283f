/*
 * Copies the short-term capital gain part of a parsed ITR-3 JSON object into the form. Each land
 * or building sale fills one column of the land sheet. The other STCG heads fill fixed rows of
 * sprSTCG_Sheet1, and DTAA entries fill successive rows of sprSTCG4_Sheet1. List details that do
 * not fit a single cell, such as exemptions, transferees, slump-sale fair values and unutilized
 * gains, are appended as rows to form-level DataTables. Each of those rows is stamped with the
 * assessee number, AY, "ITR-3" and the linked cell's Tag as Description, and its cell becomes a
 * button showing the total. The two STCG4 handlers are called last, after every cell and table has
 * been filled.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data;
using System.Windows.Forms;
using static BriteRex.API21.ITR3U_25MainJson.ITRJSon;
using static BriteRex.API21.ITR3U_25MainJson.ITRJSon.ExemptionOrDednUs54JSon;
using static BriteRex.API21.ITR3U_25MainJson.ITRJSon.NRICgDTAAJson;
using static BriteRex.API21.ITR3U_25MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon;
using static BriteRex.API21.ITR3U_25MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.CapitalLossBuyBackSharesJson;
using static BriteRex.API21.ITR3U_25MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.SaleofLandBuildJson;
using static BriteRex.API21.ITR3U_25MainJson.ITRJSon.TrnsfImmblPrprtyJson;
using static BriteRex.API21.ITR3U_25MainJson.ITRJSon.UnutilizedCgJson;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        // 5 - STCG Import
        private void ImportSTCGFor23(ref ITR3JSon ITR3)
        {

            // For 23
            short d = default;
            // The ITR3 argument is passed by ref but is only read here. Land sales are imported
            // only when the SaleofLandBuild block exists. The counter d, declared above, numbers
            // the properties from 0, and property d is written to sheet column d + 4, so columns 0
            // to 3 are never overwritten by sale data.
            if (!Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild))
            {
                // Each sale detail takes the next column: the first goes to column 4, the second
                // to column 5, and so on.
                foreach (SaleofLandBuildStcgTypeJson dt in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild.SaleofLandBuildDtls)
                {
                    // Sale of Immovable Property being Land or Building or both
                    // 4th Column onwards
                    if (d + 4 >= sprSTCGLand_Sheet1.ColumnCount)
                    {
                        // The sheet grows by one column whenever the target column would fall at
                        // or past the end. For example, with ColumnCount 5 and d = 1, column 5
                        // would be out of range, so the count becomes 6 before any cell is
                        // written.
                        sprSTCGLand_Sheet1.ColumnCount += 1;
                        // TPITRMod1.SprLandWidth is called on the sheet straight after a column is
                        // added, so it sees the new column count.
                        TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
                    }

                    // Date of Purchase
                    if (Information.IsDate(dt.DateofPurchase))
                    {
                        // The date is written as dd/MM/yyyy text only when IsDate accepts the
                        // value. A missing or unparsable date leaves whatever the cell already
                        // held.
                        sprSTCGLand_Sheet1.Cells[14, d + 4].Text = Strings.Format(Conversions.ToDate(dt.DateofPurchase), "dd/MM/yyyy");
                    }
                    // Date of Sale
                    if (Information.IsDate(dt.DateofSale))
                    {
                        // Same rule as the purchase date: only a value that IsDate accepts is
                        // formatted into row 15.
                        sprSTCGLand_Sheet1.Cells[15, d + 4].Text = Strings.Format(Conversions.ToDate(dt.DateofSale), "dd/MM/yyyy");
                    }
                    // Full Consideration
                    sprSTCGLand_Sheet1.Cells[2, d + 4].Value = Conversion.Val(dt.FullConsideration);
                    // Property Valuation
                    sprSTCGLand_Sheet1.Cells[3, d + 4].Value = Conversion.Val(dt.PropertyValuation);
                    // Full Consideration 50C
                    sprSTCGLand_Sheet1.Cells[4, d + 4].Value = Conversion.Val(dt.FullConsideration50C);
                    // Cost of Acquisition
                    sprSTCGLand_Sheet1.Cells[6, d + 4].Value = Conversion.Val(dt.AquisitCost);
                    // Cost of Improvement
                    sprSTCGLand_Sheet1.Cells[7, d + 4].Value = Conversion.Val(dt.ImproveCost);
                    // Expenses on transfer
                    sprSTCGLand_Sheet1.Cells[8, d + 4].Value = Conversion.Val(dt.ExpOnTrans);
                    // Total Deductions
                    sprSTCGLand_Sheet1.Cells[9, d + 4].Value = Conversion.Val(dt.TotalDedn);
                    // Balance
                    sprSTCGLand_Sheet1.Cells[10, d + 4].Value = Conversion.Val(dt.Balance);
                    // Sec 54/54B/54D/54EC/54F/54G/54GA
                    if (!Information.IsNothing(dt.ExemptionOrDednUs54))
                    {
                        // Exemption Deduction by Default details button
                        if (!Information.IsNothing(dt.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                        {
                            // ExemptionOrDednUs54Dtls detailed to data table
                            foreach (ExemptionOrDednUs54DtlsJson dts in dt.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                            {
                                // One detail row is added per exemption entry, so a property with
                                // three sections claimed adds three rows.
                                DataRow dtNewRow = dtSTCG_LandDed.NewRow();
                                {
                                    // AssesseeNo and AY come from TPITRMod1 rather than the JSON,
                                    // tying the rows to the assessee and year currently loaded in
                                    // the form.
                                    dtNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dtNewRow["AY"] = TPITRMod1.strAY;
                                    // The Description is the Tag of this property's exemption cell
                                    // in row 11, which links the stored rows to the button cell
                                    // that shows their total.
                                    dtNewRow["Description"] = sprSTCGLand_Sheet1.Cells[11, d + 4].Tag;
                                    // Col1 holds the one-based property number. For example, the
                                    // third sale has d = 2 and is stored as 3, so its exemption
                                    // rows can be told apart from those of other columns.
                                    dtNewRow["Col1"] = d + 1;
                                    dtNewRow["Col2"] = dts.ExemptionSecCode;
                                    dtNewRow["Col3"] = dts.ExemptionAmount;
                                    dtNewRow["ITRType"] = "ITR-3";
                                }

                                // Rows are only appended here, never cleared, so any rows already
                                // in dtSTCG_LandDed stay alongside the imported ones.
                                dtSTCG_LandDed.Rows.Add(dtNewRow);
                            }
                        }
                        // For button display value
                        var designedButtonType = new FarPoint.Win.Spread.CellType.ButtonCellType();
                        // Conversion.Val reads the leading number of the value, so a total that is
                        // missing or non-numeric counts as 0 and the button shows "Details"
                        // instead of an amount.
                        if (Conversion.Val(dt.ExemptionOrDednUs54.ExemptionGrandTotal) == 0)
                        {
                            designedButtonType.Text = "Details";
                        }
                        else
                        {
                            // A non-zero grand total is shown as the button caption. For example,
                            // an ExemptionGrandTotal of "250000" makes the button read 250000.
                            designedButtonType.Text = Conversions.ToString(Conversion.Val(Conversion.Val(dt.ExemptionOrDednUs54.ExemptionGrandTotal)));
                        }


                        // The cell value holds the same numeric total as the caption, set before
                        // the cell is turned into a button.
                        sprSTCGLand_Sheet1.Cells[11, d + 4].Value = Conversion.Val(dt.ExemptionOrDednUs54.ExemptionGrandTotal);
                        sprSTCGLand_Sheet1.Cells[11, d + 4].CellType = designedButtonType;
                    }
                    // Capital Gain After deduction u/s 54 to 54GB
                    sprSTCGLand_Sheet1.Cells[12, d + 4].Value = Conversion.Val(dt.CapgainonAssets);
                    // transferee's details
                    if (!Information.IsNothing(dt.TrnsfImmblPrprty))
                    {
                        // Each transferee of this property becomes one row in dtSTCG_Land, linked
                        // to the property by Col1 = d + 1 and to the row 13 cell through its Tag.
                        foreach (TrnsfImmblPrprtyDtlsJson dts in dt.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                        {
                            // A fresh DataRow is taken from the table for each buyer, so every
                            // buyer gets a separate row.
                            DataRow dtNewRow = dtSTCG_Land.NewRow();
                            {
                                dtNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dtNewRow["AY"] = TPITRMod1.strAY;
                                // The Tag of the row 13 cell in this property's column is the
                                // Description shared by all of its buyer rows.
                                dtNewRow["Description"] = sprSTCGLand_Sheet1.Cells[13, d + 4].Tag;
                                dtNewRow["Col1"] = d + 1;
                                dtNewRow["Col2"] = dts.NameOfBuyer;
                                dtNewRow["Col3"] = dts.PANofBuyer;
                                dtNewRow["Col4"] = dts.AaadhaarOfBuyer;
                                dtNewRow["Col5"] = dts.PercentageShare;
                                dtNewRow["Col6"] = dts.Amount;
                                dtNewRow["Col7"] = dts.AddressOfProperty;
                                dtNewRow["Col8"] = dts.PinCode;
                                // The state code from the JSON is passed through
                                // TPITRMod1.DecodeState before it is stored in Col9.
                                dtNewRow["Col9"] = TPITRMod1.DecodeState(dts.StateCode);
                                dtNewRow["ITRType"] = "ITR-3";
                            }

                            // Buyer rows are appended after any rows already present in
                            // dtSTCG_Land.
                            dtSTCG_Land.Rows.Add(dtNewRow);

                        }
                    }

                    // The counter is advanced only at the end of the iteration, so every cell and
                    // detail row above uses the same property column.
                    d = (short)(d + 1);
                }
            }
            // STCG Slump sale
            int i = 4;
            // Slump sale values go into rows 1 to 3 of column i, which is 4, the same column that
            // holds the single-entry heads below.
            if(!Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg))
            {
                // These three values are assigned as the JSON objects stand, without
                // Conversion.Val, unlike the land columns.
                sprSTCG_Sheet1.Cells[1, i].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.FullConsideration;
                // Net worth of the under taking
                sprSTCG_Sheet1.Cells[2, i].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.NetWorthOfDivision;
                // Capital Gain
                sprSTCG_Sheet1.Cells[3, i].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.CapgainonAssets;
                // The fair-value detail row is added only when FullConsideration is present;
                // without it, only the three cells above are filled.
                if (!Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.FullConsideration))
                {
                    // One dtSTCG_2a row stores the two FMV values in Col1 and Col2. Its
                    // Description is the Tag of the cell in row 1, column 2.
                    DataRow dtNewRow = dtSTCG_2a.NewRow();
                    {
                        dtNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dtNewRow["AY"] = TPITRMod1.strAY;
                        dtNewRow["Description"] = sprSTCG_Sheet1.Cells[1, 2].Tag;
                        dtNewRow["Col1"] = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.FMV11UAEii;
                        dtNewRow["Col2"] = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SlumpSaleInStcg.FMV11UAEiii;
                        dtNewRow["ITRType"] = "ITR-3";
                    }

                    // This appends a single row per import, because the slump sale block is a
                    // single object.
                    dtSTCG_2a.Rows.Add(dtNewRow);
                }

            }
            // EquityMFonSTT
            if(!Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT))
            {
                // Only the first section code is imported
                foreach (EquityMFonSTTJson dt in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT)
                {
                    // The row check compares the list count with RowCount - 1 and adds at most one
                    // row per pass. Because the loop stops after its first entry, it can add at
                    // most one row per import.
                    if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT.Count >= sprSTCG_Sheet1.RowCount - 1)
                    {
                        // This grows the sheet by one row.
                        sprSTCG_Sheet1.RowCount += 1;
                    }

                    // Equity share, Unit of an equity oriented fund, Unit of business trust
                    if (dt.MFSectionCode == "1A")
                    {
                        // Code "1A" labels row 4 in both column 4 and column 5 with the same
                        // section text.
                        sprSTCG_Sheet1.Cells[4, i].Text = "111A (For Others)";
                        sprSTCG_Sheet1.Cells[4, 5].Text = "111A (For Others)";
                    }
                    else if (dt.MFSectionCode == "5AD1biip")  // FII
                    {
                        // Code "5AD1biip" uses the FII label in both columns. Any other code
                        // leaves the row 4 labels as they were.
                        sprSTCG_Sheet1.Cells[4, i].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
                        sprSTCG_Sheet1.Cells[4, 5].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
                    }

                    // Column 4 (i) takes the values from EquityMFonSTTDtls_BE, while column 5
                    // takes those from EquityMFonSTTDtls, one column per breakdown.
                    sprSTCG_Sheet1.Cells[5, i].Text = Conversions.ToString(dt.EquityMFonSTTDtls_BE.FullConsideration);
                    sprSTCG_Sheet1.Cells[7, i].Text = Conversions.ToString(dt.EquityMFonSTTDtls_BE.DeductSec48.AquisitCost);
                    sprSTCG_Sheet1.Cells[8, i].Text = Conversions.ToString(dt.EquityMFonSTTDtls_BE.DeductSec48.ImproveCost);
                    sprSTCG_Sheet1.Cells[9, i].Text = Conversions.ToString(dt.EquityMFonSTTDtls_BE.DeductSec48.ExpOnTrans);

                    // Row 10 holds the total deduction exactly as imported; nothing here checks it
                    // against rows 7 to 9.
                    sprSTCG_Sheet1.Cells[10, i].Text = Conversions.ToString(dt.EquityMFonSTTDtls_BE.DeductSec48.TotalDedn);
                    sprSTCG_Sheet1.Cells[11, i].Text = Conversions.ToString(dt.EquityMFonSTTDtls_BE.BalanceCG);
                    sprSTCG_Sheet1.Cells[12, i].Text = Conversions.ToString(dt.EquityMFonSTTDtls_BE.LossSec94of7Or94of8);
                    sprSTCG_Sheet1.Cells[13, i].Text = Conversions.ToString(dt.EquityMFonSTTDtls_BE.CapgainonAssets);

                    // Rows 5 to 13 of column 5 mirror the rows of column 4 but come from the
                    // EquityMFonSTTDtls breakdown.
                    sprSTCG_Sheet1.Cells[5, 5].Text = Conversions.ToString(dt.EquityMFonSTTDtls.FullConsideration);
                    sprSTCG_Sheet1.Cells[7, 5].Text = Conversions.ToString(dt.EquityMFonSTTDtls.DeductSec48.AquisitCost);
                    sprSTCG_Sheet1.Cells[8, 5].Text = Conversions.ToString(dt.EquityMFonSTTDtls.DeductSec48.ImproveCost);
                    sprSTCG_Sheet1.Cells[9, 5].Text = Conversions.ToString(dt.EquityMFonSTTDtls.DeductSec48.ExpOnTrans);

                    sprSTCG_Sheet1.Cells[10, 5].Text = Conversions.ToString(dt.EquityMFonSTTDtls.DeductSec48.TotalDedn);

                    // Balance C.G
                    sprSTCG_Sheet1.Cells[11, 5].Text = Conversions.ToString(dt.EquityMFonSTTDtls.BalanceCG);
                    // Row 12 takes the section 94(7)/94(8) loss field, placed between the balance
                    // in row 11 and the gain in row 13 as in column 4.
                    sprSTCG_Sheet1.Cells[12, 5].Text = Conversions.ToString(dt.EquityMFonSTTDtls.LossSec94of7Or94of8);

                    sprSTCG_Sheet1.Cells[13, 5].Text = Conversions.ToString(dt.EquityMFonSTTDtls.CapgainonAssets);
                    // The loop exits after its first entry, so any later EquityMFonSTT entries are
                    // not shown on the sheet.
                    break;
                }
            }
             

            // Section 48 Proviso
            if (!Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl))
            {
                // The four NRI section 48 proviso amounts fill rows 15 to 18 of column 4, and only
                // when that block exists.
                sprSTCG_Sheet1.Cells[15, i].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaid;
                sprSTCG_Sheet1.Cells[16, i].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaidTransferBE;
                sprSTCG_Sheet1.Cells[17, i].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaidTransferAE;
                sprSTCG_Sheet1.Cells[18, i].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTNotPaid;
            }

            // Sec115AD
            sprSTCG_Sheet1.Cells[21, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdRecvUnqshr);
            // The section 115AD block is read without a presence check, and each amount is written
            // as text through Conversions.ToString into rows 21 to 25.
            sprSTCG_Sheet1.Cells[22, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FairMrktValueUnqshr);
            sprSTCG_Sheet1.Cells[23, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdSec50CA);
            sprSTCG_Sheet1.Cells[24, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdOthUnqshr);
            sprSTCG_Sheet1.Cells[25, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullConsideration);
            // Deductions
            sprSTCG_Sheet1.Cells[27, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.AquisitCost);
            // The section 48 deductions for 115AD take rows 27 to 30; row 26 is skipped.
            sprSTCG_Sheet1.Cells[28, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ImproveCost);
            sprSTCG_Sheet1.Cells[29, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ExpOnTrans);


            sprSTCG_Sheet1.Cells[30, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.TotalDedn);



            // Rows 31 to 33 carry the balance, the section 94 loss and the final 115AD gain, in
            // that order.
            sprSTCG_Sheet1.Cells[31, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.BalanceCG);
            sprSTCG_Sheet1.Cells[32, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.LossSec94of7Or94of8);


            sprSTCG_Sheet1.Cells[33, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.CapgainonAssets);



            // Sale of other assets
            sprSTCG_Sheet1.Cells[36, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdRecvUnqshr);
            // The sale of other assets follows the same consideration layout as 115AD, 15 rows
            // lower (rows 36 to 40).
            sprSTCG_Sheet1.Cells[37, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FairMrktValueUnqshr);
            sprSTCG_Sheet1.Cells[38, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdSec50CA);
            sprSTCG_Sheet1.Cells[39, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdOthUnqshr);
            sprSTCG_Sheet1.Cells[40, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullConsideration);
            // The deductions for other assets fill rows 42 to 45; row 41 is skipped, mirroring the
            // gap at row 26.
            sprSTCG_Sheet1.Cells[42, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.AquisitCost);
            sprSTCG_Sheet1.Cells[43, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ImproveCost);
            sprSTCG_Sheet1.Cells[44, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ExpOnTrans);
            sprSTCG_Sheet1.Cells[45, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.TotalDedn);
            // Row 46 holds the balance and row 47 the section 94 loss for other assets.
            sprSTCG_Sheet1.Cells[46, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.BalanceCG);
            sprSTCG_Sheet1.Cells[47, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.LossSec94of7Or94of8);
            // Row 48 takes DeemedStcgOnAssets; the gain on these assets goes later, to row 50,
            // after the exemption button in row 49.
            sprSTCG_Sheet1.Cells[48, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeemedStcgOnAssets);
            // Exemptions for other assets go into dtSTCG_6FDed. Because the sheet has a single
            // column here, Col1 holds the section code directly and there is no property number.
            if (!Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54))
            {
                // Exemption Deduction by Default details button

                if (!Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                {
                    // ExemptionOrDednUs54Dtls detailed
                    foreach (ExemptionOrDednUs54DtlsJson dts in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                    {
                        // A separate DataRow is created for each exemption entry.
                        DataRow dtNewRow = dtSTCG_6FDed.NewRow();
                        {
                            dtNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dtNewRow["AY"] = TPITRMod1.strAY;
                            // The Description is the Tag of the row 49 exemption cell in column 4.
                            dtNewRow["Description"] = sprSTCG_Sheet1.Cells[49, 4].Tag;
                            dtNewRow["Col1"] = dts.ExemptionSecCode;
                            dtNewRow["Col2"] = dts.ExemptionAmount;
                            dtNewRow["ITRType"] = "ITR-3";
                        }

                        // Exemption rows for other assets are appended to dtSTCG_6FDed, after any
                        // rows already in it.
                        dtSTCG_6FDed.Rows.Add(dtNewRow);
                    }
                }

                // The same rule as for land applies: a zero or non-numeric grand total gives a
                // "Details" caption, and otherwise the caption is the amount.
                var designedButtonType = new FarPoint.Win.Spread.CellType.ButtonCellType();
                if (Conversion.Val(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal) == 0)
                {
                    designedButtonType.Text = "Details";
                }
                else
                {
                    // The total is converted with Conversion.Val once before it becomes the
                    // caption text.
                    designedButtonType.Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal));
                }


                // The numeric total is stored as the cell value so the cell carries the amount
                // alongside its button caption.
                sprSTCG_Sheet1.Cells[49, 4].Value = Conversion.Val(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);
                sprSTCG_Sheet1.Cells[49, 4].CellType = designedButtonType;
            }
            // Row 50 gets the gain on other assets whether or not an exemption block was present.
            sprSTCG_Sheet1.Cells[50, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.CapgainonAssets);

            // CompareString is called with textCompare false, so the match is binary and
            // case-sensitive: only "Y" gives "Yes" and only "N" gives "No".
            if (Operators.CompareString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag, "Y", false) == 0)
            {
                sprSTCG_Sheet1.Cells[51, 4].Text = "Yes";
            }
            else if (Operators.CompareString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag, "N", false) == 0)
            {
                sprSTCG_Sheet1.Cells[51, 4].Text = "No";
            }
            else
            {
                // Any other flag value, including a lowercase one, shows "NA".
                sprSTCG_Sheet1.Cells[51, 4].Text = "NA";
            }

            if (!Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg))
            {
                // totalUnutilized adds up AmtUnutilized over every previous-year row, with
                // non-numeric amounts counting as 0.
                double totalUnutilized = 0;
                foreach (UnutilizedCgPrvYrDtlsJson dt in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg.UnutilizedCgPrvYrDtls)
                {
                    // Each previous-year entry becomes one dtSTCG_DeemedCG row, using the Tag of
                    // the row 52 cell as its Description.
                    DataRow dtNewRow = dtSTCG_DeemedCG.NewRow();
                    {
                        dtNewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dtNewRow["AY"] = TPITRMod1.strAY;
                        dtNewRow["Description"] = sprSTCG_Sheet1.Cells[52, 4].Tag;
                        dtNewRow["Col1"] = dt.PrvYrInWhichAsstTrnsfrd;
                        dtNewRow["Col2"] = dt.SectionClmd;
                        dtNewRow["Col3"] = dt.YrInWhichAssetAcq;
                        dtNewRow["Col4"] = Conversion.Val(dt.AmtUtilized);
                        dtNewRow["Col5"] = Conversion.Val(dt.AmtUnutilized);
                        // For example, unutilized amounts of 1000 and 500 give a running total of
                        // 1500, which becomes both the caption and the cell value below.
                        totalUnutilized = totalUnutilized + Conversion.Val(dt.AmtUnutilized);
                        dtNewRow["ITRType"] = "ITR-3";
                    }

                    // The row is added only after its fields and the running total have been
                    // updated.
                    dtSTCG_DeemedCG.Rows.Add(dtNewRow);
                }
                var designedButtonType = new FarPoint.Win.Spread.CellType.ButtonCellType();
                // A non-zero total sets both the caption and the cell value.
                if (totalUnutilized != 0)
                {
                    designedButtonType.Text = Conversions.ToString(totalUnutilized);

                    sprSTCG_Sheet1.Cells[52, 4].Value = totalUnutilized;
                    sprSTCG_Sheet1.Cells[52, 4].CellType = designedButtonType;
                }
                else
                {
                    // When the total is zero, the cell only becomes a "Details" button and its
                    // value is not set here.
                    designedButtonType.Text = "Details";
                    sprSTCG_Sheet1.Cells[52, 4].CellType = designedButtonType;
                }
            }

            // Rows 53 to 59 hold the deemed STCG amounts and the pass-through STCG split by rate,
            // all copied as text.
            sprSTCG_Sheet1.Cells[53, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.AmtDeemedStcg);
            sprSTCG_Sheet1.Cells[54, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtDeemedStcg);
            sprSTCG_Sheet1.Cells[55, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG);
            sprSTCG_Sheet1.Cells[56, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG15Per);
            sprSTCG_Sheet1.Cells[57, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG20Per);
            sprSTCG_Sheet1.Cells[58, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG30Per);
            sprSTCG_Sheet1.Cells[59, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCGAppRate);
            // STCG DTAA
            short dtaaRow = 0;
            // DTAA entries fill sprSTCG4_Sheet1 from row 0 down, one row per entry, using dtaaRow
            // as the row index.
            if (!Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA))
            {
                foreach (NRIDTAADtlsJson dts in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls)
                {
                    // This check compares the total entry count, not dtaaRow, with RowCount - 1,
                    // adding one row on each pass where the count is still at or above it.
                    if (ITR3.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls.Count >= sprSTCG4_Sheet1.RowCount - 1)
                    {
                        sprSTCG4_Sheet1.RowCount += 1;
                    }
                    // The ten columns follow the JSON field order, from the DTAA amount in column
                    // 0 to the applicable rate in column 9.
                    sprSTCG4_Sheet1.Cells[dtaaRow, 0].Text = Conversions.ToString(dts.DTAAamt);
                    sprSTCG4_Sheet1.Cells[dtaaRow, 1].Text = dts.ItemNoincl;
                    sprSTCG4_Sheet1.Cells[dtaaRow, 2].Text = dts.CountryName;
                    sprSTCG4_Sheet1.Cells[dtaaRow, 3].Text = dts.CountryCodeExcludingIndia;
                    sprSTCG4_Sheet1.Cells[dtaaRow, 4].Text = dts.DTAAarticle;
                    sprSTCG4_Sheet1.Cells[dtaaRow, 5].Text = Conversions.ToString(dts.RateAsPerTreaty);
                    // The flag is shown as "Yes" only for an exact "Y"; every other value,
                    // including a missing one, shows "N".
                    sprSTCG4_Sheet1.Cells[dtaaRow, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dts.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "N"));

                    // Column 7 takes the section of the IT Act as a string, unchanged.
                    sprSTCG4_Sheet1.Cells[dtaaRow, 7].Text = dts.SecITAct;

                    // Column 8 holds the IT Act rate and column 9 the applicable rate, both
                    // written as text.
                    sprSTCG4_Sheet1.Cells[dtaaRow, 8].Text = Conversions.ToString(dts.RateAsPerITAct);

                    sprSTCG4_Sheet1.Cells[dtaaRow, 9].Text = Conversions.ToString(dts.ApplicableRate);

                    // dtaaRow is a short and moves on by one row for each DTAA entry.
                    dtaaRow = (short)(dtaaRow + 1);
                }
            }

            // Auto computed fields.

            txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtNotTaxUsDTAAStcg);
            // These text boxes are filled straight from the JSON totals; they are not computed
            // from the sheet cells here.
            txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtTaxUsDTAAStcg);
            // The total STCG text box takes TotalSTCG exactly as imported.
            txtTotalCGSTCG.Text = Conversions.ToString(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.TotalSTCG);

            // Cap Loss Buyback
            if (!Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares))
            {
                // Buyback losses are placed by rate code: STL20 goes to row 62, STL30 to row 63
                // and STLAR to row 64, all in column 4.
                if (!Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls))
                {
                    // If a rate code appears more than once, the later entry overwrites the
                    // earlier amount. Codes other than these three are ignored.
                    foreach (CapitalLossBuyBackSharesDtlsJson dt in ITR3.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls)
                    {
                        // This uses a case-sensitive binary comparison, like the other flag checks
                        // in this method.
                        if (Operators.CompareString(dt.Rate, "STL20", false) == 0)
                        {
                            // The amount is assigned as it stands, without Conversion.Val.
                            sprSTCG_Sheet1.Cells[62, 4].Value = dt.Amount;
                        }

                        // These are separate if statements rather than else-if, but each entry can
                        // match at most one code.
                        if (Operators.CompareString(dt.Rate, "STL30", false) == 0)
                        {
                            // STL30 amounts go to row 63.
                            sprSTCG_Sheet1.Cells[63, 4].Value = dt.Amount;
                        }

                        // STLAR amounts go to row 64.
                        if (Operators.CompareString(dt.Rate, "STLAR", false) == 0)
                        {
                            // The last STLAR entry's amount remains in the cell.
                            sprSTCG_Sheet1.Cells[64, 4].Value = dt.Amount;
                        }
                    }
                }

                // The total goes to row 61 whenever the buyback block exists, even when its detail
                // list is missing.
                sprSTCG_Sheet1.Cells[61, 4].Value = ITR3.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
            }

            // Both handlers are called with null sender and event arguments, and only after every
            // sheet, text box and table above has been filled, so they must work with null
            // arguments.
            sprSTCG4_Change(null, null);
            // The click handler runs after the change handler, in that order.
            btnSTCG4_Click(null, null);
        }
    }
}
