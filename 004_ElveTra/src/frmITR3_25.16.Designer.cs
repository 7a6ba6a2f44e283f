using System;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {

        private void GeneratePartAOI(ref ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            short BlockSheet1 = 4;
            ITR3.PARTA_OI = new ITR3_25MainJson.ITRJSon.PARTA_OIJSon();
            if (sprOI_Sheet1.Cells[0, BlockSheet1].Text == "Cash")
            {
                ITR3.PARTA_OI.MethodOfAcct = "CASH";
            }
            else
            {
                ITR3.PARTA_OI.MethodOfAcct = "MERC";
            }

            if (sprOI_Sheet1.Cells[1, BlockSheet1].Text == "Yes")
            {
                ITR3.PARTA_OI.ChangeInAcctMethFlg = "Y";
            }
            else
            {
                ITR3.PARTA_OI.ChangeInAcctMethFlg = "N";
            }

            var withBlock16 = ITR3.PARTA_OI;

            withBlock16.ProfDeviatDueAcctMeth = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[2, BlockSheet1].Value))));

            withBlock16.DecProOrIncLossUs145_2 = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[3, BlockSheet1].Value))));
            withBlock16.MethodOfValClgStk = new ITR3_25MainJson.ITRJSon.PARTA_OIJSon.MethodOfValClgStkJson();

            withBlock16.MethodOfValClgStk.ValRawMaterial = Convert.ToString(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[5, BlockSheet1].Value)) > 3d | Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[5, BlockSheet1].Value)) == 0d, 1, Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[5, BlockSheet1].Value))));

            withBlock16.MethodOfValClgStk.ValFinishedGoods = Convert.ToString(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[6, BlockSheet1].Value)) > 3d | Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[6, BlockSheet1].Value)) == 0d, 1, Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[6, BlockSheet1].Value))));

            withBlock16.MethodOfValClgStk.ChngStockValMetFlg = Convert.ToString(Interaction.IIf(sprOI_Sheet1.Cells[7, BlockSheet1].Text == "Yes", "Y", "N"));
            withBlock16.MethodOfValClgStk.EffectOnPL = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[8, BlockSheet1].Value))));
            withBlock16.MethodOfValClgStk.DecProOrIncLossUs145_A = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[9, BlockSheet1].Value))));

            withBlock16.NoCredToPLAmt = new ITR3_25MainJson.ITRJSon.PARTA_OIJSon.NoCredToPLAmtJson();
            withBlock16.NoCredToPLAmt.Section28Items = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[11, BlockSheet1].Value))));

            withBlock16.NoCredToPLAmt.ProformaCreditsDue = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[12, BlockSheet1].Value))));

            withBlock16.NoCredToPLAmt.PrevYrEscalClaim = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[13, BlockSheet1].Value))));

            withBlock16.NoCredToPLAmt.OthItemInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[14, BlockSheet1].Value))));

            withBlock16.NoCredToPLAmt.CapReceipt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[15, BlockSheet1].Value))));

            withBlock16.NoCredToPLAmt.TotNoCredToPLAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[16, BlockSheet1].Value))));

            withBlock16.AmtDisallUs36 = new ITR3_25MainJson.ITRJSon.PARTA_OIJSon.AmtDisallUs36Json();
            withBlock16.AmtDisallUs36.StkInsurPrem = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[18, BlockSheet1].Value))));

            withBlock16.AmtDisallUs36.EmpHealthInsurPrem = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[19, BlockSheet1].Value))));

            withBlock16.AmtDisallUs36.EmpBonusCommSum = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[20, BlockSheet1].Value))));

            withBlock16.AmtDisallUs36.IntOnBorrCap = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[21, BlockSheet1].Value))));

            withBlock16.AmtDisallUs36.ZeroCoupBondDisc = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[22, BlockSheet1].Value))));

            withBlock16.AmtDisallUs36.RecogPFContribAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[23, BlockSheet1].Value))));

            withBlock16.AmtDisallUs36.AppGratFundAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[24, BlockSheet1].Value))));

            withBlock16.AmtDisallUs36.PensionSchemeSec80CCD = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[25, BlockSheet1].Value))));

            withBlock16.AmtDisallUs36.AppGratFundAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[26, BlockSheet1].Value))));

            withBlock16.AmtDisallUs36.OthFundAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[27, BlockSheet1].Value))));

            withBlock16.AmtDisallUs36.EmpContributionCredits = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[28, BlockSheet1].Value))));

            withBlock16.AmtDisallUs36.BadDebtDoubtAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[29, BlockSheet1].Value))));

            withBlock16.AmtDisallUs36.BadDebtDoubtProvn = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[30, BlockSheet1].Value))));

            withBlock16.AmtDisallUs36.SpecResrvTranfr = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[31, BlockSheet1].Value))));

            withBlock16.AmtDisallUs36.FamPlanPromoExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[32, BlockSheet1].Value))));

            withBlock16.AmtDisallUs36.SecuritiesPaidAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[33, BlockSheet1].Value))));

            withBlock16.AmtDisallUs36.MrktLossOthExpLossICDS = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[34, BlockSheet1].Value))));

            withBlock16.AmtDisallUs36.OthDisallowances = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[35, BlockSheet1].Value))));
            withBlock16.AmtDisallUs36.TotAmtDisallUs36 = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[36, BlockSheet1].Value))));

            withBlock16.AmtDisallUs37 = new ITR3_25MainJson.ITRJSon.PARTA_OIJSon.AmtDisallUs37Json();
            withBlock16.AmtDisallUs37.CapitalNatureExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[38, BlockSheet1].Value))));

            withBlock16.AmtDisallUs37.PersonalExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[39, BlockSheet1].Value))));

            withBlock16.AmtDisallUs37.BusOrProfessnExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[40, BlockSheet1].Value))));

            withBlock16.AmtDisallUs37.PoliticPartyExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[41, BlockSheet1].Value))));

            withBlock16.AmtDisallUs37.LawVoilatPenalExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[42, BlockSheet1].Value))));

            withBlock16.AmtDisallUs37.OthPenalFineExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[43, BlockSheet1].Value))));

            withBlock16.AmtDisallUs37.OffenceExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[44, BlockSheet1].Value))));

            withBlock16.AmtDisallUs37.ContigentLiability = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[45, BlockSheet1].Value))));

            withBlock16.AmtDisallUs37.OthAmtNotAllowUs37 = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[46, BlockSheet1].Value))));

            withBlock16.AmtDisallUs37.TotAmtDisallUs37 = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[47, BlockSheet1].Value))));
            withBlock16.AmtDisallUs40 = new ITR3_25MainJson.ITRJSon.PARTA_OIJSon.AmtDisallUs40Json();

            withBlock16.AmtDisallUs40.NonCompChapXVIIBAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[49, BlockSheet1].Value))));

            withBlock16.AmtDisallUs40.NonComp40aiiChapXVIIBAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[50, BlockSheet1].Value))));

            withBlock16.AmtDisallUs40.NonComp40aibChapXVIIBAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[51, BlockSheet1].Value))));

            withBlock16.AmtDisallUs40.NonComp40aiiiChapXVIIBAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[52, BlockSheet1].Value))));

            withBlock16.AmtDisallUs40.TaxAmtOnProfits = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[53, BlockSheet1].Value))));

            withBlock16.AmtDisallUs40.WTAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[54, BlockSheet1].Value))));

            withBlock16.AmtDisallUs40.RolyatyOrServiceFee = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[55, BlockSheet1].Value))));

            withBlock16.AmtDisallUs40.IntSalBonPartner = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[56, BlockSheet1].Value))));

            withBlock16.AmtDisallUs40.OthDisallow = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[57, BlockSheet1].Value))));

            withBlock16.AmtDisallUs40.TotAmtDisallUs40 = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[58, BlockSheet1].Value))));

            withBlock16.AmtDisallUs40.AmtDisallUs40PyNowAll = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[59, BlockSheet1].Value))));
            withBlock16.AmtDisallUs40A = new ITR3_25MainJson.ITRJSon.PARTA_OIJSon.AmtDisallUs40AJson();

            withBlock16.AmtDisallUs40A.AmtPaidUs40A2b = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[61, BlockSheet1].Value))));

            withBlock16.AmtDisallUs40A.AmtGT20kCash = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[62, BlockSheet1].Value))));

            withBlock16.AmtDisallUs40A.ProvPmtGrat = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[63, BlockSheet1].Value))));

            withBlock16.AmtDisallUs40A.ContToSetupTrust = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[64, BlockSheet1].Value))));

            withBlock16.AmtDisallUs40A.OthDisallow = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[65, BlockSheet1].Value))));

            withBlock16.AmtDisallUs40A.TotAmtDisallUs40A = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[66, BlockSheet1].Value))));
            withBlock16.AmtDisallUs43BPyNowAll = new ITR3_25MainJson.ITRJSon.PARTA_OIJSon.AmtDisallUs43BPyNowAllJson();
            withBlock16.AmtDisallUs43BPyNowAll.AmtUs43B = new ITR3_25MainJson.ITRJSon.PARTA_OIJSon.AmtDisallUs43BPyNowAllJson.AmtUs43BNowAllJson();

            withBlock16.AmtDisallUs43BPyNowAll.AmtUs43B.TaxDutyCesAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[68, BlockSheet1].Value))));

            withBlock16.AmtDisallUs43BPyNowAll.AmtUs43B.ContToEmpPFSFGF = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[69, BlockSheet1].Value))));

            withBlock16.AmtDisallUs43BPyNowAll.AmtUs43B.EmpBonusComm = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[70, BlockSheet1].Value))));

            withBlock16.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFI = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[71, BlockSheet1].Value))));

            withBlock16.AmtDisallUs43BPyNowAll.AmtUs43B.SumPayaleLoanBrToFinComp = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[72, BlockSheet1].Value))));

            withBlock16.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFISchBank = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[73, BlockSheet1].Value))));

            withBlock16.AmtDisallUs43BPyNowAll.AmtUs43B.LeaveEncashPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[74, BlockSheet1].Value))));

            withBlock16.AmtDisallUs43BPyNowAll.AmtUs43B.RailwayAssetsPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[75, BlockSheet1].Value))));

            withBlock16.AmtDisallUs43BPyNowAll.AmtUs43B.MSEPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[76, BlockSheet1].Value))));

            withBlock16.AmtDisallUs43BPyNowAll.AmtUs43B.TotAmtUs43b = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[77, BlockSheet1].Value))));
            withBlock16.AmtDisall43B = new ITR3_25MainJson.ITRJSon.PARTA_OIJSon.AmtDisall43BJson();
            withBlock16.AmtDisall43B.AmtUs43B = new ITR3_25MainJson.ITRJSon.PARTA_OIJSon.AmtDisall43BJson.AmtUs43BJson();

            withBlock16.AmtDisall43B.AmtUs43B.TaxDutyCesAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[79, BlockSheet1].Value))));

            withBlock16.AmtDisall43B.AmtUs43B.ContToEmpPFSFGF = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[80, BlockSheet1].Value))));

            withBlock16.AmtDisall43B.AmtUs43B.EmpBonusComm = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[81, BlockSheet1].Value))));

            withBlock16.AmtDisall43B.AmtUs43B.IntPayaleToFI = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[82, BlockSheet1].Value))));

            withBlock16.AmtDisall43B.AmtUs43B.SumPayaleLoanBrToFinComp = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[83, BlockSheet1].Value))));

            withBlock16.AmtDisall43B.AmtUs43B.IntPayaleToFISchBank = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[84, BlockSheet1].Value))));

            withBlock16.AmtDisall43B.AmtUs43B.LeaveEncashPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[85, BlockSheet1].Value))));

            withBlock16.AmtDisall43B.AmtUs43B.RailwayAssetsPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[86, BlockSheet1].Value))));

            withBlock16.AmtDisall43B.AmtUs43B.MSEPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[87, BlockSheet1].Value))));

            withBlock16.AmtDisall43B.AmtUs43B.TotAmtUs43b = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[88, BlockSheet1].Value))));
            withBlock16.AmtExciseCustomsVATOutstanding = new ITR3_25MainJson.ITRJSon.PARTA_OIJSon.AmtExciseCustomsVATOutstandingJson();
            withBlock16.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT = new ITR3_25MainJson.ITRJSon.ExciseCustomsVATJson();

            withBlock16.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionExciseDuty = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[90, BlockSheet1].Value))));

            withBlock16.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.ServiceTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[91, BlockSheet1].Value))));

            withBlock16.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.VATorSaleTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[92, BlockSheet1].Value))));

            withBlock16.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.CentralGoodServiceTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[93, BlockSheet1].Value))));

            withBlock16.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.StateGoodServiceTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[94, BlockSheet1].Value))));

            withBlock16.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.IntegratedGoodServiceTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[95, BlockSheet1].Value))));

            withBlock16.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionTerrGoodServiceTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[96, BlockSheet1].Value))));

            withBlock16.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.OthDutyTaxCess = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[97, BlockSheet1].Value))));

            withBlock16.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.TotExciseCustomsVAT = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[98, BlockSheet1].Value))));

            withBlock16.DeemedProfUs33AB = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[100, BlockSheet1].Value))));

            withBlock16.DeemedProfUs33ABA = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[101, BlockSheet1].Value))));

            withBlock16.ProfTaxAmtUs41 = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[102, BlockSheet1].Value))));

            withBlock16.PriorAmtIncCrDrPL = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[103, BlockSheet1].Value))));

            withBlock16.AmountOfExpDisAllwUs14A = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[104, BlockSheet1].Value))));

            // -----------------Schedule TPSA 
            withBlock16.ScheduleTPSAFlg = Convert.ToString(Interaction.IIf(sprOI_Sheet1.Cells[105, BlockSheet1].Text == "Yes", "Y", "N"));
        }

    }
}
