/*
 * Copies the long-term capital gain section of a parsed ITR-2 JSON object into the form's
 * spreadsheet grids, text boxes and the improvement-cost DataTable. Each land or building sale
 * gets its own column in the land sheet, starting at column 4. Its improvement costs become rows
 * in dtLTCG_Improve, and its exemption and buyer entries are appended to separate detail sheets,
 * tagged with the 1-based sale number. The other sections fill fixed rows of the summary LTCG
 * sheet. Column 4 (k) takes the _BE figures and column 5 mostly takes the matching second set. The
 * land sheet's change handler runs once after the sale loop, and the two LTCG button click
 * handlers run at the very end, after every grid and text box has been filled.
 */
using Interaction = Microsoft.VisualBasic.Interaction;
using System;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Support.UI;
using BriteRex.API21;
using Syncfusion.Pdf.Parsing;
using Syncfusion.Pdf;
using Syncfusion.Pdf.Graphics;
using Syncfusion.Pdf.Interactive;
using Syncfusion.Drawing;

namespace ElveTra
{
    public partial class frmITR2U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Takes the root object by ref but only reads from it here. It writes straight into form
        /// controls, so it has to run on the UI thread after the sheets exist. Cells it does not
        /// touch keep their earlier contents, because nothing is cleared first.
        /// </summary>
        void ImportLTCG23(ref BriteRex.API21.ITR2U_25MainJson objJSon)
        {
            // Reused for three jobs in turn: the 0-based sale index (column offset) in the land
            // loop, then the row counter for the unutilized-gain list, then the row counter for
            // the treaty list. It is reset to 0 before each later use.
            short i;

            // Column of the summary LTCG sheet that takes the _BE figures and most single-column
            // totals. Column 5 is written as a literal for the second set of figures.
            short k = 4;

            // Only when land/building sales are present do the land sheet, dtLTCG_Improve, the
            // exemption and buyer sheets change, and only then does the land change handler run.
            if (!Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild))
            {
                {
                    var withBlock = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild;

                    short i1;
                    i = 0;
                    // Each detail entry is one sale. Its position i picks the sheet column i + 4,
                    // so the order in the JSON list becomes the left-to-right column order.
                    var enumerator = withBlock.SaleofLandBuildDtls.GetEnumerator();
                    while (enumerator.MoveNext())
                    {
                        var withBlock1 = enumerator.Current;
                        // Grows the land sheet by one column when the target column would fall
                        // outside it. Example: with ColumnCount 5, the first sale (i = 0) uses
                        // column 4 and fits. The second sale (i = 1) needs column 5, so
                        // ColumnCount becomes 6 and the sheet is passed to TPITRMod1.SprLandWidth.
                        if (checked(i + 4) >= sprLTCGLand_Sheet1.ColumnCount)
                        {
                            var withBlock2 = sprLTCGLand_Sheet1;
                            withBlock2.ColumnCount = checked(withBlock2.ColumnCount + 1);
                            TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
                        }

                        // A date that IsDate rejects leaves the purchase or sale cell untouched.
                        // Accepted values are rewritten as dd/MM/yyyy text.
                        if (Information.IsDate(withBlock1.DateofPurchase))
                            sprLTCGLand_Sheet1.Cells[22, checked(i + 4)].Text = Strings.Format(Conversions.ToDate(withBlock1.DateofPurchase), "dd/MM/yyyy");
                        if (Information.IsDate(withBlock1.DateofSale))
                            sprLTCGLand_Sheet1.Cells[23, checked(i + 4)].Text = Strings.Format(Conversions.ToDate(withBlock1.DateofSale), "dd/MM/yyyy");

                        // Consideration, valuation and the 50C figure go into rows 2–4, and
                        // acquisition cost and indexed cost go into rows 6–7, as raw values
                        // without conversion.
                        sprLTCGLand_Sheet1.Cells[2, checked(i + 4)].Value = withBlock1.FullConsideration;
                        sprLTCGLand_Sheet1.Cells[3, checked(i + 4)].Value = withBlock1.PropertyValuation;
                        sprLTCGLand_Sheet1.Cells[4, checked(i + 4)].Value = withBlock1.FullConsideration50C;

                        sprLTCGLand_Sheet1.Cells[6, checked(i + 4)].Value = withBlock1.AquisitCost;
                        sprLTCGLand_Sheet1.Cells[7, checked(i + 4)].Value = withBlock1.AquisitCostIndex;

                        // Both totals start at zero for every sale, so improvements never carry
                        // over from one sale to the next. A sale with no improvement list ends
                        // with both sums at 0.
                        double sumLandImprove = 0, sumLandImproveIndex = 0;
                        // Both the wrapper and its detail list must be present. If either is
                        // missing, no rows are added to dtLTCG_Improve and the sums stay 0.
                        if (!Information.IsNothing(withBlock1.CostOfImprovements) && !Information.IsNothing(withBlock1.CostOfImprovements.CostOfImprovementsDtls))
                        {
                            var enumerator1 = withBlock1.CostOfImprovements.CostOfImprovementsDtls.GetEnumerator();
                            while (enumerator1.MoveNext())
                            {
                                var withBlock3 = enumerator1.Current;
                                {
                                    var withBlock4 = dtLTCG_Improve;
                                    // Each improvement becomes one DataTable row, tagged with the
                                    // assessee number and AY held in TPITRMod1 and with the fixed
                                    // description and ITR type strings.
                                    DataRow newRow = withBlock4.NewRow();
                                    newRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    newRow["AY"] = TPITRMod1.strAY;
                                    newRow["Description"] = "LTCG_ImproveIndex";
                                    // Col1 holds the 1-based sale number that links this row to
                                    // its land column. Example: improvements of the third sale (i
                                    // = 2, column 6) get Col1 = 3.
                                    newRow["Col1"] = checked(i + 1);
                                    newRow["Col2"] = withBlock3.ImproveCost;
                                    sumLandImprove += withBlock3.ImproveCost;
                                    newRow["Col3"] = withBlock3.ImproveDate;
                                    newRow["Col4"] = withBlock3.CostOfImpIndex;
                                    sumLandImproveIndex += withBlock3.CostOfImpIndex;
                                    newRow["ITRType"] = "ITR-2";
                                    withBlock4.Rows.Add(newRow);
                                }
                            }
                        }

                        // The test reads back the sale-date text written above rather than the
                        // JSON field. When the sale date was not written, neither row 8 nor row 24
                        // is set for this sale.
                        if (Information.IsDate(sprLTCGLand_Sheet1.Cells[23, checked(i + 4)].Text))
                        {
                            // Compares the sale date with the fixed cutoff in the code. On or
                            // after it, row 8 takes the plain cost total and row 24 the indexed
                            // total. Before it, row 8 takes the indexed total and row 24 is left
                            // alone. Example: costs 100 and 200 with indexed 150 and 300 give row
                            // 8 = 300 and row 24 = 450 after the cutoff, or row 8 = 450 before it.
                            if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[23, checked(i + 4)].Text), Conversions.ToDate("23/07/2024")) >= 0)
                            {
                                sprLTCGLand_Sheet1.Cells[8, checked(i + 4)].Value = sumLandImprove;
                                sprLTCGLand_Sheet1.Cells[24, checked(i + 4)].Value = sumLandImproveIndex;
                            }
                            else
                            {
                                sprLTCGLand_Sheet1.Cells[8, checked(i + 4)].Value = sumLandImproveIndex;
                            }
                        }

