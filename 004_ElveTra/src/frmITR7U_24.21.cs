/*
 * Copies the corporate business-income schedule of an ITR-7 return, already read into an object,
 * into the form's grids and detail tables. ImportScheduleBP walks the CorpScheduleBP section and
 * writes its figures into column 4 of sprSchBP_Sheet1, each at a fixed row. It writes the
 * current-year set-off figures into sprBPSetOff_Sheet1. Itemized amounts become rows in
 * dtBP_IncCredited, dtBP_Exempt and dtBP_Expendebited, each stamped with the assessee number and
 * assessment year from TPITRMod1, the Tag of the matching label cell and the text "ITR-7". The
 * method computes its own totals for the income-credited and expense-debited rows and copies every
 * other figure from the return as it is; optional sections that are null are skipped, so their
 * cells keep earlier contents.
 */
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// The return is passed by reference, but this method only reads from it. The grids, the
        /// label cells' Tags and the three DataTables must already exist with columns AssesseeNo,
        /// AY, Description, Col1, Col2 and ITRType, because every write here indexes them directly.
        /// </summary>
        private void ImportScheduleBP(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
        {
            // Column that receives every schedule value in sprSchBP_Sheet1. Each item has its own
            // fixed row, so adding a field means choosing both a row number and this column.
            int R = 4;
            // One running total used twice: first as the sum of income-credited detail rows
            // written to row 4, then reset and used as the sum of expense-debited rows written to
            // row 12.
            double BusinessIncomePL = 0d;
            {
                // withBlock through withBlock8 are local aliases for successive nested levels of
                // the return, which keeps the long property paths short.
                var withBlock = ITR7;
                // BP Details
                if (!Information.IsNothing(withBlock.CorpScheduleBP))
                {
                    {
                        var withBlock1 = withBlock.CorpScheduleBP.BusinessIncOthThanSpec;
                        // Rows 1 to 63 of the schedule sheet all depend on this section. When it
                        // is null, only the set-off sheet further down is filled.
                        if (!Information.IsNothing(withBlock1))
                        {
                            // Rows 1 to 3 take the profit before tax and the two net profit
                            // figures exactly as supplied.
                            this.sprSchBP_Sheet1.Cells[1, R].Value = withBlock1.ProfBfrTaxPL;
                            this.sprSchBP_Sheet1.Cells[2, R].Value = withBlock1.NetPLFromSpecBus;
                            this.sprSchBP_Sheet1.Cells[3, R].Value = withBlock1.NetProfLossSpecifiedBus;
                            {
                                // Each head of income present in this group becomes one detail row
                                // in dtBP_IncCredited, and the sum of the table then goes into row
                                // 4.
                                var withBlock2 = withBlock1.IncRecCredPLOthHeadDtls;
                                if (!Information.IsNothing(withBlock2.HouseProperty))
                                {
                                    System.Data.DataRow dr = this.dtBP_IncCredited.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    // Description is the Tag of the label cell at row 4, column 2,
                                    // which links these detail rows to that grid row. Every row in
                                    // this group carries the same Tag.
                                    dr["Description"] = this.sprSchBP_Sheet1.Cells[4, 2].Tag;
                                    dr["Col1"] = "House Property";
                                    dr["Col2"] = withBlock2.HouseProperty;
                                    dr["ITRType"] = "ITR-7";
                                    this.dtBP_IncCredited.Rows.Add(dr);
                                }
                                if (!Information.IsNothing(withBlock2.CapitalGains))
                                {
                                    System.Data.DataRow dr = this.dtBP_IncCredited.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    dr["Description"] = this.sprSchBP_Sheet1.Cells[4, 2].Tag;
                                    dr["Col1"] = "Capital Gains";
                                    dr["Col2"] = withBlock2.CapitalGains;
                                    dr["ITRType"] = "ITR-7";
                                    this.dtBP_IncCredited.Rows.Add(dr);
                                }
                                if (!Information.IsNothing(withBlock2.OtherSources))
                                {
                                    System.Data.DataRow dr = this.dtBP_IncCredited.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    dr["Description"] = this.sprSchBP_Sheet1.Cells[4, 2].Tag;
                                    dr["Col1"] = "Other Sources";
                                    dr["Col2"] = withBlock2.OtherSources;
                                    dr["ITRType"] = "ITR-7";
                                    this.dtBP_IncCredited.Rows.Add(dr);
                                }
                                if (!Information.IsNothing(withBlock2.Dividend))
                                {
                                    System.Data.DataRow dr = this.dtBP_IncCredited.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    dr["Description"] = this.sprSchBP_Sheet1.Cells[4, 2].Tag;
                                    dr["Col1"] = "Dividend";
                                    dr["Col2"] = withBlock2.Dividend;
                                    dr["ITRType"] = "ITR-7";
                                    this.dtBP_IncCredited.Rows.Add(dr);
                                }
                                if (!Information.IsNothing(withBlock2.OtherThanDividend))
                                {
                                    System.Data.DataRow dr = this.dtBP_IncCredited.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    dr["Description"] = this.sprSchBP_Sheet1.Cells[4, 2].Tag;
                                    dr["Col1"] = "OtherThan Dividend";
                                    dr["Col2"] = withBlock2.OtherThanDividend;
                                    dr["ITRType"] = "ITR-7";
                                    this.dtBP_IncCredited.Rows.Add(dr);
                                }
                                if (!Information.IsNothing(withBlock2.UnderSec115BBH))
                                {
                                    System.Data.DataRow dr = this.dtBP_IncCredited.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    dr["Description"] = this.sprSchBP_Sheet1.Cells[4, 2].Tag;
                                    // Col1 is fixed display text for each head; it is what the
                                    // detail rows show as the head's label.
                                    dr["Col1"] = "US 115BBH net of  Cost of Acquisition";
                                    dr["Col2"] = withBlock2.UnderSec115BBH;
                                    dr["ITRType"] = "ITR-7";
                                    this.dtBP_IncCredited.Rows.Add(dr);
                                }
                                // The loop counter is the form field i, not a local, so after the
                                // loop i is left equal to the table's row count.
                                this.i = 0;
                                // With an empty table, Count - 1 is -1, the loop body never runs,
                                // and row 4 receives 0.
                                int loopTo = checked(this.dtBP_IncCredited.Rows.Count - 1);
                                for (i = 0; i <= loopTo; i++)
                                    BusinessIncomePL += Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString());
                                // This table is not cleared in this method, so the total covers
                                // every row it holds at this point, including any rows present
                                // before the import.
                                this.sprSchBP_Sheet1.Cells[4, R].Value = BusinessIncomePL;
                            }
                            // Row 5 is copied directly; row 6 is not written here.
                            this.sprSchBP_Sheet1.Cells[5, R].Value = withBlock1.PLUs44sChapXIIG;
                            {
                                // When this section is null, rows 7 to 10 and dtBP_Exempt keep
                                // whatever they held before.
                                var withBlock3 = withBlock1.IncCredPL;
                                if (!Information.IsNothing(withBlock3))
                                {
                                    this.sprSchBP_Sheet1.Cells[7, R].Value = withBlock3.FirmShareInc;
                                    this.sprSchBP_Sheet1.Cells[8, R].Value = withBlock3.AOPBOISharInc;
                                    // The exempt table is cleared only inside this branch, so when
                                    // the section is present it is rebuilt from the return rather
                                    // than appended to.
                                    this.dtBP_Exempt.Clear();
                                    if (!Information.IsNothing(withBlock3.OtherExmptIncDtl))
                                    {
                                        {
                                            var withBlock4 = withBlock3.OtherExmptIncDtl;
                                            // When the detail object exists, its operating
                                            // dividend name and amount always form the first row,
                                            // followed by one row per listed revenue item in list
                                            // order.
                                            System.Data.DataRow dr = this.dtBP_Exempt.NewRow();
                                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                            dr["AY"] = TPITRMod1.strAY;
                                            // This group takes its Tag from column 3 of row 9,
                                            // whereas the income-credited and expense groups read
                                            // column 2 of their rows.
                                            dr["Description"] = this.sprSchBP_Sheet1.Cells[9, 3].Tag;
                                            dr["Col1"] = withBlock4.OperatingDividendName;
                                            dr["Col2"] = withBlock4.OperatingDividendAmt;
                                            dr["ITRType"] = "ITR-7";
                                            this.dtBP_Exempt.Rows.Add(dr);
                                            if (!Information.IsNothing(withBlock4.OtherExmptIncDtls))
                                            {
                                                // An empty or null list adds nothing beyond the
                                                // first row.
                                                foreach (var item in withBlock4.OtherExmptIncDtls)
                                                {
                                                    System.Data.DataRow dr1 = this.dtBP_Exempt.NewRow();
                                                    dr1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                                    dr1["AY"] = TPITRMod1.strAY;
                                                    dr1["Description"] = this.sprSchBP_Sheet1.Cells[9, 3].Tag;
                                                    dr1["Col1"] = item.OperatingRevenueName;
                                                    dr1["Col2"] = item.OperatingRevenueAmt;
                                                    dr1["ITRType"] = "ITR-7";
                                                    this.dtBP_Exempt.Rows.Add(dr1);
                                                }
                                            }
                                        }
                                    }
                                    // Rows 9 and 10 take the totals supplied in the return. They
                                    // are not recomputed from dtBP_Exempt, so they match the
                                    // detail rows only if the return's figures agree.
                                    this.sprSchBP_Sheet1.Cells[9, R].Value = withBlock3.OthExempInc;
                                    this.sprSchBP_Sheet1.Cells[10, R].Value = withBlock3.TotExempInc;
                                }
                            }
                            // Row 11 is copied as supplied, with no arithmetic on rows 1 to 10.
                            this.sprSchBP_Sheet1.Cells[11, R].Value = withBlock1.BalancePLOthThanSpecBus;
                            // The expense table is cleared and the running total reset whether or
                            // not any expense section exists. If both sections are null, the table
                            // ends up empty and row 12 gets 0.
                            this.dtBP_Expendebited.Clear();
                            BusinessIncomePL = 0d;
                            // Expenses debited for other heads arrive in two sections. Both feed
                            // the same table, the same row 12 Tag and the same running total.
                            if (!Information.IsNothing(withBlock1.ExpDebToPLOthHeads))
                            {
                                var withBlock5 = withBlock1.ExpDebToPLOthHeads;
                                if (!Information.IsNothing(withBlock5.HouseProperty))
                                {
                                    System.Data.DataRow dr = this.dtBP_Expendebited.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    dr["Description"] = this.sprSchBP_Sheet1.Cells[12, 2].Tag;
                                    dr["Col1"] = "House Property";
                                    dr["Col2"] = withBlock5.HouseProperty;
                                    dr["ITRType"] = "ITR-7";
                                    this.dtBP_Expendebited.Rows.Add(dr);
                                    // Unlike the income group, this total grows as each row is
                                    // added, by parsing the value straight from the return with
                                    // Conversion.Val.
                                    BusinessIncomePL += Conversion.Val((object)withBlock1.ExpDebToPLOthHeads.HouseProperty);
                                }
                                if (!Information.IsNothing(withBlock5.CapitalGains))
                                {
                                    System.Data.DataRow dr = this.dtBP_Expendebited.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    dr["Description"] = this.sprSchBP_Sheet1.Cells[12, 2].Tag;
                                    dr["Col1"] = "Capital Gains";
                                    dr["Col2"] = withBlock5.CapitalGains;
                                    dr["ITRType"] = "ITR-7";
                                    this.dtBP_Expendebited.Rows.Add(dr);
                                    BusinessIncomePL += Conversion.Val((object)withBlock1.ExpDebToPLOthHeads.CapitalGains);
                                }
                                if (!Information.IsNothing(withBlock5.OtherSources))
                                {
                                    System.Data.DataRow dr = this.dtBP_Expendebited.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    dr["Description"] = this.sprSchBP_Sheet1.Cells[12, 2].Tag;
                                    dr["Col1"] = "Other Sources";
                                    dr["Col2"] = withBlock5.OtherSources;
                                    dr["ITRType"] = "ITR-7";
                                    this.dtBP_Expendebited.Rows.Add(dr);
                                    BusinessIncomePL += Conversion.Val((object)withBlock1.ExpDebToPLOthHeads.OtherSources);
                                }
                            }
                            // This second section also carries a 115BBH head. For example,
                            // HouseProperty 500 in the first section and CapitalGains 200 here
                            // produce two table rows and 700 in row 12.
                            if (!Information.IsNothing(withBlock1.ExpDebToPLOthHeadsInc))
                            {
                                var withBlock6 = withBlock1.ExpDebToPLOthHeadsInc;
                                if (!Information.IsNothing(withBlock6.HouseProperty))
                                {
                                    System.Data.DataRow dr = this.dtBP_Expendebited.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    dr["Description"] = this.sprSchBP_Sheet1.Cells[12, 2].Tag;
                                    dr["Col1"] = "House Property";
                                    dr["Col2"] = withBlock6.HouseProperty;
                                    dr["ITRType"] = "ITR-7";
                                    this.dtBP_Expendebited.Rows.Add(dr);
                                    BusinessIncomePL += Conversion.Val((object)withBlock1.ExpDebToPLOthHeadsInc.HouseProperty);
                                }
                                if (!Information.IsNothing(withBlock6.CapitalGains))
                                {
                                    System.Data.DataRow dr = this.dtBP_Expendebited.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    dr["Description"] = this.sprSchBP_Sheet1.Cells[12, 2].Tag;
                                    dr["Col1"] = "Capital Gains";
                                    dr["Col2"] = withBlock6.CapitalGains;
                                    dr["ITRType"] = "ITR-7";
                                    this.dtBP_Expendebited.Rows.Add(dr);
                                    BusinessIncomePL += Conversion.Val((object)withBlock1.ExpDebToPLOthHeadsInc.CapitalGains);
                                }
                                if (!Information.IsNothing(withBlock6.OtherSources))
                                {
                                    System.Data.DataRow dr = this.dtBP_Expendebited.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    dr["Description"] = this.sprSchBP_Sheet1.Cells[12, 2].Tag;
                                    dr["Col1"] = "Other Sources";
                                    dr["Col2"] = withBlock6.OtherSources;
                                    dr["ITRType"] = "ITR-7";
                                    this.dtBP_Expendebited.Rows.Add(dr);
                                    BusinessIncomePL += Conversion.Val((object)withBlock1.ExpDebToPLOthHeadsInc.OtherSources);
                                }
                                if (!Information.IsNothing(withBlock6.UnderSec115BBH))
                                {
                                    System.Data.DataRow dr = this.dtBP_Expendebited.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    dr["Description"] = this.sprSchBP_Sheet1.Cells[12, 2].Tag;
                                    dr["Col1"] = "US 115BBH other than Cost of Acquisition";
                                    dr["Col2"] = withBlock6.UnderSec115BBH;
                                    dr["ITRType"] = "ITR-7";
                                    this.dtBP_Expendebited.Rows.Add(dr);
                                    BusinessIncomePL += Conversion.Val((object)withBlock1.ExpDebToPLOthHeadsInc.UnderSec115BBH);
                                }
                            }
                            // Sum of every expense row added above from both sections.
                            this.sprSchBP_Sheet1.Cells[12, R].Value = BusinessIncomePL;
                            // Row 13 takes the return's own total and does not use the sum just
                            // written to row 12.
                            this.sprSchBP_Sheet1.Cells[13, R].Value = withBlock1.TotExpDebPL;
                            this.sprSchBP_Sheet1.Cells[14, R].Value = withBlock1.AdjustedPLOthThanSpecBus;
                            this.sprSchBP_Sheet1.Cells[15, R].Value = withBlock1.DepreciationDebPLCosAct;
                            // Rows 17 to 19 read the nested depreciation object; row 16 is not
                            // written here.
                            this.sprSchBP_Sheet1.Cells[17, R].Value = withBlock1.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii;
                            this.sprSchBP_Sheet1.Cells[18, R].Value = withBlock1.DepreciationAllowITAct32.DepreciationAllowUs32_1_i;
                            this.sprSchBP_Sheet1.Cells[19, R].Value = withBlock1.DepreciationAllowITAct32.TotDeprAllowITAct;
                            // Rows 20 to 33 are copied in order, one return field per row, with no
                            // values combined.
                            this.sprSchBP_Sheet1.Cells[20, R].Value = withBlock1.AdjustPLAfterDeprOthSpecInc;
                            this.sprSchBP_Sheet1.Cells[21, R].Value = withBlock1.AmtDebPLDisallowUs36;
                            this.sprSchBP_Sheet1.Cells[22, R].Value = withBlock1.AmtDebPLDisallowUs37;
                            this.sprSchBP_Sheet1.Cells[23, R].Value = withBlock1.AmtDebPLDisallowUs40;
                            this.sprSchBP_Sheet1.Cells[24, R].Value = withBlock1.AmtDebPLDisallowUs40A;
                            this.sprSchBP_Sheet1.Cells[25, R].Value = withBlock1.AmtDebPLDisallowUs43B;
                            this.sprSchBP_Sheet1.Cells[26, R].Value = withBlock1.InterestDisAllowUs23SMEAct;
                            this.sprSchBP_Sheet1.Cells[27, R].Value = withBlock1.DeemIncUs41;
                            this.sprSchBP_Sheet1.Cells[28, R].Value = withBlock1.Total33ABto35ABB;
                            this.sprSchBP_Sheet1.Cells[29, R].Value = withBlock1.DeemIncUs43CA;
                            this.sprSchBP_Sheet1.Cells[30, R].Value = withBlock1.OthItemDisallowUs28To44DA;
                            this.sprSchBP_Sheet1.Cells[31, R].Value = withBlock1.AnyOthIncNotInclInExpDisallowPL;
                            this.sprSchBP_Sheet1.Cells[32, R].Value = withBlock1.TotAfterAddToPLDeprOthSpecInc;
                            this.sprSchBP_Sheet1.Cells[33, R].Value = withBlock1.DeductUs32_1_iii;
                            // Row 34 is not written. Deduction items start at row 35, and their
                            // total from the return lands in row 41.
                            this.sprSchBP_Sheet1.Cells[35, R].Value = withBlock1.Amt32AC;
                            this.sprSchBP_Sheet1.Cells[36, R].Value = withBlock1.DebPLUs35ExcessAmt;
                            this.sprSchBP_Sheet1.Cells[37, R].Value = withBlock1.AmtDisallUs40NowAllow;
                            this.sprSchBP_Sheet1.Cells[38, R].Value = withBlock1.AmtDisallUs43BNowAllow;
                            this.sprSchBP_Sheet1.Cells[39, R].Value = withBlock1.AnyOthAmtAllDeduct;
                            this.sprSchBP_Sheet1.Cells[40, R].Value = withBlock1.DecProfIncLossAccICDSAdj;
                            this.sprSchBP_Sheet1.Cells[41, R].Value = withBlock1.TotDeductionAmts;
                            this.sprSchBP_Sheet1.Cells[42, R].Value = withBlock1.PLAftAdjDedBusOthThanSpec;
                            // Rows 43 to 45 are not written. Only the 44AE figure and the
                            // deemed-profit total come from the nested object.
                            this.sprSchBP_Sheet1.Cells[46, R].Value = withBlock1.DeemedProfitBusUs.Section44AE;
                            this.sprSchBP_Sheet1.Cells[47, R].Value = withBlock1.DeemedProfitBusUs.TotDeemedProfitBusUs;
                            // Rows 48 and 49 close this part of the schedule with the two net
                            // figures as supplied.
                            this.sprSchBP_Sheet1.Cells[48, R].Value = withBlock1.NetPLAftAdjBusOthThanSpec;
                            this.sprSchBP_Sheet1.Cells[49, R].Value = withBlock1.NetPLBusOthThanSpec7A7B7C;
                            // Optional block for rows 51 to 54. It is read from CorpScheduleBP
                            // itself rather than the section above, and when it is null those
                            // cells keep their earlier values.
                            if (!Information.IsNothing(withBlock.CorpScheduleBP.SpecBusinessInc))
                            {
                                var withBlock7 = withBlock.CorpScheduleBP.SpecBusinessInc;
                                this.sprSchBP_Sheet1.Cells[51, R].Value = withBlock7.NetPLFrmSpecBus;
                                this.sprSchBP_Sheet1.Cells[52, R].Value = withBlock7.AdditionUs28to44DA;
                                this.sprSchBP_Sheet1.Cells[53, R].Value = withBlock7.DeductUs28to44DA;
                                this.sprSchBP_Sheet1.Cells[54, R].Value = withBlock7.AdjustedPLFrmSpecuBus;
                            }
                            // Optional block for rows 56 to 61, handled the same way as the block
                            // above.
                            if (!Information.IsNothing(withBlock.CorpScheduleBP.IncSpecifiedBusiness))
                            {
                                var withBlock8 = withBlock.CorpScheduleBP.IncSpecifiedBusiness;
                                this.sprSchBP_Sheet1.Cells[56, R].Value = withBlock8.NetPLFrmSpecifiedBus;
                                this.sprSchBP_Sheet1.Cells[57, R].Value = withBlock8.AddSec28to44DA;
                                this.sprSchBP_Sheet1.Cells[58, R].Value = withBlock8.DedSec28to44DAOTDedSec35AD;
                                this.sprSchBP_Sheet1.Cells[59, R].Value = withBlock8.ProfitLossSpecifiedBusiness;
                                this.sprSchBP_Sheet1.Cells[60, R].Value = withBlock8.DedSec35AD;
                                this.sprSchBP_Sheet1.Cells[61, R].Value = withBlock8.ProfitLossSpecifiedBusFinal;
                            }
                            // Row 63 is the last value written to the schedule sheet.
                            this.sprSchBP_Sheet1.Cells[63, R].Value = withBlock.CorpScheduleBP.IncChrgUnHdProftGain;
                        }
                        // This runs whenever CorpScheduleBP exists, even if BusinessIncOthThanSpec
                        // was null. Column 3 carries the loss figure in every row written here.
                        this.sprBPSetOff_Sheet1.Cells[3, 3].Value = withBlock.CorpScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss;
                        // Row 4 holds the speculative income line and row 5 the specified income
                        // line. Each is spread over column 2 (income under the head), column 3
                        // (loss set off) and column 4 (income after set-off).
                        this.sprBPSetOff_Sheet1.Cells[4, 2].Value = withBlock.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead;
                        this.sprBPSetOff_Sheet1.Cells[4, 3].Value = withBlock.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff;
                        this.sprBPSetOff_Sheet1.Cells[4, 4].Value = withBlock.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff;
                        this.sprBPSetOff_Sheet1.Cells[5, 2].Value = withBlock.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead;
                        this.sprBPSetOff_Sheet1.Cells[5, 3].Value = withBlock.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff;
                        this.sprBPSetOff_Sheet1.Cells[5, 4].Value = withBlock.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff;
                        // Rows 6 and 7 fill only column 3, with the total loss set off and the
                        // loss still remaining.
                        this.sprBPSetOff_Sheet1.Cells[6, 3].Value = withBlock.CorpScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus;
                        this.sprBPSetOff_Sheet1.Cells[7, 3].Value = withBlock.CorpScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus;
                    }
                }
            }
        }
    }
}
