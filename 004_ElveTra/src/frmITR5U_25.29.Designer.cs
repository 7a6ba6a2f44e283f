using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System.Windows.Forms;
using FarPoint.Win.Spread;
namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {
        private void ImportPartA_OI(ref BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json ITR5)
        {
            short Col = 4;
            // Method of Accounting  
            if (string.Compare(ITR5.PARTA_OI.MethodOfAcct, "MERC", false) == 0)
            {
                sprOI_Sheet1.Cells[0, Col].Text = "Mercantile";
            }
            else
            {
                sprOI_Sheet1.Cells[0, Col].Text = "Cash";
            }

            // If any change in method of accounting from last year     

            if (string.Compare(ITR5.PARTA_OI.ChangeInAcctMethFlg, "Y", false) == 0)
            {
                sprOI_Sheet1.Cells[1, Col].Text = "Yes";
            }
            else
            {
                sprOI_Sheet1.Cells[1, Col].Text = "No";
            }

            // Further if any change in method of accounting from last year Profit or loss due to such change  

            sprOI_Sheet1.Cells[2, Col].Text = Conversion.Val(ITR5.PARTA_OI.ProfDeviatDueAcctMeth).ToString();
            sprOI_Sheet1.Cells[3, Col].Text = Conversion.Val(ITR5.PARTA_OI.DecProOrIncLossUs145_2).ToString();

            // Method of Valuation of Closing Stock   

            sprOI_Sheet1.Cells[5, Col].Text = Conversion.Val(ITR5.PARTA_OI.MethodOfValClgStk.ValRawMaterial).ToString();
            sprOI_Sheet1.Cells[6, Col].Text = Conversion.Val(ITR5.PARTA_OI.MethodOfValClgStk.ValFinishedGoods).ToString();
            if (string.Compare(ITR5.PARTA_OI.MethodOfValClgStk.ChngStockValMetFlg, "Y", false) == 0)
            {
                sprOI_Sheet1.Cells[7, Col].Text = "Yes";
            }
            else
            {
                sprOI_Sheet1.Cells[7, Col].Text = "No";
            }

            sprOI_Sheet1.Cells[8, Col].Text = Conversion.Val(ITR5.PARTA_OI.MethodOfValClgStk.EffectOnPL).ToString();
            sprOI_Sheet1.Cells[9, Col].Text = Conversion.Val(ITR5.PARTA_OI.MethodOfValClgStk.DecProOrIncLossUs145_A).ToString();

            // Amounts not credited to P_loss 
            sprOI_Sheet1.Cells[11, Col].Text = Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.Section28Items).ToString();

            sprOI_Sheet1.Cells[12, Col].Text = Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.ProformaCreditsDue).ToString();
            sprOI_Sheet1.Cells[13, Col].Text = Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.PrevYrEscalClaim).ToString();
            sprOI_Sheet1.Cells[14, Col].Text = Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.OthItemInc).ToString();
            sprOI_Sheet1.Cells[15, Col].Text = Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.CapReceipt).ToString();
            sprOI_Sheet1.Cells[16, Col].Text = Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.TotNoCredToPLAmt).ToString();

            sprOI_Sheet1.Cells[18, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.StkInsurPrem).ToString();
            sprOI_Sheet1.Cells[19, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.EmpHealthInsurPrem).ToString();
            sprOI_Sheet1.Cells[20, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.EmpBonusCommSum).ToString();
            sprOI_Sheet1.Cells[21, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.IntOnBorrCap).ToString();
            sprOI_Sheet1.Cells[22, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.ZeroCoupBondDisc).ToString();
            sprOI_Sheet1.Cells[23, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.RecogPFContribAmt).ToString();
            sprOI_Sheet1.Cells[24, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.AppSuperAnnFundAmt).ToString();

            sprOI_Sheet1.Cells[25, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.PensionSchemeSec80CCD).ToString();
            sprOI_Sheet1.Cells[26, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.AppGratFundAmt).ToString();
            sprOI_Sheet1.Cells[27, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.OthFundAmt).ToString();
            sprOI_Sheet1.Cells[28, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.EmpContributionCredits).ToString();
            sprOI_Sheet1.Cells[29, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.BadDebtDoubtAmt).ToString();
            sprOI_Sheet1.Cells[30, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.BadDebtDoubtProvn).ToString();
            sprOI_Sheet1.Cells[31, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.SpecResrvTranfr).ToString();

            sprOI_Sheet1.Cells[32, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.FamPlanPromoExp).ToString();
            sprOI_Sheet1.Cells[33, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.SecuritiesPaidAmt).ToString();
            sprOI_Sheet1.Cells[34, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.MrktLossOthExpLossICDS).ToString();
            sprOI_Sheet1.Cells[35, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.ExpGovtApprovedSugarPrice).ToString();
            sprOI_Sheet1.Cells[36, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.AnyOthDisallowance).ToString();
            sprOI_Sheet1.Cells[37, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.TotAmtDisallUs36).ToString();

            sprOI_Sheet1.Cells[39, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.DeployedInIndia).ToString();

            sprOI_Sheet1.Cells[40, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.DeployedOutSideIndia).ToString();
            sprOI_Sheet1.Cells[41, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.Total).ToString();

            //PARTA-OI(37)
            sprOI_Sheet1.Cells[43, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.CapitalNatureExp).ToString();
            sprOI_Sheet1.Cells[44, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.PersonalExp).ToString();
            sprOI_Sheet1.Cells[45, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.BusOrProfessnExp).ToString();
            sprOI_Sheet1.Cells[46, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.PoliticPartyExp).ToString();
            sprOI_Sheet1.Cells[47, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.LawVoilatPenalExp).ToString();
            sprOI_Sheet1.Cells[48, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.OthPenalFineExp).ToString();
            sprOI_Sheet1.Cells[49, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.OffenceExp).ToString();
            sprOI_Sheet1.Cells[50, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.ContigentLiability).ToString();
            sprOI_Sheet1.Cells[51, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.OthAmtNotAllowUs37).ToString();
            sprOI_Sheet1.Cells[52, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.TotAmtDisallUs37).ToString();

            //PARTA-OI(40)
            sprOI_Sheet1.Cells[54, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.NonCompChapXVIIBAmt).ToString();
            sprOI_Sheet1.Cells[55, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.NonComp40aiiChapXVIIBAmt).ToString();
            sprOI_Sheet1.Cells[56, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.NonComp40aibChapXVIIBAmt).ToString();
            sprOI_Sheet1.Cells[57, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.NonComp40aiiiChapXVIIBAmt).ToString();
            sprOI_Sheet1.Cells[58, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.TaxAmtOnProfits).ToString();
            sprOI_Sheet1.Cells[59, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.WTAmt).ToString();
            sprOI_Sheet1.Cells[60, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.RolyatyOrServiceFee).ToString();
            sprOI_Sheet1.Cells[61, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.IntSalBonPartner).ToString();
            sprOI_Sheet1.Cells[62, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.AnyOthDisallowance).ToString();
            sprOI_Sheet1.Cells[63, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.TotAmtDisallUs40).ToString();
            sprOI_Sheet1.Cells[64, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.AnyAmtOfSec40AllowPrevYr).ToString();

            //PARTA-OI(40A)
            sprOI_Sheet1.Cells[66, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.AmtPaidUs40A2b).ToString();
            sprOI_Sheet1.Cells[67, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.AmtGT20kCash).ToString();
            sprOI_Sheet1.Cells[68, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.ProvPmtGrat).ToString();
            sprOI_Sheet1.Cells[69, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.ContToSetupTrust).ToString();
            sprOI_Sheet1.Cells[70, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.AnyOthDisallowance).ToString();
            sprOI_Sheet1.Cells[72, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.TotAmtDisallUs40A).ToString();

            //PARTA_OI(43B) - Pay Now & Allow
            sprOI_Sheet1.Cells[74, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TaxDutyCesAmt).ToString();
            sprOI_Sheet1.Cells[75, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.ContToEmpPFSFGF).ToString();
            sprOI_Sheet1.Cells[76, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.EmpBonusComm).ToString();
            sprOI_Sheet1.Cells[77, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFI).ToString();
            sprOI_Sheet1.Cells[78, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.SumPayaleLoanBrToFinComp).ToString();
            sprOI_Sheet1.Cells[79, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFISchBank).ToString();
            sprOI_Sheet1.Cells[80, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.LeaveEncashPayable).ToString();
            sprOI_Sheet1.Cells[81, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.RailwayAsstsPyble).ToString();
            sprOI_Sheet1.Cells[82, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.MSEPayable).ToString();
            sprOI_Sheet1.Cells[83, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TotAmtUs43b).ToString();
            //PARTA_OI(43B) - Payable Now Disallow - Allow Next year
            sprOI_Sheet1.Cells[85, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.TaxDutyCesAmt).ToString();
            sprOI_Sheet1.Cells[86, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.ContToEmpPFSFGF).ToString();
            sprOI_Sheet1.Cells[87, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.EmpBonusComm).ToString();
            sprOI_Sheet1.Cells[88, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFI).ToString();
            sprOI_Sheet1.Cells[89, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.SumPayaleLoanBrToFinComp).ToString();
            sprOI_Sheet1.Cells[90, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFISchBank).ToString();
            sprOI_Sheet1.Cells[91, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.LeaveEncashPayable).ToString();
            sprOI_Sheet1.Cells[92, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.RailwayAsstsPyble).ToString();
            sprOI_Sheet1.Cells[93, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.MSEPayable).ToString();
            sprOI_Sheet1.Cells[94, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.TotAmtUs43b).ToString();

            // Excise, customs, VAT and GST outstanding

            sprOI_Sheet1.Cells[96, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionExciseDuty).ToString();
            sprOI_Sheet1.Cells[97, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.ServiceTax).ToString();
            sprOI_Sheet1.Cells[98, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.VATorSaleTax).ToString();
            sprOI_Sheet1.Cells[99, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.CentralGoodServiceTax).ToString();

            sprOI_Sheet1.Cells[100, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.StateGoodServiceTax).ToString();
            sprOI_Sheet1.Cells[101, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.IntegratedGoodServiceTax).ToString();
            sprOI_Sheet1.Cells[102, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionTerrGoodServiceTax).ToString();
            sprOI_Sheet1.Cells[103, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.OthDutyTaxCess).ToString();


            sprOI_Sheet1.Cells[104, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.TotExciseCustomsVAT).ToString();
            sprOI_Sheet1.Cells[105, Col].Text = Conversion.Val(ITR5.PARTA_OI.DeemedProfUs33ABs).ToString();
            sprOI_Sheet1.Cells[106, Col].Text = Conversion.Val(ITR5.PARTA_OI.DeemedProfUs33AB).ToString();
            sprOI_Sheet1.Cells[107, Col].Text = Conversion.Val(ITR5.PARTA_OI.DeemedProfUs33ABA).ToString();
            sprOI_Sheet1.Cells[108, Col].Text = Conversion.Val(ITR5.PARTA_OI.DeemedProfUs33AC).ToString();
            sprOI_Sheet1.Cells[109, Col].Text = Conversion.Val(ITR5.PARTA_OI.ProfTaxAmtUs41).ToString();
            sprOI_Sheet1.Cells[110, Col].Text = Conversion.Val(ITR5.PARTA_OI.PriorAmtIncCrDrPL).ToString();

            //PARTA-OI-OTH-INFO Amt of exp disallowed u/s 14A
            sprOI_Sheet1.Cells[111, Col].Text = Conversion.Val(ITR5.PARTA_OI.AmountOfExpDisAllwUs14A).ToString();
            //PARTA-OI-OTH-INFO Wether TP Report obtained
            sprOI_Sheet1.Cells[112, Col].Value = ITR5.PARTA_OI.ScheduleTPSAFlg;

        }
    }
}
