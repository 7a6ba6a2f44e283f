/*
 * Copies the corporate business-income schedule of an imported ITR-7 JSON object into two Spread
 * sheets and three detail DataTables. Scalar amounts go straight into column 4 of sprSchBP_Sheet1
 * and into fixed cells of sprBPSetOff_Sheet1. Itemised heads become rows in dtBP_IncCredited,
 * dtBP_Exempt and dtBP_Expendebited, each stamped with the assessee number and AY from TPITRMod1,
 * the Tag of a sheet cell as Description, and "ITR-7" as ITRType. Two sheet cells are not copied
 * but computed: row 4 sums the credited detail table and row 12 sums the debited heads as they are
 * added. The form's tables, sheets and loop counter i are shared state: dtBP_Exempt and
 * dtBP_Expendebited are cleared before filling, while dtBP_IncCredited is only appended to.
 */
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.Model;
using System.Data;
using System.Resources;
using System.Windows.Forms;
using BriteRex.API21;

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR7U_25 : Form
    {

        #region Import

        /// <summary>
        /// Only reads ITR7, even though it is passed by ref. Any null branch of the JSON tree
        /// simply leaves the matching cells and tables untouched, apart from the paths read without
        /// a test noted below.
        /// </summary>
        private void ImportScheduleBP(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
        {
            // Column index for every single-value amount written to sprSchBP_Sheet1. The detail
            // rows instead take their Description from columns 2 or 3 of the same sheet rows.
            int cCol = 4;
            // A double despite its name, so fractional amounts from Conversion.Val are kept. It is
            // reused for two separate totals, the credited heads for row 4 and the debited heads
            // for row 12, and is reset in between.
            double intTotal;
            intTotal = 0;

            // Json import

            if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP))
            {

                // Everything written to sprSchBP_Sheet1 sits inside this test, including the
                // speculative, specified and head-total blocks at the end. If
                // BusinessIncOthThanSpec is null, none of rows 1 to 63 are written even when those
                // other sections exist. The set-off block further down runs either way.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec))
                {

                    // 12
                    sprSchBP_Sheet1.Cells[1, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL;
                    //Net profit or loss from business other than speculative business and specified business
                    sprSchBP_Sheet1.Cells[2, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus;
                    // 20
                    // ' Net profit or loss from Special Business
                    sprSchBP_Sheet1.Cells[3, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetProfLossSpecifiedBus;

                    // Each head that is present adds one row labelled with a fixed Col1 text. A
                    // null head adds nothing, so between zero and six rows come from this group.
                    // Every row's Description is the Tag of cell [4,2], which ties the detail rows
                    // to sheet row 4, where their sum is written.
                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls))
                    {

                        // 62.1
                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty))
                        {
                            // Each row is built the same way: a new row from the table's own
                            // schema, then the shared key columns, then label and amount. The
                            // amount goes into Col2 as the JSON gives it, with no conversion.
                            DataRow dr = dtBP_IncCredited.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprSchBP_Sheet1.Cells[4, 2].Tag;
                            dr["Col1"] = "House Property";
                            dr["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty;
                            dr["ITRType"] = "ITR-7";
                            dtBP_IncCredited.Rows.Add(dr);
                        }

                        // The Col1 labels are stored exactly as written, spacing and capitals
                        // included, so "OtherThan Dividend" and the double space in the 115BBH
                        // label below end up in the table verbatim.
                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains))
                        {
                            DataRow dr = dtBP_IncCredited.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprSchBP_Sheet1.Cells[4, 2].Tag;
                            dr["Col1"] = "Capital Gains";
                            dr["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains;
                            dr["ITRType"] = "ITR-7";
                            dtBP_IncCredited.Rows.Add(dr);
                        }

                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources))
                        {
                            DataRow dr = dtBP_IncCredited.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprSchBP_Sheet1.Cells[4, 2].Tag;
                            dr["Col1"] = "Other Sources";
                            dr["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources;
                            dr["ITRType"] = "ITR-7";
                            dtBP_IncCredited.Rows.Add(dr);
                        }

                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend))
                        {
                            DataRow dr = dtBP_IncCredited.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprSchBP_Sheet1.Cells[4, 2].Tag;
                            dr["Col1"] = "Dividend";
                            dr["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend;
                            dr["ITRType"] = "ITR-7";
                            dtBP_IncCredited.Rows.Add(dr);
                        }
                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend))
                        {
                            DataRow dr = dtBP_IncCredited.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprSchBP_Sheet1.Cells[4, 2].Tag;
                            dr["Col1"] = "OtherThan Dividend";
                            dr["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend;
                            dr["ITRType"] = "ITR-7";
                            dtBP_IncCredited.Rows.Add(dr);
                        }

                        //' ------US115BBH-------
                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBH))
                        {
                            // This head is the sixth and last in the credited group. Its row is
                            // added like the others and is counted in the sum below only through
                            // the table.
                            DataRow dr = dtBP_IncCredited.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprSchBP_Sheet1.Cells[4, 2].Tag;
                            dr["Col1"] = "US 115BBH net of  Cost of Acquisition";
                            dr["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBH;
                            dr["ITRType"] = "ITR-7";
                            dtBP_IncCredited.Rows.Add(dr);
                      
                        }

                    }

                    // The sum is taken from the table, not from the JSON, so it covers every row
                    // dtBP_IncCredited holds at this point, including any added before this method
                    // ran. For an empty table loopTo is -1 and the loop body never runs, giving 0.
                    // The counter i is declared outside this method.
                    int loopTo = checked(dtBP_IncCredited.Rows.Count - 1);
                    for (i = 0; i <= loopTo; i++)
                        intTotal += Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString());

                    // Row 4 is the only cell in the first part that is computed rather than
                    // copied. For example, Col2 values "1500" and "250.5" give 1750.5; a blank or
                    // non-numeric Col2 counts as 0 through Conversion.Val.
                    sprSchBP_Sheet1.Cells[4, cCol].Value = intTotal;

                    // Total amounts credited to the profit &  loss account   

                    // 26
                    sprSchBP_Sheet1.Cells[5, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIG;
                    // ' Profit or Loss of current year after adjustment under sub section (a), (b), (c) & (d)

                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL))
                    {

                        // 28
                        sprSchBP_Sheet1.Cells[7, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc;

                        // 29
                        sprSchBP_Sheet1.Cells[8, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc;

                        // 31
                        dtBP_Exempt.Clear();

                        // The single OperatingDividendName/OperatingDividendAmt pair becomes the
                        // first exempt row, ahead of the list items. Its Description comes from
                        // cell [9,3], column 3, unlike the column-2 tags used by the other two
                        // tables.
                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl))
                        {
                            DataRow dr = dtBP_Exempt.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprSchBP_Sheet1.Cells[9, 3].Tag;
                            dr["Col1"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName;
                            dr["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt;
                            dr["ITRType"] = "ITR-7";
                            dtBP_Exempt.Rows.Add(dr);
                        }


                        // The outer null test is repeated so the list is reached only through a
                        // non-null parent. If the list itself is null, only the single row above
                        // is added to dtBP_Exempt.
                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl)
                            && !Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls))
                        {                           

                            // One exempt row per list item, added in list order. Nothing is summed
                            // here; the sheet's rows 9 and 10 below take OthExempInc and
                            // TotExempInc straight from the JSON.
                            foreach (var item in ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls)
                            {

                                DataRow dr = dtBP_Exempt.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = sprSchBP_Sheet1.Cells[9, 3].Tag;
                                dr["Col1"] = item.OperatingRevenueName;
                                dr["Col2"] = item.OperatingRevenueAmt;
                                dr["ITRType"] = "ITR-7";
                                dtBP_Exempt.Rows.Add(dr);
                            }
                        }

                        // 32
                        sprSchBP_Sheet1.Cells[9, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc;
                        // 33
                        sprSchBP_Sheet1.Cells[10, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempInc;
                    }

                    // 34
                    sprSchBP_Sheet1.Cells[11, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus;
                    // 'e.g.dividend referred to in sections 115BBDA ,115BBF of   India nationals on foreign bonds ,India Issued Units

                    // 35 = 36   Total amounts debited to the profit & loss account (other than international, speculative and short term capital gain)
                    dtBP_Expendebited.Clear();
                    // Needed because intTotal still holds the credited sum written to row 4.
                    // Without this reset, row 12 would include that amount as well.
                    intTotal = 0;

                    // Both ExpDebToPLOthHeads and ExpDebToPLOthHeadsInc feed the same table and
                    // the same running total, and all their rows share the Tag of cell [12,2]. A
                    // head present in both groups therefore produces two rows with the same Col1
                    // label. Unlike row 4, this total is summed from the JSON values as each row
                    // is added, not from the table afterwards.
                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads))
                    {

                        // HP
                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.HouseProperty))
                        {
                            DataRow dr = dtBP_Expendebited.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprSchBP_Sheet1.Cells[12, 2].Tag;
                            dr["Col1"] = "House Property";
                            dr["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.HouseProperty;
                            dr["ITRType"] = "ITR-7";
                            dtBP_Expendebited.Rows.Add(dr);
                            // Conversion.Val turns the JSON value into a number and yields 0 for
                            // text without a leading number. For example, HouseProperty 100 here
                            // plus HouseProperty 50 in the second group gives 150 in row 12, with
                            // two "House Property" rows in the table.
                            intTotal += Conversion.Val(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.HouseProperty);
                        }

                        // CG
                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.CapitalGains))
                        {
                            DataRow dr = dtBP_Expendebited.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprSchBP_Sheet1.Cells[12, 2].Tag;
                            dr["Col1"] = "Capital Gains";
                            dr["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.CapitalGains;
                            dr["ITRType"] = "ITR-7";
                            dtBP_Expendebited.Rows.Add(dr);
                            intTotal += Conversion.Val(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.CapitalGains);
                        }

                        // OS
                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.OtherSources))
                        {
                            DataRow dr = dtBP_Expendebited.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprSchBP_Sheet1.Cells[12, 2].Tag;
                            dr["Col1"] = "Other Sources";
                            dr["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.OtherSources;
                            dr["ITRType"] = "ITR-7";
                            dtBP_Expendebited.Rows.Add(dr);
                            intTotal += Conversion.Val(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.OtherSources);
                        }

                    }

                    // 36 >>
                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc))
                    {

                        // HP
                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.HouseProperty))
                        {
                            // Second group, same pattern: same table, same Description tag and
                            // same running total as the first group, with one extra 115BBH head at
                            // the end.
                            DataRow dr = dtBP_Expendebited.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprSchBP_Sheet1.Cells[12, 2].Tag;
                            dr["Col1"] = "House Property";
                            dr["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.HouseProperty;
                            dr["ITRType"] = "ITR-7";
                            dtBP_Expendebited.Rows.Add(dr);
                            intTotal += Conversion.Val(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.HouseProperty);
                        }

                        // CG
                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.CapitalGains))
                        {
                            DataRow dr = dtBP_Expendebited.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprSchBP_Sheet1.Cells[12, 2].Tag;
                            dr["Col1"] = "Capital Gains";
                            dr["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.CapitalGains;
                            dr["ITRType"] = "ITR-7";
                            dtBP_Expendebited.Rows.Add(dr);
                            intTotal += Conversion.Val(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.CapitalGains);
                        }

                        // OS
                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.OtherSources))
                        {
                            DataRow dr = dtBP_Expendebited.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprSchBP_Sheet1.Cells[12, 2].Tag;
                            dr["Col1"] = "Other Sources";
                            dr["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.OtherSources;
                            dr["ITRType"] = "ITR-7";
                            dtBP_Expendebited.Rows.Add(dr);
                            intTotal += Conversion.Val(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.OtherSources);
                        }

                        // US115BBH
                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.UnderSec115BBH))
                        {
                            DataRow dr = dtBP_Expendebited.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprSchBP_Sheet1.Cells[12, 2].Tag;
                            dr["Col1"] = "US 115BBH other than Cost of Acquisition";
                            dr["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.UnderSec115BBH;
                            dr["ITRType"] = "ITR-7";
                            dtBP_Expendebited.Rows.Add(dr);
                            intTotal += Conversion.Val(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.UnderSec115BBH);
                        }
                    }
                    // Always written once BusinessIncOthThanSpec exists. If both debit groups are
                    // null the cell gets 0 rather than keeping its old value.
                    sprSchBP_Sheet1.Cells[12, cCol].Value = intTotal;

                    // 37  
                    sprSchBP_Sheet1.Cells[13, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotExpDebPL;
                    //  Profit before tax as per profit & loss account (34+35-36)
                    sprSchBP_Sheet1.Cells[14, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus;

                    // 38
                    sprSchBP_Sheet1.Cells[15, cCol].Value =  ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct;


                    // 39 
                    sprSchBP_Sheet1.Cells[17, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii;
                    // 40
                    sprSchBP_Sheet1.Cells[18, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_i;
                    // 41
                    sprSchBP_Sheet1.Cells[19, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct;

                    // 42
                    sprSchBP_Sheet1.Cells[20, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc;
                    // Profit before tax as per profit & loss account after adjustment under sections 28 to 44DA (37-38-39+40)
                    // 43
                    sprSchBP_Sheet1.Cells[21, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36;
                    // 44
                    sprSchBP_Sheet1.Cells[22, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37;
                    // 45
                    sprSchBP_Sheet1.Cells[23, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40;
                    // 45a
                    sprSchBP_Sheet1.Cells[24, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A;
                    // 46
                    sprSchBP_Sheet1.Cells[25, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B;
                    // 47 
                    sprSchBP_Sheet1.Cells[26, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct;

                    // 47a
                    sprSchBP_Sheet1.Cells[27, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs41;
                    // 48
                    sprSchBP_Sheet1.Cells[28, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.Total33ABto35ABB;
                    // 49
                    sprSchBP_Sheet1.Cells[29, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA;
                    // 50 
                    sprSchBP_Sheet1.Cells[30, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DA;
                    // 50a
                    sprSchBP_Sheet1.Cells[31, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL;
                    // 51
                    sprSchBP_Sheet1.Cells[32, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotAfterAddToPLDeprOthSpecInc;

                    // 52
                    sprSchBP_Sheet1.Cells[33, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii;

                    // 54
                    sprSchBP_Sheet1.Cells[35, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.Amt32AC;

                    // 55
                    sprSchBP_Sheet1.Cells[36, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt;

                    // 56
                    sprSchBP_Sheet1.Cells[37, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow;
                    // 57
                    sprSchBP_Sheet1.Cells[38, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow;

                    // ' 57A
                    sprSchBP_Sheet1.Cells[39, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct;

                    // 58 
                    sprSchBP_Sheet1.Cells[40, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj;

                    // 59
                    sprSchBP_Sheet1.Cells[41, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts;

                    // 60
                    sprSchBP_Sheet1.Cells[42, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec;


                    // Deemed Profits 
                    //  61
                    sprSchBP_Sheet1.Cells[46, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AE;
                    // Row 47 takes the deemed-profit total straight from JSON; it is not summed
                    // from row 46. Like DepreciationAllowITAct32 above, DeemedProfitBusUs is read
                    // without a null test, so the import expects it whenever
                    // BusinessIncOthThanSpec is present.
                    sprSchBP_Sheet1.Cells[47, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.TotDeemedProfitBusUs;

                    // 65  (59+60+61++++)
                    sprSchBP_Sheet1.Cells[48, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec;

                    // 67   (65+66'[since Specified Business NegInc, 0,if income is zero])
                    sprSchBP_Sheet1.Cells[49, cCol].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C;
                    // Speculative-business rows 51 to 54 are written only when that section
                    // exists. Otherwise they keep whatever they held before this call.
                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.SpecBusinessInc))
                    {
                        // 70
                        sprSchBP_Sheet1.Cells[51, cCol].Value = ITR7.CorpScheduleBP.SpecBusinessInc.NetPLFrmSpecBus;

                        // ' 71

                        sprSchBP_Sheet1.Cells[52, cCol].Value = ITR7.CorpScheduleBP.SpecBusinessInc.AdditionUs28to44DA;

                        // 72
                        sprSchBP_Sheet1.Cells[53, cCol].Value = ITR7.CorpScheduleBP.SpecBusinessInc.DeductUs28to44DA;


                        // 73
                        sprSchBP_Sheet1.Cells[54, cCol].Value = ITR7.CorpScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus;

                    }
                    // Specified-business rows 56 to 61 follow the same rule: they are written only
                    // when IncSpecifiedBusiness is present and are left unchanged otherwise.
                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.IncSpecifiedBusiness))
                    {
                        //        '7c
                        //  '75
                        sprSchBP_Sheet1.Cells[56, cCol].Value = ITR7.CorpScheduleBP.IncSpecifiedBusiness.NetPLFrmSpecifiedBus;
                        // 76
                        sprSchBP_Sheet1.Cells[57, cCol].Value =ITR7.CorpScheduleBP.IncSpecifiedBusiness.AddSec28to44DA;

                        // '  77
                        sprSchBP_Sheet1.Cells[58, cCol].Value = ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedSec28to44DAOTDedSec35AD;


                        // ' 78
                        sprSchBP_Sheet1.Cells[59, cCol].Value = ITR7.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusiness;


                        // ' 79
                        sprSchBP_Sheet1.Cells[60, cCol].Value = ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedSec35AD;
                        // ' 80
                        sprSchBP_Sheet1.Cells[61, cCol].Value = ITR7.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusFinal;
                    }

                    // 81
                    sprSchBP_Sheet1.Cells[63, cCol].Value = ITR7.CorpScheduleBP.IncChrgUnHdProftGain;
          
                }
                // This block depends only on CorpScheduleBP, not on BusinessIncOthThanSpec.
                // BusSetoffCurrYr is read without its own null test, and only SpeculativeInc is
                // checked, so SpecifiedInc must also be present whenever SpeculativeInc is.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc))
                {

                    // Row 3 carries only the Chapter VIII set-off amount, in column 3. Columns 2
                    // and 4 of that row are not written.
                    sprBPSetOff_Sheet1.Cells[3, 3].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss;  //Loss set off as per Ch.VIII

                    // Row 4 holds the speculative head: column 2 is current-year income, column 3
                    // the business loss set off against it, and column 4 the income after set-off.
                    // All three are copied as given, with no check that column 4 equals column 2
                    // minus column 3.
                    sprBPSetOff_Sheet1.Cells[4, 2].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead;
                    sprBPSetOff_Sheet1.Cells[4, 3].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff;
                    sprBPSetOff_Sheet1.Cells[4, 4].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff;

                    // Row 5 holds the specified head, with the same three-column layout as row 4.
                    sprBPSetOff_Sheet1.Cells[5, 2].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead;
                    sprBPSetOff_Sheet1.Cells[5, 3].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff;
                    sprBPSetOff_Sheet1.Cells[5, 4].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff;

                    // Only column 3 is filled for the total loss set off, matching the loss column
                    // of rows 4 and 5.
                    sprBPSetOff_Sheet1.Cells[6, 3].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus;

                    // Row 7 holds the loss still remaining after set-off, again only in column 3.
                    sprBPSetOff_Sheet1.Cells[7, 3].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus;
                }
            }

        }

        #endregion
    }


}
