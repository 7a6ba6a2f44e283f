/*
 * Copies the Schedule BP part of an imported ITR-7 JSON object into the form's spreadsheet grids
 * and detail tables. ImportScheduleBP walks CorpScheduleBP from top to bottom. Single amounts go
 * straight into column 4 of sprSchBP_Sheet1 at fixed row indices. The itemised breakdowns (income
 * credited under other heads, exempt income, and expenses debited under other heads) become rows
 * in dtBP_IncCredited, dtBP_Exempt and dtBP_Expendebited, and their totals are written back into
 * the grid. Each detail row carries the assessee number and assessment year from TPITRMod1 and the
 * literal "ITR-7", and the method uses the form field i as its loop counter, so it changes that
 * shared field.
 */
using System.Collections.Generic;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using FarPoint.Win.Spread;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7_25 : Form
    {

        /// <summary>
        /// Fills the Schedule BP grid, the three detail tables and the set-off grid from ITR7,
        /// which is only read and never reassigned even though it is passed by ref. Each optional
        /// JSON section is guarded with Information.IsNothing. A missing section leaves its grid
        /// rows and table rows as they were rather than blanking them. When CorpScheduleBP itself
        /// is null, the method writes nothing at all, not even the set-off grid.
        /// </summary>
        private void ImportScheduleBP(ref ITR7_25MainJson.ITR7Json ITR7)
        {
            // Column 4 of sprSchBP_Sheet1 is the value column; every amount in the main schedule
            // goes to this column and only the row index changes.
            int num = 4;
            // Running total reused for two separate sums: first the income credited under other
            // heads, then, after being reset to zero, the expenses debited under other heads.
            double num2 = 0;
            if (!Information.IsNothing((object)ITR7.CorpScheduleBP))
            {
                // Everything from here to the income-chargeable row depends on
                // BusinessIncOthThanSpec; if it is null, only the set-off block further down can
                // still run.
                if (!Information.IsNothing((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec))
                {
                    // Rows 1 to 3 take the profit before tax and the two profit figures exactly as
                    // given in the JSON, with no conversion.
                    sprSchBP_Sheet1.Cells[1, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL;
                    sprSchBP_Sheet1.Cells[2, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus;
                    sprSchBP_Sheet1.Cells[3, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetProfLossSpecifiedBus;
                    // Each head present in this breakdown becomes one row of dtBP_IncCredited, in
                    // a fixed order. A head that is null adds no row, so this block adds between
                    // zero and six rows.
                    if (!Information.IsNothing((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls))
                    {
                        if (!Information.IsNothing((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty))
                        {
                            DataRow dataRow = dtBP_IncCredited.NewRow();
                            dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow["AY"] = TPITRMod1.strAY;
                            // The Description comes from the Tag of the label cell at row 4,
                            // column 2, so every row of this breakdown carries the same
                            // description. GetObjectValue returns a boxed copy if the tag holds a
                            // value type.
                            dataRow["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[4, 2].Tag);
                            // Col1 holds a fixed display label for the head and Col2 the raw
                            // amount from the JSON; all three detail tables use this same column
                            // layout.
                            dataRow["Col1"] = "House Property";
                            dataRow["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty;
                            dataRow["ITRType"] = "ITR-7";
                            dtBP_IncCredited.Rows.Add(dataRow);
                        }

                        if (!Information.IsNothing((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains))
                        {
                            DataRow dataRow2 = dtBP_IncCredited.NewRow();
                            dataRow2["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow2["AY"] = TPITRMod1.strAY;
                            dataRow2["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[4, 2].Tag);
                            dataRow2["Col1"] = "Capital Gains";
                            dataRow2["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains;
                            dataRow2["ITRType"] = "ITR-7";
                            dtBP_IncCredited.Rows.Add(dataRow2);
                        }

                        if (!Information.IsNothing((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources))
                        {
                            DataRow dataRow3 = dtBP_IncCredited.NewRow();
                            dataRow3["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow3["AY"] = TPITRMod1.strAY;
                            dataRow3["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[4, 2].Tag);
                            dataRow3["Col1"] = "Other Sources";
                            dataRow3["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources;
                            dataRow3["ITRType"] = "ITR-7";
                            dtBP_IncCredited.Rows.Add(dataRow3);
                        }

                        if (!Information.IsNothing((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend))
                        {
                            DataRow dataRow4 = dtBP_IncCredited.NewRow();
                            dataRow4["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow4["AY"] = TPITRMod1.strAY;
                            dataRow4["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[4, 2].Tag);
                            dataRow4["Col1"] = "Dividend";
                            dataRow4["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend;
                            dataRow4["ITRType"] = "ITR-7";
                            dtBP_IncCredited.Rows.Add(dataRow4);
                        }

                        if (!Information.IsNothing((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend))
                        {
                            DataRow dataRow5 = dtBP_IncCredited.NewRow();
                            dataRow5["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow5["AY"] = TPITRMod1.strAY;
                            dataRow5["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[4, 2].Tag);
                            dataRow5["Col1"] = "OtherThan Dividend";
                            dataRow5["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend;
                            dataRow5["ITRType"] = "ITR-7";
                            dtBP_IncCredited.Rows.Add(dataRow5);
                        }

                        if (!Information.IsNothing((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBH))
                        {
                            DataRow dataRow6 = dtBP_IncCredited.NewRow();
                            dataRow6["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow6["AY"] = TPITRMod1.strAY;
                            dataRow6["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[4, 2].Tag);
                            // The label text, including its double space, is stored verbatim in
                            // Col1.
                            dataRow6["Col1"] = "US 115BBH net of  Cost of Acquisition";
                            dataRow6["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBH;
                            dataRow6["ITRType"] = "ITR-7";
                            dtBP_IncCredited.Rows.Add(dataRow6);
                        }
                    }

                    // The loop counter is the form field i rather than a local. After this loop, i
                    // equals the row count of dtBP_IncCredited, and any other form code that reads
                    // i sees that value.
                    var obj = this;
                    // The upper bound is Count - 1. With an empty table it is -1, the loop body
                    // never runs and the total stays 0.
                    int num3 = checked(dtBP_IncCredited.Rows.Count - 1);
                    obj.i = 0;
                    while (i <= num3)
                    {
                        // Col2 is turned into text and parsed with Conversion.Val, which reads the
                        // leading number and gives 0 for text with no leading digits, so an empty
                        // or DBNull cell counts as 0. The sum covers every row the table holds at
                        // this point. Example: rows of 1000 for House Property and 250 for
                        // Dividend give 1250.
                        num2 += Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString());
                        i = checked(i + 1);
                    }

                    // The breakdown total computed above, not a JSON field, fills row 4.
                    sprSchBP_Sheet1.Cells[4, num].Value = num2;
                    sprSchBP_Sheet1.Cells[5, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIG;
                    // The share incomes and exempt-income details are read only when IncCredPL is
                    // present. Otherwise rows 7 to 10 are left untouched and dtBP_Exempt keeps its
                    // previous rows.
                    if (!Information.IsNothing((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL))
                    {
                        sprSchBP_Sheet1.Cells[7, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc;
                        sprSchBP_Sheet1.Cells[8, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc;
                        // Emptying the table before refilling keeps a repeated import from
                        // appending a second set of exempt-income rows.
                        dtBP_Exempt.Clear();
                        // The single named operating dividend entry goes in first, with its own
                        // name and amount in Col1 and Col2, ahead of any list items.
                        if (!Information.IsNothing((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl))
                        {
                            DataRow dataRow7 = dtBP_Exempt.NewRow();
                            dataRow7["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow7["AY"] = TPITRMod1.strAY;
                            // Exempt-income rows take their description from the tag at row 9,
                            // column 3, a different cell from the one used by the other two
                            // tables.
                            dataRow7["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[9, 3].Tag);
                            dataRow7["Col1"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName;
                            dataRow7["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt;
                            dataRow7["ITRType"] = "ITR-7";
                            dtBP_Exempt.Rows.Add(dataRow7);
                        }

                        // The list is visited only when both the detail object and its list are
                        // non-null; an empty list adds no rows.
                        if (!Information.IsNothing((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl) && !Information.IsNothing((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls))
                        {
                            // The List enumerator struct is driven by hand, and the finally block
                            // disposes it whether or not adding a row throws.
                            List<ITR7_25MainJson.ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.IncCredPLJson.OtherExmptIncDtlJson.OtherExmptIncDtlsJSon>.Enumerator enumerator = default(List<ITR7_25MainJson.ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.IncCredPLJson.OtherExmptIncDtlJson.OtherExmptIncDtlsJSon>.Enumerator);
                            try
                            {
                                enumerator = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls.GetEnumerator();
                                while (enumerator.MoveNext())
                                {
                                    // Each list item becomes one row, in list order, with the
                                    // revenue name and amount taken as given.
                                    ITR7_25MainJson.ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.IncCredPLJson.OtherExmptIncDtlJson.OtherExmptIncDtlsJSon current = enumerator.Current;
                                    DataRow dataRow8 = dtBP_Exempt.NewRow();
                                    dataRow8["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dataRow8["AY"] = TPITRMod1.strAY;
                                    dataRow8["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[9, 3].Tag);
                                    dataRow8["Col1"] = current.OperatingRevenueName;
                                    dataRow8["Col2"] = current.OperatingRevenueAmt;
                                    dataRow8["ITRType"] = "ITR-7";
                                    dtBP_Exempt.Rows.Add(dataRow8);
                                }
                            }
                            finally
                            {
                                enumerator.Dispose();
                            }
                        }

                        // Row 9 gets OthExempInc straight from the JSON rather than a sum of the
                        // rows just added to dtBP_Exempt, so the grid shows the JSON figure
                        // whatever those rows add up to.
                        sprSchBP_Sheet1.Cells[9, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc;
                        sprSchBP_Sheet1.Cells[10, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempInc;
                    }

                    // The balance for business other than speculative or specified is copied into
                    // row 11 as given.
                    sprSchBP_Sheet1.Cells[11, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus;
                    // dtBP_Expendebited is emptied and the total reset before both expense groups
                    // are read, so the row 12 total reflects only this import.
                    dtBP_Expendebited.Clear();
                    num2 = 0;
                    // Two separate JSON groups feed the same table and the same total:
                    // ExpDebToPLOthHeads with three heads and ExpDebToPLOthHeadsInc with four.
                    // Rows from the first group always come before rows from the second.
                    if (!Information.IsNothing((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads))
                    {
                        if (!Information.IsNothing((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.HouseProperty))
                        {
                            DataRow dataRow9 = dtBP_Expendebited.NewRow();
                            dataRow9["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow9["AY"] = TPITRMod1.strAY;
                            // Every expense row shares the description taken from the tag at row
                            // 12, column 2.
                            dataRow9["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[12, 2].Tag);
                            dataRow9["Col1"] = "House Property";
                            dataRow9["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.HouseProperty;
                            dataRow9["ITRType"] = "ITR-7";
                            dtBP_Expendebited.Rows.Add(dataRow9);
                            // Unlike the income breakdown, this total is built as each row is
                            // added, by passing the JSON value itself to Conversion.Val. Example:
                            // House Property of 300 in the first group and 200 in the second give
                            // two rows and a total of 500.
                            num2 += Conversion.Val((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.HouseProperty);
                        }

                        if (!Information.IsNothing((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.CapitalGains))
                        {
                            DataRow dataRow10 = dtBP_Expendebited.NewRow();
                            dataRow10["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow10["AY"] = TPITRMod1.strAY;
                            dataRow10["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[12, 2].Tag);
                            dataRow10["Col1"] = "Capital Gains";
                            dataRow10["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.CapitalGains;
                            dataRow10["ITRType"] = "ITR-7";
                            dtBP_Expendebited.Rows.Add(dataRow10);
                            num2 += Conversion.Val((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.CapitalGains);
                        }

                        if (!Information.IsNothing((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.OtherSources))
                        {
                            DataRow dataRow11 = dtBP_Expendebited.NewRow();
                            dataRow11["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow11["AY"] = TPITRMod1.strAY;
                            dataRow11["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[12, 2].Tag);
                            dataRow11["Col1"] = "Other Sources";
                            dataRow11["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.OtherSources;
                            dataRow11["ITRType"] = "ITR-7";
                            dtBP_Expendebited.Rows.Add(dataRow11);
                            num2 += Conversion.Val((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.OtherSources);
                        }
                    }

                    if (!Information.IsNothing((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc))
                    {
                        if (!Information.IsNothing((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.HouseProperty))
                        {
                            DataRow dataRow12 = dtBP_Expendebited.NewRow();
                            dataRow12["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow12["AY"] = TPITRMod1.strAY;
                            dataRow12["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[12, 2].Tag);
                            dataRow12["Col1"] = "House Property";
                            dataRow12["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.HouseProperty;
                            dataRow12["ITRType"] = "ITR-7";
                            dtBP_Expendebited.Rows.Add(dataRow12);
                            num2 += Conversion.Val((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.HouseProperty);
                        }

                        if (!Information.IsNothing((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.CapitalGains))
                        {
                            DataRow dataRow13 = dtBP_Expendebited.NewRow();
                            dataRow13["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow13["AY"] = TPITRMod1.strAY;
                            dataRow13["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[12, 2].Tag);
                            dataRow13["Col1"] = "Capital Gains";
                            dataRow13["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.CapitalGains;
                            dataRow13["ITRType"] = "ITR-7";
                            dtBP_Expendebited.Rows.Add(dataRow13);
                            num2 += Conversion.Val((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.CapitalGains);
                        }

                        if (!Information.IsNothing((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.OtherSources))
                        {
                            DataRow dataRow14 = dtBP_Expendebited.NewRow();
                            dataRow14["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow14["AY"] = TPITRMod1.strAY;
                            dataRow14["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[12, 2].Tag);
                            dataRow14["Col1"] = "Other Sources";
                            dataRow14["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.OtherSources;
                            dataRow14["ITRType"] = "ITR-7";
                            dtBP_Expendebited.Rows.Add(dataRow14);
                            num2 += Conversion.Val((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.OtherSources);
                        }

                        if (!Information.IsNothing((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.UnderSec115BBH))
                        {
                            DataRow dataRow15 = dtBP_Expendebited.NewRow();
                            dataRow15["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow15["AY"] = TPITRMod1.strAY;
                            dataRow15["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[12, 2].Tag);
                            // The label is stored verbatim in Col1.
                            dataRow15["Col1"] = "US 115BBH other than Cost of Acquisition";
                            dataRow15["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.UnderSec115BBH;
                            dataRow15["ITRType"] = "ITR-7";
                            dtBP_Expendebited.Rows.Add(dataRow15);
                            num2 += Conversion.Val((object)ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.UnderSec115BBH);
                        }
                    }

                    // The combined total of both expense groups fills row 12; if neither group is
                    // present, it is 0.
                    sprSchBP_Sheet1.Cells[12, num].Value = num2;
                    // From here the rows are copied straight from the JSON, with no arithmetic in
                    // this method.
                    sprSchBP_Sheet1.Cells[13, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotExpDebPL;
                    sprSchBP_Sheet1.Cells[14, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus;
                    sprSchBP_Sheet1.Cells[15, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct;
                    // DepreciationAllowITAct32 is read with no null check, so it must be present
                    // whenever BusinessIncOthThanSpec is. A null value raises an exception here,
                    // after the earlier rows have already been written. Rows 16 and 34 are not
                    // written by this method.
                    sprSchBP_Sheet1.Cells[17, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii;
                    sprSchBP_Sheet1.Cells[18, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_i;
                    sprSchBP_Sheet1.Cells[19, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct;
                    sprSchBP_Sheet1.Cells[20, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc;
                    sprSchBP_Sheet1.Cells[21, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36;
                    sprSchBP_Sheet1.Cells[22, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37;
                    sprSchBP_Sheet1.Cells[23, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40;
                    sprSchBP_Sheet1.Cells[24, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A;
                    sprSchBP_Sheet1.Cells[25, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B;
                    sprSchBP_Sheet1.Cells[26, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct;
                    sprSchBP_Sheet1.Cells[27, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs41;
                    sprSchBP_Sheet1.Cells[28, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.Total33ABto35ABB;
                    sprSchBP_Sheet1.Cells[29, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA;
                    sprSchBP_Sheet1.Cells[30, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DA;
                    sprSchBP_Sheet1.Cells[31, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL;
                    sprSchBP_Sheet1.Cells[32, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotAfterAddToPLDeprOthSpecInc;
                    sprSchBP_Sheet1.Cells[33, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii;
                    sprSchBP_Sheet1.Cells[35, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.Amt32AC;
                    sprSchBP_Sheet1.Cells[36, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt;
                    sprSchBP_Sheet1.Cells[37, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow;
                    sprSchBP_Sheet1.Cells[38, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow;
                    sprSchBP_Sheet1.Cells[39, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct;
                    sprSchBP_Sheet1.Cells[40, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj;
                    sprSchBP_Sheet1.Cells[41, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts;
                    sprSchBP_Sheet1.Cells[42, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec;
                    // DeemedProfitBusUs is likewise read without a null check. Rows 43 to 45 are
                    // not written, and the deemed-profit figures go into rows 46 and 47.
                    sprSchBP_Sheet1.Cells[46, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AE;
                    sprSchBP_Sheet1.Cells[47, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.TotDeemedProfitBusUs;
                    sprSchBP_Sheet1.Cells[48, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec;
                    sprSchBP_Sheet1.Cells[49, num].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C;
                    // Speculative business figures fill rows 51 to 54 only when that section
                    // exists; otherwise those rows keep their previous values.
                    if (!Information.IsNothing((object)ITR7.CorpScheduleBP.SpecBusinessInc))
                    {
                        sprSchBP_Sheet1.Cells[51, num].Value = ITR7.CorpScheduleBP.SpecBusinessInc.NetPLFrmSpecBus;
                        sprSchBP_Sheet1.Cells[52, num].Value = ITR7.CorpScheduleBP.SpecBusinessInc.AdditionUs28to44DA;
                        sprSchBP_Sheet1.Cells[53, num].Value = ITR7.CorpScheduleBP.SpecBusinessInc.DeductUs28to44DA;
                        sprSchBP_Sheet1.Cells[54, num].Value = ITR7.CorpScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus;
                    }

                    // Specified business figures fill rows 56 to 61 under the same rule.
                    if (!Information.IsNothing((object)ITR7.CorpScheduleBP.IncSpecifiedBusiness))
                    {
                        sprSchBP_Sheet1.Cells[56, num].Value = ITR7.CorpScheduleBP.IncSpecifiedBusiness.NetPLFrmSpecifiedBus;
                        sprSchBP_Sheet1.Cells[57, num].Value = ITR7.CorpScheduleBP.IncSpecifiedBusiness.AddSec28to44DA;
                        sprSchBP_Sheet1.Cells[58, num].Value = ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedSec28to44DAOTDedSec35AD;
                        sprSchBP_Sheet1.Cells[59, num].Value = ITR7.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusiness;
                        sprSchBP_Sheet1.Cells[60, num].Value = ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedSec35AD;
                        sprSchBP_Sheet1.Cells[61, num].Value = ITR7.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusFinal;
                        Information.IsNothing((object)ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls);
                    }

                    // Income chargeable under the head goes into row 63; this row still lies
                    // inside the BusinessIncOthThanSpec check.
                    sprSchBP_Sheet1.Cells[63, num].Value = ITR7.CorpScheduleBP.IncChrgUnHdProftGain;
                }

                // The set-off block sits outside the BusinessIncOthThanSpec check but inside the
                // CorpScheduleBP one. Only SpeculativeInc is tested, while BusSetoffCurrYr and
                // SpecifiedInc are dereferenced directly, so both must be non-null for this block
                // to run without an exception.
                if (!Information.IsNothing((object)ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc))
                {
                    // In sprBPSetOff_Sheet1, column 2 takes the income of the current year under
                    // the head, column 3 the loss set off and column 4 the income after set-off.
                    // Row 4 holds speculative income and row 5 specified income. Column 3 of rows
                    // 3, 6 and 7 takes LossSetOffOnBusLoss, TotLossSetOffOnBus and
                    // LossRemainSetOffOnBus.
                    sprBPSetOff_Sheet1.Cells[3, 3].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss;
                    sprBPSetOff_Sheet1.Cells[4, 2].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead;
                    sprBPSetOff_Sheet1.Cells[4, 3].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff;
                    sprBPSetOff_Sheet1.Cells[4, 4].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff;
                    sprBPSetOff_Sheet1.Cells[5, 2].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead;
                    sprBPSetOff_Sheet1.Cells[5, 3].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff;
                    sprBPSetOff_Sheet1.Cells[5, 4].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff;
                    sprBPSetOff_Sheet1.Cells[6, 3].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus;
                    sprBPSetOff_Sheet1.Cells[7, 3].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus;
                }
            }
        }
    }
}
