/*
 * Copies the long-term capital gains part of an ITR-7 return, already parsed into ITR7_26MainJson
 * objects, into the form's spread sheets, text boxes and DataTables. Each land or building sale
 * gets its own column on sprLTCGLand_Sheet1, starting at column 4. Its exemption rows go to
 * dtLTCG_LandDed and its buyer rows go to dtLTCG_Land, both keyed by a 1-based sale number. The
 * other LTCG items fill fixed rows of sprLTCG_Sheet1 in column 4 and side tables, and DTAA rows go
 * to sprDeduct9_Sheet1. The class-level counters i and j are reset here, and the form's own
 * handlers are invoked at the end so dependent totals are refreshed after the data is in place.
 */
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;


namespace ElveTra
{

    public partial class frmITR7_26 : Form
    {
        /// <summary>
        /// Fills the LTCG screens from ITR7, passed by reference, and changes nothing if ScheduleCG
        /// is null. Each nested section is null-checked, so a missing branch leaves its cells as
        /// they were.
        /// </summary>
        private void ImportLTCG(ref ITR7_26MainJson.ITR7Json ITR7)
        {
            // Running total of the unutilized amounts read from UnutilizedCgPrvYrDtls, written to
            // row 76 once the loop ends.
            double intCapConvDeemIncAmt = 0;
            // Fixed data column for every single-valued LTCG item on sprLTCG_Sheet1. It matches
            // the first sale column used on the land sheet.
            int intCounter = (4);
            if (ITR7.ScheduleCG is not null)
            {
                if (ITR7.ScheduleCG.LongTermCapGain is not null)
                {
                    if (ITR7.ScheduleCG.LongTermCapGain.SaleofLandBuild is not null)
                    {
                        if (ITR7.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls is not null)
                        {
                            // Resets the class-level column cursor so the first sale lands in
                            // column 4. Columns below 4 are not written by this method.
                            i = 4;
                            foreach (ITR7_26MainJson.ITR7Json.ScheduleCGJson.LongTermCapGainJson.SaleofLandBuildJson.SaleofLandBuildLtcgTypeJson _SaleofLandBuildDtls in ITR7.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
                            {
                                // Adds one column when the cursor reaches the current column
                                // count. For example, with 5 columns the sale at i = 5 makes the
                                // sheet 6 columns wide before any cell is written, so a cell is
                                // never written past the last column.
                                if (i >= sprLTCGLand_Sheet1.ColumnCount)
                                {
                                    FarPoint.Win.Spread.SheetView landSheet = sprLTCGLand_Sheet1;
                                    landSheet.ColumnCount = (landSheet.ColumnCount + 1);
                                    // SprLandWidth is called on the sheet after each added column.
                                    TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
                                }

                                // Rows 2 to 13 of the sale's column take the consideration,
                                // valuation, cost, deduction, balance and gain figures. Rows 5 and
                                // 7 are not written here.
                                sprLTCGLand_Sheet1.Cells[2, i].Text = Conversions.ToString(_SaleofLandBuildDtls.FullConsideration);
                                sprLTCGLand_Sheet1.Cells[3, i].Text = Conversions.ToString(_SaleofLandBuildDtls.PropertyValuation);
                                sprLTCGLand_Sheet1.Cells[4, i].Text = Conversions.ToString(_SaleofLandBuildDtls.FullConsideration50C);
                                sprLTCGLand_Sheet1.Cells[6, i].Text = Conversions.ToString(_SaleofLandBuildDtls.AquisitCost);
                                // CostOfImprovements is read without a null check, unlike the
                                // other nested sections in this loop.
                                sprLTCGLand_Sheet1.Cells[8, i].Text = Conversions.ToString(_SaleofLandBuildDtls.CostOfImprovements.ImproveCost);
                                sprLTCGLand_Sheet1.Cells[9, i].Text = Conversions.ToString(_SaleofLandBuildDtls.ExpOnTrans);
                                sprLTCGLand_Sheet1.Cells[10, i].Text = Conversions.ToString(_SaleofLandBuildDtls.TotalDedn);
                                sprLTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(_SaleofLandBuildDtls.Balance);
                                // A date is written only if IsDate accepts the string, and it is
                                // reformatted as dd/MM/yyyy. An unparseable or empty value leaves
                                // row 15 unchanged.
                                if (Information.IsDate(_SaleofLandBuildDtls.DateofPurchase))
                                {
                                    sprLTCGLand_Sheet1.Cells[15, i].Text = Strings.Format(Conversions.ToDate(_SaleofLandBuildDtls.DateofPurchase), "dd/MM/yyyy");
                                }

                                if (Information.IsDate(_SaleofLandBuildDtls.DateofSale))
                                {
                                    sprLTCGLand_Sheet1.Cells[16, i].Text = Strings.Format(Conversions.ToDate(_SaleofLandBuildDtls.DateofSale), "dd/MM/yyyy");
                                }

                                if (_SaleofLandBuildDtls.ExemptionOrDednUs54 is not null)
                                {
                                    if (_SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls is not null)
                                    {
                                        foreach (ITR7_26MainJson.ITR7Json.ScheduleCGJson.ExemptionOrDednUs54Json.ExemptionOrDednUs54DtlsJson exmExDednUs54Dtl in _SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)

                                        {
                                            // One dtLTCG_LandDed row per exemption entry of this
                                            // sale, so a sale with three section 54 claims adds
                                            // three rows.
                                            DataRow dr;
                                            dr = dtLTCG_LandDed.NewRow();

                                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                            dr["AY"] = TPITRMod1.strAY;
                                            // Description comes from the Tag of row 12 in this
                                            // column, which is the same row that later shows the
                                            // exemption button.
                                            dr["Description"] = sprLTCGLand_Sheet1.Cells[12, i].Tag;
                                            // Converts the sheet column to a 1-based sale number,
                                            // so column 4 gives 1 and column 5 gives 2. This ties
                                            // each detail row to its sale column.
                                            dr["Col1"] = i - 3;
                                            dr["Col2"] = exmExDednUs54Dtl.ExemptionSecCode;
                                            dr["Col3"] = exmExDednUs54Dtl.ExemptionAmount;
                                            dr["ITRType"] = "ITR-7";
                                            dtLTCG_LandDed.Rows.Add(dr);
                                        }

                                    }

                                    // Row 12 becomes a button cell whether or not there are detail
                                    // entries, as long as ExemptionOrDednUs54 itself is present.
                                    var btnCell = new FarPoint.Win.Spread.CellType.ButtonCellType();

                                    // Conversion.Val turns the grand total into a number. A total
                                    // of 0, including an empty or non-numeric value, shows the
                                    // caption "Details". A total of 250000 shows "250000" as the
                                    // caption.
                                    if (Conversion.Val(_SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal) == 0)
                                    {
                                        btnCell.Text = "Details";
                                    }
                                    else
                                    {
                                        btnCell.Text = Conversions.ToString(Conversion.Val(_SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal));
                                    }
                                    // The numeric total is also stored as the cell's Value,
                                    // separately from the button caption.
                                    sprLTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(_SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal);
                                    sprLTCGLand_Sheet1.Cells[12, i].CellType = btnCell;
                                }

                                // Row 13 takes the capital gain figure for this sale. It is
                                // written even if no exemption section exists.
                                sprLTCGLand_Sheet1.Cells[13, i].Text = Conversions.ToString(_SaleofLandBuildDtls.CapgainonAssets);
                                // Both the container and its list must be present before any buyer
                                // rows are added.
                                if (_SaleofLandBuildDtls.TrnsfImmblPrprty is not null && _SaleofLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls is not null)
                                {
                                    foreach (ITR7_26MainJson.ITR7Json.ScheduleCGJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson _TrnsfImmblPrprtyDtl in _SaleofLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                                    {
                                        // Adds one dtLTCG_Land row per buyer, with the same Col1
                                        // sale number. The Description comes from the Tag of row
                                        // 14 in this column.
                                        DataRow dr = dtLTCG_Land.NewRow();

                                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        dr["AY"] = TPITRMod1.strAY;
                                        dr["Description"] = sprLTCGLand_Sheet1.Cells[14, i].Tag;
                                        dr["Col1"] = i - 3;
                                        dr["Col2"] = _TrnsfImmblPrprtyDtl.NameOfBuyer;
                                        dr["Col3"] = _TrnsfImmblPrprtyDtl.PANofBuyer;
                                        dr["Col4"] = _TrnsfImmblPrprtyDtl.AaadhaarOfBuyer;
                                        dr["Col5"] = _TrnsfImmblPrprtyDtl.PercentageShare;
                                        dr["Col6"] = _TrnsfImmblPrprtyDtl.Amount;
                                        dr["Col7"] = _TrnsfImmblPrprtyDtl.AddressOfProperty;
                                        dr["Col8"] = _TrnsfImmblPrprtyDtl.PinCode;
                                        // The state code is passed through TPITRMod1.DecodeState
                                        // before it is stored, while the other buyer fields are
                                        // stored as read.
                                        dr["Col9"] = TPITRMod1.DecodeState(_TrnsfImmblPrprtyDtl.StateCode);
                                        dr["ITRType"] = "ITR-7";
                                        dtLTCG_Land.Rows.Add(dr);
                                    }

                                }

                                // Moves the cursor to the next sale's column. After the loop, i is
                                // one past the last sale column, for example 6 after two sales.
                                i += 1;
                            }

                        }

                        // The total is set whenever SaleofLandBuild exists, even when it has no
                        // detail list. Val gives 0 for a missing or non-numeric value.
                        txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Conversion.Val(ITR7.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprty));
                        // The sheet's change handler is run once directly, with null sender and
                        // arguments, after every land column has been filled.
                        sprLTCGLand_Change(null, null);
                    }

                    // The slump sale figures fill rows 1 to 5 of the fixed column.
                    if (ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls is not null)
                    {
                        if (ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg is not null)
                        {
                            sprLTCG_Sheet1.Cells[1, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FullConsideration);
                            sprLTCG_Sheet1.Cells[2, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.NetWorthOfDivision);
                            sprLTCG_Sheet1.Cells[3, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.SlumpBalance);
                            sprLTCG_Sheet1.Cells[4, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.DeductionUnderSec54);
                            sprLTCG_Sheet1.Cells[5, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.CapgainonAssets);

                            // dtLTCG_2a is cleared before its single row is added, so repeated
                            // imports keep at most one row. The other tables in this method only
                            // have rows appended.
                            dtLTCG_2a.Clear();
                            // The FMV row is added only when FullConsideration has a value. The
                            // cells above are written in either case.
                            if (ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FullConsideration != null)
                            {
                                DataRow dr = dtLTCG_2a.NewRow();

                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;

                                // Description is taken from the Tag at row 1, column 2, not from
                                // the data column.
                                dr["Description"] = sprLTCG_Sheet1.Cells[1, 2].Tag;
                                dr["Col1"] = ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FMV11UAEii;
                                dr["Col2"] = ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FMV11UAEiii;
                                dr["ITRType"] = "ITR-7";
                                dtLTCG_2a.Rows.Add(dr);
                            }
                        }
                    }

                    // Rows 7 to 13 hold the proviso 112 item. The section 48 deduction rows 9 to
                    // 12 are filled only when DeductSec48 is present.
                    if (ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable is not null && ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls is not null)
                    {
                        sprLTCG_Sheet1.Cells[7, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.FullConsideration);

                        if (ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48 is not null)
                        {
                            sprLTCG_Sheet1.Cells[9, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.AquisitCost);
                            sprLTCG_Sheet1.Cells[10, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ImproveCost);
                            sprLTCG_Sheet1.Cells[11, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ExpOnTrans);
                            sprLTCG_Sheet1.Cells[12, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.TotalDedn);
                        }

                        sprLTCG_Sheet1.Cells[13, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.BalanceCG);
                    }

                    if (ITR7.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A is not null)
                    {
                        // Rows 32, 36 and 57 each take a single amount from their own optional
                        // sections.
                        sprLTCG_Sheet1.Cells[32, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.SaleOfEquityShareUs112AAmt);
                    }

                    if (ITR7.ScheduleCG.LongTermCapGain.NRIProvisoSec48 is not null)
                    {
                        sprLTCG_Sheet1.Cells[36, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.NRIProvisoSec48.BalanceCG);
                    }

                    // Every entry writes the same cells in column intCounter, so when there are
                    // several entries, the last one's values remain on screen.
                    if (ITR7.ScheduleCG.LongTermCapGain.NRIOnSec112and115 is not null && ITR7.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls is not null)
                    {
                        foreach (ITR7_26MainJson.ITR7Json.ScheduleCGJson.LongTermCapGainJson.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson _NRIOnSec112and115Dtls in ITR7.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls)
                        {
                            sprLTCG_Sheet1.Cells[40, intCounter].Text = _NRIOnSec112and115Dtls.SectionCode;
                            sprLTCG_Sheet1.Cells[42, intCounter].Text = Conversions.ToString(_NRIOnSec112and115Dtls.FullValueConsdRecvUnqshr);
                            sprLTCG_Sheet1.Cells[43, intCounter].Text = Conversions.ToString(_NRIOnSec112and115Dtls.FairMrktValueUnqshr);
                            sprLTCG_Sheet1.Cells[44, intCounter].Text = Conversions.ToString(_NRIOnSec112and115Dtls.FullValueConsdSec50CA);
                            sprLTCG_Sheet1.Cells[45, intCounter].Text = Conversions.ToString(_NRIOnSec112and115Dtls.FullValueConsdOthUnqshr);
                            sprLTCG_Sheet1.Cells[46, intCounter].Text = Conversions.ToString(_NRIOnSec112and115Dtls.FullConsideration);
                            // DeductSec48 is read here without a null check, unlike in the
                            // sections before it.
                            sprLTCG_Sheet1.Cells[48, intCounter].Text = Conversions.ToString(_NRIOnSec112and115Dtls.DeductSec48.AquisitCost);
                            sprLTCG_Sheet1.Cells[49, intCounter].Text = Conversions.ToString(_NRIOnSec112and115Dtls.DeductSec48.ImproveCost);
                            sprLTCG_Sheet1.Cells[50, intCounter].Text = Conversions.ToString(_NRIOnSec112and115Dtls.DeductSec48.ExpOnTrans);
                            sprLTCG_Sheet1.Cells[51, intCounter].Text = Conversions.ToString(_NRIOnSec112and115Dtls.DeductSec48.TotalDedn);
                            // BalanceCG is assigned as the cell Value, while the neighbouring
                            // cells are set through Text.
                            sprLTCG_Sheet1.Cells[52, intCounter].Value = _NRIOnSec112and115Dtls.BalanceCG;
                        }

                    }

                    if (ITR7.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A is not null)
                    {
                        sprLTCG_Sheet1.Cells[57, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.NRISaleOfEquityShareUs112AAmt);
                    }

                    // Rows 62 to 74 hold the sale of other assets, and each nested part is filled
                    // only if present.
                    if (ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls is not null && ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA is not null)
                    {
                        sprLTCG_Sheet1.Cells[62, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdRecvUnqshr);
                        sprLTCG_Sheet1.Cells[63, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FairMrktValueUnqshr);
                        sprLTCG_Sheet1.Cells[64, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdSec50CA);
                        sprLTCG_Sheet1.Cells[65, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdOthUnqshr);
                        sprLTCG_Sheet1.Cells[66, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullConsideration);

                        if (ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48 is not null)
                        {
                            sprLTCG_Sheet1.Cells[68, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.AquisitCost);
                            sprLTCG_Sheet1.Cells[69, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ImproveCost);
                            sprLTCG_Sheet1.Cells[70, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ExpOnTrans);
                            sprLTCG_Sheet1.Cells[71, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.TotalDedn);
                        }

                        sprLTCG_Sheet1.Cells[72, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.BalanceCG);
                        if (ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54 is not null)
                        {
                            if (ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls is not null)
                            {
                                // Each exemption entry becomes one dtLTCG_10dDed row. Its
                                // Description comes from the Tag at row 73, column 3.
                                foreach (ITR7_26MainJson.ITR7Json.ScheduleCGJson.ExemptionOrDednUs54Json.ExemptionOrDednUs54DtlsJson exmExDednUs54Dtl in ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)

                                {
                                    DataRow dr;

                                    dr = dtLTCG_10dDed.NewRow();

                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    dr["Description"] = sprLTCG_Sheet1.Cells[73, 3].Tag;
                                    dr["Col1"] = exmExDednUs54Dtl.ExemptionSecCode;
                                    dr["Col2"] = exmExDednUs54Dtl.ExemptionAmount;
                                    dr["ITRType"] = "ITR-5";
                                    dtLTCG_10dDed.Rows.Add(dr);
                                }

                            }

                            // The grand total is written as text only when ExemptionOrDednUs54
                            // exists, even if it has no detail list.
                            sprLTCG_Sheet1.Cells[73, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionGrandTotal);
                        }

                        sprLTCG_Sheet1.Cells[74, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.CapgainonAssets);
                    }

                    // A null flag is mapped to an empty string, so it falls into the default case.
                    // Row 75 shows "Yes" for exactly "Y", "No" for exactly "No", and is cleared
                    // for any other value.
                    switch (ITR7.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag ?? "")
                    {
                        case "Y":
                            {
                                sprLTCG_Sheet1.Cells[75, intCounter].Text = "Yes";
                                break;
                            }

                        case "No":
                            {
                                sprLTCG_Sheet1.Cells[75, intCounter].Text = "No";
                                break;
                            }

                        default:
                            {
                                sprLTCG_Sheet1.Cells[75, intCounter].Text = "";
                                break;
                            }
                    }

                    if (ITR7.ScheduleCG.LongTermCapGain.UnutilizedCg is not null && ITR7.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls is not null)
                    {
                        // One dtLTCG_DeemedInc row per previous-year entry, with the amount and
                        // year columns copied as read.
                        foreach (ITR7_26MainJson.ITR7Json.ScheduleCGJson.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson _UnutilizedCgPrvYrDtls in ITR7.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)


                        {
                            DataRow dr;
                            dr = dtLTCG_DeemedInc.NewRow();

                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprLTCG_Sheet1.Cells[76, intCounter].Tag;
                            dr["Col1"] = _UnutilizedCgPrvYrDtls.PrvYrInWhichAsstTrnsfrd;
                            dr["Col2"] = _UnutilizedCgPrvYrDtls.SectionClmd;
                            dr["Col3"] = _UnutilizedCgPrvYrDtls.YrInWhichAssetAcq;
                            dr["Col4"] = _UnutilizedCgPrvYrDtls.AmtUtilized;
                            dr["Col5"] = _UnutilizedCgPrvYrDtls.AmtUnutilized;
                            // Val converts each unutilized amount before it is added. Entries of
                            // 40000 and 15000 give 55000 in row 76, and a non-numeric amount adds
                            // 0.
                            intCapConvDeemIncAmt += Conversion.Val(_UnutilizedCgPrvYrDtls.AmtUnutilized);
                            dr["ITRType"] = "ITR-7";
                            dtLTCG_DeemedInc.Rows.Add(dr);
                        }
                        // The sum is written only when the unutilized list exists, so row 76 is
                        // left unchanged otherwise.
                        sprLTCG_Sheet1.Cells[76, intCounter].Value = intCapConvDeemIncAmt;
                    }

                    // Rows 77 to 87 are written unconditionally from scalar fields of
                    // LongTermCapGain.
                    sprLTCG_Sheet1.Cells[77, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.AmtDeemedLtcg);
                    sprLTCG_Sheet1.Cells[80, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcg);
                    sprLTCG_Sheet1.Cells[83, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG);
                    sprLTCG_Sheet1.Cells[85, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A12_5Per);
                    sprLTCG_Sheet1.Cells[87, intCounter].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG12_5Per);
                    if (ITR7.ScheduleCG.LongTermCapGain.NRICgDTAA is not null)
                    {
                        if (ITR7.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls is not null)
                        {
                            // Resets the class-level row cursor so the DTAA rows start at row 0 of
                            // sprDeduct9_Sheet1.
                            j = 0;

                            foreach (ITR7_26MainJson.ITR7Json.ScheduleCGJson.NRICgDTAAJson.NRIDTAADtlsJson _NRIDTAADtls in ITR7.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls)

                            {
                                // The sheet grows by one row on each pass while the item count is
                                // at least RowCount minus 1. For 3 items on a 2-row sheet, it
                                // grows to 3, then 4, then 5, so row j always exists before it is
                                // written.
                                if (ITR7.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= sprDeduct9_Sheet1.RowCount - 1)
                                {
                                    FarPoint.Win.Spread.SheetView deductSheet = sprDeduct9_Sheet1;
                                    deductSheet.RowCount = (deductSheet.RowCount + 1);
                                }

                                sprDeduct9_Sheet1.Cells[j, 0].Text = Conversions.ToString(_NRIDTAADtls.DTAAamt);
                                sprDeduct9_Sheet1.Cells[j, 1].Text = _NRIDTAADtls.ItemNoincl;
                                // Column 2 shows the name and code joined as "name-code", and
                                // column 3 repeats the code alone.
                                sprDeduct9_Sheet1.Cells[j, 2].Text = _NRIDTAADtls.CountryName + "-" + _NRIDTAADtls.CountryCodeExcludingIndia;
                                sprDeduct9_Sheet1.Cells[j, 3].Text = _NRIDTAADtls.CountryCodeExcludingIndia;
                                sprDeduct9_Sheet1.Cells[j, 4].Text = _NRIDTAADtls.DTAAarticle;
                                sprDeduct9_Sheet1.Cells[j, 5].Text = Conversions.ToString(_NRIDTAADtls.RateAsPerTreaty);
                                // CompareString with binary comparison treats null as an empty
                                // string, so only an exact "Y" shows "Yes". Null, "y" or any other
                                // value shows "No".
                                sprDeduct9_Sheet1.Cells[j, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(_NRIDTAADtls.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
                                sprDeduct9_Sheet1.Cells[j, 7].Text = _NRIDTAADtls.SecITAct;
                                sprDeduct9_Sheet1.Cells[j, 8].Text = Conversions.ToString(_NRIDTAADtls.RateAsPerITAct);
                                sprDeduct9_Sheet1.Cells[j, 9].Text = Conversions.ToString(_NRIDTAADtls.ApplicableRate);
                                j += 1;
                            }

                        }

                        // The two DTAA totals are set whenever NRICgDTAA exists, even without a
                        // detail list.
                        txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalAmtNotTaxUsDTAALtcg);
                        txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalAmtTaxUsDTAALtcg);
                    }

                    if (ITR7.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares is not null)
                    {
                        // The buy-back loss total is assigned as the Value of row 90.
                        sprLTCG_Sheet1.Cells[90, intCounter].Value = ITR7.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
                    }

                    // The total LTCG text box is set whenever LongTermCapGain exists.
                    txtTotalLTCG.Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalLTCG);
                }

                // These three totals depend only on ScheduleCG, so they are filled even when
                // LongTermCapGain is null.
                txtTotalCG.Text = Conversions.ToString(ITR7.ScheduleCG.SumOfCGIncm);
                txtCGC2.Text = Conversions.ToString(ITR7.ScheduleCG.IncmFromVDATrnsf);
                txtCGC3.Text = Conversions.ToString(ITR7.ScheduleCG.IncChargeableHeadCapGain);
                // The LTCG button handler runs last, with null arguments, after every sheet, text
                // box and table above has been filled.
                btnLTCG9_Click(null, null);
            }

        }


    }
}
