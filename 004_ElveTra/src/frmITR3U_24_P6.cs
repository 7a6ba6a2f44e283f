/*
 * Fills the Part A OI section of an ITR3 JSON object from one column of the sprOI_Sheet1 grid on
 * this form, one grid row per field. GeneratePartAOI creates a fresh PARTA_OI object and each
 * nested group object, then copies rows downward in blocks that match the JSON groups. Text
 * choices such as Cash or Yes become short codes. Numeric cells are parsed leniently and rounded
 * to whole numbers. Totals are copied from their own rows and are not added up here, so the JSON
 * carries whatever the sheet shows.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR3U_24MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// ITR3 is passed by ref, so the new PARTA_OI reaches the caller's variable even if
        /// ITR3JSon is a value type. Any PARTA_OI already present is replaced, not merged, so
        /// values from an earlier call are lost. Rows are read at fixed indexes, so inserting or
        /// moving a sheet row shifts every field below it onto the wrong property.
        /// </summary>
        private void GeneratePartAOI(ref ITR3JSon ITR3)
        {
            // Column index 4 is the only column read. Every field, text or number, comes from this
            // column of its row.
            short j = 4;

            // The section object is created before any field is set. Each nested group below is
            // likewise created just before its own fields, because assigning into a group that was
            // not created would throw a NullReferenceException.
            ITR3.PARTA_OI = new PARTA_OIJSon();
            // Only the exact text "Cash" gives CASH. Any other text gives MERC, including an empty
            // cell (null Text is coalesced to "") and a different case such as "cash".
            if ((sprOI_Sheet1.Cells[0, j].Text ?? "") == "Cash")
                ITR3.PARTA_OI.MethodOfAcct = "CASH";
            else
                ITR3.PARTA_OI.MethodOfAcct = "MERC";
            // The flag is "Y" only for the exact text "Yes". Blank, "No" or anything else gives
            // "N".
            ITR3.PARTA_OI.ChangeInAcctMethFlg = Convert.ToString((sprOI_Sheet1.Cells[1, j].Text ?? "") == "Yes" ? "Y" : "N");
            // Conversion.Val reads the leading numeric part of the cell and ignores the rest, so
            // "1500abc" gives 1500 and text with no leading digits gives 0. It stops at a comma,
            // so "1,500" gives 1. Conversions.ToLong then rounds to the nearest whole number, with
            // halves going to the even neighbour: 12.5 becomes 12 and 13.5 becomes 14. A value
            // beyond the range of long throws an OverflowException, which ends the method with the
            // section only partly filled. Every numeric field below uses this same chain.
            ITR3.PARTA_OI.ProfDeviatDueAcctMeth = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[2, j].Value)));
            ITR3.PARTA_OI.DecProOrIncLossUs145_2 = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[3, j].Value)));
            // Row 4 is not read. The closing-stock valuation group starts at row 5.
            ITR3.PARTA_OI.MethodOfValClgStk = new PARTA_OIJSon.MethodOfValClgStkJson();
            // A method code above 3, or a zero, is replaced by 1, so both an empty cell and 7 give
            // "1". Values from 1 to 3 pass through as they stand: 2 gives "2". Values not caught
            // by the test also pass through unchanged, so -1 gives "-1" and 2.5 gives "2.5".
            // Interaction.IIf evaluates all of its arguments, and the cell is parsed three times,
            // but the result is the same.
            ITR3.PARTA_OI.MethodOfValClgStk.ValRawMaterial = Convert.ToString(Interaction.IIf(Conversion.Val(sprOI_Sheet1.Cells[5, j].Value) > 3 | Conversion.Val(sprOI_Sheet1.Cells[5, j].Value) == 0, 1, Conversion.Val(sprOI_Sheet1.Cells[5, j].Value)));
            // Finished goods use the same rule on row 6: for example, 3 stays "3" and 4 becomes
            // "1".
            ITR3.PARTA_OI.MethodOfValClgStk.ValFinishedGoods = Convert.ToString(Interaction.IIf(Conversion.Val(sprOI_Sheet1.Cells[6, j].Value) > 3 | Conversion.Val(sprOI_Sheet1.Cells[6, j].Value) == 0, 1, Conversion.Val(sprOI_Sheet1.Cells[6, j].Value)));
            // The stock valuation change flag comes from row 7 and follows the same rule, "Yes" to
            // "Y" and anything else to "N".
            ITR3.PARTA_OI.MethodOfValClgStk.ChngStockValMetFlg = Convert.ToString(Interaction.IIf((sprOI_Sheet1.Cells[7, j].Text ?? "") == "Yes", "Y", "N"));
            ITR3.PARTA_OI.MethodOfValClgStk.EffectOnPL = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[8, j].Value)));
            ITR3.PARTA_OI.MethodOfValClgStk.DecProOrIncLossUs145_A = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[9, j].Value)));
            // Row 10 is skipped. Rows 11 to 15 fill the items, and row 16 fills TotNoCredToPLAmt.
            // That total comes from the sheet and is not the sum of rows 11 to 15.
            ITR3.PARTA_OI.NoCredToPLAmt = new PARTA_OIJSon.NoCredToPLAmtJson();
            ITR3.PARTA_OI.NoCredToPLAmt.Section28Items = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[11, j].Value)));
            ITR3.PARTA_OI.NoCredToPLAmt.ProformaCreditsDue = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[12, j].Value)));
            ITR3.PARTA_OI.NoCredToPLAmt.PrevYrEscalClaim = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[13, j].Value)));
            ITR3.PARTA_OI.NoCredToPLAmt.OthItemInc = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[14, j].Value)));
            ITR3.PARTA_OI.NoCredToPLAmt.CapReceipt = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[15, j].Value)));
            ITR3.PARTA_OI.NoCredToPLAmt.TotNoCredToPLAmt = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[16, j].Value)));
            // Row 17 is skipped. This group reads rows 18 to 35, and row 36 fills TotAmtDisallUs36
            // as read from the sheet.
            ITR3.PARTA_OI.AmtDisallUs36 = new PARTA_OIJSon.AmtDisallUs36Json();
            ITR3.PARTA_OI.AmtDisallUs36.StkInsurPrem = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[18, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.EmpHealthInsurPrem = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[19, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.EmpBonusCommSum = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[20, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.IntOnBorrCap = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[21, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.ZeroCoupBondDisc = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[22, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.RecogPFContribAmt = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[23, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.AppGratFundAmt = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[24, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.PensionSchemeSec80CCD = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[25, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.AppGratFundAmt = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[26, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.OthFundAmt = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[27, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.EmpContributionCredits = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[28, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.BadDebtDoubtAmt = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[29, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.BadDebtDoubtProvn = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[30, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.SpecResrvTranfr = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[31, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.FamPlanPromoExp = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[32, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.SecuritiesPaidAmt = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[33, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.MrktLossOthExpLossICDS = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[34, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.OthDisallowances = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[35, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.TotAmtDisallUs36 = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[36, j].Value)));
            // Row 37 is skipped. Rows 38 to 46 are the items and row 47 is the total of the group.
            ITR3.PARTA_OI.AmtDisallUs37 = new PARTA_OIJSon.AmtDisallUs37Json();
            ITR3.PARTA_OI.AmtDisallUs37.CapitalNatureExp = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[38, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs37.PersonalExp = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[39, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs37.BusOrProfessnExp = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[40, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs37.PoliticPartyExp = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[41, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs37.LawVoilatPenalExp = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[42, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs37.OthPenalFineExp = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[43, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs37.OffenceExp = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[44, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs37.ContigentLiability = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[45, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs37.OthAmtNotAllowUs37 = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[46, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs37.TotAmtDisallUs37 = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[47, j].Value)));
            // Row 48 is skipped. Rows 49 to 57 are the items, row 58 is the total, and row 59
            // fills AmtDisallUs40PyNowAll. That field sits after the total, so it is not part of
            // it.
            ITR3.PARTA_OI.AmtDisallUs40 = new PARTA_OIJSon.AmtDisallUs40Json();
            ITR3.PARTA_OI.AmtDisallUs40.NonCompChapXVIIBAmt = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[49, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs40.NonComp40aiiChapXVIIBAmt = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[50, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs40.NonComp40aibChapXVIIBAmt = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[51, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs40.NonComp40aiiiChapXVIIBAmt = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[52, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs40.TaxAmtOnProfits = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[53, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs40.WTAmt = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[54, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs40.RolyatyOrServiceFee = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[55, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs40.IntSalBonPartner = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[56, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs40.OthDisallow = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[57, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs40.TotAmtDisallUs40 = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[58, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs40.AmtDisallUs40PyNowAll = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[59, j].Value)));
            // Row 60 is skipped. Rows 61 to 65 are the items and row 66 is the total.
            ITR3.PARTA_OI.AmtDisallUs40A = new PARTA_OIJSon.AmtDisallUs40AJson();
            ITR3.PARTA_OI.AmtDisallUs40A.AmtPaidUs40A2b = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[61, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs40A.AmtGT20kCash = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[62, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs40A.ProvPmtGrat = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[63, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs40A.ContToSetupTrust = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[64, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs40A.OthDisallow = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[65, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs40A.TotAmtDisallUs40A = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[66, j].Value)));
            // Rows 68 to 77 fill this group. The group holds an inner AmtUs43B object, which must
            // be created on the next line before its fields are set.
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll = new PARTA_OIJSon.AmtDisallUs43BPyNowAllJson();
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B = new PARTA_OIJSon.AmtDisallUs43BPyNowAllJson.AmtUs43BNowAllJson();
            // This block and the one starting at row 79 fill the same set of field names, but they
            // use different row ranges and different JSON containers. A row placed in the wrong
            // block would therefore land in the other section.
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TaxDutyCesAmt = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[68, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.ContToEmpPFSFGF = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[69, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.EmpBonusComm = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[70, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFI = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[71, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.SumPayaleLoanBrToFinComp = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[72, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFISchBank = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[73, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.LeaveEncashPayable = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[74, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.RailwayAssetsPayable = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[75, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.MSEPayable = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[76, j].Value)));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TotAmtUs43b = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[77, j].Value)));
            // Row 78 is skipped. Rows 79 to 88 fill the second AmtUs43B set, and row 88 is its
            // total.
            ITR3.PARTA_OI.AmtDisall43B = new PARTA_OIJSon.AmtDisall43BJson();
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B = new PARTA_OIJSon.AmtDisall43BJson.AmtUs43BJson();
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.TaxDutyCesAmt = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[79, j].Value)));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.ContToEmpPFSFGF = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[80, j].Value)));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.EmpBonusComm = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[81, j].Value)));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFI = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[82, j].Value)));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.SumPayaleLoanBrToFinComp = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[83, j].Value)));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFISchBank = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[84, j].Value)));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.LeaveEncashPayable = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[85, j].Value)));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.RailwayAssetsPayable = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[86, j].Value)));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.MSEPayable = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[87, j].Value)));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.TotAmtUs43b = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[88, j].Value)));
            // Row 89 is skipped. Rows 90 to 97 are the duty and tax items and row 98 is their
            // total. ExciseCustomsVATJson is not nested under PARTA_OIJSon, unlike the other group
            // types.
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding = new PARTA_OIJSon.AmtExciseCustomsVATOutstandingJson();
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT = new ExciseCustomsVATJson();
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionExciseDuty = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[90, j].Value)));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.ServiceTax = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[91, j].Value)));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.VATorSaleTax = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[92, j].Value)));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.CentralGoodServiceTax = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[93, j].Value)));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.StateGoodServiceTax = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[94, j].Value)));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.IntegratedGoodServiceTax = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[95, j].Value)));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionTerrGoodServiceTax = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[96, j].Value)));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.OthDutyTaxCess = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[97, j].Value)));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.TotExciseCustomsVAT = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[98, j].Value)));
            // Row 99 is skipped. Rows 100 to 104 are single amounts placed directly on PARTA_OI,
            // with no group object.
            ITR3.PARTA_OI.DeemedProfUs33AB = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[100, j].Value)));
            ITR3.PARTA_OI.DeemedProfUs33ABA = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[101, j].Value)));
            ITR3.PARTA_OI.ProfTaxAmtUs41 = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[102, j].Value)));
            ITR3.PARTA_OI.PriorAmtIncCrDrPL = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[103, j].Value)));
            ITR3.PARTA_OI.AmountOfExpDisAllwUs14A = Conversions.ToLong(Convert.ToString(Conversion.Val(sprOI_Sheet1.Cells[104, j].Value)));
            // The last row read is 105. Its flag is "Y" only for "Yes", so an empty cell gives
            // "N".
            ITR3.PARTA_OI.ScheduleTPSAFlg = Convert.ToString((sprOI_Sheet1.Cells[105, j].Text ?? "") == "Yes" ? "Y" : "N");
        }
    }
}