                        // Transfer expenses and the two deduction totals go into rows 9–11
                        // unconverted.
                        sprLTCGLand_Sheet1.Cells[9, checked(i + 4)].Value = withBlock1.ExpOnTrans;

                        sprLTCGLand_Sheet1.Cells[10, checked(i + 4)].Value = withBlock1.TotalDedn;
                        sprLTCGLand_Sheet1.Cells[11, checked(i + 4)].Value = withBlock1.TotalDednForEiB;
                        // Conversion.Val turns a non-numeric balance into 0 instead of throwing,
                        // so row 12 always gets a number.
                        sprLTCGLand_Sheet1.Cells[12, checked(i + 4)].Value = Conversion.Val(withBlock1.Balance);
                        i1 = 0;
                        // i1 is zeroed before this block, but inside it is set fresh from the
                        // sheet for every exemption entry.
                        if (!Information.IsNothing(withBlock1.ExemptionOrDednUs54))
                        {
                            {
                                var withBlock5 = withBlock1.ExemptionOrDednUs54;
                                if (!Information.IsNothing(withBlock5.ExemptionOrDednUs54Dtls))
                                {
                                    var enumerator2 = withBlock5.ExemptionOrDednUs54Dtls.GetEnumerator();
                                    while (enumerator2.MoveNext())
                                    {
                                        var withBlock6 = enumerator2.Current;
                                        // Recomputed for every entry, so each exemption is
                                        // appended after the last non-empty row of the deduction
                                        // sheet, below rows left by earlier sales or earlier
                                        // imports. NonEmptyRowCount is clamped at 0 below.
                                        i1 = (short)sprLTCGDeduct1_Sheet1.NonEmptyRowCount;
                                        if (i1 < 0)
                                            i1 = 0;
                                        // Adds one row whenever the write position reaches the
                                        // last row, so one empty row always stays at the bottom.
                                        // Example: RowCount 5 and i1 = 4 gives RowCount 6.
                                        if (i1 >= checked(sprLTCGDeduct1_Sheet1.RowCount - 1))
                                        {
                                            var withBlock7 = sprLTCGDeduct1_Sheet1;
                                            withBlock7.RowCount = checked(withBlock7.RowCount + 1);
                                        }

                                        // Column 0 carries the 1-based sale number, the same key
                                        // as Col1 in dtLTCG_Improve, tying each exemption line to
                                        // its land column.
                                        sprLTCGDeduct1_Sheet1.Cells[i1, 0].Value = checked(i + 1);
                                        sprLTCGDeduct1_Sheet1.Cells[i1, 1].Value = withBlock6.ExemptionSecCode;
                                        // The amount is stored as text through
                                        // Conversions.ToString, unlike the section code, which is
                                        // stored as a value.
                                        sprLTCGDeduct1_Sheet1.Cells[i1, 2].Text = Conversions.ToString(withBlock6.ExemptionAmount);
                                        i1 = (short)(i1 + 1);
                                    }
                                }

                                // A new button cell type is made for each sale, so the caption set
                                // here belongs to this column's row-14 cell only.
                                var BtnCell_ = new ButtonCellType();
                                // When the grand total parses to 0 (including a missing or
                                // non-numeric value), the caption is "Details". Otherwise the
                                // caption is the number itself. Example: a total of "125000" shows
                                // a button captioned 125000.
                                if (Conversion.Val(withBlock5.ExemptionGrandTotal) == 0)
                                {
                                    BtnCell_.Text = "Details";
                                }
                                else
                                {
                                    BtnCell_.Text = Conversions.ToString(Conversion.Val(withBlock5.ExemptionGrandTotal));
                                }
                                // The cell's value holds the numeric total, and the button cell
                                // type set next decides how it appears.
                                sprLTCGLand_Sheet1.Cells[14, checked(i + 4)].Value = Conversion.Val(withBlock5.ExemptionGrandTotal);
                                sprLTCGLand_Sheet1.Cells[14, checked(i + 4)].CellType = BtnCell_;
                            }
                        }

