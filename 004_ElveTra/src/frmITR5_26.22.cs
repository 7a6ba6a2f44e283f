/*
 * Copies the long-term capital gains part of a parsed ITR-5 JSON object into this form's
 * spreadsheet grids, text boxes and DataTables. Land and building sales fill one column each of
 * sprLTCGLand_Sheet1, starting at column 4 and adding columns as needed. Their nested buyer and
 * exemption lists become rows in detail tables, each row keyed back to its column. Most other
 * sub-sections fill fixed rows of column 4 in sprLTCG_Sheet1, and DTAA entries fill rows of
 * sprDeduct9_Sheet1. After the cells are written, the form's change and click handlers are called
 * directly so they run over the imported values.
 */
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using static BriteRex.API21.ITR5_26MainJson.ITRJson;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// The JSON object is passed by ref but only read here. Sections that are null are skipped,
        /// and their cells and tables keep whatever they held before. The counters i and j are not
        /// locals; they are shared members reused here as column and row cursors.
        /// </summary>
        private void ImportLongTermCapGain(ref ITR5Json ITR5)
        {
            // Every single-value section below writes to this one fixed column of sprLTCG_Sheet1.
            // It is never advanced, even inside loops.
            int intCol = 4;
            // With no ScheduleCG nothing is touched, and the handlers at the end are not called
            // either.
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR5.ScheduleCG))
            {
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain))
                {
                    DataRow dr;
                    var _with18 = ITR5.ScheduleCG.LongTermCapGain;
                    if (!Microsoft.VisualBasic.Information.IsNothing(_with18.SaleofLandBuild))
                    {
                        if (!Microsoft.VisualBasic.Information.IsNothing(_with18.SaleofLandBuild.SaleofLandBuildDtls))
                        {
                            // Land entries start at column 4; this import writes nothing to the
                            // columns before it.
                            i = 4;
                            foreach (var SaleofLandBuildDtl in _with18.SaleofLandBuild.SaleofLandBuildDtls)
                            {
                                var _with19 = SaleofLandBuildDtl;
                                // The sheet grows one column at a time, just before the first
                                // entry that would fall outside it. For example, with ColumnCount
                                // 5 (columns 0 to 4), the second entry at i = 5 adds column 5 and
                                // calls SprLandWidth on the widened sheet before any cell is
                                // written.
                                if (i >= sprLTCGLand_Sheet1.ColumnCount)
                                {
                                    sprLTCGLand_Sheet1.ColumnCount += 1;
                                    TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
                                }
                                sprLTCGLand_Sheet1.Cells[2, i].Text = Conversions.ToString(_with19.FullConsideration);
                                sprLTCGLand_Sheet1.Cells[3, i].Text = Conversions.ToString(_with19.PropertyValuation);
                                sprLTCGLand_Sheet1.Cells[4, i].Text = Conversions.ToString(_with19.FullConsideration50C);
                                sprLTCGLand_Sheet1.Cells[6, i].Text = Conversions.ToString(_with19.Reduction48iii);
                                sprLTCGLand_Sheet1.Cells[7, i].Text = Conversions.ToString(_with19.AquisitCost);
                                sprLTCGLand_Sheet1.Cells[8, i].Text = Conversions.ToString(_with19.AquisitCostIndex);
                                sprLTCGLand_Sheet1.Cells[9, i].Text = Conversions.ToString(_with19.ImproveCost);
                                sprLTCGLand_Sheet1.Cells[10, i].Text = Conversions.ToString(_with19.ExpOnTrans);
                                sprLTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(_with19.TotalDedn);
                                sprLTCGLand_Sheet1.Cells[12, i].Text = Conversions.ToString(_with19.Balance);
                                // Dates are written only when IsDate accepts them, reformatted as
                                // dd/MM/yyyy; otherwise the cell keeps its previous text.
                                if (Information.IsDate(_with19.DateofPurchase))
                                {
                                    sprLTCGLand_Sheet1.Cells[16, i].Text = Strings.Format(Conversions.ToDate(_with19.DateofPurchase), "dd/MM/yyyy");
                                }
                                if (Information.IsDate(_with19.DateofSale))
                                {
                                    sprLTCGLand_Sheet1.Cells[17, i].Text = Strings.Format(Conversions.ToDate(_with19.DateofSale), "dd/MM/yyyy");
                                }
                                // Each exemption claim becomes a row in dtLTCG_LandDed. The row's
                                // Description comes from the Tag of row 13 in the same column, and
                                // Col1 records which sale it belongs to.
                                if (!Microsoft.VisualBasic.Information.IsNothing(_with19.ExemptionOrDednUs54))
                                {
                                    if (!Microsoft.VisualBasic.Information.IsNothing(_with19.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                                    {
                                        foreach(var ExemptionOrDednUs54Dtl in _with19.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                        {
                                            var _with20 = ExemptionOrDednUs54Dtl;
                                            dr = dtLTCG_LandDed.NewRow();
                                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                            dr["AY"] = TPITRMod1.strAY;
                                            dr["Description"] = sprLTCGLand_Sheet1.Cells[13, i].Tag;
                                            // Col1 turns the sheet column into a 1-based sale
                                            // number. The first sale at column 4 gives 1, and the
                                            // third at column 6 gives 3.
                                            dr["Col1"] = i - 3;
                                            dr["Col2"] = _with20.ExemptionSecCode;
                                            dr["Col3"] = _with20.ExemptionAmount;
                                            dr["ITRType"] = "ITR-5";
                                            dtLTCG_LandDed.Rows.Add(dr);
                                        }
                                    }
                                    // Row 13 becomes a button cell. A grand total that Val reads
                                    // as 0 gives the caption "Details"; otherwise the caption is
                                    // the number itself, for example "150000". The cell's Value
                                    // always holds the numeric total.
                                    ButtonCellType ct = new ButtonCellType();
                                    if(Microsoft.VisualBasic.Conversion.Val(_with19.ExemptionOrDednUs54.ExemptionGrandTotal) == 0)
                                    {
                                        ct.Text = ("Details");
                                    } else
                                    {
                                        ct.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(_with19.ExemptionOrDednUs54.ExemptionGrandTotal));
                                    }
                                    sprLTCGLand_Sheet1.Cells[13, i].Value = Microsoft.VisualBasic.Conversion.Val(_with19.ExemptionOrDednUs54.ExemptionGrandTotal);
                                    sprLTCGLand_Sheet1.Cells[13, i].CellType = ct;
                                }
                                sprLTCGLand_Sheet1.Cells[14, i].Text = Conversions.ToString(_with19.CapgainonAssets);
                                // The && short-circuits, so the detail list is only read when its
                                // parent object exists.
                                if (!Microsoft.VisualBasic.Information.IsNothing(_with19.TrnsfImmblPrprty) && !Microsoft.VisualBasic.Information.IsNothing(_with19.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls))
                                {
                                    foreach(var TrnsfImmblPrprtyDtl in _with19.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                                    {
                                        var _with21 = TrnsfImmblPrprtyDtl;
                                        dr = dtLTCG_Land.NewRow();
                                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        dr["AY"] = TPITRMod1.strAY;
                                        // Buyer rows take their Description from the Tag of row 15
                                        // in the sale's column. They use the same Col1 sale number
                                        // as the exemption rows, so both tables can be matched
                                        // back to one column.
                                        dr["Description"] = sprLTCGLand_Sheet1.Cells[15, i].Tag;
                                        dr["Col1"] = i - 3;
                                        dr["Col2"] = _with21.NameOfBuyer;
                                        dr["Col3"] = _with21.PANofBuyer;
                                        dr["Col4"] = TPITRMod1.TrimSpaces(_with21.AaadhaarOfBuyer);
                                        dr["Col5"] = _with21.PercentageShare;
                                        dr["Col6"] = _with21.Amount;
                                        dr["Col7"] = _with21.AddressOfProperty;
                                        dr["Col8"] = TPITRMod1.TrimSpaces(Conversions.ToString(_with21.PinCode));
                                        dr["Col9"] = TPITRMod1.DecodeState(_with21.StateCode);
                                        dr["ITRType"] = "ITR-5";
                                        dtLTCG_Land.Rows.Add(dr);
                                    }
                                }
                                // The cursor advances once per sale, whether or not that sale had
                                // exemption or buyer lists.
                                i += 1;
                            }
                        }
                        // The total is taken from the JSON, not summed from the columns. It is
                        // written even when the details list is null.
                        txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(_with18.SaleofLandBuild.TotalLTCGImmblPrprty));
                        // The change handler is invoked directly with null sender and args. It
                        // therefore runs after every land import and must not depend on its
                        // arguments.
                        sprLTCGLand_Change(null, null);
                    }
                    if (!Microsoft.VisualBasic.Information.IsNothing(_with18.SlumpSaleInLtcgDtls) && !Microsoft.VisualBasic.Information.IsNothing(_with18.SlumpSaleInLtcgDtls.SlumpSaleInLtcg))
                    {
                        var _with22 = _with18.SlumpSaleInLtcgDtls.SlumpSaleInLtcg;
                        sprLTCG_Sheet1.Cells[1, intCol].Text = Conversions.ToString(_with22.FullConsideration);
                        sprLTCG_Sheet1.Cells[2, intCol].Text = Conversions.ToString(_with22.NetWorthOfDivision);
                        sprLTCG_Sheet1.Cells[3, intCol].Text = Conversions.ToString(_with22.SlumpBalance);
                        sprLTCG_Sheet1.Cells[4, intCol].Text = Conversions.ToString(_with22.DeductionUnderSec54);
                        sprLTCG_Sheet1.Cells[5, intCol].Text = Conversions.ToString(_with22.CapgainonAssets);
                        // Only this table is cleared before filling. The other detail tables here
                        // get rows appended to whatever they already contain.
                        dtLTCG_2a.Clear();
                        // The row is added only when FullConsideration is present, even though the
                        // values stored are the two FMV fields. Its Description comes from the Tag
                        // of cell [1, 2].
                        if (!Microsoft.VisualBasic.Information.IsNothing(_with22.FullConsideration))
                        {
                            dr = dtLTCG_2a.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprLTCG_Sheet1.Cells[1, 2].Tag;
                            dr["Col1"] = _with22.FMV11UAEii;
                            dr["Col2"] = _with22.FMV11UAEiii;
                            dr["ITRType"] = "ITR-5";
                            dtLTCG_2a.Rows.Add(dr);
                        }
                    }
                    // Proviso section: row 9 holds the consideration, rows 11 to 15 the section 48
                    // deductions when present, and row 16 the balance.
                    if (!Microsoft.VisualBasic.Information.IsNothing(_with18.Proviso112Applicable) && !Microsoft.VisualBasic.Information.IsNothing(_with18.Proviso112Applicable.Proviso112Applicabledtls))
                    {
                        var _with23 = _with18.Proviso112Applicable.Proviso112Applicabledtls;
                        sprLTCG_Sheet1.Cells[9, intCol].Text = Conversions.ToString(_with23.FullConsideration);
                        if (!Microsoft.VisualBasic.Information.IsNothing(_with23.DeductSec48))
                        {
                            var _with24 = _with23.DeductSec48;
                            sprLTCG_Sheet1.Cells[11, intCol].Text = Conversions.ToString(_with24.Reduction48iii);
                            sprLTCG_Sheet1.Cells[12, intCol].Text = Conversions.ToString(_with24.AquisitCost);
                            sprLTCG_Sheet1.Cells[13, intCol].Text = Conversions.ToString(_with24.ImproveCost);
                            sprLTCG_Sheet1.Cells[14, intCol].Text = Conversions.ToString(_with24.ExpOnTrans);
                            sprLTCG_Sheet1.Cells[15, intCol].Text = Conversions.ToString(_with24.TotalDedn);
                        }
                        sprLTCG_Sheet1.Cells[16, intCol].Text = Conversions.ToString(_with23.BalanceCG);
                    }
                    // Equity share (112A) and NRI proviso sections each supply one figure, to rows
                    // 32 and 34.
                    if (!Microsoft.VisualBasic.Information.IsNothing(_with18.SaleOfEquityShareUs112A))
                    {
                        sprLTCG_Sheet1.Cells[32, intCol].Text = Conversions.ToString(_with18.SaleOfEquityShareUs112A.CapgainonAssets);
                    }
                    if (!Microsoft.VisualBasic.Information.IsNothing(_with18.NRIProvisoSec48))
                    {
                        sprLTCG_Sheet1.Cells[34, intCol].Text = Conversions.ToString(_with18.NRIProvisoSec48.BalanceCG);
                    }
                    // Every entry writes to the same cells of column intCol, rows 37 to 50. With
                    // several entries, the values left on the sheet are those of the last one.
                    if (!Microsoft.VisualBasic.Information.IsNothing(_with18.NRIOnSec112and115) && !Microsoft.VisualBasic.Information.IsNothing(_with18.NRIOnSec112and115.NRIOnSec112and115Dtls))
                    {
                        foreach(var NRIOnSec112and115Dtl in _with18.NRIOnSec112and115.NRIOnSec112and115Dtls)
                        {
                            var _with25 = NRIOnSec112and115Dtl;
                            // The section code is assigned to Value rather than Text, unlike the
                            // figures around it.
                            sprLTCG_Sheet1.Cells[37, intCol].Value = _with25.SectionCode;
                            sprLTCG_Sheet1.Cells[39, intCol].Text = Conversions.ToString(_with25.FullValueConsdRecvUnqshr);
                            sprLTCG_Sheet1.Cells[40, intCol].Text = Conversions.ToString(_with25.FairMrktValueUnqshr);
                            sprLTCG_Sheet1.Cells[41, intCol].Text = Conversions.ToString(_with25.FullValueConsdSec50CA);
                            sprLTCG_Sheet1.Cells[42, intCol].Text = Conversions.ToString(_with25.FullValueConsdOthUnqshr);
                            sprLTCG_Sheet1.Cells[43, intCol].Text = Conversions.ToString(_with25.FullConsideration);
                            if (!Microsoft.VisualBasic.Information.IsNothing(_with25.DeductSec48))
                            {
                                var _with26 = _with25.DeductSec48;
                                sprLTCG_Sheet1.Cells[45, intCol].Text = Conversions.ToString(_with26.Reduction48iii);
                                sprLTCG_Sheet1.Cells[46, intCol].Text = Conversions.ToString(_with26.AquisitCost);
                                sprLTCG_Sheet1.Cells[47, intCol].Text = Conversions.ToString(_with26.ImproveCost);
                                sprLTCG_Sheet1.Cells[48, intCol].Text = Conversions.ToString(_with26.ExpOnTrans);
                                sprLTCG_Sheet1.Cells[49, intCol].Text = Conversions.ToString(_with26.TotalDedn);
                            }
                            sprLTCG_Sheet1.Cells[50, intCol].Text = Conversions.ToString(_with25.BalanceCG);
                        }
                    }
                    // NRI 112A equity gains go to row 65, mirroring the resident figure in row 32.
                    if (!Microsoft.VisualBasic.Information.IsNothing(_with18.NRISaleOfEquityShareUs112A))
                    {
                        sprLTCG_Sheet1.Cells[65, intCol].Text = Conversions.ToString(_with18.NRISaleOfEquityShareUs112A.CapgainonAssets);
                    }
                    // Asset section: rows 68 to 72 take the consideration figures, rows 74 to 78
                    // the optional deductions, row 79 the balance, row 80 the exemption total and
                    // row 81 the resulting gain.
                    if (!Microsoft.VisualBasic.Information.IsNothing(_with18.SaleofAssetNADtls) && !Microsoft.VisualBasic.Information.IsNothing(_with18.SaleofAssetNADtls.SaleofAssetNA))
                    {
                        var _with27 = _with18.SaleofAssetNADtls.SaleofAssetNA;
                        sprLTCG_Sheet1.Cells[68, intCol].Text = Conversions.ToString(_with27.FullValueConsdRecvUnqshr);
                        sprLTCG_Sheet1.Cells[69, intCol].Text = Conversions.ToString(_with27.FairMrktValueUnqshr);
                        sprLTCG_Sheet1.Cells[70, intCol].Text = Conversions.ToString(_with27.FullValueConsdSec50CA);
                        sprLTCG_Sheet1.Cells[71, intCol].Text = Conversions.ToString(_with27.FullValueConsdOthUnqshr);
                        sprLTCG_Sheet1.Cells[72, intCol].Text = Conversions.ToString(_with27.FullConsideration);
                        if (!Microsoft.VisualBasic.Information.IsNothing(_with27.DeductSec48))
                        {
                            var _with28 = _with27.DeductSec48;
                            sprLTCG_Sheet1.Cells[74, intCol].Text = Conversions.ToString(_with28.Reduction48iii);
                            sprLTCG_Sheet1.Cells[75, intCol].Text = Conversions.ToString(_with28.AquisitCost);
                            sprLTCG_Sheet1.Cells[76, intCol].Text = Conversions.ToString(_with28.ImproveCost);
                            sprLTCG_Sheet1.Cells[77, intCol].Text = Conversions.ToString(_with28.ExpOnTrans);
                            sprLTCG_Sheet1.Cells[78, intCol].Text = Conversions.ToString(_with28.TotalDedn);
                        }
                        sprLTCG_Sheet1.Cells[79, intCol].Text = Conversions.ToString(_with27.BalanceCG);
                        if (!Microsoft.VisualBasic.Information.IsNothing(_with27.ExemptionOrDednUs54))
                        {
                            if (!Microsoft.VisualBasic.Information.IsNothing(_with27.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                            {
                                foreach(var ExemptionOrDednUs54Dtl in _with27.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                {
                                    var _with29 = ExemptionOrDednUs54Dtl;
                                    dr = dtLTCG_9dDed.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    // Unlike the land rows, these take their Description from the
                                    // Tag of column 3, a fixed cell, not from the data column.
                                    dr["Description"] = sprLTCG_Sheet1.Cells[80, 3].Tag;
                                    dr["Col1"] = _with29.ExemptionSecCode;
                                    dr["Col2"] = _with29.ExemptionAmount;
                                    dr["ITRType"] = "ITR-5";
                                    dtLTCG_9dDed.Rows.Add(dr);
                                }
                            }
                            // The grand total is written only when the exemption object exists,
                            // whether or not its detail list does.
                            sprLTCG_Sheet1.Cells[80, intCol].Text = Conversions.ToString(_with27.ExemptionOrDednUs54.ExemptionGrandTotal);
                        }
                        sprLTCG_Sheet1.Cells[81, intCol].Text = Conversions.ToString(_with27.CapgainonAssets);
                    }
                    // The match is exact and case-sensitive. "Y" shows "Yes" and "No" shows "No".
                    // Any other value, such as "N" or null, falls to default and blanks the cell.
                    switch (_with18.UnutilizedLtcgFlag)
                    {
                        case "Y":
                            {
                                sprLTCG_Sheet1.Cells[82, intCol].Text = "Yes";
                                break;
                            }
                        case "No":
                            {
                                sprLTCG_Sheet1.Cells[82, intCol].Text = "No";
                                break;
                            }
                        default:
                            {
                                sprLTCG_Sheet1.Cells[82, intCol].Text = "";
                                break;
                            }
                    }
                    // Unutilized amounts are totalled as each row is added. Val reads the leading
                    // number of each value, so entries of 1000 and 2500 give 3500 in row 83. The
                    // cell is set only when the list exists; otherwise it keeps its old value.
                    double dblLTCGUnUtilized = 0;
                    if (!Microsoft.VisualBasic.Information.IsNothing(_with18.UnutilizedCg) && !Microsoft.VisualBasic.Information.IsNothing(_with18.UnutilizedCg.UnutilizedCgPrvYrDtls))
                    {
                        foreach(var UnutilizedCgPrvYrDtl in _with18.UnutilizedCg.UnutilizedCgPrvYrDtls)
                        {
                            var _with30 = UnutilizedCgPrvYrDtl;
                            dr = dtLTCG_DeemedInc.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            // The Description comes from the Tag of the same row 83 cell that
                            // receives the total.
                            dr["Description"] = sprLTCG_Sheet1.Cells[83, intCol].Tag;
                            dr["Col1"] = _with30.PrvYrInWhichAsstTrnsfrd;
                            dr["Col2"] = _with30.SectionClmd;
                            dr["Col3"] = _with30.YrInWhichAssetAcq;
                            dr["Col4"] = _with30.AmtUtilized;
                            dr["Col5"] = _with30.AmtUnutilized;
                            dblLTCGUnUtilized += Microsoft.VisualBasic.Conversion.Val(_with30.AmtUnutilized);
                            dr["ITRType"] = "ITR-5";
                            dtLTCG_DeemedInc.Rows.Add(dr);
                        }
                        sprLTCG_Sheet1.Cells[83, intCol].Value = dblLTCGUnUtilized;
                    }
                    // Deemed-gain and pass-through figures in rows 84 to 89 are copied without a
                    // null check on the parent section's fields.
                    sprLTCG_Sheet1.Cells[84, intCol].Text = Conversions.ToString(_with18.AmtDeemedLtcg);
                    sprLTCG_Sheet1.Cells[85, intCol].Text = Conversions.ToString(_with18.AmtDeemedLtcg45iv);
                    sprLTCG_Sheet1.Cells[86, intCol].Text = Conversions.ToString(_with18.TotalAmtDeemedLtcg);
                    sprLTCG_Sheet1.Cells[87, intCol].Text = Conversions.ToString(_with18.PassThrIncNatureLTCG);
                    sprLTCG_Sheet1.Cells[88, intCol].Text = Conversions.ToString(_with18.PassThrIncNatureLTCGUs112A12_5Per);
                    sprLTCG_Sheet1.Cells[89, intCol].Text = Conversions.ToString(_with18.PassThrIncNatureLTCG12_5Per);
                    if (!Microsoft.VisualBasic.Information.IsNothing(_with18.NRICgDTAA))
                    {
                        if (!Microsoft.VisualBasic.Information.IsNothing(_with18.NRICgDTAA.NRIDTAADtls))
                        {
                            // The DTAA grid is filled from row 0, with j as the row cursor.
                            j = 0;
                            foreach(var NRIDTAADtl in _with18.NRICgDTAA.NRIDTAADtls)
                            {
                                var _with31 = NRIDTAADtl;
                                // The test compares the full entry count, not j, with RowCount -
                                // 1, so the grid can end up with more rows than entries. With 3
                                // entries and RowCount 2, it grows to 3, then 4, then 5. With
                                // RowCount 10, no rows are added.
                                if (_with18.NRICgDTAA.NRIDTAADtls.Count >= sprDeduct9_Sheet1.RowCount - 1)
                                {
                                    sprDeduct9_Sheet1.RowCount += 1;
                                }
                                sprDeduct9_Sheet1.Cells[j, 0].Text = Conversions.ToString(_with31.DTAAamt);
                                sprDeduct9_Sheet1.Cells[j, 1].Text = _with31.ItemNoincl;
                                // Column 2 shows name and code joined with "-", and column 3
                                // repeats the code alone.
                                sprDeduct9_Sheet1.Cells[j, 2].Text = _with31.CountryName + "-" + _with31.CountryCode;
                                sprDeduct9_Sheet1.Cells[j, 3].Text = _with31.CountryCode;
                                sprDeduct9_Sheet1.Cells[j, 4].Text = _with31.DTAAarticle;
                                sprDeduct9_Sheet1.Cells[j, 5].Text = Conversions.ToString(_with31.RateAsPerTreaty);
                                // CompareString is called with text comparison off, so only an
                                // exact "Y" shows "Yes". For example, "y" shows "No".
                                sprDeduct9_Sheet1.Cells[j, 6].Text = Conversions.ToString(Conversions.ToString((Operators.CompareString(_with31.TaxRescertifiedFlag, "Y", false) == 0) ? "Yes" : "No"));
                                sprDeduct9_Sheet1.Cells[j, 7].Text = _with31.SecITAct;
                                sprDeduct9_Sheet1.Cells[j, 8].Text = Conversions.ToString(_with31.RateAsPerITAct);
                                sprDeduct9_Sheet1.Cells[j, 9].Text = Conversions.ToString(_with31.ApplicableRate);
                                j += 1;
                            }
                        }
                        // Both DTAA totals are written whenever the DTAA section exists, even if
                        // its detail list is null.
                        txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(_with18.TotalAmtNotTaxUsDTAALtcg);
                        txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(_with18.TotalAmtTaxUsDTAALtcg);
                    }
                    if (!Microsoft.VisualBasic.Information.IsNothing(_with18.CapitalLossBuyBackShares))
                    {
                        // The buy-back loss total is assigned as the cell's Value, not its Text.
                        sprLTCG_Sheet1.Cells[91, intCol].Value = _with18.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
                    }
                    txtTotalLTCG.Text = Conversions.ToString(_with18.TotalLTCG);
                }
                // These overall capital gains totals are set whenever ScheduleCG exists, even if
                // it has no long-term section.
                txtTotalCG.Text = Conversions.ToString(ITR5.ScheduleCG.SumOfCGIncm);
                txtCGC2.Text = Conversions.ToString(ITR5.ScheduleCG.IncmFromVDATrnsf);
                txtCGC3.Text = Conversions.ToString(ITR5.ScheduleCG.IncChargeableHeadCapGain);
                // Both handlers are called directly with null arguments after all cells and tables
                // are filled. They run even when the long-term section was absent.
                sprDeduct9_Change(null, null);
                btnLTCG9_Click(null, null);
            }
        }
    }
}
