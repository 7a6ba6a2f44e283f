/*
 * Copies the corporate business-income schedule from a parsed ITR-6 return object into this form's
 * controls. Each amount is read from a nested field, turned into a number and written to a fixed
 * row of sprSchBP_Sheet1 in one shared column. List-like parts of the input (dividend split, other
 * exempt income items) are not put in the sheet; they become rows appended to dtBP_IncCredited and
 * dtBP_Exempt. Those rows are stamped with the current assessee and year from TPITRMod1, which
 * must be set before the call. The set-off grid sprBPSetOff_Sheet1 and txtNetTotalFromBP are
 * filled next, and the sheet's change handler runs last so it sees every imported value.
 */
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System.Windows.Forms;
using System.Data;
using System.Linq;
using BriteRex.API21;
using ElvaTec;
using MySql.Data.MySqlClient;
using System.Xml.Serialization;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Only reads from ITR6, so the ref modifier changes nothing for the caller except that an
        /// assignable variable must be passed. ITR6.CorpScheduleBP and most of its nested objects
        /// are dereferenced without a null check, so they must be present in the input. Blocks that
        /// are guarded by Information.IsNothing may be absent.
        /// </summary>
        private void ImportScheduleBP(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Every amount in the first sheet goes into this one column. Changing it moves all
            // imported values together.
            short colIndex = 5;
            // Conversion.Val returns a Double that holds only the leading numeric part of its
            // argument: "1500" gives 1500, "1500abc" gives 1500, and text with no leading digits
            // gives 0. A malformed amount therefore becomes 0 rather than raising an error.
            sprSchBP_Sheet1.Cells[1, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL);
            sprSchBP_Sheet1.Cells[2, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus);
            sprSchBP_Sheet1.Cells[3, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.NetProfLossSpecifiedBus);
            // These lines read IncRecCredPLOthHeadDtls directly, and the guarded blocks below also
            // rely on it being non-null. Only its Dividend and OtherThanDividend members are
            // checked.
            sprSchBP_Sheet1.Cells[4, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty);
            sprSchBP_Sheet1.Cells[5, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains);
            sprSchBP_Sheet1.Cells[6, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources);
            // A row is added whenever the field is not Nothing, even if its value is zero. The
            // exempt-income block below adds a row only when the amount is also above zero.
            if (!Information.IsNothing(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend))
            {
                // NewRow gives a row with the table's schema that is not yet part of the table. It
                // only joins the table at Rows.Add, so every column is filled first. Rows are
                // appended, and this method never clears the table.
                DataRow drow = dtBP_IncCredited.NewRow();
                drow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                drow["AY"] = TPITRMod1.strAY;
                // The description is copied from the hidden Tag of cell row 7, column 4. This
                // links the detail row to that schedule line rather than to typed text.
                drow["Description"] = sprSchBP_Sheet1.Cells[7, 4].Tag;
                drow["Col1"] = "Dividend Income";
                // Col2 receives the raw field, not Conversion.Val of it. Whatever type the JSON
                // model uses is therefore passed unchanged into the DataTable column.
                drow["Col2"] = ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend;
                drow["ITRType"] = "ITR-6";
                dtBP_IncCredited.Rows.Add(drow);
            }

            // This is built the same way as the dividend row above. Only the Col1 label and the
            // source field differ, so the two rows can be told apart by Col1.
            if (!Information.IsNothing(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend))
            {
                DataRow drow = dtBP_IncCredited.NewRow();
                drow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                drow["AY"] = TPITRMod1.strAY;
                drow["Description"] = sprSchBP_Sheet1.Cells[7, 4].Tag;
                drow["Col1"] = "Other than Dividend Income";
                drow["Col2"] = ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend;
                drow["ITRType"] = "ITR-6";
                dtBP_IncCredited.Rows.Add(drow);
            }
            //'#Statement-25
            sprSchBP_Sheet1.Cells[7, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBF);
            sprSchBP_Sheet1.Cells[8, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBG);
            sprSchBP_Sheet1.Cells[9, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBH);
            sprSchBP_Sheet1.Cells[19, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIGOthrUs115B);

           // '#Part C- Computation of Total Income
            sprSchBP_Sheet1.Cells[10, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AE).ToString();
            sprSchBP_Sheet1.Cells[11, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44B).ToString();
            sprSchBP_Sheet1.Cells[13, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BB).ToString();
            sprSchBP_Sheet1.Cells[13, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBA).ToString();
            sprSchBP_Sheet1.Cells[14, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBA).ToString();
            // The sheet rows do not follow the input order. The 44BBC amount goes to row 126, near
            // the bottom of the sheet, rather than beside the other 44B-series rows.
            sprSchBP_Sheet1.Cells[126, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBC).ToString();
            sprSchBP_Sheet1.Cells[15, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44D).ToString();
            sprSchBP_Sheet1.Cells[16, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44DA).ToString();
            sprSchBP_Sheet1.Cells[17, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitChapterXIIG).ToString();
            sprSchBP_Sheet1.Cells[18, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.FirstSchITActOthr115B).ToString();
            // This switches back to Value, which stores the Double directly without a round trip
            // through text.
            sprSchBP_Sheet1.Cells[20, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIGUs115B);
            // The total for activities covered by rules 7 to 8 goes to row 26, after the breakdown
            // rows 21 to 25 that the next group fills.
            sprSchBP_Sheet1.Cells[26, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.TotalProfitFrmActCvrd);

           // '#Part D- Computation of Business Income chargeable to Income Tax
            sprSchBP_Sheet1.Cells[21, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7).ToString();
            sprSchBP_Sheet1.Cells[22, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7A).ToString();
            sprSchBP_Sheet1.Cells[23, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1).ToString();
            sprSchBP_Sheet1.Cells[24, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1A).ToString();
            sprSchBP_Sheet1.Cells[25, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule8).ToString();

           
           
            //'#Part E- Computation of Exempt Income
            sprSchBP_Sheet1.Cells[28, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc);
            sprSchBP_Sheet1.Cells[29, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc);
            // The whole exempt-income detail block is optional. When it is absent, no exempt rows
            // are added, but rows 30 and 31 are still filled from IncCredPL below.
            if (!Information.IsNothing(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl))
            {
                // A row is made only when the amount exists and is positive. For example, "2500"
                // adds a row, while "0", "-10" or a non-numeric string (Val gives 0) are skipped.
                if (!Information.IsNothing(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) && Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) > 0)
                {
                    DataRow drow = dtBP_Exempt.NewRow();
                    drow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    drow["AY"] = TPITRMod1.strAY;
                    // The operating-dividend row takes its description from the Tag of row 31,
                    // column 3. The item loop below uses row 28, column 3, so the two kinds of
                    // exempt rows carry different descriptions.
                    drow["Description"] = sprSchBP_Sheet1.Cells[31, 3].Tag;
                    // Name and amount come from two separate fields of the same detail object. The
                    // amount is stored raw here, but it is passed through Val in the loop below.
                    drow["Col1"] = ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName;
                    drow["Col2"] = ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt;
                    drow["ITRType"] = "ITR-6";
                    dtBP_Exempt.Rows.Add(drow);
                }

                if (!Information.IsNothing(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls))
                {
                    // The loop adds one DataTable row for each list entry, in list order. An empty
                    // list adds nothing. No entry is filtered by amount here, so zero amounts are
                    // kept.
                    foreach (ITR6_25MainJson.ITRJSon.IncCredPLJSon.OtherExmptIncDtlJson.OtherExmptIncDtlsJSon OEIDtl in ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls)
                    {
                        DataRow drow = dtBP_Exempt.NewRow();
                        drow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        drow["AY"] = TPITRMod1.strAY;
                        drow["Description"] = sprSchBP_Sheet1.Cells[28, 3].Tag;
                        drow["Col1"] = OEIDtl.OperatingRevenueName;
                        // Val gives the column a Double, so a missing or non-numeric amount is
                        // stored as 0 rather than left empty.
                        drow["Col2"] = Conversion.Val(OEIDtl.OperatingRevenueAmt);
                        drow["ITRType"] = "ITR-6";
                        dtBP_Exempt.Rows.Add(drow);
                    }
                }
            }

            //'#Total Exempted Income 
            sprSchBP_Sheet1.Cells[30, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc);
            sprSchBP_Sheet1.Cells[31, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempInc);

            // This is the balance after the income and exempt items above, copied as given. None
            // of these lines add or subtract anything.
            sprSchBP_Sheet1.Cells[32, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus);
            // ExpDebToPLOthHeadDtls is read without a check and must be present. It holds the
            // expenses counterpart of the income block read at the top.
            sprSchBP_Sheet1.Cells[33, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.HouseProperty);
            sprSchBP_Sheet1.Cells[34, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.CapitalGains);

            sprSchBP_Sheet1.Cells[35, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.OtherSources);
            //'#Statement-25
            sprSchBP_Sheet1.Cells[36, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBF);
            sprSchBP_Sheet1.Cells[37, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBG);
            sprSchBP_Sheet1.Cells[38, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBG);
            //'2019-20   allocate text based on index not position
            sprSchBP_Sheet1.Cells[39, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptInc);
            sprSchBP_Sheet1.Cells[40, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptIncDisAllwUs14A);
            sprSchBP_Sheet1.Cells[41, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.TotExpDebPL);

            sprSchBP_Sheet1.Cells[42, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus);
            sprSchBP_Sheet1.Cells[43, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct);
            // The two depreciation figures fill rows 45 and 46 in reverse clause order, with the
            // total in row 47. Row 44 is left untouched by this method.
            sprSchBP_Sheet1.Cells[45, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii);
            sprSchBP_Sheet1.Cells[46, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_i);
            sprSchBP_Sheet1.Cells[47, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct);

            sprSchBP_Sheet1.Cells[48, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc);
            // Disallowance amounts fill consecutive rows 49 to 54, one field per row in the order
            // read.
            sprSchBP_Sheet1.Cells[49, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36);
            sprSchBP_Sheet1.Cells[50, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37);
            sprSchBP_Sheet1.Cells[51, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40);
            sprSchBP_Sheet1.Cells[52, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A);
            sprSchBP_Sheet1.Cells[53, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B);
            sprSchBP_Sheet1.Cells[54, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct);
            // The deemed-income rows run from 55 to 68. One field is mapped to row 68 out of
            // sequence, so row numbers here cannot be inferred from the field order.
            sprSchBP_Sheet1.Cells[55, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs41);
            sprSchBP_Sheet1.Cells[68, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs3380HHD80IA);
            sprSchBP_Sheet1.Cells[56, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AC);
            sprSchBP_Sheet1.Cells[57, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AD);
            sprSchBP_Sheet1.Cells[58, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33AB);
            sprSchBP_Sheet1.Cells[59, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33ABA);
            sprSchBP_Sheet1.Cells[60, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABA);
            sprSchBP_Sheet1.Cells[61, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABB);
            sprSchBP_Sheet1.Cells[62, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35AC);
            sprSchBP_Sheet1.Cells[63, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs40A3A);
            sprSchBP_Sheet1.Cells[64, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35AC);
            sprSchBP_Sheet1.Cells[65, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs72A);
            sprSchBP_Sheet1.Cells[66, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs80HHD);
            sprSchBP_Sheet1.Cells[67, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs80IA);
            sprSchBP_Sheet1.Cells[68, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA);

            //'#Schs 2019-20
            sprSchBP_Sheet1.Cells[70, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DA);
            sprSchBP_Sheet1.Cells[76, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL);
            //'Statement No. 13
            sprSchBP_Sheet1.Cells[71, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.SalaryExpDisallowPL);
            sprSchBP_Sheet1.Cells[72, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.BonusExpDisallowPL);
            sprSchBP_Sheet1.Cells[73, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.CommissionExpDisallowPL);
            sprSchBP_Sheet1.Cells[74, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.InterestExpDisallowPL);
            sprSchBP_Sheet1.Cells[75, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.OthersExpDisallowPL);

            // The ICDS adjustment and the total after additions fill rows 77 and 78. Row 80 is
            // skipped between the section 32(1)(iii) deduction and the 32AC amount.
            sprSchBP_Sheet1.Cells[77, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncProfDecLossAccICDSAdj);
            sprSchBP_Sheet1.Cells[78, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.TotAfterAddToPLDeprOthSpecInc);
            sprSchBP_Sheet1.Cells[79, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii);
            sprSchBP_Sheet1.Cells[81, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.Amt32AC);

            //'2019-20    allocate text based on index not position
            sprSchBP_Sheet1.Cells[82, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt);
            // These rows hold amounts disallowed earlier under sections 40 and 43B that are
            // allowed now. They are copied as single figures, not itemised.
            sprSchBP_Sheet1.Cells[83, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow);
            sprSchBP_Sheet1.Cells[84, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow);
            sprSchBP_Sheet1.Cells[85, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct);
            sprSchBP_Sheet1.Cells[86, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj);
            sprSchBP_Sheet1.Cells[87, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts);

            // This is profit after adjustments for business other than speculative or specified
            // business. It is the input's own figure and is not derived from the rows above.
            sprSchBP_Sheet1.Cells[88, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec);

            // Presumptive-profit amounts by section fill rows 90 to 98, with the 44BBC amount
            // moved to row 127. The total goes to row 99.
            sprSchBP_Sheet1.Cells[90, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AE);
            sprSchBP_Sheet1.Cells[91, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44B);
            sprSchBP_Sheet1.Cells[92, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BB);
            sprSchBP_Sheet1.Cells[93, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBA);
            sprSchBP_Sheet1.Cells[94, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBB);

            sprSchBP_Sheet1.Cells[95, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44D);
            sprSchBP_Sheet1.Cells[96, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44DA);
            sprSchBP_Sheet1.Cells[97, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.ChapterXIIG);
            sprSchBP_Sheet1.Cells[127, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBC);
            sprSchBP_Sheet1.Cells[98, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.FirstSchTActOther);
            sprSchBP_Sheet1.Cells[99, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.TotDeemedProfitBusUs);

            // These are written as text again. Row 107 receives the rule 7A/7B/7C net figure
            // between the assignments to rows 100 and 101, so the order of these lines does not
            // match the row order.
            sprSchBP_Sheet1.Cells[100, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec).ToString();
            sprSchBP_Sheet1.Cells[107, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C).ToString();
            sprSchBP_Sheet1.Cells[101, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ChrgblIncUndrRule7).ToString();
            sprSchBP_Sheet1.Cells[102, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7A).ToString();
            sprSchBP_Sheet1.Cells[103, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1).ToString();
            sprSchBP_Sheet1.Cells[104, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1A).ToString();
            sprSchBP_Sheet1.Cells[105, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule8).ToString();
            sprSchBP_Sheet1.Cells[106, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncomeOtherThanRule).ToString();
            sprSchBP_Sheet1.Cells[108, colIndex].Text = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.BalIncDeemedFrmAgri).ToString();

              //'#Specified Business-43AD-Item 26
            sprSchBP_Sheet1.Cells[110, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.SpecBusinessInc.NetPLFrmSpecBus);
            sprSchBP_Sheet1.Cells[111, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.SpecBusinessInc.AdditionUs28to44DA);
            sprSchBP_Sheet1.Cells[112, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.SpecBusinessInc.DeductUs28to44DA);
            sprSchBP_Sheet1.Cells[113, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus);

               //'Part E- Income from Specified Businesses under Section 35AD
            sprSchBP_Sheet1.Cells[115, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness.NetPLFrmSpecifiedBus);
            sprSchBP_Sheet1.Cells[116, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness.AddSec28to44DA);
            sprSchBP_Sheet1.Cells[117, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness.DedSec28to44DAOTDedSec35AD);
            sprSchBP_Sheet1.Cells[118, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusiness);
            sprSchBP_Sheet1.Cells[119, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness.DedSec35AD1);
            sprSchBP_Sheet1.Cells[120, colIndex].Value = Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusFinal);
            // When the list is absent, row 121 is left as it was before the call.
            if (!Information.IsNothing(ITR6.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls))
            {
                // Every entry writes to the same cell, row 121. After the loop the cell holds only
                // the last entry's DedUs35ADSubSec5 text. For example, a list of two entries
                // leaves the second entry's value.
                foreach (var dedUs35ADSubSec5Dtl in ITR6.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls)
                    sprSchBP_Sheet1.Cells[121, colIndex].Text = dedUs35ADSubSec5Dtl.DedUs35ADSubSec5;
            }

            // Conversions.ToString formats the value as text for the text box. This is the only
            // figure in the method that goes to a plain control instead of a sheet cell.
            txtNetTotalFromBP.Text = Conversions.ToString(ITR6.CorpScheduleBP.IncChrgUnHdProftGain);
            // In the set-off grid, column 2 holds income under that head for the year, column 3
            // the business loss set off, and column 4 the income after set-off. Row 3 fills only
            // column 3.
            sprBPSetOff_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss);
            // Each income kind has its own row: speculative is row 4, specified row 5, the 115B
            // profits row 6 and the rule 10TIA foreign company income row 7. All three figures in
            // a row are copied as given. Nothing checks that column 4 equals column 2 minus column
            // 3, for example 50000 minus 20000 giving 30000.
            sprBPSetOff_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead);
            sprBPSetOff_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff);
            sprBPSetOff_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff);

            sprBPSetOff_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead);
            sprBPSetOff_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff);
            sprBPSetOff_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff);
            //  '2019-20 statement-08
            sprBPSetOff_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.ProfGainUs115B.IncOfCurYrUnderThatHead);
            sprBPSetOff_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.ProfGainUs115B.BusLossSetoff);
            sprBPSetOff_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.ProfGainUs115B.IncOfCurYrAfterSetOff);
            //'2019-20  statement 9
            if (!Information.IsNothing(ITR6.CorpScheduleBP.BusSetoffCurrYr.IncmForeignCompRule10TIA))
            {
                sprBPSetOff_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.IncmForeignCompRule10TIA.IncOfCurYrUnderThatHead);
                sprBPSetOff_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.IncmForeignCompRule10TIA.BusLossSetoff);
                sprBPSetOff_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.IncmForeignCompRule10TIA.IncOfCurYrAfterSetOff);
            }
            //'Data Entered
            sprBPSetOff_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus);
            sprBPSetOff_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus);

            // The sheet's change handler is called directly, with null for both sender and event
            // arguments, only after every cell and table row above has been written. Whatever that
            // handler derives from the sheet is therefore based on the complete imported data.
            sprSchBP_Change(null, null);
        }
    }
}