                        // Rows 15, 16 and 18–20 take the gain and tax figures through Val, so
                        // non-numeric entries become 0. Rows 13 and 17 are not written.
                        sprLTCGLand_Sheet1.Cells[15, checked(i + 4)].Value = Conversion.Val(withBlock1.LTCGonImmvblPrprty);
                        sprLTCGLand_Sheet1.Cells[16, checked(i + 4)].Value = Conversion.Val(withBlock1.LTCGonImmvblPrprtyBE);
                        sprLTCGLand_Sheet1.Cells[18, checked(i + 4)].Value = Conversion.Val(withBlock1.TaxSec1121aiiB);
                        sprLTCGLand_Sheet1.Cells[19, checked(i + 4)].Value = Conversion.Val(withBlock1.TaxSec1121a);
                        sprLTCGLand_Sheet1.Cells[20, checked(i + 4)].Value = Conversion.Val(withBlock1.ExcessAmtSec1121a);
                        // The buyer position below is read from the buyer sheet once per sale,
                        // then advanced by one per buyer.
                        i1 = 0;
                        if (!Information.IsNothing(withBlock1.TrnsfImmblPrprty))
                        {
                            {
                                var withBlock8 = withBlock1.TrnsfImmblPrprty;
                                // Starting after the last non-empty row appends this sale's buyers
                                // below rows already present.
                                i1 = (short)sprLTCGBuyer_Sheet1.NonEmptyRowCount;
                                if (i1 < 0)
                                    i1 = 0;
                                var enumerator3 = withBlock8.TrnsfImmblPrprtyDtls.GetEnumerator();
                                while (enumerator3.MoveNext())
                                {
                                    var withBlock9 = enumerator3.Current;
                                    // Keeps one spare row at the bottom of the buyer sheet, in the
                                    // same way as the exemption sheet.
                                    if (i1 >= checked(sprLTCGBuyer_Sheet1.RowCount - 1))
                                    {
                                        var withBlock10 = sprLTCGBuyer_Sheet1;
                                        withBlock10.RowCount = checked(withBlock10.RowCount + 1);
                                    }

                                    // Column 0 carries the 1-based sale number, so buyers from
                                    // several sales can share one sheet and still be told apart.
                                    sprLTCGBuyer_Sheet1.Cells[i1, 0].Value = checked(i + 1);
                                    sprLTCGBuyer_Sheet1.Cells[i1, 1].Value = withBlock9.NameOfBuyer;
                                    sprLTCGBuyer_Sheet1.Cells[i1, 2].Text = withBlock9.PANofBuyer;
                                    sprLTCGBuyer_Sheet1.Cells[i1, 3].Text = withBlock9.AaadhaarOfBuyer;
                                    sprLTCGBuyer_Sheet1.Cells[i1, 4].Value = withBlock9.PercentageShare;
                                    sprLTCGBuyer_Sheet1.Cells[i1, 5].Value = withBlock9.Amount;
                                    sprLTCGBuyer_Sheet1.Cells[i1, 6].Value = withBlock9.AddressOfProperty;
                                    sprLTCGBuyer_Sheet1.Cells[i1, 7].Value = withBlock9.PinCode;
                                    // The state code is passed through TPITRMod1.DecodeState
                                    // before it is stored in column 8.
                                    sprLTCGBuyer_Sheet1.Cells[i1, 8].Value = TPITRMod1.DecodeState(withBlock9.StateCode);
                                    i1 = (short)(i1 + 1);
                                }
                            }
                        }

