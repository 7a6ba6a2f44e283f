namespace ElveTra
{
    using Microsoft.VisualBasic.CompilerServices;
    using Microsoft.VisualBasic;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    public partial class frmITR3_26 : System.Windows.Forms.Form
    {
        private void GeneratePartAOI(ref BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
        {
            short tmpc = 4;
            ITR3.PARTA_OI = new BriteRex.API21.ITR3_26MainJson.ITRJSon.PARTA_OIJSon();
            if (Operators.CompareString(sprOI_Sheet1.Cells[0, tmpc].Text, "Cash", false) == 0)
            {
                ITR3.PARTA_OI.MethodOfAcct = "CASH";
            }
            else
            {
                ITR3.PARTA_OI.MethodOfAcct = "MERC";
            }
            if (Operators.CompareString(sprOI_Sheet1.Cells[1, tmpc].Text, "Yes", false) == 0)
            {
                ITR3.PARTA_OI.ChangeInAcctMethFlg = "Y";
            }
            else
            {
                ITR3.PARTA_OI.ChangeInAcctMethFlg = "N";
            }
            ITR3.PARTA_OI.ProfDeviatDueAcctMeth = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[2, tmpc].Value))));
            ITR3.PARTA_OI.DecProOrIncLossUs145_2 = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[3, tmpc].Value))));
            ITR3.PARTA_OI.MethodOfValClgStk = new BriteRex.API21.ITR3_26MainJson.ITRJSon.PARTA_OIJSon.MethodOfValClgStkJson();
            ITR3.PARTA_OI.MethodOfValClgStk.ValRawMaterial = Conversions.ToString(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[5, tmpc].Value)) > 3 | Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[5, tmpc].Value)) == 0, 1, Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[5, tmpc].Value))));
            ITR3.PARTA_OI.MethodOfValClgStk.ValFinishedGoods = Conversions.ToString(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[6, tmpc].Value)) > 3 | Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[6, tmpc].Value)) == 0, 1, Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[6, tmpc].Value))));
            ITR3.PARTA_OI.MethodOfValClgStk.ChngStockValMetFlg = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprOI_Sheet1.Cells[7, tmpc].Text, "Yes", false) == 0, "Y", "N"));
            ITR3.PARTA_OI.MethodOfValClgStk.EffectOnPL = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[8, tmpc].Value))));
            ITR3.PARTA_OI.MethodOfValClgStk.DecProOrIncLossUs145_A = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[9, tmpc].Value))));
            ITR3.PARTA_OI.NoCredToPLAmt = new BriteRex.API21.ITR3_26MainJson.ITRJSon.PARTA_OIJSon.NoCredToPLAmtJson();
            ITR3.PARTA_OI.NoCredToPLAmt.Section28Items = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[11, tmpc].Value))));
            ITR3.PARTA_OI.NoCredToPLAmt.ProformaCreditsDue = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[12, tmpc].Value))));
            ITR3.PARTA_OI.NoCredToPLAmt.PrevYrEscalClaim = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[13, tmpc].Value))));
            ITR3.PARTA_OI.NoCredToPLAmt.OthItemInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[14, tmpc].Value))));
            ITR3.PARTA_OI.NoCredToPLAmt.CapReceipt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[15, tmpc].Value))));
            ITR3.PARTA_OI.NoCredToPLAmt.TotNoCredToPLAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[16, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs36 = new BriteRex.API21.ITR3_26MainJson.ITRJSon.PARTA_OIJSon.AmtDisallUs36Json();
            ITR3.PARTA_OI.AmtDisallUs36.StkInsurPrem = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[18, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs36.EmpHealthInsurPrem = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[19, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs36.EmpBonusCommSum = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[20, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs36.IntOnBorrCap = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[21, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs36.ZeroCoupBondDisc = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[22, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs36.RecogPFContribAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[23, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs36.AppGratFundAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[24, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs36.PensionSchemeSec80CCD = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[25, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs36.AppGratFundAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[26, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs36.OthFundAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[27, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs36.EmpContributionCredits = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[28, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs36.BadDebtDoubtAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[29, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs36.BadDebtDoubtProvn = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[30, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs36.SpecResrvTranfr = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[31, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs36.FamPlanPromoExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[32, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs36.SecuritiesPaidAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[33, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs36.MrktLossOthExpLossICDS = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[34, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs36.OthDisallowances = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[35, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs36.TotAmtDisallUs36 = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[36, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs37 = new BriteRex.API21.ITR3_26MainJson.ITRJSon.PARTA_OIJSon.AmtDisallUs37Json();
            ITR3.PARTA_OI.AmtDisallUs37.CapitalNatureExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[38, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs37.PersonalExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[39, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs37.BusOrProfessnExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[40, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs37.PoliticPartyExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[41, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs37.LawVoilatPenalExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[42, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs37.OthPenalFineExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[43, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs37.OffenceExp = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[44, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs37.ContigentLiability = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[45, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs37.OthAmtNotAllowUs37 = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[46, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs37.TotAmtDisallUs37 = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[47, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs40 = new BriteRex.API21.ITR3_26MainJson.ITRJSon.PARTA_OIJSon.AmtDisallUs40Json();
            ITR3.PARTA_OI.AmtDisallUs40.NonCompChapXVIIBAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[49, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs40.NonComp40aiiChapXVIIBAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[50, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs40.NonComp40aibChapXVIIBAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[51, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs40.NonComp40aiiiChapXVIIBAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[52, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs40.TaxAmtOnProfits = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[53, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs40.WTAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[54, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs40.RolyatyOrServiceFee = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[55, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs40.IntSalBonPartner = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[56, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs40.OthDisallow = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[57, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs40.TotAmtDisallUs40 = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[58, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs40.AmtDisallUs40PyNowAll = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[59, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs40A = new BriteRex.API21.ITR3_26MainJson.ITRJSon.PARTA_OIJSon.AmtDisallUs40AJson();
            ITR3.PARTA_OI.AmtDisallUs40A.AmtPaidUs40A2b = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[61, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs40A.AmtGT20kCash = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[62, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs40A.ProvPmtGrat = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[63, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs40A.ContToSetupTrust = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[64, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs40A.OthDisallow = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[65, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs40A.TotAmtDisallUs40A = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[66, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll = new BriteRex.API21.ITR3_26MainJson.ITRJSon.PARTA_OIJSon.AmtDisallUs43BPyNowAllJson();
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B = new BriteRex.API21.ITR3_26MainJson.ITRJSon.PARTA_OIJSon.AmtDisallUs43BPyNowAllJson.AmtUs43BNowAllJson();
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TaxDutyCesAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[68, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.ContToEmpPFSFGF = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[69, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.EmpBonusComm = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[70, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFI = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[71, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.SumPayaleLoanBrToFinComp = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[72, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFISchBank = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[73, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.LeaveEncashPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[74, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.RailwayAssetsPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[75, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.MSEPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[76, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TotAmtUs43b = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[77, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisall43B = new BriteRex.API21.ITR3_26MainJson.ITRJSon.PARTA_OIJSon.AmtDisall43BJson();
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B = new BriteRex.API21.ITR3_26MainJson.ITRJSon.PARTA_OIJSon.AmtDisall43BJson.AmtUs43BJson();
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.TaxDutyCesAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[79, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.ContToEmpPFSFGF = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[80, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.EmpBonusComm = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[81, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFI = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[82, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.SumPayaleLoanBrToFinComp = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[83, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFISchBank = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[84, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.LeaveEncashPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[85, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.RailwayAssetsPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[86, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.MSEPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[87, tmpc].Value))));
            ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.TotAmtUs43b = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[88, tmpc].Value))));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding = new BriteRex.API21.ITR3_26MainJson.ITRJSon.PARTA_OIJSon.AmtExciseCustomsVATOutstandingJson();
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ExciseCustomsVATJson();
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionExciseDuty = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[90, tmpc].Value))));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.ServiceTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[91, tmpc].Value))));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.VATorSaleTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[92, tmpc].Value))));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.CentralGoodServiceTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[93, tmpc].Value))));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.StateGoodServiceTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[94, tmpc].Value))));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.IntegratedGoodServiceTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[95, tmpc].Value))));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionTerrGoodServiceTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[96, tmpc].Value))));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.OthDutyTaxCess = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[97, tmpc].Value))));
            ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.TotExciseCustomsVAT = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[98, tmpc].Value))));
            ITR3.PARTA_OI.DeemedProfUs33AB = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[100, tmpc].Value))));
            ITR3.PARTA_OI.DeemedProfUs33ABA = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[101, tmpc].Value))));
            ITR3.PARTA_OI.ProfTaxAmtUs41 = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[102, tmpc].Value))));
            ITR3.PARTA_OI.PriorAmtIncCrDrPL = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[103, tmpc].Value))));
            ITR3.PARTA_OI.AmountOfExpDisAllwUs14A = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[104, tmpc].Value))));
            ITR3.PARTA_OI.InterestDisAllowUs23SMEAct = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[106, tmpc].Value))));
            ITR3.PARTA_OI.ScheduleTPSAFlg = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprOI_Sheet1.Cells[105, tmpc].Text, "Yes", false) == 0, "Y", "N"));
        }
    }
}
