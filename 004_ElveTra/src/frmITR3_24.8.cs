/*
 * Fills the PARTA_OI section of an ITR3 JSON object from the fifth column of the sprOI_Sheet1
 * grid, one fixed row per field. GeneratePartAOI creates a new PARTA_OI and each nested group
 * object, then reads the rows from top to bottom. Yes/No and Cash rows become short flag or code
 * strings, and numeric rows go through Conversion.Val and then to long. Totals are copied from
 * their own rows rather than summed here, so the sheet must already hold them. The mapping from
 * row to field is by position, so inserting or moving a grid row shifts every field below it.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using OpenQA.Selenium;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIOToDocConversion;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;
using static BriteRex.API21.ITR3_24MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Replaces ITR3.PARTA_OI on the object passed by reference. ITR3 must not be null because
        /// it is dereferenced at once, and any PARTA_OI it held before the call is dropped, not
        /// merged. The method reads only sprOI_Sheet1, writes only into ITR3 and returns nothing,
        /// so callers see the result through ITR3.
        /// </summary>
        private void GeneratePartAOI(ref ITR3JSon ITR3)
        {
            // Zero-based column index used for every cell read below, so all values come from the
            // grid's fifth column. Changing it moves the whole section to another column.
            short idx = 4;

            // A new object on each call means any field not set below keeps its type default,
            // never a value from an earlier call.
            ITR3.PARTA_OI = new PARTA_OIJSon();

            // The match is exact and case-sensitive on the cell's displayed text, so "cash", an
            // empty cell or any other text all fall to the else branch.
            if (sprOI_Sheet1.Cells[0, idx].Text == "Cash")
            {
                ITR3.PARTA_OI.MethodOfAcct = "CASH";
            }
            else
            {
                // Every value other than "Cash", including a blank cell, is emitted as the MERC
                // code.
                ITR3.PARTA_OI.MethodOfAcct = "MERC";
            }

            // Only the exact text "Yes" gives "Y"; "yes", blank or anything else gives "N". The
            // same rule is applied to the flags read from rows 7 and 105.
            if (sprOI_Sheet1.Cells[1, idx].Text == "Yes")
            {
                ITR3.PARTA_OI.ChangeInAcctMethFlg = "Y";
            }
            else
            {
                ITR3.PARTA_OI.ChangeInAcctMethFlg = "N";
            }

            // Numeric rows use Value, not Text. Conversion.Val reads the leading number of the
            // value's string form and stops at the first character it cannot parse, so text
            // "1500abc" gives 1500, text "1,500" gives 1, and text that does not start with a
            // number gives 0. Conversions.ToLong then rounds to the nearest whole number, with
            // halves going to the even neighbour, so 2.5 becomes 2 and 3.5 becomes 4.
            ITR3.PARTA_OI.ProfDeviatDueAcctMeth = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[2, idx].Value)));
            ITR3.PARTA_OI.DecProOrIncLossUs145_2 = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[3, idx].Value)));

            // Each nested group object must be created before its fields are set, because every
            // assignment below dereferences it. The same create-then-fill order repeats for every
            // group, and the grid row just before each group's first field (rows 4, 10, 17, 37,
            // 48, 60, 67, 78, 89 and 99) is never read.
            ITR3.PARTA_OI.MethodOfValClgStk = new PARTA_OIJSon.MethodOfValClgStkJson();
            // Row 5 is treated as a method code. A parsed value above 3, or equal to 0, including
            // non-numeric text, becomes 1, and values 1 to 3 pass through, so 2 gives "2" and 7
            // gives "1". Values below zero and fractions such as 2.5 are caught by neither test
            // and pass through as they are. Interaction.IIf evaluates all three of its arguments,
            // so Val runs on the cell at each of its three places.
            ITR3.PARTA_OI.MethodOfValClgStk.ValRawMaterial = Conversions.ToString(Interaction.IIf(Conversion.Val(sprOI_Sheet1.Cells[5, idx].Value) > 3
                || Conversion.Val(sprOI_Sheet1.Cells[5, idx].Value) == 0, 1, Conversion.Val(sprOI_Sheet1.Cells[5, idx].Value)));

            // Row 6 uses the same rule as row 5: 0 or above 3 becomes "1", while 1 to 3 are kept.
            ITR3.PARTA_OI.MethodOfValClgStk.ValFinishedGoods = Conversions.ToString(Interaction.IIf(Conversion.Val(sprOI_Sheet1.Cells[6, idx].Value) > 3
                || Conversion.Val(sprOI_Sheet1.Cells[6, idx].Value) == 0, 1, Conversion.Val(sprOI_Sheet1.Cells[6, idx].Value)));

            // Both IIf branches are strings, so Conversions.ToString returns "Y" for the exact
            // text "Yes" and "N" for anything else.
            ITR3.PARTA_OI.MethodOfValClgStk.ChngStockValMetFlg = Conversions.ToString(Interaction.IIf(sprOI_Sheet1.Cells[7, idx].Text == "Yes", "Y", "N"));
            ITR3.PARTA_OI.MethodOfValClgStk.EffectOnPL = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[8, idx].Value)));
            ITR3.PARTA_OI.MethodOfValClgStk.DecProOrIncLossUs145_A = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[9, idx].Value)));
            // Rows 11 to 15 hold the component amounts and row 16 holds the group total. The total
            // is read as entered, so if the sheet's total does not add up, the JSON carries the
            // mismatch.
            ITR3.PARTA_OI.NoCredToPLAmt = new PARTA_OIJSon.NoCredToPLAmtJson();
            ITR3.PARTA_OI.NoCredToPLAmt.Section28Items = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[11, idx].Value)));
            ITR3.PARTA_OI.NoCredToPLAmt.ProformaCreditsDue = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[12, idx].Value)));
            ITR3.PARTA_OI.NoCredToPLAmt.PrevYrEscalClaim = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[13, idx].Value)));
            ITR3.PARTA_OI.NoCredToPLAmt.OthItemInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[14, idx].Value)));
            ITR3.PARTA_OI.NoCredToPLAmt.CapReceipt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[15, idx].Value)));
            ITR3.PARTA_OI.NoCredToPLAmt.TotNoCredToPLAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[16, idx].Value)));
            // Rows 18 to 35 feed AmtDisallUs36 field by field, and row 36 supplies its total, read
            // from the sheet rather than computed.
            ITR3.PARTA_OI.AmtDisallUs36 = new PARTA_OIJSon.AmtDisallUs36Json();
            // Each amount line reads the next row in order, one field per row, so a field's row
            // number is its place in the grid. Non-numeric text becomes 0 rather than raising an
            // error.
            ITR3.PARTA_OI.AmtDisallUs36.StkInsurPrem = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[18, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.EmpHealthInsurPrem = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[19, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.EmpBonusCommSum = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[20, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.IntOnBorrCap = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[21, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.ZeroCoupBondDisc = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[22, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.RecogPFContribAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[23, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.AppGratFundAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[24, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.PensionSchemeSec80CCD = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[25, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.AppGratFundAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[26, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.OthFundAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[27, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.EmpContributionCredits = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[28, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.BadDebtDoubtAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[29, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.BadDebtDoubtProvn = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[30, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.SpecResrvTranfr = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[31, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.FamPlanPromoExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[32, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.SecuritiesPaidAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[33, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.MrktLossOthExpLossICDS = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[34, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.OthDisallowances = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[35, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs36.TotAmtDisallUs36 = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[36, idx].Value)));
            // Rows 38 to 46 feed AmtDisallUs37, and row 47 gives its total.
            ITR3.PARTA_OI.AmtDisallUs37 = new PARTA_OIJSon.AmtDisallUs37Json();
            ITR3.PARTA_OI.AmtDisallUs37.CapitalNatureExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[38, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs37.PersonalExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[39, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs37.BusOrProfessnExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[40, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs37.PoliticPartyExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[41, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs37.LawVoilatPenalExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[42, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs37.OthPenalFineExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[43, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs37.OffenceExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[44, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs37.ContigentLiability = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[45, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs37.OthAmtNotAllowUs37 = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[46, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs37.TotAmtDisallUs37 = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[47, idx].Value)));
            // Rows 49 to 57 feed AmtDisallUs40 and row 58 holds its total. Row 59 is a separate
            // amount set after the total, so in this group the total row is not the last row read.
            ITR3.PARTA_OI.AmtDisallUs40 = new PARTA_OIJSon.AmtDisallUs40Json();
            ITR3.PARTA_OI.AmtDisallUs40.NonCompChapXVIIBAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[49, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs40.NonComp40aiiChapXVIIBAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[50, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs40.NonComp40aibChapXVIIBAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[51, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs40.NonComp40aiiiChapXVIIBAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[52, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs40.TaxAmtOnProfits = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[53, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs40.WTAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[54, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs40.RolyatyOrServiceFee = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[55, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs40.IntSalBonPartner = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[56, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs40.OthDisallow = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[57, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs40.TotAmtDisallUs40 = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[58, idx].Value)));
            // Read from the row after the group total; this method does not add it into
            // TotAmtDisallUs40 or combine it with any other field.
            ITR3.PARTA_OI.AmtDisallUs40.AmtDisallUs40PyNowAll = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[59, idx].Value)));
            // Rows 61 to 65 feed AmtDisallUs40A, and row 66 gives its total.
            ITR3.PARTA_OI.AmtDisallUs40A = new PARTA_OIJSon.AmtDisallUs40AJson();
            ITR3.PARTA_OI.AmtDisallUs40A.AmtPaidUs40A2b = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[61, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs40A.AmtGT20kCash = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[62, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs40A.ProvPmtGrat = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[63, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs40A.ContToSetupTrust = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[64, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs40A.OthDisallow = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[65, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs40A.TotAmtDisallUs40A = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[66, idx].Value)));
            // Both the wrapper and its inner AmtUs43B object must exist before the fields below
            // are set. The inner object's type differs from the one created under AmtDisall43B,
            // even though the field names match.
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll = new PARTA_OIJSon.AmtDisallUs43BPyNowAllJson();
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B = new PARTA_OIJSon.AmtDisallUs43BPyNowAllJson.AmtUs43BNowAllJson();
            // Rows 68 to 76 fill this AmtUs43B block and row 77 gives its total. The next block
            // repeats the same nine field names from rows 79 to 87, so moving a line between the
            // blocks means changing both the target object and the row number.
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TaxDutyCesAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[68, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.ContToEmpPFSFGF = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[69, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.EmpBonusComm = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[70, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFI = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[71, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.SumPayaleLoanBrToFinComp = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[72, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFISchBank = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[73, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.LeaveEncashPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[74, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.RailwayAssetsPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[75, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.MSEPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[76, idx].Value)));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TotAmtUs43b = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[77, idx].Value)));
            // Second 43B group, built the same way from rows 79 to 88. Row 78, between the two
            // blocks, is not read.
            ITR3.PARTA_OI.AmtDisall43B = new PARTA_OIJSon.AmtDisall43BJson();
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B = new PARTA_OIJSon.AmtDisall43BJson.AmtUs43BJson();
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.TaxDutyCesAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[79, idx].Value)));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.ContToEmpPFSFGF = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[80, idx].Value)));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.EmpBonusComm = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[81, idx].Value)));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFI = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[82, idx].Value)));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.SumPayaleLoanBrToFinComp = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[83, idx].Value)));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFISchBank = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[84, idx].Value)));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.LeaveEncashPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[85, idx].Value)));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.RailwayAssetsPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[86, idx].Value)));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.MSEPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[87, idx].Value)));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.TotAmtUs43b = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[88, idx].Value)));
            // Rows 90 to 97 give the duty and tax amounts held in ExciseCustomsVAT, and row 98
            // gives their total, again taken from the sheet as entered.
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding = new PARTA_OIJSon.AmtExciseCustomsVATOutstandingJson();
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT = new ExciseCustomsVATJson();
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionExciseDuty = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[90, idx].Value)));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.ServiceTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[91, idx].Value)));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.VATorSaleTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[92, idx].Value)));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.CentralGoodServiceTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[93, idx].Value)));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.StateGoodServiceTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[94, idx].Value)));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.IntegratedGoodServiceTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[95, idx].Value)));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionTerrGoodServiceTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[96, idx].Value)));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.OthDutyTaxCess = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[97, idx].Value)));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.TotExciseCustomsVAT = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[98, idx].Value)));
            // Rows 100 to 104 are single amounts set directly on PARTA_OI, with no nested object
            // and no total row.
            ITR3.PARTA_OI.DeemedProfUs33AB = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[100, idx].Value)));
            ITR3.PARTA_OI.DeemedProfUs33ABA = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[101, idx].Value)));
            ITR3.PARTA_OI.ProfTaxAmtUs41 = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[102, idx].Value)));
            ITR3.PARTA_OI.PriorAmtIncCrDrPL = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[103, idx].Value)));
            ITR3.PARTA_OI.AmountOfExpDisAllwUs14A = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOI_Sheet1.Cells[104, idx].Value)));
            // Row 105 is the last field read and follows the exact "Yes" rule. No further checks
            // are made on the assembled section before the method returns.
            ITR3.PARTA_OI.ScheduleTPSAFlg = Conversions.ToString(Interaction.IIf(sprOI_Sheet1.Cells[105, idx].Text == "Yes", "Y", "N"));
        }
    }
}
