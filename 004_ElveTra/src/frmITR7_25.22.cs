/*
 * Copies the short-term capital gains part of a parsed ITR-7 JSON object into the form's
 * spreadsheet grids, three text boxes and several detail DataTables. Land and building sales are
 * written one per column, starting at column 4 of sprSTCGLand_Sheet1. Their exemption rows and
 * buyer rows go to dtSTCG_LandDed and dtSTCG_Land, tagged with a 1-based sale number. The
 * remaining sections fill fixed rows of column 4 on sprSTCG_Sheet1, and DTAA entries fill
 * sprSTCG4_Sheet1 one per row. Every detail row carries TPITRMod1.intAssesseeNo, TPITRMod1.strAY,
 * the type "ITR-7" and, as Description, the Tag of the grid cell it belongs to.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using static BriteRex.API21.ITR7_25MainJson;

namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// ITR7 is passed by ref but only read here. The method assumes
        /// ITR7.ScheduleCG.ShortTermCapGain is non-null, since it is dereferenced without a check.
        /// </summary>
        private void ImportSTCG(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
        {
            // Counts the land sales already written, so each sale lands in grid column lValue + 4.
            // Later it is reset and reused as the row index for the DTAA grid.
            short lValue = 0;
            // When the land/building sale list is absent, the land grid and its two detail tables
            // are left untouched and processing moves on to the other sections.
            if (!Information.IsNothing(ITR7.ScheduleCG.ShortTermCapGain.SaleofLandBuild))
            {
                foreach (BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleCGJson.SaleofLandBuildJson.SaleofLandBuildStcgTypeJson @SaleOfLand in ITR7.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
                {
                    // Overflow inside checked blocks throws an OverflowException instead of
                    // wrapping.
                    checked
                    {
                        // Widens the land sheet by one column whenever the target column reaches
                        // ColumnCount. For example, with ColumnCount 6, the third sale (lValue 2)
                        // targets column 6, and 6 >= 6 raises ColumnCount to 7. At most one column
                        // is added per sale.
                        if (((lValue + 4))
                             >= sprSTCGLand_Sheet1.ColumnCount)
                        {
                            FarPoint.Win.Spread.SheetView argObjview = sprSTCGLand_Sheet1;
                            FarPoint.Win.Spread.SheetView argsprSTCGLand_Sheet1 = sprSTCGLand_Sheet1;
                            argObjview.ColumnCount = argsprSTCGLand_Sheet1.ColumnCount + 1;
                            // The helper is re-run on the sheet each time a column is added.
                            TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
                        }
                    }

                    // Every later _withN alias in the land section refers to this same sheet, so
                    // all writes for one sale go to column lValue + 4.
                    var _with1 = sprSTCGLand_Sheet1;

                    checked
                    {
                        // Date Of Purchase
                        if (Information.IsDate(SaleOfLand.DateofPurchase))
                        {
                            var _with2 = _with1;
                            _with2.Cells[14, lValue + 4].Text = Strings.Format(Conversions.ToDate(SaleOfLand.DateofPurchase), "dd/MM/yyyy");
                        }
                        // Date Of Sale
                        if (Information.IsDate(SaleOfLand.DateofSale))
                        {
                            var _with3 = _with1;
                            _with3.Cells[15, lValue + 4].Text = Strings.Format(Conversions.ToDate(SaleOfLand.DateofSale), "dd/MM/yyyy");
                        }
                        var _with4 = _with1;
                        // Conversion.Val turns each amount into a Double, and non-numeric text
                        // becomes 0, so amounts always store a number. Rows 2 to 4 and 6 to 10 are
                        // filled here; row 5 is not written.
                        _with4.Cells[2, lValue + 4].Value = Conversion.Val(SaleOfLand.FullConsideration);
                        var _with5 = _with1;
                        _with5.Cells[3, lValue + 4].Value = Conversion.Val(SaleOfLand.PropertyValuation);
                        var _with6 = _with1;
                        _with6.Cells[4, lValue + 4].Value = Conversion.Val(SaleOfLand.FullConsideration50C);
                        var _with7 = _with1;
                        _with7.Cells[6, lValue + 4].Value = Conversion.Val(SaleOfLand.AquisitCost);
                        var _with8 = _with1;
                        _with8.Cells[7, lValue + 4].Value = Conversion.Val(SaleOfLand.ImproveCost);
                        var _with9 = _with1;
                        _with9.Cells[8, lValue + 4].Value = Conversion.Val(SaleOfLand.ExpOnTrans);
                        var _with10 = _with1;
                        _with10.Cells[9, lValue + 4].Value = Conversion.Val(SaleOfLand.TotalDedn);
                        var _with11 = _with1;
                        _with11.Cells[10, lValue + 4].Value = Conversion.Val(SaleOfLand.Balance);
                        // When ExemptionOrDednUs54 is null, row 11 of this column keeps its
                        // existing cell type and value, and no exemption rows are added.
                        if (!Information.IsNothing(SaleOfLand.ExemptionOrDednUs54))
                        {
                            if (!Information.IsNothing(SaleOfLand.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                            {
                                foreach (BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleCGJson.ExemptionOrDednUs54Json.ExemptionOrDednUs54DtlsJson ExemptionDetail in SaleOfLand.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                {
                                    var _with12 = dtSTCG_LandDed.NewRow();
                                    _with12["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    _with12["AY"] = TPITRMod1.strAY;
                                    // Description is copied from the Tag of the row-11 cell in
                                    // this sale's column, which ties each detail row to the button
                                    // cell set below.
                                    _with12["Description"] = RuntimeHelpers.GetObjectValue(_with1.Cells[11, lValue + 4].Tag);
                                    // Col1 holds the 1-based sale number. For example, the third
                                    // sale (lValue 2, column 6) stores 3.
                                    _with12["Col1"] = lValue + 1;
                                    _with12["Col2"] = ExemptionDetail.ExemptionSecCode;
                                    _with12["Col3"] = ExemptionDetail.ExemptionAmount;
                                    _with12["ITRType"] = "ITR-7";
                                    dtSTCG_LandDed.Rows.Add(_with12);
                                }
                            }
                            // A new button cell is built for each sale. Its caption is "Details"
                            // when the grand total parses to 0, including text that Val cannot
                            // read, and otherwise shows the total, e.g. "125000".
                            FarPoint.Win.Spread.CellType.ButtonCellType BtnCellDescSTCG = new FarPoint.Win.Spread.CellType.ButtonCellType();
                            if (Conversion.Val(SaleOfLand.ExemptionOrDednUs54.ExemptionGrandTotal) == 0)
                                BtnCellDescSTCG.Text = "Details";
                            else
                                BtnCellDescSTCG.Text = Conversions.ToString(Conversion.Val(Conversion.Val(SaleOfLand.ExemptionOrDednUs54.ExemptionGrandTotal)));

                            var _with13 = _with1;
                            // The numeric total is stored as the cell value, and the cell type is
                            // then swapped to the button.
                            _with13.Cells[11, lValue + 4].Value = Conversion.Val(SaleOfLand.ExemptionOrDednUs54.ExemptionGrandTotal);
                            _with13.Cells[11, lValue + 4].CellType = BtnCellDescSTCG;
                        }
                        var _with14 = _with1;
                        // Row 12 receives the gain for this sale, and row 13 is the anchor cell
                        // for buyer details.
                        _with14.Cells[12, lValue + 4].Value = Conversion.Val(SaleOfLand.CapgainonAssets);
                        // Case Land/BLDG Purchased
                        if (!Information.IsNothing(SaleOfLand.TrnsfImmblPrprty))
                        {
                            // Adds one dtSTCG_Land row per buyer, carrying the same sale number in
                            // Col1 as the exemption rows.
                            foreach (BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleCGJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson BuyerDetail in SaleOfLand.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                            {
                                var _with15 = dtSTCG_Land.NewRow();
                                _with15["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                _with15["AY"] = TPITRMod1.strAY;
                                // Description comes from the Tag of the row-13 cell in this sale's
                                // column.
                                _with15["Description"] = RuntimeHelpers.GetObjectValue(_with1.Cells[13, lValue + 4].Tag);
                                _with15["Col1"] = lValue + 1;
                                _with15["Col2"] = BuyerDetail.NameOfBuyer;
                                _with15["Col3"] = BuyerDetail.PANofBuyer;
                                _with15["Col4"] = BuyerDetail.AaadhaarOfBuyer;
                                _with15["Col5"] = BuyerDetail.PercentageShare;
                                _with15["Col6"] = BuyerDetail.Amount;
                                _with15["Col7"] = BuyerDetail.AddressOfProperty;
                                _with15["Col8"] = BuyerDetail.PinCode;
                                // The state code is passed through TPITRMod1.DecodeState before it
                                // is stored.
                                _with15["Col9"] = TPITRMod1.DecodeState(BuyerDetail.StateCode);
                                _with15["ITRType"] = "ITR-7";
                                dtSTCG_Land.Rows.Add(_with15);
                            }
                        }
                        // Advancing the counter moves the next sale one column to the right.
                        lValue = System.Convert.ToInt16(lValue + 1);
                    }
                }
            }
            // From here on, all fields go into column 4 (_lValue7) of sprSTCG_Sheet1, each at a
            // fixed row.
            var _with16 = sprSTCG_Sheet1;
            checked
            {
                var _lValue7 = 4;
                if (!Information.IsNothing(ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg))
                {
                    // The slump-sale values are assigned as they are, without Conversion.Val.
                    _with16.Cells[1, _lValue7].Value = ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration;
                    _with16.Cells[2, _lValue7].Value = ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.NetWorthOfDivision;
                    _with16.Cells[3, _lValue7].Value = ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.CapgainonAssets;
                    // A dtSTCG_2a row is added only when FullConsideration is present. Its
                    // Description is taken from the Tag of cell [1, 2], not from column 4.
                    if (!Information.IsNothing(ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration))
                    {
                        var _with17 = dtSTCG_2a.NewRow();
                        _with17["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        _with17["AY"] = TPITRMod1.strAY;
                        _with17["Description"] = RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[1, 2].Tag);
                        _with17["Col1"] = ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEii;
                        _with17["Col2"] = ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEiii;
                        _with17["ITRType"] = "ITR-7";
                        dtSTCG_2a.Rows.Add(_with17);
                    }
                }
                if (!Information.IsNothing(ITR7.ScheduleCG.ShortTermCapGain.EquityMFonSTT))
                {
                    // Only the first equity entry is written, because the loop ends with a break.
                    // Later entries are not read.
                    foreach (BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleCGJson.ShortTermCapGainJson.EquityMFonSTTJson EquitySTTDetail in ITR7.ScheduleCG.ShortTermCapGain.EquityMFonSTT)
                    {
                        checked
                        {
                            // Adds one row when the entry count is at least RowCount - 1. For
                            // example, RowCount 10 and 9 entries gives RowCount 11. Because of the
                            // break, at most one row is added.
                            if (ITR7.ScheduleCG.ShortTermCapGain.EquityMFonSTT.Count >= (sprSTCG_Sheet1.RowCount - 1))
                            {
                                FarPoint.Win.Spread.SheetView argObjview1 = sprSTCG_Sheet1;
                                FarPoint.Win.Spread.SheetView argsprSTCG_Sheet2 = sprSTCG_Sheet1;
                                argObjview1.RowCount = argsprSTCG_Sheet2.RowCount + 1;
                            }
                        }

                        // A null section code is compared as empty text. Any code other than "1A"
                        // or "5AD1biip" leaves row 4 unchanged.
                        if ((EquitySTTDetail.MFSectionCode ?? "") == "1A")
                            _with16.Cells[4, _lValue7].Text = "111A (For Others)";
                        else if ((EquitySTTDetail.MFSectionCode ?? "") == "5AD1biip")
                            _with16.Cells[4, _lValue7].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
                        // From here the equity cells are set through Text, as strings, rather than
                        // through Value.
                        _with16.Cells[5, _lValue7].Text = Conversions.ToString(EquitySTTDetail.EquityMFonSTTDtls.FullConsideration);
                        _with16.Cells[7, _lValue7].Text = Conversions.ToString(EquitySTTDetail.EquityMFonSTTDtls.DeductSec48.AquisitCost);
                        _with16.Cells[8, _lValue7].Text = Conversions.ToString(EquitySTTDetail.EquityMFonSTTDtls.DeductSec48.ImproveCost);
                        _with16.Cells[9, _lValue7].Text = Conversions.ToString(EquitySTTDetail.EquityMFonSTTDtls.DeductSec48.ExpOnTrans);
                        _with16.Cells[10, _lValue7].Text = Conversions.ToString(EquitySTTDetail.EquityMFonSTTDtls.DeductSec48.TotalDedn);
                        _with16.Cells[11, _lValue7].Text = Conversions.ToString(EquitySTTDetail.EquityMFonSTTDtls.BalanceCG);
                        _with16.Cells[12, _lValue7].Text = Conversions.ToString(EquitySTTDetail.EquityMFonSTTDtls.LossSec94of7Or94of8);
                        _with16.Cells[13, _lValue7].Text = Conversions.ToString(EquitySTTDetail.EquityMFonSTTDtls.CapgainonAssets);
                        break;
                    }
                }
                // The two NRI amounts in rows 15 and 16 are written only when this object is
                // present.
                if (!Information.IsNothing(ITR7.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl))
                {
                    _with16.Cells[15, _lValue7].Value = ITR7.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaid;
                    _with16.Cells[16, _lValue7].Value = ITR7.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTNotPaid;
                }
                // Rows 19 to 23 and 25 to 31 receive the NRI section 115AD figures. The object is
                // used without a null check.
                _with16.Cells[19, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdRecvUnqshr);
                _with16.Cells[20, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.FairMrktValueUnqshr);
                _with16.Cells[21, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdSec50CA);
                _with16.Cells[22, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdOthUnqshr);
                _with16.Cells[23, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullConsideration);
                _with16.Cells[25, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.AquisitCost);
                _with16.Cells[26, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ImproveCost);
                _with16.Cells[27, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ExpOnTrans);
                _with16.Cells[28, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.TotalDedn);
                _with16.Cells[29, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.BalanceCG);
                _with16.Cells[30, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.LossSec94of7Or94of8);
                _with16.Cells[31, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.CapgainonAssets);
                // Rows 34 to 38 and 40 to 46 receive the other-assets figures, laid out the same
                // way as the 115AD block.
                _with16.Cells[34, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdRecvUnqshr);
                _with16.Cells[35, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FairMrktValueUnqshr);
                _with16.Cells[36, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdSec50CA);
                _with16.Cells[37, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdOthUnqshr);
                _with16.Cells[38, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullConsideration);
                _with16.Cells[40, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.AquisitCost);
                _with16.Cells[41, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ImproveCost);
                _with16.Cells[42, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ExpOnTrans);
                _with16.Cells[43, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.TotalDedn);
                _with16.Cells[44, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.BalanceCG);
                _with16.Cells[45, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.LossSec94of7Or94of8);
                _with16.Cells[46, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeemedSTCGDeprAsset);
                // This mirrors the per-sale exemption handling, but there is a single row-47
                // button cell. Detail rows have no sale number, so Col1 is the section code.
                if (!Information.IsNothing(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54))
                {
                    if (!Information.IsNothing(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                    {
                        foreach (BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleCGJson.ExemptionOrDednUs54Json.ExemptionOrDednUs54DtlsJson ExemptionDetail in ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                        {
                            var _with18 = dtSTCG_6FDed.NewRow();
                            _with18["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            _with18["AY"] = TPITRMod1.strAY;
                            // Description comes from the Tag of cell [47, 4], which links these
                            // rows to the row-47 button.
                            _with18["Description"] = RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[47, _lValue7].Tag);
                            _with18["Col1"] = ExemptionDetail.ExemptionSecCode;
                            _with18["Col2"] = ExemptionDetail.ExemptionAmount;
                            _with18["ITRType"] = "ITR-7";
                            dtSTCG_6FDed.Rows.Add(_with18);
                        }
                    }
                    FarPoint.Win.Spread.CellType.ButtonCellType BtnCellDescSTCG = new FarPoint.Win.Spread.CellType.ButtonCellType();
                    // The caption is "Details" when the grand total parses to 0; otherwise it is
                    // the total as text.
                    if (Conversion.Val(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal) == 0)
                        BtnCellDescSTCG.Text = "Details";
                    else
                        BtnCellDescSTCG.Text = Conversions.ToString(Conversion.Val(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal));
                    _with16.Cells[47, _lValue7].Value = Conversion.Val(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);
                    _with16.Cells[47, _lValue7].CellType = BtnCellDescSTCG;
                }
                _with16.Cells[48, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.CapgainonAssets);
                // "Y" shows as "Yes" and "N" as "No". Any other value, including null, shows "NA".
                if ((ITR7.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag ?? "") == "Y")
                    _with16.Cells[49, _lValue7].Text = "Yes";
                else if ((ITR7.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag ?? "") == "N")
                    _with16.Cells[49, _lValue7].Text = "No";
                else
                    _with16.Cells[49, _lValue7].Text = "NA";
                if (!Information.IsNothing(ITR7.ScheduleCG.ShortTermCapGain.UnutilizedCg))
                {
                    // Accumulates the unutilized amounts, each read through Conversion.Val, so
                    // non-numeric text adds 0.
                    double TotalUnutilized = 0d;
                    foreach (var UnutilizedCG in ITR7.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)
                    {
                        var _with21 = dtSTCG_DeemedCG.NewRow();
                        _with21["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        _with21["AY"] = TPITRMod1.strAY;
                        // Description is taken from the Tag of cell [50, 4], the button cell that
                        // receives the total.
                        _with21["Description"] = RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[50, _lValue7].Tag);
                        _with21["Col1"] = UnutilizedCG.PrvYrInWhichAsstTrnsfrd;
                        _with21["Col2"] = UnutilizedCG.SectionClmd;
                        _with21["Col3"] = UnutilizedCG.YrInWhichAssetAcq;
                        _with21["Col4"] = Conversion.Val(UnutilizedCG.AmtUtilized);
                        _with21["Col5"] = Conversion.Val(UnutilizedCG.AmtUnutilized);
                        TotalUnutilized = System.Convert.ToDouble(TotalUnutilized + Conversion.Val(UnutilizedCG.AmtUnutilized));
                        _with21["ITRType"] = "ITR-7";
                        dtSTCG_DeemedCG.Rows.Add(_with21);
                    }
                    FarPoint.Win.Spread.CellType.ButtonCellType BtnCellDescSTCG = new FarPoint.Win.Spread.CellType.ButtonCellType();
                    // For example, entries of "10000" and "2500" give 12500, which becomes both
                    // the caption and the cell value. When the total is 0, or there are no
                    // entries, the caption is "Details" and the cell value is left unchanged.
                    if (TotalUnutilized != 0d)
                    {
                        BtnCellDescSTCG.Text = Conversions.ToString(TotalUnutilized);
                        _with16.Cells[50, _lValue7].Value = TotalUnutilized;
                        _with16.Cells[50, _lValue7].CellType = BtnCellDescSTCG;
                    }
                    else
                    {
                        BtnCellDescSTCG.Text = "Details";
                        _with16.Cells[50, _lValue7].CellType = BtnCellDescSTCG;
                    }
                }
                // Rows 51 to 56 receive the deemed and pass-through amounts as text.
                _with16.Cells[51, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.AmtDeemedStcg);
                _with16.Cells[52, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.TotalAmtDeemedStcg);
                _with16.Cells[53, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG);
                _with16.Cells[54, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG15Per);
                _with16.Cells[55, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG30Per);
                _with16.Cells[56, _lValue7].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCGAppRate);
                // lValue now indexes rows of sprSTCG4_Sheet1 starting at 0, one DTAA entry per
                // row.
                lValue = 0;
                if (!Information.IsNothing(ITR7.ScheduleCG.ShortTermCapGain.NRICgDTAA))
                {
                    foreach (var STCG_DTAA in ITR7.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls)
                    {
                        checked
                        {
                            // The check uses the total entry count, not the current index, so a
                            // row is added on every pass while the condition holds. For example,
                            // RowCount 3 and 5 entries grows the sheet to 4, 5, 6 and then 7 over
                            // the first four passes, then stops.
                            if (ITR7.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= (sprSTCG4_Sheet1.RowCount - 1))
                            {
                                FarPoint.Win.Spread.SheetView argObjview2 = sprSTCG4_Sheet1;
                                FarPoint.Win.Spread.SheetView argsprCapGainSTCG4_Sheet1 = sprSTCG4_Sheet1;
                                argObjview2.RowCount = argsprCapGainSTCG4_Sheet1.RowCount + 1;
                            }
                        }

                        sprSTCG4_Sheet1.Cells[lValue, 0].Text = Conversions.ToString(STCG_DTAA.DTAAamt);
                        sprSTCG4_Sheet1.Cells[lValue, 1].Text = STCG_DTAA.ItemNoincl;
                        sprSTCG4_Sheet1.Cells[lValue, 2].Text = STCG_DTAA.CountryName;
                        sprSTCG4_Sheet1.Cells[lValue, 3].Text = STCG_DTAA.CountryCodeExcludingIndia;
                        sprSTCG4_Sheet1.Cells[lValue, 4].Text = STCG_DTAA.DTAAarticle;
                        sprSTCG4_Sheet1.Cells[lValue, 5].Text = Conversions.ToString(STCG_DTAA.RateAsPerTreaty);
                        // "Y" shows as "Yes". Any other flag, including null, shows the letter
                        // "N".
                        sprSTCG4_Sheet1.Cells[lValue, 6].Text = Conversions.ToString(Interaction.IIf((STCG_DTAA.TaxRescertifiedFlag ?? "") == "Y", "Yes", "N"));
                        sprSTCG4_Sheet1.Cells[lValue, 7].Text = STCG_DTAA.SecITAct;
                        sprSTCG4_Sheet1.Cells[lValue, 8].Text = Conversions.ToString(STCG_DTAA.RateAsPerITAct);
                        sprSTCG4_Sheet1.Cells[lValue, 9].Text = Conversions.ToString(STCG_DTAA.ApplicableRate);
                        lValue = System.Convert.ToInt16(lValue + 1);
                    }
                }
                // The three totals go into text boxes outside the grids, converted with
                // Conversions.ToString.
                txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.TotalAmtNotTaxUsDTAAStcg);
                txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.TotalAmtTaxUsDTAAStcg);
                txtTotalCGSTCG.Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.TotalSTCG);
            }
        }
    }
}
