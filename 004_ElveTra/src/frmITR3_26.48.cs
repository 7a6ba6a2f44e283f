/*
 * Copies the business-or-profession schedule of an ITR-3 JSON import into this form's controls.
 * The single method walks the imported object graph. It writes each amount as text into a fixed
 * row of column 5 of sprSchBP_Sheet1 and appends itemised dividend and exempt-income lines to
 * dtBP_IncCredited and dtBP_Exempt. It then repeats the chargeable total in txtNetTotalFromBP and
 * fills the current-year set-off grid sprBPSetOff_Sheet1. No figure is computed here: subtotals
 * and totals are shown exactly as the import supplies them. Appended rows are stamped with
 * TPITRMod1.intAssesseeNo and TPITRMod1.strAY, so they carry whatever assessee and year those
 * shared values hold at the time of the call.
 */
using ElvaTec;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using ElveTra;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;


using System.Net.NetworkInformation;
using System.Linq;
using static BriteRex.API21.ITR3_26MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {

        #region Schedule BP

        /// <summary>
        /// This function will import schedule BP JSON Import data
        /// </summary>
        /// <param name="ITR3">ITR3 JSON Import</param>
        private void ImortITR3ScheduleBP(ref BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // Column index that receives every amount written to sprSchBP_Sheet1 in this method;
            // the row changes per field, the column never does. The set-off grid further down does
            // not use it and addresses its columns directly.
            int ncolnum = 5;

            // BPA - Income from business or profession other than speculative business and specified business

            // BPA - Profit or loss before tax as per profit and loss account

            sprSchBP_Sheet1.Cells[1, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL);

            // BPA - Net profit or loss from speculative business included in 4

            sprSchBP_Sheet1.Cells[2, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus);

            // BPA - Net profit or loss from specified business 

            sprSchBP_Sheet1.Cells[3, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecifiedBus);

            // BPA - Income or Receipt credited to P&L Account (Other than included in item 4)

            sprSchBP_Sheet1.Cells[4, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Salary);
            // Rows 5 to 7 continue the other-head breakdown begun in row 4.
            // IncRecCredPLOthHeadDtls is read here with no null check, so the import has to carry
            // that object; the Dividend test below guards only the member, not its parent.
            sprSchBP_Sheet1.Cells[5, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty);
            sprSchBP_Sheet1.Cells[6, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains);
            sprSchBP_Sheet1.Cells[7, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources);

            // Dividend income is not written to a grid cell; when present it becomes an itemised
            // row in dtBP_IncCredited. The test is only for null, so an amount of zero still
            // produces a row, unlike the exempt-dividend check further down that also requires a
            // positive value.
            if (Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend) == false)
            {
                // The new row takes the table's schema but is not part of the table until Rows.Add
                // at the end of this block.
                DataRow dr = dtBP_IncCredited.NewRow();
                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                dr["AY"] = TPITRMod1.strAY;
                // Description is copied from the Tag of cell [7, 4], the row whose amount column
                // holds OtherSources. Both the dividend and the non-dividend rows reuse this tag
                // and differ only in Col1 and Col2.
                dr["Description"] = sprSchBP_Sheet1.Cells[7, 4].Tag;
                dr["Col1"] = "Dividend Income";
                dr["Col2"] = ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend;
                dr["ITRType"] = "ITR-3";
                // Rows are appended to whatever dtBP_IncCredited already holds; nothing in this
                // method clears the table, so running the import twice adds a second set of rows.
                dtBP_IncCredited.Rows.Add(dr);
            }

            // Same pattern as the dividend block, differing only in the fixed caption in Col1; it
            // too is added for any non-null value, zero included.
            if (Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend) == false)
            {
                DataRow dr = dtBP_IncCredited.NewRow();
                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                dr["AY"] = TPITRMod1.strAY;
                dr["Description"] = sprSchBP_Sheet1.Cells[7, 4].Tag;
                dr["Col1"] = "Other than Dividend Income";
                dr["Col2"] = ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend;
                dr["ITRType"] = "ITR-3";
                dtBP_IncCredited.Rows.Add(dr);
            }

            // Rows 8 to 10 take the three section-specific incomes of the same detail object,
            // completing the block that started at row 4.
            sprSchBP_Sheet1.Cells[8, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Us115BBF);
            sprSchBP_Sheet1.Cells[9, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Us115BBG);
            sprSchBP_Sheet1.Cells[10, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Us115BBH);



            // BPA - Profit or loss debited to profit and loss account incl. under specified business are as under

            sprSchBP_Sheet1.Cells[18, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIG);
            // The presumptive-section amounts land in rows 11 to 17, with the 44BBC and 44BBD
            // entries placed at rows 116 and 118 at the end of the sheet. Every assignment targets
            // a different cell, so the order of these statements, including row 18 just above, has
            // no effect on the result.
            sprSchBP_Sheet1.Cells[11, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AD);
            sprSchBP_Sheet1.Cells[12, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44ADA);
            sprSchBP_Sheet1.Cells[13, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AE);
            sprSchBP_Sheet1.Cells[14, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44B);
            sprSchBP_Sheet1.Cells[15, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BB);
            sprSchBP_Sheet1.Cells[16, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBA);
            sprSchBP_Sheet1.Cells[17, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44DA);
            sprSchBP_Sheet1.Cells[116, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBC);
            sprSchBP_Sheet1.Cells[118, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBD);

            // BPA - Profit from activities covered under rules 7, 7A, 7B(1), 7B(1A) and 8

            if (Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd) == false)
            {
                // Rows 19 to 23 are filled only when ProfitFrmActCvrd is present; otherwise these
                // cells keep whatever they held before the import, as they are not cleared.
                sprSchBP_Sheet1.Cells[19, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7);
                sprSchBP_Sheet1.Cells[20, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7A);
                sprSchBP_Sheet1.Cells[21, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1);
                sprSchBP_Sheet1.Cells[22, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1A);
                sprSchBP_Sheet1.Cells[23, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule8);
            }

            // BPA - Profit or loss included in 4 of firm/ AOP/BOI

            sprSchBP_Sheet1.Cells[26, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc);
            // Rows 24 and 25 are not written; the two share-of-income amounts go to rows 26 and
            // 27.
            sprSchBP_Sheet1.Cells[27, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc);

            // BPA - Any other exempt income credited to P&L Account 

            if (Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl) == false)
            {
                // The operating dividend becomes an exempt-income row only if it is non-null and
                // Conversion.Val reads it as above zero. For example, an amount of 2500 adds a
                // row, while 0, or text with no leading number (which Val reads as 0), adds none.
                if (Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) == false && Conversion.Val(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) > 0)
                {
                    DataRow dr = dtBP_Exempt.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    // Every row in dtBP_Exempt takes its Description from the Tag of cell [28, 3],
                    // the row whose amount column receives OthExempInc below.
                    dr["Description"] = sprSchBP_Sheet1.Cells[28, 3].Tag;
                    // Col1 carries the name supplied with the dividend and Col2 its amount, both
                    // as imported.
                    dr["Col1"] = ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName;
                    dr["Col2"] = ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt;
                    dr["ITRType"] = "ITR-3";
                    dtBP_Exempt.Rows.Add(dr);
                }

                // Each entry in OtherExmptIncDtls is appended with no amount test, so zero-valued
                // entries still produce rows. Three entries yield three rows, placed after the
                // optional dividend row.
                if (Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls) == false)
                {
                    foreach (BriteRex.API21.ITR3_26MainJson.ITRJSon.Itr3scheduleBPJSon.BusinessincoththanspecJSon.IncCredPLJSon.OtherExmptIncDtlJson.OtherExmptIncDtlsJSon ExempDS in ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls)
                    {
                        DataRow dr = dtBP_Exempt.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = sprSchBP_Sheet1.Cells[28, 3].Tag;
                        dr["Col1"] = ExempDS.OperatingRevenueName;
                        dr["Col2"] = ExempDS.OperatingRevenueAmt;
                        dr["ITRType"] = "ITR-3";
                        dtBP_Exempt.Rows.Add(dr);
                    }
                }
            }

            // Row 28 receives the other-exempt total as a single figure, independent of the rows
            // added above; the code does not compare it with the sum of the itemised amounts.
            sprSchBP_Sheet1.Cells[28, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc);

            // Row 29 takes the overall exempt total and row 120 the not-chargeable amount. Row 30
            // then receives the balance figure; all three are copied, not derived.
            sprSchBP_Sheet1.Cells[29, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempIncPL);
            sprSchBP_Sheet1.Cells[120, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPLNotChargable);
            sprSchBP_Sheet1.Cells[30, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus);

            // BPA - Amount of expenses or losses debited to profit and loss account (other than Item456)

            if (Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls) == false)
            {
                // Rows 31 to 37 mirror the income breakdown in rows 4 to 10 for expenses, in the
                // same head order. Like the other guarded groups, they are left unchanged when
                // ExpDebToPLOthHeadDtls is absent.
                sprSchBP_Sheet1.Cells[31, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.Salary);
                sprSchBP_Sheet1.Cells[32, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.HouseProperty);
                sprSchBP_Sheet1.Cells[33, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.CapitalGains);
                sprSchBP_Sheet1.Cells[34, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.OtherSources);
                sprSchBP_Sheet1.Cells[35, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.Us115BBF);
                sprSchBP_Sheet1.Cells[36, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.Us115BBG);
                sprSchBP_Sheet1.Cells[37, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.Us115BBH);
            }

            // Rows 38 to 41 follow with the exempt-income expense, its 14A disallowed part, the
            // total and the adjusted figure, each taken as supplied.
            sprSchBP_Sheet1.Cells[38, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptInc);

            sprSchBP_Sheet1.Cells[39, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptIncDisAllwUs14A);
            sprSchBP_Sheet1.Cells[40, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.TotExpDebPL);
            sprSchBP_Sheet1.Cells[41, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus);

            //'BPA - Depreciation debited to profit and loss account 

            sprSchBP_Sheet1.Cells[42, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct);

            //'BPA - Deprecation allowable ie deemed to be allowed u/s 32(1) 

            sprSchBP_Sheet1.Cells[44, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii);
            // Row 44 takes clause (ii) and row 45 clause (i), so the grid order is the reverse of
            // the clause numbering; row 43 is not written.
            sprSchBP_Sheet1.Cells[45, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_i);

            // Row 46 takes the total allowable depreciation and row 47 the figure adjusted after
            // depreciation; neither is recalculated from rows 42 to 45.
            sprSchBP_Sheet1.Cells[46, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct);
            sprSchBP_Sheet1.Cells[47, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc);

            //'BPA - Amount of unpaid liability debited

            sprSchBP_Sheet1.Cells[48, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36);
            // Rows 48 to 53 hold the disallowed amounts in section order 36, 37, 40, 40A and 43B,
            // followed by the interest amount.
            sprSchBP_Sheet1.Cells[49, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37);
            sprSchBP_Sheet1.Cells[50, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40);
            sprSchBP_Sheet1.Cells[51, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A);

            sprSchBP_Sheet1.Cells[52, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B);

            sprSchBP_Sheet1.Cells[53, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct);

            //'BPA - Deemed income under specified sections (to be added to net profit)

            sprSchBP_Sheet1.Cells[54, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs41);

            // The DeemIncUs3380HHD80IA figure goes to row 64, below the individual sections in
            // rows 55 to 63, while row 54 holds the section 41 amount.
            sprSchBP_Sheet1.Cells[64, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs3380HHD80IA);
            sprSchBP_Sheet1.Cells[55, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AD);
            sprSchBP_Sheet1.Cells[56, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs33AB);
            sprSchBP_Sheet1.Cells[57, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs33ABA);
            sprSchBP_Sheet1.Cells[58, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABA);
            sprSchBP_Sheet1.Cells[59, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABB);
            sprSchBP_Sheet1.Cells[60, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs40A3A);
            sprSchBP_Sheet1.Cells[61, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs72A);
            sprSchBP_Sheet1.Cells[62, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs80HHD);
            sprSchBP_Sheet1.Cells[63, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs80IA);

            // Row 65 closes the deemed-income group begun at row 54.
            sprSchBP_Sheet1.Cells[65, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA);


            //'BPA - Other amounts debited to profit & loss account which are inadmissible u/s (to be added to net profit)

            sprSchBP_Sheet1.Cells[66, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DA);

            //'BPA - Any other income not credited to profit & loss account (to be added to net profit)

            sprSchBP_Sheet1.Cells[72, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL);

            // Rows 67 to 71 take the five not-credited income parts; row 72 was written just
            // above, and since each statement writes its own cell, that order is immaterial.
            sprSchBP_Sheet1.Cells[67, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInSalary);
            sprSchBP_Sheet1.Cells[68, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInBonus);
            sprSchBP_Sheet1.Cells[69, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInCommission);
            sprSchBP_Sheet1.Cells[70, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInInterest);
            sprSchBP_Sheet1.Cells[71, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInOthers);

            //'BPA - Any amount credited to P&L account related to ICDS adjustment

            sprSchBP_Sheet1.Cells[73, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncProfDecLossAccICDSAdj);
            //'BPA - This is sum total of incomes or profits added to net profit to arrive at income

            sprSchBP_Sheet1.Cells[74, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.TotAfterAddToPLDeprOthSpecInc);
            //'BPA - Amount of deduction u/s 32(1)(iii) or 32(1)(iia) or 32 (1) (iii)

            sprSchBP_Sheet1.Cells[75, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii);


            //'BPA - Profit chargeable to tax under PGBP (Point No. 7A, 7B, 7C, 7D, 7E)

            sprSchBP_Sheet1.Cells[77, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt);
            // Rows 77 to 80 receive the deductions, row 81 the ICDS debit adjustment and row 82
            // their total as imported; row 76 is not written.
            sprSchBP_Sheet1.Cells[78, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow);
            sprSchBP_Sheet1.Cells[79, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow);
            sprSchBP_Sheet1.Cells[80, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct);

            //'BPA - Any amount debited to P&L account related to ICDS adjustment

            sprSchBP_Sheet1.Cells[81, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj);

            //'BPA - This is sum total of deductions to be allowed u/s 36 to 40 or any other amount allowable as deduction

            sprSchBP_Sheet1.Cells[82, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts);

            //'BPA - Profit or loss under business or profession other than speculative business and specified business

            sprSchBP_Sheet1.Cells[83, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec);

            //'BPA - Deemed profits and gains of business or profession under the presumptive sections

            sprSchBP_Sheet1.Cells[85, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AD);
            // The deemed-profit amounts fill rows 85 to 91 in the same section order as rows 11 to
            // 17. The 44BBC and 44BBD entries again sit at the end of the sheet, in rows 117 and
            // 119, each just below its counterpart in rows 116 and 118.
            sprSchBP_Sheet1.Cells[86, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44ADA);
            sprSchBP_Sheet1.Cells[87, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AE);
            sprSchBP_Sheet1.Cells[88, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44B);
            sprSchBP_Sheet1.Cells[89, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BB);
            sprSchBP_Sheet1.Cells[90, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBA);
            sprSchBP_Sheet1.Cells[91, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44DA);
            sprSchBP_Sheet1.Cells[117, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBC);
            sprSchBP_Sheet1.Cells[119, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBD);

            // Row 92 takes the deemed-profit total from the import; it is not summed from rows 85
            // to 91 or rows 117 and 119.
            sprSchBP_Sheet1.Cells[92, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.TotDeemedProfitBusUs);

            //'BPA - Net profit  or loss from business or profession other than item (i) and (ii) [i.e. 17+18]

            sprSchBP_Sheet1.Cells[93, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec);
            // Row 100 is filled ahead of rows 94 to 99 because placement in the grid is set by the
            // row index, not by the order of statements.
            sprSchBP_Sheet1.Cells[100, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C);

            //'BPA - Chargeable income in accordance with the provisions under any other rule


            sprSchBP_Sheet1.Cells[94, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ChrgblIncUndrRule7);
            // Rows 94 to 98 take the chargeable amounts for rules 7, 7A, 7B(1), 7B(1A) and 8, in
            // the same rule order as rows 19 to 23, and row 99 takes the income outside those
            // rules.
            sprSchBP_Sheet1.Cells[95, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7A);
            sprSchBP_Sheet1.Cells[96, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1);
            sprSchBP_Sheet1.Cells[97, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1A);
            sprSchBP_Sheet1.Cells[98, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule8);
            sprSchBP_Sheet1.Cells[99, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncomeOtherThanRule);

            //'BPA - Balance income deemed under section 43(5)(d) 

            sprSchBP_Sheet1.Cells[101, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.BalIncDeemedFrmAgri);

            // 'BPAA - Specified business

            sprSchBP_Sheet1.Cells[103, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecBusinessInc.NetPLFrmSpecBus);
            // Rows 103 to 106 come from SpecBusinessInc and rows 108 to 113 from the separate
            // SpecifiedBusinessInc object; despite the similar names these are different parts of
            // the import. Row 107 is not written.
            sprSchBP_Sheet1.Cells[104, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecBusinessInc.AdditionUs28to44DA);
            sprSchBP_Sheet1.Cells[105, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecBusinessInc.DeductUs28to44DA);
            sprSchBP_Sheet1.Cells[106, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus);

            sprSchBP_Sheet1.Cells[108, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.NetPLFrmSpecifiedBus);
            sprSchBP_Sheet1.Cells[109, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.AddSec28to44DA);


            // Rows 110 to 113 complete the SpecifiedBusinessInc group, each value copied as
            // imported.
            sprSchBP_Sheet1.Cells[110, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.DedSec28to44DAOTDedSec35AD);
            sprSchBP_Sheet1.Cells[111, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.ProfitLossSpecifiedBusiness);
            sprSchBP_Sheet1.Cells[112, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.DeductionUs35AD);
            sprSchBP_Sheet1.Cells[113, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.PLFrmSpecifiedBus);

            //'BP - Taxable income/loss from business or profession (H)

            sprSchBP_Sheet1.Cells[114, ncolnum].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.IncChrgUnHdProftGain);

            // Row 115 is set through Value rather than Text, so the cell receives the object
            // itself instead of a string. The text box below repeats the row 114 figure, so both
            // show the same number after import.
            sprSchBP_Sheet1.Cells[115, ncolnum].Value = ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.DedUs35ADSubSec5Dtls;
            //'BP - Taxable income/loss from business or profession

            txtNetTotalFromBP.Text = Conversions.ToString(ITR3.ITR3ScheduleBP.IncChrgUnHdProftGain);

            #region  PL Carried Forward and Setoff

            // The set-off grid uses its own fixed columns: 2 for the current-year income of the
            // head, 3 for the loss set off against it and 4 for the income left after set-off. Row
            // 3 fills only column 3.
            sprBPSetOff_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss);
            // Rows 4 and 5 are written only when the corresponding object exists; otherwise they
            // keep their previous contents.
            if (Information.IsNothing(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpeculativeInc) == false)
            {
                // The three values are copied as given; the code does not check that column 4
                // equals column 2 less column 3.
                sprBPSetOff_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead);
                sprBPSetOff_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff);
                sprBPSetOff_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff);
            }
            if (Information.IsNothing(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpecifiedInc) == false)
            {
                sprBPSetOff_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead);
                sprBPSetOff_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff);
                sprBPSetOff_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff);
            }
            // Row 6 takes the total loss set off and row 7 the loss remaining, both in column 3
            // and both as imported.
            sprBPSetOff_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus);
            sprBPSetOff_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus);
            #endregion

        }
        #endregion
    }
}