                        // Advancing i moves the next sale one column to the right and raises its
                        // 1-based number by one.
                        i = (short)(i + 1);
                    }

                    // Calls the land sheet's change handler directly with null sender and args,
                    // once after every sale column is filled. Whatever that handler does therefore
                    // runs on the complete import, and its body has to accept null arguments on
                    // this path.
                    sprLTCGLand_Change(null, null);
                }
            }

            // The bond and debenture figures fill rows 1 and 3–9 of column k as text through
            // Conversions.ToString. Row 2 is not written.
            sprLTCG_Sheet1.Cells[1, k].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.FullConsideration);
            sprLTCG_Sheet1.Cells[3, k].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.AquisitCost);
            sprLTCG_Sheet1.Cells[4, k].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.ImproveCost);
            sprLTCG_Sheet1.Cells[5, k].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.ExpOnTrans);
            sprLTCG_Sheet1.Cells[6, k].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.TotalDedn);
            sprLTCG_Sheet1.Cells[7, k].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.BalanceCG);
            sprLTCG_Sheet1.Cells[8, k].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductionUs54F);
            sprLTCG_Sheet1.Cells[9, k].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.CapgainonAssets);

            // Each element of this list writes the same fixed cells, so when there are several
            // entries only the last one's figures remain on the sheet.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable))
            {
                var enumerator = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable.GetEnumerator();
                while (enumerator.MoveNext())
                {
                    var withBlock = enumerator.Current;
                    {
                        // Rows 11–29 of column k take the _BE figures. Row 12 is skipped, and rows
                        // 13 and 15 hold the indexed costs next to the plain costs in rows 14 and
                        // 16.
                        sprLTCG_Sheet1.Cells[11, k].Value = withBlock.Proviso112Applicabledtls_BE.FullConsideration;
                        sprLTCG_Sheet1.Cells[13, k].Text = Conversions.ToString(withBlock.Proviso112Applicabledtls_BE.DeductSec48.AquisitCostIndexed);
                        sprLTCG_Sheet1.Cells[14, k].Text = Conversions.ToString(withBlock.Proviso112Applicabledtls_BE.DeductSec48.AquisitCost);
                        sprLTCG_Sheet1.Cells[15, k].Text = Conversions.ToString(withBlock.Proviso112Applicabledtls_BE.DeductSec48.ImproveCostIndexed);
                        sprLTCG_Sheet1.Cells[16, k].Text = Conversions.ToString(withBlock.Proviso112Applicabledtls_BE.DeductSec48.ImproveCost);
                        sprLTCG_Sheet1.Cells[17, k].Text = Conversions.ToString(withBlock.Proviso112Applicabledtls_BE.DeductSec48.ExpOnTrans);
                        sprLTCG_Sheet1.Cells[18, k].Text = Conversions.ToString(withBlock.Proviso112Applicabledtls_BE.DeductSec48.TotalDedn);
                        sprLTCG_Sheet1.Cells[19, k].Text = Conversions.ToString(withBlock.Proviso112Applicabledtls_BE.DeductSec48.TotalDednForExcess);
                        sprLTCG_Sheet1.Cells[20, k].Text = Conversions.ToString(withBlock.Proviso112Applicabledtls_BE.BalanceCG);
                        sprLTCG_Sheet1.Cells[21, k].Text = Conversions.ToString(withBlock.Proviso112Applicabledtls_BE.BalanceCGForExcess);
                        sprLTCG_Sheet1.Cells[22, k].Text = Conversions.ToString(withBlock.Proviso112Applicabledtls_BE.DeductionUs54F);
                        sprLTCG_Sheet1.Cells[24, k].Text = Conversions.ToString(withBlock.Proviso112Applicabledtls_BE.CapgainonAssets);
                        sprLTCG_Sheet1.Cells[26, k].Text = Conversions.ToString(withBlock.Proviso112Applicabledtls_BE.CapgainonAssetsForExcess);
                        sprLTCG_Sheet1.Cells[27, k].Text = Conversions.ToString(withBlock.Proviso112Applicabledtls_BE.Tax_S1121_20);
                        sprLTCG_Sheet1.Cells[28, k].Text = Conversions.ToString(withBlock.Proviso112Applicabledtls_BE.Tax_S1121P_10);
                        sprLTCG_Sheet1.Cells[29, k].Text = Conversions.ToString(withBlock.Proviso112Applicabledtls_BE.ExcessTax);
                        // The second set of figures goes into column 5 of the same rows. Its
                        // capital-gain total goes into row 25 of column k instead, just below the
                        // _BE total in row 24.
                        sprLTCG_Sheet1.Cells[11, 5].Value = withBlock.Proviso112Applicabledtls.FullConsideration;
                        sprLTCG_Sheet1.Cells[14, 5].Text = Conversions.ToString(withBlock.Proviso112Applicabledtls.DeductSec48.AquisitCost);
                        sprLTCG_Sheet1.Cells[16, 5].Text = Conversions.ToString(withBlock.Proviso112Applicabledtls.DeductSec48.ImproveCost);
                        sprLTCG_Sheet1.Cells[17, 5].Text = Conversions.ToString(withBlock.Proviso112Applicabledtls.DeductSec48.ExpOnTrans);
                        sprLTCG_Sheet1.Cells[18, 5].Text = Conversions.ToString(withBlock.Proviso112Applicabledtls.DeductSec48.TotalDedn);
                        sprLTCG_Sheet1.Cells[20, 5].Text = Conversions.ToString(withBlock.Proviso112Applicabledtls.BalanceCG);
                        sprLTCG_Sheet1.Cells[22, 5].Text = Conversions.ToString(withBlock.Proviso112Applicabledtls.DeductionUs54F);
                        sprLTCG_Sheet1.Cells[25, k].Text = Conversions.ToString(withBlock.Proviso112Applicabledtls.CapgainonAssets);
                    }
                }
            }

            // Each of the two inner parts is checked separately, so either half can be filled
            // while the other keeps its previous contents.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA))
            {
                {
                    var withBlock11 = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA;
                    if (!Information.IsNothing(withBlock11.Proviso112Applicabledtls_BE))
                    {
                        // Rows 31 and 33–40 of column k take the _BE part. Its capital-gain total
                        // lands in row 40.
                        sprLTCG_Sheet1.Cells[31, k].Value = withBlock11.Proviso112Applicabledtls_BE.FullConsideration;

                        sprLTCG_Sheet1.Cells[33, k].Text = Conversions.ToString(withBlock11.Proviso112Applicabledtls_BE.DeductSec48.AquisitCost);
                        sprLTCG_Sheet1.Cells[34, k].Text = Conversions.ToString(withBlock11.Proviso112Applicabledtls_BE.DeductSec48.ImproveCost);
                        sprLTCG_Sheet1.Cells[35, k].Text = Conversions.ToString(withBlock11.Proviso112Applicabledtls_BE.DeductSec48.ExpOnTrans);
                        sprLTCG_Sheet1.Cells[36, k].Text = Conversions.ToString(withBlock11.Proviso112Applicabledtls_BE.DeductSec48.TotalDedn);
                        sprLTCG_Sheet1.Cells[37, k].Text = Conversions.ToString(withBlock11.Proviso112Applicabledtls_BE.BalanceCG);
                        sprLTCG_Sheet1.Cells[38, k].Text = Conversions.ToString(withBlock11.Proviso112Applicabledtls_BE.DeductionUs54F);
                        sprLTCG_Sheet1.Cells[40, k].Text = Conversions.ToString(withBlock11.Proviso112Applicabledtls_BE.CapgainonAssets);
                    }

                    if (!Information.IsNothing(withBlock11.Proviso112Applicabledtls))
                    {
                        // The other part goes into column 5 of rows 31–38, and its capital-gain
                        // total goes into row 41 of column k, one row below the _BE total.
                        sprLTCG_Sheet1.Cells[31, 5].Value = withBlock11.Proviso112Applicabledtls.FullConsideration;

                        sprLTCG_Sheet1.Cells[33, 5].Text = Conversions.ToString(withBlock11.Proviso112Applicabledtls.DeductSec48.AquisitCost);
                        sprLTCG_Sheet1.Cells[34, 5].Text = Conversions.ToString(withBlock11.Proviso112Applicabledtls.DeductSec48.ImproveCost);
                        sprLTCG_Sheet1.Cells[35, 5].Text = Conversions.ToString(withBlock11.Proviso112Applicabledtls.DeductSec48.ExpOnTrans);
                        sprLTCG_Sheet1.Cells[36, 5].Text = Conversions.ToString(withBlock11.Proviso112Applicabledtls.DeductSec48.TotalDedn);
                        sprLTCG_Sheet1.Cells[37, 5].Text = Conversions.ToString(withBlock11.Proviso112Applicabledtls.BalanceCG);
                        sprLTCG_Sheet1.Cells[38, 5].Text = Conversions.ToString(withBlock11.Proviso112Applicabledtls.DeductionUs54F);
                        sprLTCG_Sheet1.Cells[41, k].Text = Conversions.ToString(withBlock11.Proviso112Applicabledtls.CapgainonAssets);
                    }
                }
            }

            // All of these fields are stored as raw values in column k, rows 53 and 55–62. Row 54
            // is not written.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A))
            {
                {
                    var withBlock12 = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A;
                    sprLTCG_Sheet1.Cells[53, k].Value = withBlock12.BalanceCG;
                    sprLTCG_Sheet1.Cells[55, k].Value = withBlock12.BalanceCGTransferBE;
                    sprLTCG_Sheet1.Cells[56, k].Value = withBlock12.BalanceCGTransferAE;
                    sprLTCG_Sheet1.Cells[57, k].Value = withBlock12.DeductionUs54F;
                    sprLTCG_Sheet1.Cells[58, k].Value = withBlock12.DeductionUs54FBE;
                    sprLTCG_Sheet1.Cells[59, k].Value = withBlock12.DeductionUs54FAE;
                    sprLTCG_Sheet1.Cells[60, k].Value = withBlock12.CapgainonAssets;
                    sprLTCG_Sheet1.Cells[61, k].Value = withBlock12.CapgainonAssetsTransferBE;
                    sprLTCG_Sheet1.Cells[62, k].Value = withBlock12.CapgainonAssetsTransferAE;
                }
            }

            // Rows 64–75 of column k receive the figures without the indexation benefit, each as a
            // total followed by its transfer split entries.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48))
            {
                {
                    var withBlock13 = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48;
                    sprLTCG_Sheet1.Cells[64, k].Value = withBlock13.LTCGWithoutBenefit;
                    sprLTCG_Sheet1.Cells[65, k].Value = withBlock13.LTCGWithoutBenefitTransferBEListDb;
                    sprLTCG_Sheet1.Cells[66, k].Value = withBlock13.LTCGWithoutBenefitTransferBE;
                    sprLTCG_Sheet1.Cells[67, k].Value = withBlock13.LTCGWithoutBenefitTransferAE;
                    sprLTCG_Sheet1.Cells[68, k].Value = withBlock13.DeductionUs54F;
                    sprLTCG_Sheet1.Cells[69, k].Value = withBlock13.DeductionUs54FTransferBEListDb;
                    sprLTCG_Sheet1.Cells[70, k].Value = withBlock13.DeductionUs54FTransferBE;
                    sprLTCG_Sheet1.Cells[71, k].Value = withBlock13.DeductionUs54FTransferAE;
                    sprLTCG_Sheet1.Cells[72, k].Value = withBlock13.BalanceCG;
                    sprLTCG_Sheet1.Cells[73, k].Value = withBlock13.BalanceCGTransferBEListDb;
                    sprLTCG_Sheet1.Cells[74, k].Value = withBlock13.BalanceCGTransferBE;
                    sprLTCG_Sheet1.Cells[75, k].Value = withBlock13.BalanceCGTransferAE;
                }
            }

            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115))
            {
                {
                    var withBlock14 = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115;
                    {
                        // Like the proviso list, every entry writes the same cells, so the last
                        // entry's section code and figures are the ones left on the sheet.
                        var enumerator = withBlock14.NRIOnSec112and115Dtls.GetEnumerator();
                        while (enumerator.MoveNext())
                        {
                            var withBlock15 = enumerator.Current;
                            // The section code is repeated in row 76 of both columns, with _BE
                            // amounts in column k and _AE amounts in column 5 for rows 78–89.
                            sprLTCG_Sheet1.Cells[76, k].Text = withBlock15.SectionCode;
                            sprLTCG_Sheet1.Cells[78, k].Text = Conversions.ToString(withBlock15.NRIOnSec112and115Dtls_BE.FullValueConsdRecvUnqshr);
                            sprLTCG_Sheet1.Cells[79, k].Text = Conversions.ToString(withBlock15.NRIOnSec112and115Dtls_BE.FairMrktValueUnqshr);
                            sprLTCG_Sheet1.Cells[80, k].Text = Conversions.ToString(withBlock15.NRIOnSec112and115Dtls_BE.FullValueConsdSec50CA);
                            sprLTCG_Sheet1.Cells[81, k].Text = Conversions.ToString(withBlock15.NRIOnSec112and115Dtls_BE.FullValueConsdOthUnqshr);
                            sprLTCG_Sheet1.Cells[82, k].Text = Conversions.ToString(withBlock15.NRIOnSec112and115Dtls_BE.FullConsideration);
                            sprLTCG_Sheet1.Cells[84, k].Text = Conversions.ToString(withBlock15.NRIOnSec112and115Dtls_BE.DeductSec48.AquisitCost);
                            sprLTCG_Sheet1.Cells[85, k].Text = Conversions.ToString(withBlock15.NRIOnSec112and115Dtls_BE.DeductSec48.ImproveCost);
                            sprLTCG_Sheet1.Cells[86, k].Text = Conversions.ToString(withBlock15.NRIOnSec112and115Dtls_BE.DeductSec48.ExpOnTrans);
                            sprLTCG_Sheet1.Cells[87, k].Text = Conversions.ToString(withBlock15.NRIOnSec112and115Dtls_BE.DeductSec48.TotalDedn);
                            sprLTCG_Sheet1.Cells[88, k].Value = withBlock15.NRIOnSec112and115Dtls_BE.BalanceCG;
                            sprLTCG_Sheet1.Cells[89, k].Text = Conversions.ToString(withBlock15.NRIOnSec112and115Dtls_BE.DeductionUs54F);
                            sprLTCG_Sheet1.Cells[91, k].Text = Conversions.ToString(withBlock15.NRIOnSec112and115Dtls_BE.CapgainonAssets);

                            // Column 5 mirrors the column-k layout for the _AE figures. Balance
                            // (row 88) is stored as a value while the other rows are stored as
                            // text.
                            sprLTCG_Sheet1.Cells[76, 5].Text = withBlock15.SectionCode;
                            sprLTCG_Sheet1.Cells[78, 5].Text = Conversions.ToString(withBlock15.NRIOnSec112and115Dtls_AE.FullValueConsdRecvUnqshr);
                            sprLTCG_Sheet1.Cells[79, 5].Text = Conversions.ToString(withBlock15.NRIOnSec112and115Dtls_AE.FairMrktValueUnqshr);
                            sprLTCG_Sheet1.Cells[80, 5].Text = Conversions.ToString(withBlock15.NRIOnSec112and115Dtls_AE.FullValueConsdSec50CA);
                            sprLTCG_Sheet1.Cells[81, 5].Text = Conversions.ToString(withBlock15.NRIOnSec112and115Dtls_AE.FullValueConsdOthUnqshr);
                            sprLTCG_Sheet1.Cells[82, 5].Text = Conversions.ToString(withBlock15.NRIOnSec112and115Dtls_AE.FullConsideration);
                            sprLTCG_Sheet1.Cells[84, 5].Text = Conversions.ToString(withBlock15.NRIOnSec112and115Dtls_AE.DeductSec48.AquisitCost);
                            sprLTCG_Sheet1.Cells[85, 5].Text = Conversions.ToString(withBlock15.NRIOnSec112and115Dtls_AE.DeductSec48.ImproveCost);
                            sprLTCG_Sheet1.Cells[86, 5].Text = Conversions.ToString(withBlock15.NRIOnSec112and115Dtls_AE.DeductSec48.ExpOnTrans);
                            sprLTCG_Sheet1.Cells[87, 5].Text = Conversions.ToString(withBlock15.NRIOnSec112and115Dtls_AE.DeductSec48.TotalDedn);
                            sprLTCG_Sheet1.Cells[88, 5].Value = withBlock15.NRIOnSec112and115Dtls_AE.BalanceCG;
                            sprLTCG_Sheet1.Cells[89, 5].Text = Conversions.ToString(withBlock15.NRIOnSec112and115Dtls_AE.DeductionUs54F);
                            // The _AE capital-gain total goes into row 92 of column k, one row
                            // below the _BE total in row 91.
                            sprLTCG_Sheet1.Cells[92, k].Text = Conversions.ToString(withBlock15.NRIOnSec112and115Dtls_AE.CapgainonAssets);
                        }
                    }

                    // When both this list and the 112/115 list are present, this loop runs second
                    // and replaces the column-k cells in rows 76–89 with its own figures.
                    if (!Information.IsNothing(withBlock14.NRIOnSec115ADDtls))
                    {
                        var enumerator = withBlock14.NRIOnSec115ADDtls.GetEnumerator();
                        while (enumerator.MoveNext())
                        {
                            var withBlock16 = enumerator.Current;
                            sprLTCG_Sheet1.Cells[76, k].Text = withBlock16.SectionCode;
                            sprLTCG_Sheet1.Cells[78, k].Text = Conversions.ToString(withBlock16.FullValueConsdRecvUnqshr);
                            sprLTCG_Sheet1.Cells[79, k].Text = Conversions.ToString(withBlock16.FairMrktValueUnqshr);
                            sprLTCG_Sheet1.Cells[80, k].Text = Conversions.ToString(withBlock16.FullValueConsdSec50CA);
                            sprLTCG_Sheet1.Cells[81, k].Text = Conversions.ToString(withBlock16.FullValueConsdOthUnqshr);
                            sprLTCG_Sheet1.Cells[82, k].Text = Conversions.ToString(withBlock16.FullConsideration);
                            sprLTCG_Sheet1.Cells[84, k].Text = Conversions.ToString(withBlock16.DeductSec48.AquisitCost);
                            sprLTCG_Sheet1.Cells[85, k].Text = Conversions.ToString(withBlock16.DeductSec48.ImproveCost);
                            sprLTCG_Sheet1.Cells[86, k].Text = Conversions.ToString(withBlock16.DeductSec48.ExpOnTrans);
                            sprLTCG_Sheet1.Cells[87, k].Text = Conversions.ToString(withBlock16.DeductSec48.TotalDedn);
                            sprLTCG_Sheet1.Cells[88, k].Value = withBlock16.BalanceCG;
                            sprLTCG_Sheet1.Cells[89, k].Text = Conversions.ToString(withBlock16.DeductionUs54F);
                            // This list's capital-gain total has its own row, 93, so it does not
                            // collide with rows 91 and 92.
                            sprLTCG_Sheet1.Cells[93, k].Text = Conversions.ToString(withBlock16.CapgainonAssets);
                        }
                    }
                }
            }

            {
                // Stored as raw values in rows 105 and 107–114 of column k, with the same layout
                // as the resident equity-share block above.
                var withBlock17 = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A;
                sprLTCG_Sheet1.Cells[105, k].Value = withBlock17.BalanceCG;
                sprLTCG_Sheet1.Cells[107, k].Value = withBlock17.BalanceCGTransferBE;
                sprLTCG_Sheet1.Cells[108, k].Value = withBlock17.BalanceCGTransferAE;
                sprLTCG_Sheet1.Cells[109, k].Value = withBlock17.DeductionUs54F;
                sprLTCG_Sheet1.Cells[110, k].Value = withBlock17.DeductionUs54FBE;
                sprLTCG_Sheet1.Cells[111, k].Value = withBlock17.DeductionUs54FAE;
                sprLTCG_Sheet1.Cells[112, k].Value = withBlock17.CapgainonAssets;
                sprLTCG_Sheet1.Cells[113, k].Value = withBlock17.CapgainonAssetsTransferBE;
                sprLTCG_Sheet1.Cells[114, k].Value = withBlock17.CapgainonAssetsTransferAE;
            }
            {
                // Rows 116–124 of column k take the specified-asset totals, each followed by its
                // two transfer split entries, as text.
                var withBlock18 = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset;
                sprLTCG_Sheet1.Cells[116, k].Text = Conversions.ToString(withBlock18.SaleonSpecAsset);
                sprLTCG_Sheet1.Cells[117, k].Text = Conversions.ToString(withBlock18.SaleonSpecAssetTransferBE);
                sprLTCG_Sheet1.Cells[118, k].Text = Conversions.ToString(withBlock18.SaleonSpecAssetTransferAE);
                sprLTCG_Sheet1.Cells[119, k].Text = Conversions.ToString(withBlock18.DednSpecAssetus115);
                sprLTCG_Sheet1.Cells[120, k].Text = Conversions.ToString(withBlock18.DednSpecAssetus115BE);
                sprLTCG_Sheet1.Cells[121, k].Text = Conversions.ToString(withBlock18.DednSpecAssetus115AE);
                sprLTCG_Sheet1.Cells[122, k].Text = Conversions.ToString(withBlock18.BalonSpeciAsset);
                sprLTCG_Sheet1.Cells[123, k].Text = Conversions.ToString(withBlock18.BalonSpeciAssetTransferBE);
                sprLTCG_Sheet1.Cells[124, k].Text = Conversions.ToString(withBlock18.BalonSpeciAssetTransferAE);
            }
            {
                // The _BE part fills column k and the other part fills column 5 of rows 127–138.
                // The two capital-gain totals go into rows 140 and 141 of column k, and their
                // combined total goes into row 139.
                var withBlock19 = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls;

                {
                    var withBlock20 = withBlock19.SaleofAssetNA_BE;
                    sprLTCG_Sheet1.Cells[127, k].Text = Conversions.ToString(withBlock20.FullValueConsdRecvUnqshr);
                    sprLTCG_Sheet1.Cells[128, k].Text = Conversions.ToString(withBlock20.FairMrktValueUnqshr);
                    sprLTCG_Sheet1.Cells[129, k].Text = Conversions.ToString(withBlock20.FullValueConsdSec50CA);
                    sprLTCG_Sheet1.Cells[130, k].Text = Conversions.ToString(withBlock20.FullValueConsdOthUnqshr);
                    sprLTCG_Sheet1.Cells[131, k].Text = Conversions.ToString(withBlock20.FullConsideration);
                    sprLTCG_Sheet1.Cells[133, k].Text = Conversions.ToString(withBlock20.DeductSec48.AquisitCost);
                    sprLTCG_Sheet1.Cells[134, k].Text = Conversions.ToString(withBlock20.DeductSec48.ImproveCost);
                    sprLTCG_Sheet1.Cells[135, k].Text = Conversions.ToString(withBlock20.DeductSec48.ExpOnTrans);
                    sprLTCG_Sheet1.Cells[136, k].Text = Conversions.ToString(withBlock20.DeductSec48.TotalDedn);
                    sprLTCG_Sheet1.Cells[137, k].Text = Conversions.ToString(withBlock20.DeductionUs54F);
                    // Rows 137 and 138 both receive the same DeductionUs54F value.
                    sprLTCG_Sheet1.Cells[138, k].Text = Conversions.ToString(withBlock20.DeductionUs54F);
                    sprLTCG_Sheet1.Cells[140, k].Text = Conversions.ToString(withBlock20.CapgainonAssets);
                }

                {
                    var withBlock21 = withBlock19.SaleofAssetNA;
                    sprLTCG_Sheet1.Cells[127, 5].Text = Conversions.ToString(withBlock21.FullValueConsdRecvUnqshr);
                    sprLTCG_Sheet1.Cells[128, 5].Text = Conversions.ToString(withBlock21.FairMrktValueUnqshr);
                    sprLTCG_Sheet1.Cells[129, 5].Text = Conversions.ToString(withBlock21.FullValueConsdSec50CA);
                    sprLTCG_Sheet1.Cells[130, 5].Text = Conversions.ToString(withBlock21.FullValueConsdOthUnqshr);
                    sprLTCG_Sheet1.Cells[131, 5].Text = Conversions.ToString(withBlock21.FullConsideration);
                    sprLTCG_Sheet1.Cells[133, 5].Text = Conversions.ToString(withBlock21.DeductSec48.AquisitCost);
                    sprLTCG_Sheet1.Cells[134, 5].Text = Conversions.ToString(withBlock21.DeductSec48.ImproveCost);
                    sprLTCG_Sheet1.Cells[135, 5].Text = Conversions.ToString(withBlock21.DeductSec48.ExpOnTrans);
                    sprLTCG_Sheet1.Cells[136, 5].Text = Conversions.ToString(withBlock21.DeductSec48.TotalDedn);
                    sprLTCG_Sheet1.Cells[137, 5].Text = Conversions.ToString(withBlock21.DeductionUs54F);
                    sprLTCG_Sheet1.Cells[138, 5].Text = Conversions.ToString(withBlock21.DeductionUs54F);
                    // This part's capital-gain total goes into row 141 of column k, below the _BE
                    // total in row 140, rather than into column 5.
                    sprLTCG_Sheet1.Cells[141, k].Text = Conversions.ToString(withBlock21.CapgainonAssets);
                }

                sprLTCG_Sheet1.Cells[139, k].Text = Conversions.ToString(withBlock19.TotalCapgainonAssets);
                // The flag string is stored as is in row 142, with no conversion.
                sprLTCG_Sheet1.Cells[142, k].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedLtcgFlag;
                // The counter restarts at 0, so unutilized-gain rows are written from the top of
                // sprDeduct7 and overwrite earlier rows instead of appending.
                i = 0;
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg))
                {
                    var enumerator4 = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg.UnutilizedCgPrvYrDtls.GetEnumerator();
                    while (enumerator4.MoveNext())
                    {
                        var withBlock23 = enumerator4.Current;
                        // Adds one row when the write position reaches the last row, keeping one
                        // empty row at the bottom.
                        if (i >= checked(sprDeduct7_Sheet1.RowCount - 1))
                        {
                            var withBlock24 = sprDeduct7_Sheet1;
                            withBlock24.RowCount = checked(withBlock24.RowCount + 1);
                        }

                        // Year and section strings are stored as text. The two amounts go through
                        // Val, so non-numeric amounts become 0.
                        sprDeduct7_Sheet1.Cells[i, 0].Text = withBlock23.PrvYrInWhichAsstTrnsfrd;
                        sprDeduct7_Sheet1.Cells[i, 1].Text = withBlock23.SectionClmd;
                        sprDeduct7_Sheet1.Cells[i, 2].Text = withBlock23.YrInWhichAssetAcq;
                        sprDeduct7_Sheet1.Cells[i, 3].Value = Conversion.Val(withBlock23.AmtUtilized);
                        sprDeduct7_Sheet1.Cells[i, 4].Value = Conversion.Val(withBlock23.AmtUnutilized);
                        // The withdrawal date is stored as a raw value, without the date check or
                        // formatting used for land sales.
                        sprDeduct7_Sheet1.Cells[i, 5].Value = withBlock23.DateofWithdrawalBE;
                        i = (short)(i + 1);
                    }
                }
            }
            {
                // Rows 144–155 of column k take the deemed gain and pass-through figures as text.
                // Each deemed amount is followed by its two transfer split entries.
                sprLTCG_Sheet1.Cells[144, k].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.AmtDeemedLtcg);
                sprLTCG_Sheet1.Cells[145, k].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.AmtDeemedLtcgTransferBE);
                sprLTCG_Sheet1.Cells[146, k].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.AmtDeemedLtcgTransferAE);
                sprLTCG_Sheet1.Cells[147, k].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtDeemedLtcg);
                sprLTCG_Sheet1.Cells[148, k].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtDeemedLtcgTransferBE);
                sprLTCG_Sheet1.Cells[149, k].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtDeemedLtcgTransferAE);
                sprLTCG_Sheet1.Cells[150, k].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG);
                sprLTCG_Sheet1.Cells[151, k].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCGUs112A);
                sprLTCG_Sheet1.Cells[152, k].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCGUs112A12_5Per);
                sprLTCG_Sheet1.Cells[153, k].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG10Per);
                sprLTCG_Sheet1.Cells[154, k].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG12_5Per);
                sprLTCG_Sheet1.Cells[155, k].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG20Per);
                // The counter restarts at 0, so treaty rows are written from the top of
                // sprDeduct8.
                i = 0;
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA))
                {
                    var enumerator5 = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA.NRIDTAADtls.GetEnumerator();
                    while (enumerator5.MoveNext())
                    {
                        var withBlock26 = enumerator5.Current;
                        if (objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA.NRIDTAADtls.Count >= checked(sprDeduct8_Sheet1.RowCount - 1))
                        {
                            var withBlock27 = sprDeduct8_Sheet1;
                            withBlock27.RowCount = checked(withBlock27.RowCount + 1);
                        }

                        // Text fields are copied as they are. Rate and section fields go through
                        // Val, so non-numeric entries become 0.
                        sprDeduct8_Sheet1.Cells[i, 0].Value = withBlock26.DTAAamt;
                        sprDeduct8_Sheet1.Cells[i, 1].Text = withBlock26.ItemNoincl;
                        sprDeduct8_Sheet1.Cells[i, 2].Text = withBlock26.CountryName;
                        sprDeduct8_Sheet1.Cells[i, 3].Text = withBlock26.CountryCodeExcludingIndia;
                        sprDeduct8_Sheet1.Cells[i, 4].Text = withBlock26.DTAAarticle;
                        sprDeduct8_Sheet1.Cells[i, 5].Value = Conversion.Val(withBlock26.RateAsPerTreaty);
                        // Only an exact, case-sensitive "Y" shows Yes. "y", an empty value or any
                        // other value shows No.
                        sprDeduct8_Sheet1.Cells[i, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(withBlock26.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
                        sprDeduct8_Sheet1.Cells[i, 7].Value = Conversion.Val(withBlock26.SecITAct);
                        sprDeduct8_Sheet1.Cells[i, 8].Value = Conversion.Val(withBlock26.RateAsPerITAct);
                        sprDeduct8_Sheet1.Cells[i, 9].Value = Conversion.Val(withBlock26.ApplicableRate);
                        i = (short)(i + 1);
                    }
                }
            }

            // The not-taxable treaty total goes both into row 156 and into its text box, so the
            // two show the same figure.
            sprLTCG_Sheet1.Cells[156, k].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtNotTaxUsDTAALtcg);
            txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtNotTaxUsDTAALtcg);
            txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtTaxUsDTAALtcg);

            // Loss entries are matched by rate code, and each matched code has one fixed row.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.CapitalLossBuyBackShares))
            {
                {
                    var withBlock28 = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.CapitalLossBuyBackShares;
                    var enumerator6 = withBlock28.CapitalLossBuyBackSharesDtls.GetEnumerator();
                    while (enumerator6.MoveNext())
                    {
                        var withBlock29 = enumerator6.Current;

                        // "LTL10" writes row 158 and "LTL12_5" writes row 159. Any other code is
                        // ignored, and a repeated code keeps only its last amount.
                        if (Operators.CompareString(withBlock29.Rate, "LTL10", false) == 0)
                        {
                            sprLTCG_Sheet1.Cells[158, k].Value = withBlock29.Amount;
                        }

                        if (Operators.CompareString(withBlock29.Rate, "LTL12_5", false) == 0)
                        {
                            sprLTCG_Sheet1.Cells[159, k].Value = withBlock29.Amount;
                        }
                    }

                    // The total in row 157 is taken from the JSON, not summed from the matched
                    // rows, so it can include amounts whose codes were ignored.
                    sprLTCG_Sheet1.Cells[157, k].Value = withBlock28.TotalCapitalLossBuyBackShares;
                }
            }

            // The overall LTCG total is shown as the JSON states it, not recalculated from the
            // sheets.
            txtTotalLTCG.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalLTCG);
            // Both click handlers are invoked directly with a fresh object and empty EventArgs, in
            // this order, after every grid and text box above has been filled, so their work sees
            // the imported values.
            btnLTCG7_Click(RuntimeHelpers.GetObjectValue(new object()), new System.EventArgs());
            btnLTCG8_Click(RuntimeHelpers.GetObjectValue(new object()), new System.EventArgs());
        }
    }
}
