/*
 * Copies the business-income schedule (Schedule BP) of an already-parsed ITR-3 JSON object into
 * this form, as part of an import. Most amounts are written as text into fixed rows of one value
 * column of the main schedule grid sprSchBP_Sheet1. Two detail lists become new rows in the
 * DataTables dtBP_IncCredited and dtBP_Exempt, each stamped with the assessee number and
 * assessment year read from TPITRMod1. The current-year loss set-off figures go to a second grid,
 * sprBPSetOff_Sheet1, and the net total is echoed into a text box. The grid's label cells must
 * already carry their Tag values, because the detail rows copy those tags as descriptions.
 */
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra {
    partial class frmITR3_24 {
        /// <summary>
        /// Fills the grid, the two tables and the text box straight from ITR3 and returns nothing;
        /// ITR3 is only read, never reassigned, despite being passed by ref. Null checks cover only
        /// some nested objects. Any other nested object that is null throws NullReferenceException
        /// partway through, so cells written before that point keep their new text and the later
        /// ones keep their old values.
        /// </summary>
        private void ImortITR3ScheduleBP(ref BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3) {
            // Every amount in the main schedule grid goes into this one value column (the second
            // index of Cells); the first index picks the schedule line. Columns 3 and 4 hold the
            // label cells whose tags are read further down.
            int intRow = 5;

            // Rows 1 to 3 take the profit before tax and the net profit from the two separately
            // reported business kinds, each converted to text with the Visual Basic runtime's
            // Conversions.ToString.
            sprSchBP_Sheet1.Cells[1, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL);
            sprSchBP_Sheet1.Cells[2, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus);
            sprSchBP_Sheet1.Cells[3, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecifiedBus);
            // Rows 4 to 7 take income credited to profit and loss that belongs to other heads:
            // salary, house property, capital gains and other sources. Row 7 also labels the
            // dividend split handled next.
            sprSchBP_Sheet1.Cells[4, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Salary);
            sprSchBP_Sheet1.Cells[5, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty);
            sprSchBP_Sheet1.Cells[6, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains);
            sprSchBP_Sheet1.Cells[7, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources);
            // The other-sources figure can be split into dividend and non-dividend parts. These
            // parts go into dtBP_IncCredited as detail rows instead of grid cells. A part that is
            // null adds no row; a zero that is not null still adds one.
            if (ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend != null) {
                DataRow dtRow = this.dtBP_IncCredited.NewRow();
                // Each detail row is keyed by the current assessee and assessment year kept in
                // TPITRMod1, so those values must be set before this import runs.
                dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                dtRow["AY"] = TPITRMod1.strAY;
                // The description is the Tag of the label cell for row 7, which ties the detail
                // row to the other-sources line of the schedule. If that tag was never set, the
                // column gets null.
                dtRow["Description"] = sprSchBP_Sheet1.Cells[7, 4].Tag;
                dtRow["Col1"] = "Dividend Income";
                // The amount is stored as the JSON object gives it, with no text conversion, so
                // the column's DataType decides whether it is accepted.
                dtRow["Col2"] = ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend;
                dtRow["ITRType"] = "ITR-3";
                this.dtBP_IncCredited.Rows.Add(dtRow);
            }
            // Same layout as the dividend row, with a different fixed label in Col1. Rows are only
            // appended here; nothing in this method clears dtBP_IncCredited first.
            if (ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend != null) {
                DataRow dtRow = this.dtBP_IncCredited.NewRow();
                dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                dtRow["AY"] = TPITRMod1.strAY;
                dtRow["Description"] = sprSchBP_Sheet1.Cells[7, 4].Tag;
                dtRow["Col1"] = "Other than Dividend Income";
                dtRow["Col2"] = ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend;
                dtRow["ITRType"] = "ITR-3";
                this.dtBP_IncCredited.Rows.Add(dtRow);
            }
            // Rows 8 to 10 continue the other-heads credits with the three 115BB-series amounts.
            sprSchBP_Sheet1.Cells[8, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Us115BBF);
            sprSchBP_Sheet1.Cells[9, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Us115BBG);
            sprSchBP_Sheet1.Cells[10, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Us115BBH);

            // Row 18 is written ahead of rows 11 to 17. Each statement names its own row, so the
            // order of the statements does not decide where a value lands; the row index does.
            sprSchBP_Sheet1.Cells[18, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIG);

            // Rows 11 to 17 take the profit or loss already counted under the presumptive sections
            // named in the property names (44AD through 44DA).
            sprSchBP_Sheet1.Cells[11, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AD);
            sprSchBP_Sheet1.Cells[12, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44ADA);
            sprSchBP_Sheet1.Cells[13, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AE);
            sprSchBP_Sheet1.Cells[14, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44B);
            sprSchBP_Sheet1.Cells[15, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BB);
            sprSchBP_Sheet1.Cells[16, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBA);
            sprSchBP_Sheet1.Cells[17, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44DA);
            // Rows 19 to 23 are filled only when the rule-based activity block exists; otherwise
            // those cells keep whatever they held before.
            if (ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd != null) {
                sprSchBP_Sheet1.Cells[19, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7);
                sprSchBP_Sheet1.Cells[20, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7A);
                sprSchBP_Sheet1.Cells[21, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1);
                sprSchBP_Sheet1.Cells[22, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1A);
                sprSchBP_Sheet1.Cells[23, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule8);
            }
            // Rows 26 and 27 take the share of income from a firm and from an AOP/BOI, read from
            // IncCredPL.
            if (ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec != null) {
                sprSchBP_Sheet1.Cells[26, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc);
                sprSchBP_Sheet1.Cells[27, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc);
            }
            // Exempt-income details are copied only when both the detail object and its list are
            // present. As a result the operating dividend row below is skipped whenever the list
            // is null, even if a dividend amount exists.
            if (ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl != null && ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls != null) {
                // Conversion.Val reads the amount as a number. For example, "2500" gives 2500 and
                // adds a row, while "0" gives 0 and adds nothing. A null amount is checked first
                // and never reaches Val.
                if (ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt != null && Conversion.Val(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) > 0) {
                    DataRow dtRow = this.dtBP_Exempt.NewRow();
                    dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dtRow["AY"] = TPITRMod1.strAY;
                    // Exempt rows take their description from the Tag of the label cell for row 28
                    // in column 3, not column 4 as the income-credited rows do.
                    dtRow["Description"] = sprSchBP_Sheet1.Cells[28, 3].Tag;
                    // Col1 holds the name that comes with the amount, so each exempt row pairs a
                    // name with its amount.
                    dtRow["Col1"] = ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName;
                    dtRow["Col2"] = ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt;
                    dtRow["ITRType"] = "ITR-3";
                    this.dtBP_Exempt.Rows.Add(dtRow);
                }
                // Each entry of the list becomes one row of dtBP_Exempt, in list order. Duplicate
                // entries give duplicate rows, and an empty list adds none.
                if (ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls != null) {
                    foreach (BriteRex.API21.ITR3_24MainJson.ITRJSon.Itr3scheduleBPJSon.BusinessincoththanspecJSon.IncCredPLJSon.OtherExmptIncDtlJson.OtherExmptIncDtlsJSon OtherExmptIncDtls in ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls) {
                        DataRow dtRow = this.dtBP_Exempt.NewRow();
                        dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dtRow["AY"] = TPITRMod1.strAY;
                        dtRow["Description"] = sprSchBP_Sheet1.Cells[28, 3].Tag;
                        // Unlike the dividend row above, list entries are added without a
                        // positive-amount test, so zero amounts are kept.
                        dtRow["Col1"] = OtherExmptIncDtls.OperatingRevenueName;
                        dtRow["Col2"] = OtherExmptIncDtls.OperatingRevenueAmt;
                        dtRow["ITRType"] = "ITR-3";
                        this.dtBP_Exempt.Rows.Add(dtRow);
                    }
                }
            }

            // Rows 28 and 29 hold the other exempt income and the total exempt income reported in
            // the JSON. Their detail rows were added to dtBP_Exempt just above; this method does
            // not add them up.
            sprSchBP_Sheet1.Cells[28, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc);
            sprSchBP_Sheet1.Cells[29, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempIncPL);
            sprSchBP_Sheet1.Cells[30, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus);
            // Rows 31 to 37 mirror rows 4 to 10 on the expense side, holding amounts debited to
            // profit and loss that belong to other heads. They are written only when that block
            // exists.
            if (ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls != null) {
                sprSchBP_Sheet1.Cells[31, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.Salary);
                sprSchBP_Sheet1.Cells[32, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.HouseProperty);
                sprSchBP_Sheet1.Cells[33, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.CapitalGains);
                sprSchBP_Sheet1.Cells[34, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.OtherSources);
                sprSchBP_Sheet1.Cells[35, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.Us115BBF);
                sprSchBP_Sheet1.Cells[36, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.Us115BBG);
                sprSchBP_Sheet1.Cells[37, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.Us115BBH);
            }
            // From here to row 101, the cells follow the order of the adjustment steps: expenses
            // on exempt income, adjusted profit, book versus tax depreciation, disallowances,
            // deemed incomes, deductions and the net result. All values are copied as given, and
            // none are recomputed.
            sprSchBP_Sheet1.Cells[38, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptInc);
            sprSchBP_Sheet1.Cells[39, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptIncDisAllwUs14A);
            sprSchBP_Sheet1.Cells[40, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.TotExpDebPL);
            sprSchBP_Sheet1.Cells[41, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus);
            sprSchBP_Sheet1.Cells[42, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct);
            // Row 43 is skipped. Rows 44 and 45 take the two clauses of section 32(1)
            // depreciation, listed as (ii) then (i), and row 46 takes their total.
            sprSchBP_Sheet1.Cells[44, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii);
            sprSchBP_Sheet1.Cells[45, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_i);
            sprSchBP_Sheet1.Cells[46, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct);
            sprSchBP_Sheet1.Cells[47, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc);
            sprSchBP_Sheet1.Cells[48, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36);
            sprSchBP_Sheet1.Cells[49, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37);
            sprSchBP_Sheet1.Cells[50, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40);
            sprSchBP_Sheet1.Cells[51, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A);
            sprSchBP_Sheet1.Cells[52, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B);
            // Row 53 holds the interest disallowed under the SME Act field, and row 54 starts the
            // deemed-income items.
            sprSchBP_Sheet1.Cells[53, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct);
            sprSchBP_Sheet1.Cells[54, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs41);
            // Row 64 receives the combined 33AB/80HHD/80IA deemed income out of sequence. It sits
            // after rows 55 to 63, which hold the individual deemed-income items.
            sprSchBP_Sheet1.Cells[64, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs3380HHD80IA);
            sprSchBP_Sheet1.Cells[55, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AD);
            sprSchBP_Sheet1.Cells[56, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs33AB);
            sprSchBP_Sheet1.Cells[57, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs33ABA);
            sprSchBP_Sheet1.Cells[58, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABA);
            sprSchBP_Sheet1.Cells[59, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABB);
            sprSchBP_Sheet1.Cells[60, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs40A3A);
            sprSchBP_Sheet1.Cells[61, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs72A);
            sprSchBP_Sheet1.Cells[62, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs80HHD);
            sprSchBP_Sheet1.Cells[63, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs80IA);
            sprSchBP_Sheet1.Cells[65, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA);
            sprSchBP_Sheet1.Cells[66, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DA);
            // Row 72 holds the total of other income not included, while rows 67 to 71 hold its
            // parts (salary, bonus, commission, interest, others) written just after.
            sprSchBP_Sheet1.Cells[72, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL);
            sprSchBP_Sheet1.Cells[67, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInSalary);
            sprSchBP_Sheet1.Cells[68, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInBonus);
            sprSchBP_Sheet1.Cells[69, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInCommission);
            sprSchBP_Sheet1.Cells[70, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInInterest);
            sprSchBP_Sheet1.Cells[71, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInOthers);
            // Rows 73 and 74 take the ICDS increase in profit and the total after additions. Rows
            // 75 to 82 then take the deduction items and their total, with row 76 skipped.
            sprSchBP_Sheet1.Cells[73, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncProfDecLossAccICDSAdj);
            sprSchBP_Sheet1.Cells[74, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.TotAfterAddToPLDeprOthSpecInc);
            sprSchBP_Sheet1.Cells[75, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii);
            sprSchBP_Sheet1.Cells[77, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt);
            sprSchBP_Sheet1.Cells[78, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow);
            sprSchBP_Sheet1.Cells[79, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow);
            sprSchBP_Sheet1.Cells[80, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct);
            sprSchBP_Sheet1.Cells[81, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj);
            sprSchBP_Sheet1.Cells[82, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts);
            sprSchBP_Sheet1.Cells[83, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec);
            // Rows 85 to 91 take deemed profit under each presumptive section and row 92 their
            // total. DeemedProfitBusUs has no null check, so a missing block throws here.
            sprSchBP_Sheet1.Cells[85, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AD);
            sprSchBP_Sheet1.Cells[86, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44ADA);
            sprSchBP_Sheet1.Cells[87, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AE);
            sprSchBP_Sheet1.Cells[88, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44B);
            sprSchBP_Sheet1.Cells[89, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BB);
            sprSchBP_Sheet1.Cells[90, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBA);
            sprSchBP_Sheet1.Cells[91, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44DA);
            sprSchBP_Sheet1.Cells[92, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.TotDeemedProfitBusUs);
            sprSchBP_Sheet1.Cells[93, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec);
            // Row 100 holds the net figure after rules 7A, 7B and 7C and is written before rows 94
            // to 99, which hold the individual rule amounts and the income outside those rules.
            sprSchBP_Sheet1.Cells[100, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C);
            sprSchBP_Sheet1.Cells[94, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ChrgblIncUndrRule7);
            sprSchBP_Sheet1.Cells[95, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7A);
            sprSchBP_Sheet1.Cells[96, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1);
            sprSchBP_Sheet1.Cells[97, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1A);
            sprSchBP_Sheet1.Cells[98, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule8);
            sprSchBP_Sheet1.Cells[99, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncomeOtherThanRule);
            sprSchBP_Sheet1.Cells[101, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.BalIncDeemedFrmAgri);

            // Rows 103 to 106 take the other business kind's block, SpecBusinessInc: net profit,
            // additions, deductions and the adjusted result.
            sprSchBP_Sheet1.Cells[103, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecBusinessInc.NetPLFrmSpecBus);
            sprSchBP_Sheet1.Cells[104, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecBusinessInc.AdditionUs28to44DA);
            sprSchBP_Sheet1.Cells[105, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecBusinessInc.DeductUs28to44DA);
            sprSchBP_Sheet1.Cells[106, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus);

            // Rows 108 to 113 take the SpecifiedBusinessInc block, including the 35AD deduction in
            // row 112 and the resulting profit in row 113.
            sprSchBP_Sheet1.Cells[108, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.NetPLFrmSpecifiedBus);
            sprSchBP_Sheet1.Cells[109, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.AddSec28to44DA);
            sprSchBP_Sheet1.Cells[110, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.DedSec28to44DAOTDedSec35AD);
            sprSchBP_Sheet1.Cells[111, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.ProfitLossSpecifiedBusiness);
            sprSchBP_Sheet1.Cells[112, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.DeductionUs35AD);
            sprSchBP_Sheet1.Cells[113, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.PLFrmSpecifiedBus);

            // Row 114 holds the income chargeable under the business head as reported in the JSON,
            // not a total of the rows above.
            sprSchBP_Sheet1.Cells[114, intRow].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.IncChrgUnHdProftGain);
            // This cell is set through Value rather than Text, so the 35AD sub-section 5 details
            // object is assigned directly with no string conversion. How it shows depends on the
            // cell's type.
            sprSchBP_Sheet1.Cells[115, intRow].Value = ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.DedUs35ADSubSec5Dtls;
            // The text box repeats the same figure written to row 114, so both show the reported
            // chargeable income after an import.
            txtNetTotalFromBP.Text = Conversions.ToString(ITR3.ITR3ScheduleBP.IncChrgUnHdProftGain);

            // In the set-off grid, column 3 holds loss set off. Row 3 carries only the overall
            // loss available for set-off, with no income or balance columns.
            sprBPSetOff_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss);

            // Row 4 holds SpeculativeInc: column 2 is the current-year income under that head,
            // column 3 the business loss set off against it, and column 4 what remains after
            // set-off.
            sprBPSetOff_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead);
            sprBPSetOff_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff);
            sprBPSetOff_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff);

            // Row 5 repeats the same three-column layout for SpecifiedInc.
            sprBPSetOff_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead);
            sprBPSetOff_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff);
            sprBPSetOff_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff);

            // Rows 6 and 7 take the total loss set off and the loss still remaining, both in
            // column 3, as read from the JSON without checking them against rows 3 to 5.
            sprBPSetOff_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus);
            sprBPSetOff_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus);
        }
    }
}
