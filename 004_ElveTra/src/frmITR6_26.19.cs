/*
 * Fills one column of the sprOI_Sheet1 grid from the PARTA_OI block of an ITR6 object. Every write
 * goes to the column whose index is held in RowValue, with a fixed row for each field. The method
 * only reads the object it receives by reference and changes nothing in it. Coded flags become
 * words, and most amounts pass through Val and are written as text. The AmtDisallUs40 group and
 * ScheduleTPSAFlg are instead stored in the cells' Value as they are. When PARTA_OI is null
 * nothing is written, and when either of two optional groups is null its rows keep whatever they
 * held before.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;


namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Precondition: once PARTA_OI is present, all of these must be non-null, because they are
        /// read without checks: NoCredToPLAmt, AmtDisallUs36, AmtDisallUs37, AmtDisallUs40,
        /// AmtDisallUs40A, AmtDisallUs43BPyNowAll and AmtDisall43B with their AmtUs43B members, and
        /// AmtExciseCustomsVATOutstanding with its ExciseCustomsVAT. Only MethodOfValClgStk and
        /// NoOfEmployeesEmployed are tested before use.
        /// </summary>
        private void ImportPartA_OI(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Despite its name, RowValue is the second index of every Cells call below. All fields
            // therefore land in one column while the first index steps through rows 0 to 112, and
            // changing this value moves the whole import to another column.
            int RowValue = 4;
            // Information.IsNothing guards the whole import, so a return without PARTA_OI leaves
            // the sheet exactly as it was, including any values from an earlier import.
            if ((!Information.IsNothing(ITR6.PARTA_OI)))
            {
                // Operators.CompareString with false does a binary compare, so only the exact
                // upper-case code MERC maps to Mercantile. Any other code, a lower-case merc, or a
                // null (compared as an empty string) falls through to Cash.
                if ((Operators.CompareString(ITR6.PARTA_OI.MethodOfAcct, "MERC", false) == 0))
                {
                    sprOI_Sheet1.Cells[0, RowValue].Text = "Mercantile";
                }
                else
                {
                    sprOI_Sheet1.Cells[0, RowValue].Text = "Cash";
                }
                // The same exact-match rule applies to this flag: Y gives Yes, while N, y, empty
                // or null all give No, so this cell is always overwritten with one of the two
                // words.
                if ((Operators.CompareString(ITR6.PARTA_OI.ChangeInAcctMethFlg, "Y", false) == 0))
                {
                    sprOI_Sheet1.Cells[1, RowValue].Text = "Yes";
                }
                else
                {
                    sprOI_Sheet1.Cells[1, RowValue].Text = "No";
                }
                // Val takes the leading number of the value's text and Conversions.ToString prints
                // the resulting Double. For example, 2500 becomes "2500", "1,200" stops at the
                // comma and becomes "1", and text with no leading digits becomes "0". This pattern
                // repeats for every amount written through Text.
                sprOI_Sheet1.Cells[2, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.ProfDeviatDueAcctMeth));
                sprOI_Sheet1.Cells[3, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DecProOrIncLossUs145_2));
                // The closing stock group is optional: when it is null, rows 5 to 9 are skipped
                // and keep their previous contents rather than being cleared.
                if ((!Information.IsNothing(ITR6.PARTA_OI.MethodOfValClgStk)))
                {
                    sprOI_Sheet1.Cells[5, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.MethodOfValClgStk.ValRawMaterial));
                    sprOI_Sheet1.Cells[6, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.MethodOfValClgStk.ValFinishedGoods));
                    // The stock valuation change flag follows the same mapping as row 1: exactly Y
                    // gives Yes, anything else gives No.
                    if ((Operators.CompareString(ITR6.PARTA_OI.MethodOfValClgStk.ChngStockValMetFlg, "Y", false) == 0))
                    {
                        sprOI_Sheet1.Cells[7, RowValue].Text = "Yes";
                    }
                    else
                    {
                        sprOI_Sheet1.Cells[7, RowValue].Text = "No";
                    }
                    sprOI_Sheet1.Cells[8, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.MethodOfValClgStk.EffectOnPL));
                    sprOI_Sheet1.Cells[9, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.MethodOfValClgStk.DecProOrIncLossUs145_A));
                }
                // Row 10 is not written here, and neither is row 4 above. Each later group also
                // begins after one untouched row (17, 37, 41, 53, 65, 72, 83, 94), so inserting a
                // field means shifting every row index after it.
                sprOI_Sheet1.Cells[11, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.Section28Items));
                sprOI_Sheet1.Cells[12, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.ProformaCreditsDue));
                sprOI_Sheet1.Cells[13, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.PrevYrEscalClaim));
                sprOI_Sheet1.Cells[14, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.OthItemInc));
                sprOI_Sheet1.Cells[15, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.CapReceipt));
                sprOI_Sheet1.Cells[16, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.TotNoCredToPLAmt));
                // Rows 18 to 36 take the AmtDisallUs36 members in order and end with its own total
                // at row 36. That total is copied from the input, not recomputed from rows 18 to
                // 35, and the same holds for the totals in rows 16, 52, 63, 71, 82, 93 and 103.
                sprOI_Sheet1.Cells[18, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.StkInsurPrem));
                sprOI_Sheet1.Cells[19, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.EmpHealthInsurPrem));
                sprOI_Sheet1.Cells[20, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.EmpBonusCommSum));
                sprOI_Sheet1.Cells[21, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.IntOnBorrCap));
                sprOI_Sheet1.Cells[22, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.ZeroCoupBondDisc));
                sprOI_Sheet1.Cells[23, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.RecogPFContribAmt));
                sprOI_Sheet1.Cells[24, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.AppSuperAnnFundAmt));
                sprOI_Sheet1.Cells[25, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.PensionSchemeSec80CCD));
                sprOI_Sheet1.Cells[26, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.AppGratFundAmt));
                sprOI_Sheet1.Cells[27, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.OthFundAmt));
                sprOI_Sheet1.Cells[28, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.EmpContributionCredits));
                sprOI_Sheet1.Cells[29, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.BadDebtDoubtAmt));
                sprOI_Sheet1.Cells[30, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.BadDebtDoubtProvn));
                sprOI_Sheet1.Cells[31, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.SpecResrvTranfr));
                sprOI_Sheet1.Cells[32, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.FamPlanPromoExp));
                sprOI_Sheet1.Cells[33, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.SecuritiesPaidAmt));
                sprOI_Sheet1.Cells[34, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.MrktLossOthExpLossICDS));
                sprOI_Sheet1.Cells[35, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.AnyOthDisallowance));
                sprOI_Sheet1.Cells[36, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.TotAmtDisallUs36));
                // Employee counts are the second optional group: a null NoOfEmployeesEmployed
                // leaves rows 38 to 40 unchanged. The Total in row 40 is copied as given, not
                // summed from rows 38 and 39.
                if ((!Information.IsNothing(ITR6.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed)))
                {
                    sprOI_Sheet1.Cells[38, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.DeployedInIndia));
                    sprOI_Sheet1.Cells[39, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.DeployedOutSideIndia));
                    sprOI_Sheet1.Cells[40, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.Total));
                }
                // AmtDisallUs37 fills rows 42 to 52 the same way, with its total in row 52 taken
                // as given.
                sprOI_Sheet1.Cells[42, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.CapitalNatureExp));
                sprOI_Sheet1.Cells[43, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.PersonalExp));
                sprOI_Sheet1.Cells[44, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.BusOrProfessnExp));
                sprOI_Sheet1.Cells[45, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.PoliticPartyExp));
                sprOI_Sheet1.Cells[46, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.LawVoilatPenalExp));
                sprOI_Sheet1.Cells[47, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.OthPenalFineExp));
                sprOI_Sheet1.Cells[48, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.OffenceExp));
                sprOI_Sheet1.Cells[49, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.SocialRespCSR));
                sprOI_Sheet1.Cells[50, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.ContigentLiability));
                sprOI_Sheet1.Cells[51, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.OthAmtNotAllowUs37));
                sprOI_Sheet1.Cells[52, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.TotAmtDisallUs37));
                // Rows 54 to 64 take the AmtDisallUs40 members through Value instead of Text and
                // skip Val. Each member is stored as it is, without the leading-number parsing
                // used elsewhere, so an input such as "1,200" is not cut to 1 here.
                sprOI_Sheet1.Cells[54, RowValue].Value = ITR6.PARTA_OI.AmtDisallUs40.NonCompChapXVIIBAmt;
                sprOI_Sheet1.Cells[55, RowValue].Value = ITR6.PARTA_OI.AmtDisallUs40.NonComp40aiaChapXVIIBAmt;
                sprOI_Sheet1.Cells[56, RowValue].Value = ITR6.PARTA_OI.AmtDisallUs40.NonComp40aibChapXVIIBAmt;
                sprOI_Sheet1.Cells[57, RowValue].Value = ITR6.PARTA_OI.AmtDisallUs40.NonComp40aiiiChapXVIIBAmt;
                sprOI_Sheet1.Cells[58, RowValue].Value = ITR6.PARTA_OI.AmtDisallUs40.TaxAmtOnProfits;
                sprOI_Sheet1.Cells[59, RowValue].Value = ITR6.PARTA_OI.AmtDisallUs40.WTAmt;
                sprOI_Sheet1.Cells[60, RowValue].Value = ITR6.PARTA_OI.AmtDisallUs40.RolyatyOrServiceFee;
                sprOI_Sheet1.Cells[61, RowValue].Value = ITR6.PARTA_OI.AmtDisallUs40.IntSalBonPartner;
                sprOI_Sheet1.Cells[62, RowValue].Value = ITR6.PARTA_OI.AmtDisallUs40.AnyOthDisallowance;
                sprOI_Sheet1.Cells[63, RowValue].Value = ITR6.PARTA_OI.AmtDisallUs40.TotAmtDisallUs40;
                sprOI_Sheet1.Cells[64, RowValue].Value = ITR6.PARTA_OI.AmtDisallUs40.AnyAmtOfSec40AllowPrevYr;
                // AmtDisallUs40A returns to Val and Text, filling rows 66 to 71.
                sprOI_Sheet1.Cells[66, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.AmtPaidUs40A2b));
                sprOI_Sheet1.Cells[67, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.AmtGT20kCash));
                sprOI_Sheet1.Cells[68, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.ProvPmtGrat));
                sprOI_Sheet1.Cells[69, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.ContToSetupTrust));
                sprOI_Sheet1.Cells[70, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.AnyOthDisallowance));
                sprOI_Sheet1.Cells[71, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.TotAmtDisallUs40A));
                // Two groups share one shape. AmtDisallUs43BPyNowAll.AmtUs43B fills rows 73 to 82
                // and AmtDisall43B.AmtUs43B fills rows 84 to 93, with the same members in the same
                // order, so each member sits 11 rows lower in the second block.
                sprOI_Sheet1.Cells[73, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TaxDutyCesAmt));
                sprOI_Sheet1.Cells[74, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.ContToEmpPFSFGF));
                sprOI_Sheet1.Cells[75, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.EmpBonusComm));
                sprOI_Sheet1.Cells[76, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFI));
                sprOI_Sheet1.Cells[77, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.SumPayaleLoanBrToFinComp));
                sprOI_Sheet1.Cells[78, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFISchBank));
                sprOI_Sheet1.Cells[79, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.LeaveEncashPayable));
                sprOI_Sheet1.Cells[80, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.RailwayAsstsPyble));
                sprOI_Sheet1.Cells[81, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.MSEPayable));
                sprOI_Sheet1.Cells[82, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TotAmtUs43b));
                // Second AmtUs43B block: keep its member order aligned with rows 73 to 82 whenever
                // either block changes.
                sprOI_Sheet1.Cells[84, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.TaxDutyCesAmt));
                sprOI_Sheet1.Cells[85, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.ContToEmpPFSFGF));
                sprOI_Sheet1.Cells[86, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.EmpBonusComm));
                sprOI_Sheet1.Cells[87, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFI));
                sprOI_Sheet1.Cells[88, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.SumPayaleLoanBrToFinComp));
                sprOI_Sheet1.Cells[89, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFISchBank));
                sprOI_Sheet1.Cells[90, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.LeaveEncashPayable));
                sprOI_Sheet1.Cells[91, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.RailwayAsstsPyble));
                sprOI_Sheet1.Cells[92, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.MSEPayable));
                sprOI_Sheet1.Cells[93, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.TotAmtUs43b));
                // Excise, service tax, VAT and GST amounts fill rows 95 to 103, with the
                // ExciseCustomsVAT total copied into row 103.
                sprOI_Sheet1.Cells[95, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionExciseDuty));
                sprOI_Sheet1.Cells[96, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.ServiceTax));
                sprOI_Sheet1.Cells[97, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.VATorSaleTax));
                sprOI_Sheet1.Cells[98, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.CentralGoodServiceTax));
                sprOI_Sheet1.Cells[99, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.StateGoodServiceTax));
                sprOI_Sheet1.Cells[100, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.IntegratedGoodServiceTax));
                sprOI_Sheet1.Cells[101, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionTerrGoodServiceTax));
                sprOI_Sheet1.Cells[102, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.OthDutyTaxCess));
                sprOI_Sheet1.Cells[103, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.TotExciseCustomsVAT));
                // From row 104 the fields come directly from PARTA_OI, with no enclosing group and
                // no skipped row, running through row 112.
                sprOI_Sheet1.Cells[104, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DeemedProfUs33ABs));
                sprOI_Sheet1.Cells[105, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DeemedProfUs33AB));
                sprOI_Sheet1.Cells[106, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DeemedProfUs33ABA));
                sprOI_Sheet1.Cells[107, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DeemedProfUs33AC));
                sprOI_Sheet1.Cells[108, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.ProfTaxAmtUs41));
                sprOI_Sheet1.Cells[109, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.PriorAmtIncCrDrPL));
                sprOI_Sheet1.Cells[110, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmountOfExpDisAllwUs14A));
                // Unlike the Y flags in rows 1 and 7, ScheduleTPSAFlg is placed in Value
                // unconverted, so the cell holds the raw flag rather than Yes or No.
                sprOI_Sheet1.Cells[111, RowValue].Value = ITR6.PARTA_OI.ScheduleTPSAFlg;
                // This is the last field written, and row 112 is the highest row this method
                // touches.
                sprOI_Sheet1.Cells[112, RowValue].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.InterestDisAllowUs23SMEAct));
            }
        }
    }
}
