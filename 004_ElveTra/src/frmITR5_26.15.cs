/*
 * Fills column 4 of the sprOI_Sheet1 grid from the PARTA_OI section of an ITR5 JSON object, one
 * field per row. ImportPartA_OI reads the object and never writes back to it, setting each target
 * cell in a fixed row order from 0 to 113. Coded values become display words, such as MERC to
 * Mercantile and Y to Yes. Amounts and counts pass through Conversion.Val, so each numeric cell
 * holds the text of a Double rather than the raw input. The Microsoft.VisualBasic import supplies
 * Conversion.Val and Information.IsNothing.
 */
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// ITR5 arrives by ref but is only read, so the caller's reference is left as it was. The
        /// row numbers are fixed positions on the sheet. Rows 4, 10, 17, 38, 42, 53, 65, 71, 73, 84
        /// and 95 are never written here and keep whatever they held. Any change to the sheet
        /// layout must be matched by shifting these indexes.
        /// </summary>
        private void ImportPartA_OI(ref BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json ITR5)
        {
            // Despite its name, jRow is the second index of Cells and stays 4 throughout. Every
            // value therefore lands in the same column while the first index walks down the rows.
            short jRow = 4;
            // The comparison is exact and case-sensitive: only "MERC" gives Mercantile, while
            // "merc", an empty string or any other code falls through to Cash.
            if (ITR5.PARTA_OI.MethodOfAcct == "MERC")
            {
                sprOI_Sheet1.Cells[0, jRow].Text = "Mercantile";
            }
            else
            {
                sprOI_Sheet1.Cells[0, jRow].Text = "Cash";
            }

            // Same pattern as the accounting method: only an exact "Y" shows Yes, and every other
            // value, "y" included, shows No.
            if (ITR5.PARTA_OI.ChangeInAcctMethFlg == "Y")
            {
                sprOI_Sheet1.Cells[1, jRow].Text = "Yes";
            }
            else
            {
                sprOI_Sheet1.Cells[1, jRow].Text = "No";
            }

            // Conversion.Val reads the leading numeric part and returns a Double. So "1500" shows
            // as 1500, "12.50" as 12.5, "1,500" stops at the comma and shows 1, and text with no
            // leading digits shows 0. The Double is then formatted with the current culture, so
            // the separator on screen may differ from the period Val expects.
            sprOI_Sheet1.Cells[2, jRow].Text = Conversion.Val(ITR5.PARTA_OI.ProfDeviatDueAcctMeth).ToString();
            sprOI_Sheet1.Cells[3, jRow].Text = Conversion.Val(ITR5.PARTA_OI.DecProOrIncLossUs145_2).ToString();
            // The stock valuation group is the only nested object tested for absence. When it is
            // missing, rows 5 to 9 are skipped and keep their earlier text rather than being
            // cleared.
            if (!Information.IsNothing(ITR5.PARTA_OI.MethodOfValClgStk))
            {
                sprOI_Sheet1.Cells[5, jRow].Text = Conversion.Val(ITR5.PARTA_OI.MethodOfValClgStk.ValRawMaterial).ToString();
                sprOI_Sheet1.Cells[6, jRow].Text = Conversion.Val(ITR5.PARTA_OI.MethodOfValClgStk.ValFinishedGoods).ToString();
                // Same exact "Y" test as above, applied to the stock valuation change flag.
                if (ITR5.PARTA_OI.MethodOfValClgStk.ChngStockValMetFlg == "Y")
                {
                    sprOI_Sheet1.Cells[7, jRow].Text = "Yes";
                }
                else
                {
                    sprOI_Sheet1.Cells[7, jRow].Text = "No";
                }

                sprOI_Sheet1.Cells[8, jRow].Text = Conversion.Val(ITR5.PARTA_OI.MethodOfValClgStk.EffectOnPL).ToString();
                sprOI_Sheet1.Cells[9, jRow].Text = Conversion.Val(ITR5.PARTA_OI.MethodOfValClgStk.DecProOrIncLossUs145_A).ToString();
            }

            // Unlike the stock valuation group, NoCredToPLAmt and every nested group read below
            // are dereferenced without a presence test, so the import expects the JSON to carry
            // them. Totals such as row 16 are copied as given, not summed from the rows above.
            sprOI_Sheet1.Cells[11, jRow].Text = Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.Section28Items).ToString();
            sprOI_Sheet1.Cells[12, jRow].Text = Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.ProformaCreditsDue).ToString();
            sprOI_Sheet1.Cells[13, jRow].Text = Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.PrevYrEscalClaim).ToString();
            sprOI_Sheet1.Cells[14, jRow].Text = Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.OthItemInc).ToString();
            sprOI_Sheet1.Cells[15, jRow].Text = Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.CapReceipt).ToString();
            sprOI_Sheet1.Cells[16, jRow].Text = Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.TotNoCredToPLAmt).ToString();
            // Rows 18 to 37 take the AmtDisallUs36 items, ending with that group's own total; row
            // 38 is left alone before the employee counts.
            sprOI_Sheet1.Cells[18, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.StkInsurPrem).ToString();
            sprOI_Sheet1.Cells[19, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.EmpHealthInsurPrem).ToString();
            sprOI_Sheet1.Cells[20, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.EmpBonusCommSum).ToString();
            sprOI_Sheet1.Cells[21, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.IntOnBorrCap).ToString();
            sprOI_Sheet1.Cells[22, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.ZeroCoupBondDisc).ToString();
            sprOI_Sheet1.Cells[23, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.RecogPFContribAmt).ToString();
            sprOI_Sheet1.Cells[24, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.AppSuperAnnFundAmt).ToString();
            sprOI_Sheet1.Cells[25, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.PensionSchemeSec80CCD).ToString();
            sprOI_Sheet1.Cells[26, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.AppGratFundAmt).ToString();
            sprOI_Sheet1.Cells[27, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.OthFundAmt).ToString();
            sprOI_Sheet1.Cells[28, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.EmpContributionCredits).ToString();
            sprOI_Sheet1.Cells[29, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.BadDebtDoubtAmt).ToString();
            sprOI_Sheet1.Cells[30, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.BadDebtDoubtProvn).ToString();
            sprOI_Sheet1.Cells[31, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.SpecResrvTranfr).ToString();
            sprOI_Sheet1.Cells[32, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.FamPlanPromoExp).ToString();
            sprOI_Sheet1.Cells[33, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.SecuritiesPaidAmt).ToString();
            sprOI_Sheet1.Cells[34, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.MrktLossOthExpLossICDS).ToString();
            sprOI_Sheet1.Cells[35, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.ExpGovtApprovedSugarPrice).ToString();
            sprOI_Sheet1.Cells[36, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.AnyOthDisallowance).ToString();
            sprOI_Sheet1.Cells[37, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.TotAmtDisallUs36).ToString();
            // Employee counts also go through Val, so they appear as a Double's text. The total in
            // row 41 is copied from the JSON, not computed from rows 39 and 40.
            sprOI_Sheet1.Cells[39, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.DeployedInIndia).ToString();
            sprOI_Sheet1.Cells[40, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.DeployedOutSideIndia).ToString();
            sprOI_Sheet1.Cells[41, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.Total).ToString();
            sprOI_Sheet1.Cells[43, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.CapitalNatureExp).ToString();
            sprOI_Sheet1.Cells[44, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.PersonalExp).ToString();
            sprOI_Sheet1.Cells[45, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.BusOrProfessnExp).ToString();
            sprOI_Sheet1.Cells[46, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.PoliticPartyExp).ToString();
            sprOI_Sheet1.Cells[47, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.LawVoilatPenalExp).ToString();
            sprOI_Sheet1.Cells[48, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.OthPenalFineExp).ToString();
            sprOI_Sheet1.Cells[49, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.OffenceExp).ToString();
            sprOI_Sheet1.Cells[50, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.ContigentLiability).ToString();
            sprOI_Sheet1.Cells[51, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.OthAmtNotAllowUs37).ToString();
            sprOI_Sheet1.Cells[52, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.TotAmtDisallUs37).ToString();
            // AmtDisallUs40 fills rows 54 to 64. AnyAmtOfSec40AllowPrevYr at row 64 follows the
            // group total at row 63, so here the total is not the last row of its group.
            sprOI_Sheet1.Cells[54, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.NonCompChapXVIIBAmt).ToString();
            sprOI_Sheet1.Cells[55, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.NonComp40aiiChapXVIIBAmt).ToString();
            sprOI_Sheet1.Cells[56, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.NonComp40aibChapXVIIBAmt).ToString();
            sprOI_Sheet1.Cells[57, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.NonComp40aiiiChapXVIIBAmt).ToString();
            sprOI_Sheet1.Cells[58, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.TaxAmtOnProfits).ToString();
            sprOI_Sheet1.Cells[59, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.WTAmt).ToString();
            sprOI_Sheet1.Cells[60, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.RolyatyOrServiceFee).ToString();
            sprOI_Sheet1.Cells[61, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.IntSalBonPartner).ToString();
            sprOI_Sheet1.Cells[62, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.AnyOthDisallowance).ToString();
            sprOI_Sheet1.Cells[63, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.TotAmtDisallUs40).ToString();
            sprOI_Sheet1.Cells[64, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.AnyAmtOfSec40AllowPrevYr).ToString();
            // The 40A items fill rows 66 to 70; row 71 is then passed over and the group total
            // goes to row 72.
            sprOI_Sheet1.Cells[66, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.AmtPaidUs40A2b).ToString();
            sprOI_Sheet1.Cells[67, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.AmtGT20kCash).ToString();
            sprOI_Sheet1.Cells[68, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.ProvPmtGrat).ToString();
            sprOI_Sheet1.Cells[69, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.ContToSetupTrust).ToString();
            sprOI_Sheet1.Cells[70, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.AnyOthDisallowance).ToString();
            sprOI_Sheet1.Cells[72, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.TotAmtDisallUs40A).ToString();
            // Two groups share the same AmtUs43B field set. The one under AmtDisallUs43BPyNowAll
            // fills rows 74 to 83, and the one under AmtDisall43B fills rows 85 to 94. A field
            // added to AmtUs43B therefore needs a line in both blocks at matching offsets.
            sprOI_Sheet1.Cells[74, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TaxDutyCesAmt).ToString();
            sprOI_Sheet1.Cells[75, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.ContToEmpPFSFGF).ToString();
            sprOI_Sheet1.Cells[76, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.EmpBonusComm).ToString();
            sprOI_Sheet1.Cells[77, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFI).ToString();
            sprOI_Sheet1.Cells[78, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.SumPayaleLoanBrToFinComp).ToString();
            sprOI_Sheet1.Cells[79, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFISchBank).ToString();
            sprOI_Sheet1.Cells[80, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.LeaveEncashPayable).ToString();
            sprOI_Sheet1.Cells[81, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.RailwayAsstsPyble).ToString();
            sprOI_Sheet1.Cells[82, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.MSEPayable).ToString();
            sprOI_Sheet1.Cells[83, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TotAmtUs43b).ToString();
            sprOI_Sheet1.Cells[85, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.TaxDutyCesAmt).ToString();
            sprOI_Sheet1.Cells[86, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.ContToEmpPFSFGF).ToString();
            sprOI_Sheet1.Cells[87, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.EmpBonusComm).ToString();
            sprOI_Sheet1.Cells[88, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFI).ToString();
            sprOI_Sheet1.Cells[89, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.SumPayaleLoanBrToFinComp).ToString();
            sprOI_Sheet1.Cells[90, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFISchBank).ToString();
            sprOI_Sheet1.Cells[91, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.LeaveEncashPayable).ToString();
            sprOI_Sheet1.Cells[92, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.RailwayAsstsPyble).ToString();
            sprOI_Sheet1.Cells[93, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.MSEPayable).ToString();
            sprOI_Sheet1.Cells[94, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.TotAmtUs43b).ToString();
            // The ExciseCustomsVAT items run from row 96 to 103, with the copied total at row 104.
            sprOI_Sheet1.Cells[96, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionExciseDuty).ToString();
            sprOI_Sheet1.Cells[97, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.ServiceTax).ToString();
            sprOI_Sheet1.Cells[98, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.VATorSaleTax).ToString();
            sprOI_Sheet1.Cells[99, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.CentralGoodServiceTax).ToString();
            sprOI_Sheet1.Cells[100, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.StateGoodServiceTax).ToString();
            sprOI_Sheet1.Cells[101, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.IntegratedGoodServiceTax).ToString();
            sprOI_Sheet1.Cells[102, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionTerrGoodServiceTax).ToString();
            sprOI_Sheet1.Cells[103, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.OthDutyTaxCess).ToString();
            sprOI_Sheet1.Cells[104, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.TotExciseCustomsVAT).ToString();
            // From row 105 on, values are read straight from PARTA_OI rather than from a nested
            // group, and the rows run without gaps to 113.
            sprOI_Sheet1.Cells[105, jRow].Text = Conversion.Val(ITR5.PARTA_OI.DeemedProfUs33ABs).ToString();
            sprOI_Sheet1.Cells[106, jRow].Text = Conversion.Val(ITR5.PARTA_OI.DeemedProfUs33AB).ToString();
            sprOI_Sheet1.Cells[107, jRow].Text = Conversion.Val(ITR5.PARTA_OI.DeemedProfUs33ABA).ToString();
            sprOI_Sheet1.Cells[108, jRow].Text = Conversion.Val(ITR5.PARTA_OI.DeemedProfUs33AC).ToString();
            sprOI_Sheet1.Cells[109, jRow].Text = Conversion.Val(ITR5.PARTA_OI.ProfTaxAmtUs41).ToString();
            sprOI_Sheet1.Cells[110, jRow].Text = Conversion.Val(ITR5.PARTA_OI.PriorAmtIncCrDrPL).ToString();
            sprOI_Sheet1.Cells[111, jRow].Text = Conversion.Val(ITR5.PARTA_OI.AmountOfExpDisAllwUs14A).ToString();
            // Row 112 is set through Value with the raw flag, not through Text with
            // Conversion.Val. It keeps the flag's own type and is not turned into a number.
            sprOI_Sheet1.Cells[112, jRow].Value = ITR5.PARTA_OI.ScheduleTPSAFlg;
            // Last write. Nothing in the method checks any total against its items, so a mismatch
            // in the JSON appears on the sheet unchanged.
            sprOI_Sheet1.Cells[113, jRow].Text = Conversion.Val(ITR5.PARTA_OI.InterestDisAllowUs23SMEAct).ToString();
        }
    }
}
