/*
 * Copies the short-term capital gain section of a parsed ITR-6 return into the form's grids, text
 * boxes and data tables. The one method walks the nested JSON objects and checks each level with
 * Information.IsNothing before reading it. Scalar amounts become cell text, while list items
 * become DataRow entries in tables such as dtSTCG_Land and dtSTCG_LandDed. Every added row is
 * stamped with the assessee number and assessment year from TPITRMod1 and the type "ITR-6". The
 * form field i serves as a column or row counter, reused and reset by several loops, and the
 * import ends by calling two of the form's event handlers.
 */
using Microsoft.VisualBasic;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using System.Data;
namespace ElveTra
{
	public partial class frmITR6U_24 : System.Windows.Forms.Form
	{
        /// <summary>
        /// Fills sprSTCGLand_Sheet1 with one column per land or building sale starting at column 4,
        /// column a of sprSTCG_Sheet1 with the summary amounts, and sprSTCG4_Sheet1 with one row
        /// per DTAA entry. The argument is passed by ref but only read here. Cells are overwritten
        /// and table rows are only added, never cleared, so importing twice without resetting the
        /// form adds the rows again.
        /// </summary>
        private void ImportSTCGFor23(ref ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Column of sprSTCG_Sheet1 that receives the summary values below; the DTAA total near
            // the end writes to the literal column 4, which is the same column.
            int a = 4;
            // When the return has no ScheduleCG, nothing is imported and the two trailing handlers
            // are not called.
            if (Information.IsNothing(ITR6.ScheduleCG) == false)
            {
                if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain) == false)
                {
                    // Without the sale-of-land block the per-sale columns are skipped, but the
                    // slump sale and the later sections are still read.
                    if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild) == false)
                    {
                        if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls) == false)
                        {
                            // i is a form field, not a local, so each loop below sets its own
                            // starting value; here it starts at 4 so the first sale lands in
                            // column 4.
                            i = 4;

                            foreach (var c in ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
                            {
                                // Grows the grid one column at a time when the next sale would
                                // fall past the last column: with ColumnCount 5, the first sale
                                // fills column 4 and the second (i = 5) raises ColumnCount to 6,
                                // after which SprLandWidth is called on the sheet.
                                if ((i >= sprSTCGLand_Sheet1.ColumnCount))
                                {
                                    sprSTCGLand_Sheet1.ColumnCount += 1;
                                    TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
                                }

                                // Rows 2 to 4 hold the consideration figures, rows 6 to 8 the
                                // section 48 deductions and row 10 the balance; rows 5 and 9 are
                                // not written by this import.
                                sprSTCGLand_Sheet1.Cells[2, i].Text = Conversions.ToString(c.FullConsideration);
                                sprSTCGLand_Sheet1.Cells[3, i].Text = Conversions.ToString(c.PropertyValuation);
                                sprSTCGLand_Sheet1.Cells[4, i].Text = Conversions.ToString(c.FullConsideration50C);

                                sprSTCGLand_Sheet1.Cells[6, i].Text = Conversions.ToString(c.AquisitCost);
                                sprSTCGLand_Sheet1.Cells[7, i].Text = Conversions.ToString(c.ImproveCost);
                                sprSTCGLand_Sheet1.Cells[8, i].Text = Conversions.ToString(c.ExpOnTrans);

                                sprSTCGLand_Sheet1.Cells[10, i].Text = Conversions.ToString(c.Balance);

                                // IsDate guards Conversions.ToDate, which throws on a string it
                                // cannot parse; an absent or unparseable date leaves row 14 as it
                                // was. The date is shown day first, so 2023-05-01 appears as
                                // 01/05/2023.
                                if(Information.IsNothing(c.DateofPurchase)==false && Information.IsDate(c.DateofPurchase) )
                                {
                                    sprSTCGLand_Sheet1.Cells[14, i].Text = Strings.Format(Conversions.ToDate(c.DateofPurchase), "dd/MM/yyyy");
                                }

                                if (Information.IsNothing(c.DateofSale) == false && Information.IsDate(c.DateofSale))
                                {
                                    sprSTCGLand_Sheet1.Cells[15, i].Text = Strings.Format(Conversions.ToDate(c.DateofSale), "dd/MM/yyyy");
                                }

                                // Each section 54 exemption claim becomes its own row in
                                // dtSTCG_LandDed, while row 11 of the grid only shows the grand
                                // total; a sale with no exemption block leaves row 11 untouched.
                                if ((Information.IsNothing(c.ExemptionOrDednUs54) == false))
                                {   
                                    if (Information.IsNothing(c.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls) == false)
                                    {                           
                                        foreach(var i1 in c.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                        {
                                            DataRow d2 = dtSTCG_LandDed.NewRow();

                                            d2["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                            d2["AY"] = TPITRMod1.strAY;

                                            // The Tag of row 11 in the current column is copied as
                                            // Description so the detail rows can be tied back to
                                            // that grid cell.
                                            d2["Description"] = sprSTCGLand_Sheet1.Cells[11, i].Tag;

                                            // Col1 stores the 1-based sale number: the sale in
                                            // column 4 gives 4 - 3 = 1, the one in column 6 gives
                                            // 3.
                                            d2["Col1"] = i - 3;
                                            d2["Col2"] = i1.ExemptionSecCode;
                                            d2["Col3"] = i1.ExemptionAmount;

                                            d2["ITRType"] = "ITR-6";

                                            dtSTCG_LandDed.Rows.Add(d2);
                                        }
                                    }
                                    sprSTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(c.ExemptionOrDednUs54.ExemptionGrandTotal);
                                }

                                sprSTCGLand_Sheet1.Cells[12, i].Text = Conversions.ToString(c.CapgainonAssets);

                                // Buyer details of the transfer go into dtSTCG_Land, one row per
                                // buyer, keyed like the exemptions by a Tag (here row 13's) and
                                // the sale number in Col1.
                                if((Information.IsNothing(c.TrnsfImmblPrprty)==false))
				                {
					                if(Information.IsNothing(c.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)==false)
					                {
						                foreach(var t in c.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
						                {
							                DataRow d3 = dtSTCG_Land.NewRow();
							
							                d3["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							                d3["AY"] = TPITRMod1.strAY;
							
							                d3["Description"] = sprSTCGLand_Sheet1.Cells[13, i].Tag;
							
							                d3["Col1"] = i - 3;
							                d3["Col2"] = t.NameOfBuyer;
							                d3["Col3"] = t.PANofBuyer;
							                d3["Col4"] = t.AaadhaarOfBuyer;
							                d3["Col5"] = t.PercentageShare;
							                d3["Col6"] = t.Amount;
							
							                d3["Col7"] = t.AddressOfProperty;
							                d3["Col8"] = t.PinCode;
							                // The state code is passed through
							                // TPITRMod1.DecodeState before storing, while the
							                // other buyer fields are stored as received.
							                d3["Col9"] = TPITRMod1.DecodeState(t.StateCode);
							
							                d3["ITRType"] = "ITR-6";
							
							                dtSTCG_Land.Rows.Add(d3);
						                }
					                }
				                }

                                // Moves to the next column only after all detail rows for this
                                // sale have used the current i.
                                i += 1;
                            }
                        }
                    }

                    // Slump sale figures go both into a dtSTCG_2a row holding the two fair market
                    // values and into rows 1 to 3 of the summary column; the table row is added
                    // only when FullConsideration is not Nothing, but the cells are written either
                    // way.
                    if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration) == false)
                    {
                        DataRow d1 = dtSTCG_2a.NewRow();

                        d1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        d1["AY"] = TPITRMod1.strAY;

                        d1["Description"] = sprSTCG_Sheet1.Cells[1, 2].Tag;

                        d1["Col1"] = ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEii;
                        d1["Col2"] = ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEiii;

                        d1["ITRType"] = "ITR-6";

                        dtSTCG_2a.Rows.Add(d1);
                    }

                    sprSTCG_Sheet1.Cells[1, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration);
                    sprSTCG_Sheet1.Cells[2, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.NetWorthOfDivision);
                    sprSTCG_Sheet1.Cells[3, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.CapgainonAssets);

                    if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.EquityMFonSTT) == false)
                    {
                        
                        foreach (var c1 in ITR6.ScheduleCG.ShortTermCapGain.EquityMFonSTT)
                        {
                            // Maps the section code to the label in row 4; a null code is
                            // coalesced to an empty string and falls to the default, blanking the
                            // cell. Every entry writes the same column a, so with several entries
                            // the cells end up with the last entry's values, except where that
                            // entry lacks a block and an earlier value stays.
                            switch (c1.MFSectionCode ?? "")
                            {
                                case "1A":
                                    sprSTCG_Sheet1.Cells[4, a].Text = "111A (For Others)";
                                    break;
                                case "5AD1biip":
                                    sprSTCG_Sheet1.Cells[4, a].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
                                    break;
                                default:
                                    sprSTCG_Sheet1.Cells[4, a].Text = "";
                                    break;
                            }

                            // Without the details object, rows 5 to 13 keep whatever they held and
                            // only the label in row 4 changes.
                            if (Information.IsNothing(c1.EquityMFonSTTDtls) == false)
                            {
                                sprSTCG_Sheet1.Cells[5, a].Text = Conversions.ToString(c1.EquityMFonSTTDtls.FullConsideration);

                                // The four section 48 deduction lines sit in rows 7 to 10; row 6
                                // is not written, and rows 11 to 13 take the balance, the section
                                // 94(7)/94(8) loss and the final gain.
                                if (Information.IsNothing(c1.EquityMFonSTTDtls.DeductSec48) == false)
                                {
                                    sprSTCG_Sheet1.Cells[7, a].Text = Conversions.ToString(c1.EquityMFonSTTDtls.DeductSec48.AquisitCost);
                                    sprSTCG_Sheet1.Cells[8, a].Text = Conversions.ToString(c1.EquityMFonSTTDtls.DeductSec48.ImproveCost);
                                    sprSTCG_Sheet1.Cells[9, a].Text = Conversions.ToString(c1.EquityMFonSTTDtls.DeductSec48.ExpOnTrans);
                                    sprSTCG_Sheet1.Cells[10, a].Text = Conversions.ToString(c1.EquityMFonSTTDtls.DeductSec48.TotalDedn);
                                }

                                sprSTCG_Sheet1.Cells[11, a].Text = Conversions.ToString(c1.EquityMFonSTTDtls.BalanceCG);
                                sprSTCG_Sheet1.Cells[12, a].Text = Conversions.ToString(c1.EquityMFonSTTDtls.LossSec94of7Or94of8);
                                sprSTCG_Sheet1.Cells[13, a].Text = Conversions.ToString(c1.EquityMFonSTTDtls.CapgainonAssets);

                            }
                        }

                    }
                    // Rows 15 and 16 hold the two NRI amounts, split by whether STT was paid.
                    if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl) == false)
                    {
                        sprSTCG_Sheet1.Cells[15, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaid);
                        sprSTCG_Sheet1.Cells[16, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTNotPaid);
                    }

                    // Rows 19 to 31 follow a fixed layout: five consideration figures in 19 to 23,
                    // row 24 skipped, four deduction lines in 25 to 28, then balance, loss and
                    // gain in 29 to 31.
                    if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD) == false)
                    {
                        sprSTCG_Sheet1.Cells[19, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdRecvUnqshr);
                        sprSTCG_Sheet1.Cells[20, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FairMrktValueUnqshr);
                        sprSTCG_Sheet1.Cells[21, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdSec50CA);
                        sprSTCG_Sheet1.Cells[22, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdOthUnqshr);
                        sprSTCG_Sheet1.Cells[23, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullConsideration);

                        if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48) == false)
                        {
                            sprSTCG_Sheet1.Cells[25, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.AquisitCost);
                            sprSTCG_Sheet1.Cells[26, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ImproveCost);
                            sprSTCG_Sheet1.Cells[27, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ExpOnTrans);
                            sprSTCG_Sheet1.Cells[28, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.TotalDedn);
                        }

                        sprSTCG_Sheet1.Cells[29, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.BalanceCG);
                        sprSTCG_Sheet1.Cells[30, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.LossSec94of7Or94of8);
                        sprSTCG_Sheet1.Cells[31, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.CapgainonAssets);
                    }
                    // Other assets use rows 34 to 48 in the same pattern, with row 46 for deemed
                    // short-term gain on depreciable assets, row 47 for the section 54 exemption
                    // total and row 48 for the gain; row 49, the unutilized flag, is also set only
                    // inside this block.
                    if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets) == false)
                    {
                        sprSTCG_Sheet1.Cells[34, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdRecvUnqshr);
                        sprSTCG_Sheet1.Cells[35, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FairMrktValueUnqshr);
                        sprSTCG_Sheet1.Cells[36, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdSec50CA);
                        sprSTCG_Sheet1.Cells[37, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdOthUnqshr);
                        sprSTCG_Sheet1.Cells[38, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullConsideration);

                        if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48) == false)
                        {
                            sprSTCG_Sheet1.Cells[40, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.AquisitCost);
                            sprSTCG_Sheet1.Cells[41, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ImproveCost);
                            sprSTCG_Sheet1.Cells[42, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ExpOnTrans);
                            sprSTCG_Sheet1.Cells[43, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.TotalDedn);
                        }

                        sprSTCG_Sheet1.Cells[44, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.BalanceCG);
                        sprSTCG_Sheet1.Cells[45, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.LossSec94of7Or94of8);
                        sprSTCG_Sheet1.Cells[46, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeemedSTCGDeprAsset);

                        if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54) == false)
                        {

                            if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls) == false)
                            {
                                // Each exemption here goes to dtSTCG_6FDed with code and amount
                                // only, without a sale number, and its Description comes from the
                                // Tag of row 47 in column a.
                                i = 0;
                                foreach (var c2 in ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                {
                                    DataRow d3 = dtSTCG_6FDed.NewRow();

                                    d3["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    d3["AY"] = TPITRMod1.strAY;

                                    d3["Description"] = sprSTCG_Sheet1.Cells[47, a].Tag;

                                    d3["Col1"] = c2.ExemptionSecCode;
                                    d3["Col2"] = c2.ExemptionAmount;

                                    d3["ITRType"] = "ITR-6";

                                    dtSTCG_6FDed.Rows.Add(d3);

                                    i += 1;
                                }
                            }
                            sprSTCG_Sheet1.Cells[47, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);
                        }
                        sprSTCG_Sheet1.Cells[48, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.CapgainonAssets);

                        // "Y" and "N" become Yes and No; null or any other value clears row 49.
                        switch (ITR6.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag ?? "")
                        {
                            case "Y":
                                sprSTCG_Sheet1.Cells[49, a].Text = "Yes";
                                break;
                            case "N":
                                sprSTCG_Sheet1.Cells[49, a].Text = "No";
                                break;
                            default:
                                sprSTCG_Sheet1.Cells[49, a].Text = "";
                                break;
                        }

                    }

                    // The && short-circuits, so the details list is only read when its container
                    // exists.
                    if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg) == false && Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls) == false)
                    {
                        i = 0;
                        foreach (var c3 in ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)
                        {
                            DataRow d4 = dtSTCG_DeemedCG.NewRow();

                            d4["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            d4["AY"] = TPITRMod1.strAY;

                            d4["Description"] = sprSTCG_Sheet1.Cells[50, a].Tag;

                            d4["Col1"] = c3.PrvYrInWhichAsstTrnsfrd;
                            d4["Col2"] = c3.SectionClmd;
                            d4["Col3"] = c3.YrInWhichAssetAcq;
                            d4["Col4"] = c3.AmtUtilized;
                            d4["Col5"] = c3.AmtUnutilized;

                            d4["ITRType"] = "ITR-6";

                            dtSTCG_DeemedCG.Rows.Add(d4);

                            // Row 50 keeps a running sum of the unutilized amounts: Conversion.Val
                            // reads the current cell value, giving 0 for an empty cell, so entries
                            // of 1000 and 500 leave 1500. The cell is not cleared first, so a
                            // value already there is added to.
                            sprSTCG_Sheet1.Cells[50, a].Text = Conversions.ToString(Conversion.Val(sprSTCG_Sheet1.Cells[50, a].Value) + c3.AmtUnutilized);
                        }
                    }

                    // Rows 51 to 56 take the deemed gain totals and the pass-through income split
                    // by tax rate.
                    sprSTCG_Sheet1.Cells[51, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.AmtDeemedStcg);
                    sprSTCG_Sheet1.Cells[52, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.TotalAmtDeemedStcg);

                    sprSTCG_Sheet1.Cells[53, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG);
                    sprSTCG_Sheet1.Cells[54, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG15Per);
                    sprSTCG_Sheet1.Cells[55, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG30Per);
                    sprSTCG_Sheet1.Cells[56, a].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCGAppRate);

                    if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA) == false && Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls) == false)
                    {
                        

                        // From here i counts rows of sprSTCG4_Sheet1, starting at row 0, one per
                        // DTAA entry.
                        i = 0;

                        foreach (var c4 in ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls)
                        {
                            // A row is added on each pass while the entry count is at least
                            // RowCount - 1; with 3 entries and RowCount 2, the three passes raise
                            // RowCount to 3, 4 and then 5.
                            if (ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= sprSTCG4_Sheet1.RowCount - 1)
                            {
                                sprSTCG4_Sheet1.RowCount += 1;
                            }

                            sprSTCG4_Sheet1.Cells[i, 0].Text = Conversions.ToString(c4.DTAAamt);
                            sprSTCG4_Sheet1.Cells[i, 1].Text = c4.ItemNoincl;
                            sprSTCG4_Sheet1.Cells[i, 2].Text = c4.CountryName;
                            sprSTCG4_Sheet1.Cells[i, 3].Text = c4.CountryCodeExcludingIndia;
                            sprSTCG4_Sheet1.Cells[i, 4].Text = c4.DTAAarticle;
                            sprSTCG4_Sheet1.Cells[i, 5].Text = Conversions.ToString(c4.RateAsPerTreaty);
                            // Only the exact string "Y" shows Yes; null, "N" or anything else
                            // shows No.
                            sprSTCG4_Sheet1.Cells[i, 6].Text = Conversions.ToString(Interaction.IIf((c4.TaxRescertifiedFlag ?? "") == "Y", "Yes", "No"));
                            sprSTCG4_Sheet1.Cells[i, 7].Text = c4.SecITAct;
                            sprSTCG4_Sheet1.Cells[i, 8].Text = Conversions.ToString(c4.RateAsPerITAct);
                            sprSTCG4_Sheet1.Cells[i, 9].Text = Conversions.ToString(c4.ApplicableRate);

                            i = i + 1;
                        }
                    }

                    // The two DTAA totals go to text boxes before the non-taxable one is copied
                    // into the summary grid.
                    txtTotalAmtNotTaxUsDTAAStcg.Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.TotalAmtNotTaxUsDTAAStcg);
                    txtTotalAmtTaxUsDTAAStcg.Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.TotalAmtTaxUsDTAAStcg);

                    // Conversion.Val re-reads the text box, so an empty or non-numeric value puts
                    // 0 into row 57.
                    sprSTCG_Sheet1.Cells[57, 4].Text = Conversions.ToString(Conversion.Val(txtTotalAmtNotTaxUsDTAAStcg.Text));

                    // The overall short-term gain total goes to its own text box rather than a
                    // grid cell.
                    txtTotalCGSTCG.Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.TotalSTCG);

                }
                // These handlers run whenever ScheduleCG is present, even if ShortTermCapGain was
                // absent, and receive null sender and event arguments, so any use of those inside
                // them sees null.
                sprSTCG4_Change(null, null);
                btnSTCG4_Click(null, null);
            }
        }
    }
}
