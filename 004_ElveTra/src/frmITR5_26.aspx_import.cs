/*
 * Copies the short-term capital gain part of a parsed ITR-5 JSON object into this form's
 * spreadsheet grids, data tables and text boxes. Each land or building sale gets its own column of
 * sprSTCGLand_Sheet1, starting at column 4, and the sheet grows as needed. Their section 54
 * exemptions and transferee details become rows in dtSTCG_LandDed and dtSTCG_Land, linked back by
 * sale number. The other blocks fill fixed rows in column 4 of sprSTCG_Sheet1, and DTAA entries
 * fill one row each of sprSTCG4_Sheet1. Detail lists become button cells that show either
 * "Details" or a total. The class member i is reused as column and row counter, and two form
 * handlers are called at the end.
 */
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Only reads from ITR5 and never assigns it, even though it is passed by ref. Cells whose
        /// source block is null keep whatever they held before, so this method adds to or
        /// overwrites the grids rather than resetting them.
        /// </summary>
        private void ImportShortTermCapGain(ref BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json ITR5)
        {
            // Everything below is skipped when ScheduleCG is null, including the two handler calls
            // at the end of this block.
            if ((!(Information.IsNothing(ITR5.ScheduleCG))))
            {
                // When ShortTermCapGain is null, no cells are filled, but the handler calls after
                // this block still run.
                if ((!(Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain))))
                {
                    // Sale of land or Building
                    if ((!(Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleofLandBuild))) && !Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls))
                    {
                        // Columns 0 to 3 are never written here, so the first sale lands in column
                        // 4. Later "i - 3" turns this into a sale number starting at 1, so column
                        // 4 is sale 1 and column 6 is sale 3.
                        i = 4;
                        foreach (BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleCGJson.ShortTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson saleOfLnd in ITR5.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
                        {
                            // Adds at most one column per sale, which is enough because i grows by
                            // one each pass. For example, with ColumnCount 5 the second sale (i =
                            // 5) raises it to 6, and SprLandWidth is then called on the sheet.
                            if (i >= sprSTCGLand_Sheet1.ColumnCount)
                            {
                                sprSTCGLand_Sheet1.ColumnCount += 1;
                                TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
                            }
                            // Rows 2 to 4 and 6 to 11 take the sale's values as text. Row 5 and
                            // row 14 get no text here; row 14 only supplies the Tag used for
                            // transferee rows.
                            sprSTCGLand_Sheet1.Cells[2, i].Text = Conversions.ToString(saleOfLnd.FullConsideration);
                            sprSTCGLand_Sheet1.Cells[3, i].Text = Conversions.ToString(saleOfLnd.PropertyValuation);
                            sprSTCGLand_Sheet1.Cells[4, i].Text = Conversions.ToString(saleOfLnd.FullConsideration50C);
                            sprSTCGLand_Sheet1.Cells[6, i].Text = Conversions.ToString(saleOfLnd.Reduction48iii);
                            sprSTCGLand_Sheet1.Cells[7, i].Text = Conversions.ToString(saleOfLnd.AquisitCost);
                            sprSTCGLand_Sheet1.Cells[8, i].Text = Conversions.ToString(saleOfLnd.ImproveCost);
                            sprSTCGLand_Sheet1.Cells[9, i].Text = Conversions.ToString(saleOfLnd.ExpOnTrans);
                            sprSTCGLand_Sheet1.Cells[10, i].Text = Conversions.ToString(saleOfLnd.TotalDedn);
                            sprSTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(saleOfLnd.Balance);
                            // A purchase or sale date is written only when IsDate accepts it, and
                            // it is reformatted as day/month/year. An unparsable or missing date
                            // leaves the cell unchanged.
                            if ((Microsoft.VisualBasic.Information.IsDate(saleOfLnd.DateofPurchase)))
                            {
                                sprSTCGLand_Sheet1.Cells[15, i].Text = Strings.Format(Conversions.ToDate(saleOfLnd.DateofPurchase), "dd/MM/yyyy");
                            }
                            if ((Microsoft.VisualBasic.Information.IsDate(saleOfLnd.DateofSale)))
                            {
                                sprSTCGLand_Sheet1.Cells[16, i].Text = Strings.Format(Conversions.ToDate(saleOfLnd.DateofSale), "dd/MM/yyyy");
                            }

                            // The exemption cell in row 12 becomes a button only when an
                            // ExemptionOrDednUs54 block exists. The detail rows are added only
                            // when its detail list is also present.
                            if (!Information.IsNothing(saleOfLnd.ExemptionOrDednUs54))
                            {
                                if (!Information.IsNothing(saleOfLnd.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                                {
                                    foreach (BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson cls1 in saleOfLnd.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                    {
                                        // Each exemption entry becomes one row of dtSTCG_LandDed.
                                        // Its Description comes from the Tag of row 12 in this
                                        // sale's column, and Col1 holds the sale number, so the
                                        // third sale (column 6) gives Col1 = 3.
                                        DataRow Row1 = dtSTCG_LandDed.NewRow();
                                        Row1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        Row1["AY"] = TPITRMod1.strAY;
                                        Row1["Description"] = sprSTCGLand_Sheet1.Cells[12, i].Tag;
                                        Row1["Col1"] = i - 3;
                                        Row1["Col2"] = cls1.ExemptionSecCode;
                                        Row1["Col3"] = cls1.ExemptionAmount;
                                        Row1["ITRType"] = "ITR-5";
                                        dtSTCG_LandDed.Rows.Add(Row1);
                                    }
                                }
                                // The button's caption is "Details" when Val of the grand total is
                                // 0, and that includes a non-numeric or empty total. Otherwise the
                                // caption is the numeric total, so "1500.00" shows as "1500". The
                                // numeric total is also stored as the cell's Value.
                                FarPoint.Win.Spread.CellType.ButtonCellType but1 = new FarPoint.Win.Spread.CellType.ButtonCellType();
                                if (Conversion.Val(saleOfLnd.ExemptionOrDednUs54.ExemptionGrandTotal) == 0)
                                {
                                    but1.Text = "Details";
                                }
                                else
                                {
                                    but1.Text = Conversions.ToString(Conversion.Val(saleOfLnd.ExemptionOrDednUs54.ExemptionGrandTotal));
                                }
                                sprSTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(saleOfLnd.ExemptionOrDednUs54.ExemptionGrandTotal);
                                sprSTCGLand_Sheet1.Cells[12, i].CellType = but1;
                            }
                            // Row 13 takes the sale's capital gain whether or not exemptions were
                            // present.
                            sprSTCGLand_Sheet1.Cells[13, i].Text = Conversions.ToString(saleOfLnd.CapgainonAssets);
                            // Transferee's Details
                            if ((!(Information.IsNothing(saleOfLnd.TrnsfImmblPrprty))) && !Information.IsNothing(saleOfLnd.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls))
                            {
                                // One dtSTCG_Land row is added per buyer of this property. Col1
                                // holds the same sale number as the exemption rows, so both tables
                                // can be matched to the column.
                                foreach (BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson TransDtls1 in saleOfLnd.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                                {
                                    DataRow Row1 = dtSTCG_Land.NewRow();
                                    Row1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    Row1["AY"] = TPITRMod1.strAY;
                                    Row1["Description"] = sprSTCGLand_Sheet1.Cells[14, i].Tag;
                                    Row1["Col1"] = i - 3;
                                    Row1["Col2"] = TransDtls1.NameOfBuyer;
                                    Row1["Col3"] = TransDtls1.PANofBuyer;
                                    // Aadhaar and pin code are passed through TrimSpaces, and the
                                    // numeric state code through DecodeState, before storage. The
                                    // other buyer fields are stored as received.
                                    Row1["Col4"] = TPITRMod1.TrimSpaces(TransDtls1.AaadhaarOfBuyer);
                                    Row1["Col5"] = TransDtls1.PercentageShare;
                                    Row1["Col6"] = TransDtls1.Amount;
                                    Row1["Col7"] = TransDtls1.AddressOfProperty;
                                    Row1["Col8"] = TPITRMod1.TrimSpaces(Conversions.ToString(TransDtls1.PinCode));
                                    Row1["Col9"] = TPITRMod1.DecodeState(TransDtls1.StateCode);
                                    Row1["ITRType"] = "ITR-5";
                                    dtSTCG_Land.Rows.Add(Row1);
                                }
                            }
                            // Moves to the next column only after the sale's cells and table rows
                            // are written, because both the rows' Col1 and the Tag lookups use the
                            // current i.
                            i += 1;
                        }
                    }
                    //------------------Y.A.1819--------START-------------

                    sprSTCG_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration);
                    sprSTCG_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.NetWorthOfDivision);
                    sprSTCG_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.CapgainonAssets);
                    //------------------Y.A.1819--------END-------------

                    if ((!(Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.EquityMFonSTT))))
                    {
                        // Every entry writes to the same fixed cells in column 4. With several
                        // entries, the values from the last entry are the ones left showing.
                        foreach (BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleCGJson.ShortTermCapGainJSon.EquityMFonSTTJson EquityMFonSTT1 in ITR5.ScheduleCG.ShortTermCapGain.EquityMFonSTT)
                        {
                            // Section code "1A" and code "5AD1biip" are turned into their display
                            // labels in row 4. Any other code, including null, blanks the cell.
                            string switchExpr1 = EquityMFonSTT1.MFSectionCode;
                            switch (switchExpr1)
                            {
                                case "1A":
                                    {
                                        sprSTCG_Sheet1.Cells[4, 4].Text = "111A (For Others)";
                                        break;
                                    }
                                case "5AD1biip":
                                    {
                                        sprSTCG_Sheet1.Cells[4, 4].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
                                        break;
                                    }

                                default:
                                    {
                                        sprSTCG_Sheet1.Cells[4, 4].Text = "";
                                        break;
                                    }
                            }

                            //-----------------------

                            if ((!(Information.IsNothing(EquityMFonSTT1.EquityMFonSTTDtls))))
                            {
                                // Row 5 takes the full consideration. Rows 7 to 11 are filled only
                                // when the section 48 deduction block exists, and row 6 is not
                                // written here.
                                sprSTCG_Sheet1.Cells[5, 4].Text = Conversions.ToString(EquityMFonSTT1.EquityMFonSTTDtls.FullConsideration);
                                if (!Information.IsNothing(EquityMFonSTT1.EquityMFonSTTDtls.DeductSec48))
                                {
                                    sprSTCG_Sheet1.Cells[7, 4].Text = Conversions.ToString(EquityMFonSTT1.EquityMFonSTTDtls.DeductSec48.Reduction48iii);
                                    sprSTCG_Sheet1.Cells[8, 4].Text = Conversions.ToString(EquityMFonSTT1.EquityMFonSTTDtls.DeductSec48.AquisitCost);
                                    sprSTCG_Sheet1.Cells[9, 4].Text = Conversions.ToString(EquityMFonSTT1.EquityMFonSTTDtls.DeductSec48.ImproveCost);
                                    sprSTCG_Sheet1.Cells[10, 4].Text = Conversions.ToString(EquityMFonSTT1.EquityMFonSTTDtls.DeductSec48.ExpOnTrans);
                                    sprSTCG_Sheet1.Cells[11, 4].Text = Conversions.ToString(EquityMFonSTT1.EquityMFonSTTDtls.DeductSec48.TotalDedn);
                                }
                                sprSTCG_Sheet1.Cells[12, 4].Text = Conversions.ToString(EquityMFonSTT1.EquityMFonSTTDtls.BalanceCG);
                                sprSTCG_Sheet1.Cells[13, 4].Text = Conversions.ToString(EquityMFonSTT1.EquityMFonSTTDtls.LossSec94of7Or94of8);
                                sprSTCG_Sheet1.Cells[14, 4].Text = Conversions.ToString(EquityMFonSTT1.EquityMFonSTTDtls.CapgainonAssets);
                            }
                        }
                    }

                    // NRI amounts with and without STT paid go to rows 16 and 17.
                    if ((!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl)))
                    {
                        sprSTCG_Sheet1.Cells[16, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaid);
                        sprSTCG_Sheet1.Cells[17, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTNotPaid);
                    }

                    //----------------ScheduleSTCG E1.STCG eligible u/s 115AD(1)(b)(iia) (for foreign Institutional Investor)

                    if ((!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD)))
                    {
                        // The 115AD block uses rows 20 to 24, then 26 to 30 for deductions and 31
                        // to 33 for the results. Row 25 is not written.
                        sprSTCG_Sheet1.Cells[20, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdRecvUnqshr);
                        sprSTCG_Sheet1.Cells[21, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FairMrktValueUnqshr);
                        sprSTCG_Sheet1.Cells[22, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdSec50CA);
                        sprSTCG_Sheet1.Cells[23, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdOthUnqshr);
                        sprSTCG_Sheet1.Cells[24, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullConsideration);
                        if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48))
                        {
                            sprSTCG_Sheet1.Cells[26, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.Reduction48iii);
                            sprSTCG_Sheet1.Cells[27, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.AquisitCost);
                            sprSTCG_Sheet1.Cells[28, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ImproveCost);
                            sprSTCG_Sheet1.Cells[29, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ExpOnTrans);
                            sprSTCG_Sheet1.Cells[30, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.TotalDedn);
                        }

                        sprSTCG_Sheet1.Cells[31, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.BalanceCG);
                        sprSTCG_Sheet1.Cells[32, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.LossSec94of7Or94of8);
                        sprSTCG_Sheet1.Cells[33, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.CapgainonAssets);

                    }

                    // The other-assets block follows the same pattern as the 115AD block, shifted
                    // to rows 36 to 51. It adds row 49 for deemed gain on depreciable assets and
                    // row 50 for exemptions.
                    if ((!(Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets))))
                    {
                        sprSTCG_Sheet1.Cells[36, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdRecvUnqshr);
                        sprSTCG_Sheet1.Cells[37, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FairMrktValueUnqshr);
                        sprSTCG_Sheet1.Cells[38, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdSec50CA);
                        sprSTCG_Sheet1.Cells[39, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdOthUnqshr);
                        sprSTCG_Sheet1.Cells[40, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullConsideration);
                        if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48))
                        {
                            sprSTCG_Sheet1.Cells[42, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.Reduction48iii);
                            sprSTCG_Sheet1.Cells[43, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.AquisitCost);
                            sprSTCG_Sheet1.Cells[44, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ImproveCost);
                            sprSTCG_Sheet1.Cells[45, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ExpOnTrans);
                            sprSTCG_Sheet1.Cells[46, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.TotalDedn);
                        }
                        sprSTCG_Sheet1.Cells[47, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.BalanceCG);
                        sprSTCG_Sheet1.Cells[48, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.LossSec94of7Or94of8);
                        sprSTCG_Sheet1.Cells[49, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeemedSTCGDeprAsset);
                        if ((!(Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54))))
                        {
                            if ((!(Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))))
                            {
                                // i is reset here, so it no longer holds the land-sale column.
                                // These exemption rows do not use i for their fields.
                                i = 0;
                                foreach (BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson cls7 in ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                {
                                    // Rows go to dtSTCG_6FDed with Description taken from the Tag
                                    // of row 50. There is only one column, so Col1 carries the
                                    // section code instead of a sale number.
                                    DataRow Row1 = dtSTCG_6FDed.NewRow();
                                    Row1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    Row1["AY"] = TPITRMod1.strAY;
                                    Row1["Description"] = sprSTCG_Sheet1.Cells[50, 4].Tag;
                                    Row1["Col1"] = cls7.ExemptionSecCode;
                                    Row1["Col2"] = cls7.ExemptionAmount;
                                    Row1["ITRType"] = "ITR-5";
                                    dtSTCG_6FDed.Rows.Add(Row1);
                                    i += 1;
                                }
                            }
                            // The plain text written to row 50 is then replaced by a button cell.
                            // The button's caption follows the same rule as the land exemption
                            // button: "Details" for a zero or non-numeric total, otherwise the
                            // numeric value.
                            sprSTCG_Sheet1.Cells[50, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);
                            FarPoint.Win.Spread.CellType.ButtonCellType but1 = new FarPoint.Win.Spread.CellType.ButtonCellType();
                            if (Conversion.Val(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal) == 0)
                            {
                                but1.Text = "Details";
                            }
                            else
                            {
                                but1.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal));
                            }
                            sprSTCG_Sheet1.Cells[50, 4].Value = Conversion.Val(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);
                            sprSTCG_Sheet1.Cells[50, 4].CellType = but1;
                        }
                        sprSTCG_Sheet1.Cells[51, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.CapgainonAssets);
                        //-----------
                        string switchExpr2 = ITR5.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag;
                        // This flag is only written when SaleOnOtherAssets exists, because it sits
                        // inside that block. "Y" and "N" become "Yes" and "No", and anything else
                        // blanks row 52.
                        switch (switchExpr2)
                        {
                            case "Y":
                                {
                                    sprSTCG_Sheet1.Cells[52, 4].Text = "Yes";
                                    break;
                                }
                            case "N":
                                {
                                    sprSTCG_Sheet1.Cells[52, 4].Text = "No";
                                    break;
                                }

                            default:
                                {
                                    sprSTCG_Sheet1.Cells[52, 4].Text = "";
                                    break;
                                }
                        }
                    }


                    //----------UnutilizedSTCG-------start--------

                    if ((!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.UnutilizedCg)))
                    {
                        // Despite its name, this variable sums AmtUnutilized from each
                        // previous-year entry. For example, entries of 2000 and 500 give 2500, and
                        // the row 53 button then shows "2500". With no entries it stays 0 and the
                        // button shows "Details".
                        double AmtUtilized = 0;
                        if ((!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)))
                        {
                            foreach (BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson cls7 in ITR5.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)
                            {
                                // Each previous-year entry becomes a dtSTCG_DeemedCG row whose
                                // Description comes from the Tag of row 53. The columns are the
                                // transfer year, the section claimed, the acquisition year, and
                                // the amounts utilised and unutilised.
                                DataRow Row1 = dtSTCG_DeemedCG.NewRow();
                                Row1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                Row1["AY"] = TPITRMod1.strAY;
                                Row1["Description"] = sprSTCG_Sheet1.Cells[53, 4].Tag;
                                Row1["Col1"] = cls7.PrvYrInWhichAsstTrnsfrd;
                                Row1["Col2"] = cls7.SectionClmd;
                                Row1["Col3"] = cls7.YrInWhichAssetAcq;
                                Row1["Col4"] = cls7.AmtUtilized;
                                Row1["Col5"] = cls7.AmtUnutilized;
                                AmtUtilized = AmtUtilized + Conversion.Val(cls7.AmtUnutilized);
                                Row1["ITRType"] = "ITR-5";
                                dtSTCG_DeemedCG.Rows.Add(Row1);
                            }
                        }
                        FarPoint.Win.Spread.CellType.ButtonCellType but53 = new FarPoint.Win.Spread.CellType.ButtonCellType();
                        if (AmtUtilized == 0)
                        {
                            but53.Text = "Details";
                        }
                        else
                        {
                            but53.Text = Conversions.ToString(AmtUtilized);
                        }
                        // The cell's Value holds the summed number, while the button caption shows
                        // it as text.
                        sprSTCG_Sheet1.Cells[53, 4].Value = AmtUtilized;
                        sprSTCG_Sheet1.Cells[53, 4].CellType = but53;
                    }
                    //----------UnutilizedSTCG-------END--------

                    sprSTCG_Sheet1.Cells[54, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.AmtDeemedStcg);
                    // Row 55 is set through Value rather than Text, so it holds the raw property
                    // value instead of its string form.
                    sprSTCG_Sheet1.Cells[55, 4].Value = ITR5.ScheduleCG.ShortTermCapGain.AmtDeemedStcg45iv;
                    sprSTCG_Sheet1.Cells[56, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.TotalAmtDeemedStcg);
                    sprSTCG_Sheet1.Cells[57, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG);

                    // Rows 57 to 60 take the pass-through STCG total and its splits at 20 percent,
                    // 30 percent and the applicable rate.
                    sprSTCG_Sheet1.Cells[58, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG20Per);
                    sprSTCG_Sheet1.Cells[59, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG30Per);
                    sprSTCG_Sheet1.Cells[60, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCGAppRate);

                    //Income chargeable to tax at special rates in India as per DTAA
                    if ((!(Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.NRICgDTAA))))
                    {
                        if ((!(Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls))))
                        {
                            // i now counts rows of the DTAA sheet, starting from row 0.
                            i = 0;
                            foreach (BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.NRICgDTAAJson.NRIDTAADtlsJson nridtaa in ITR5.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls)
                            {
                                // Both checks can add a row in the same pass, and the sheet keeps
                                // at least one row beyond the row being written. For example, with
                                // 2 rows and 3 entries, pass 0 grows it to 3, pass 1 to 4 and pass
                                // 2 to 5, leaving rows 0 to 2 filled.
                                if ((ITR5.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= sprSTCG4_Sheet1.RowCount - 1))
                                    sprSTCG4_Sheet1.RowCount += 1;

                                if ((i >= sprSTCG4_Sheet1.RowCount - 1))
                                    sprSTCG4_Sheet1.RowCount += 1;
                                sprSTCG4_Sheet1.Cells[i, 0].Text = Conversions.ToString(nridtaa.DTAAamt);
                                sprSTCG4_Sheet1.Cells[i, 1].Text = Conversions.ToString(nridtaa.ItemNoincl);
                                // Column 2 joins country name and code with a hyphen, and column 3
                                // repeats the code alone.
                                sprSTCG4_Sheet1.Cells[i, 2].Text = nridtaa.CountryName + "-" + nridtaa.CountryCode;
                                sprSTCG4_Sheet1.Cells[i, 3].Text = Conversions.ToString(nridtaa.CountryCode);
                                sprSTCG4_Sheet1.Cells[i, 4].Text = Conversions.ToString(nridtaa.DTAAarticle);
                                sprSTCG4_Sheet1.Cells[i, 5].Text = Conversions.ToString(nridtaa.RateAsPerTreaty);
                                // Only the exact value "Y" shows "Yes". Any other value, null
                                // included, shows "No".
                                sprSTCG4_Sheet1.Cells[i, 6].Text = Conversions.ToString(Interaction.IIf(nridtaa.TaxRescertifiedFlag == "Y", "Yes", "No"));
                                sprSTCG4_Sheet1.Cells[i, 7].Text = Conversions.ToString(nridtaa.SecITAct);
                                sprSTCG4_Sheet1.Cells[i, 8].Text = Conversions.ToString(nridtaa.RateAsPerITAct);
                                sprSTCG4_Sheet1.Cells[i, 9].Text = Conversions.ToString(nridtaa.ApplicableRate);
                                i += 1;
                            }
                        }
                    }

                    // DTAA totals and the overall STCG total go to text boxes rather than grid
                    // cells. They are written even when the DTAA block is absent.
                    txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.TotalAmtNotTaxUsDTAAStcg);
                    txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.TotalAmtTaxUsDTAAStcg);
                    txtTotalCGSTCG.Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.TotalSTCG);

                    if ((!(Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares))))
                    {
                        if ((!(Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls))))
                        {
                            foreach (BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleCGJson.ShortTermCapGainJSon.CapitalLossBuyBackSharesDtlsJson cls8 in ITR5.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls)
                            {
                                // Buyback losses are placed by rate code: STL20 in row 63, STL30
                                // in row 64 and STLAR in row 65. Other codes are ignored, and a
                                // repeated code overwrites the earlier amount.
                                if (cls8.Rate == "STL20")
                                {
                                    sprSTCG_Sheet1.Cells[63, 4].Value = cls8.Amount;
                                }
                                if (cls8.Rate == "STL30")
                                {
                                    sprSTCG_Sheet1.Cells[64, 4].Value = cls8.Amount;
                                }
                                if (cls8.Rate == "STLAR")
                                {
                                    sprSTCG_Sheet1.Cells[65, 4].Value = cls8.Amount;
                                }
                            }
                        }
                        // Row 62 takes the overall buyback loss total whenever the block exists,
                        // even if its detail list is null.
                        sprSTCG_Sheet1.Cells[62, 4].Value = ITR5.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
                    }
                }

                // Runs after the import whether or not ShortTermCapGain was present, but only when
                // ScheduleCG exists. Both handlers are called with null for sender and arguments,
                // the DTAA sheet change handler first and then the button handler.
                sprSTCG4_Change(null, null);
                btnSTCG4_Click(null, null);
            }
        }
        //-------------------ITR5-ShortTermCapGain---------End--------------
    }
}
