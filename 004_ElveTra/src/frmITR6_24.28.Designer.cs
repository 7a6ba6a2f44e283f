using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {
        private void ImportPartA_OI(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            int iCol = 4;
            if (!Information.IsNothing(ITR6.PARTA_OI))
            {
                if (Operators.CompareString(ITR6.PARTA_OI.MethodOfAcct, "MERC", false) == 0)
                {
                    sprOI_Sheet1.Cells[0, iCol].Text = "Mercantile";
                }
                else
                {
                    sprOI_Sheet1.Cells[0, iCol].Text = "Cash";
                }

                if (Operators.CompareString(ITR6.PARTA_OI.ChangeInAcctMethFlg, "Y", false) == 0)
                {
                    sprOI_Sheet1.Cells[1, iCol].Text = "Yes";
                }
                else
                {
                    sprOI_Sheet1.Cells[1, iCol].Text = "No";
                }

                sprOI_Sheet1.Cells[2, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.ProfDeviatDueAcctMeth));
                sprOI_Sheet1.Cells[3, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DecProOrIncLossUs145_2));

                if (!Information.IsNothing(ITR6.PARTA_OI.MethodOfValClgStk))
                {
                    sprOI_Sheet1.Cells[5, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.MethodOfValClgStk.ValRawMaterial));
                    sprOI_Sheet1.Cells[6, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.MethodOfValClgStk.ValFinishedGoods));

                    if (Operators.CompareString(ITR6.PARTA_OI.MethodOfValClgStk.ChngStockValMetFlg, "Y", false) == 0)
                    {
                        sprOI_Sheet1.Cells[7, iCol].Text = "Yes";
                    }
                    else
                    {
                        sprOI_Sheet1.Cells[7, iCol].Text = "No";
                    }

                    sprOI_Sheet1.Cells[8, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.MethodOfValClgStk.EffectOnPL));
                    sprOI_Sheet1.Cells[9, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.MethodOfValClgStk.DecProOrIncLossUs145_A));
                }

                sprOI_Sheet1.Cells[11, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.Section28Items));
                sprOI_Sheet1.Cells[12, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.ProformaCreditsDue));
                sprOI_Sheet1.Cells[13, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.PrevYrEscalClaim));
                sprOI_Sheet1.Cells[14, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.OthItemInc));
                sprOI_Sheet1.Cells[15, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.CapReceipt));
                sprOI_Sheet1.Cells[16, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.TotNoCredToPLAmt));

                sprOI_Sheet1.Cells[18, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.StkInsurPrem));
                sprOI_Sheet1.Cells[19, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.EmpHealthInsurPrem));
                sprOI_Sheet1.Cells[20, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.EmpBonusCommSum));
                sprOI_Sheet1.Cells[21, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.IntOnBorrCap));
                sprOI_Sheet1.Cells[22, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.ZeroCoupBondDisc));
                sprOI_Sheet1.Cells[23, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.RecogPFContribAmt));
                sprOI_Sheet1.Cells[24, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.AppSuperAnnFundAmt));
                sprOI_Sheet1.Cells[25, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.PensionSchemeSec80CCD));
                sprOI_Sheet1.Cells[26, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.AppGratFundAmt));
                sprOI_Sheet1.Cells[27, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.OthFundAmt));
                sprOI_Sheet1.Cells[28, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.EmpContributionCredits));
                sprOI_Sheet1.Cells[29, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.BadDebtDoubtAmt));
                sprOI_Sheet1.Cells[30, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.BadDebtDoubtProvn));
                sprOI_Sheet1.Cells[31, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.SpecResrvTranfr));
                sprOI_Sheet1.Cells[32, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.FamPlanPromoExp));
                sprOI_Sheet1.Cells[33, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.SecuritiesPaidAmt));
                sprOI_Sheet1.Cells[34, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.MrktLossOthExpLossICDS));
                sprOI_Sheet1.Cells[35, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.AnyOthDisallowance));
                sprOI_Sheet1.Cells[36, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.TotAmtDisallUs36));

                if (!Information.IsNothing(ITR6.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed))
                {
                    sprOI_Sheet1.Cells[38, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.DeployedInIndia));
                    sprOI_Sheet1.Cells[39, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.DeployedOutSideIndia));
                    sprOI_Sheet1.Cells[40, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.Total));
                }

                sprOI_Sheet1.Cells[42, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.CapitalNatureExp));
                sprOI_Sheet1.Cells[43, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.PersonalExp));
                sprOI_Sheet1.Cells[44, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.BusOrProfessnExp));
                sprOI_Sheet1.Cells[45, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.PoliticPartyExp));
                sprOI_Sheet1.Cells[46, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.LawVoilatPenalExp));
                sprOI_Sheet1.Cells[47, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.OthPenalFineExp));
                sprOI_Sheet1.Cells[48, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.OffenceExp));
                sprOI_Sheet1.Cells[49, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.SocialRespCSR));
                sprOI_Sheet1.Cells[50, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.ContigentLiability));
                sprOI_Sheet1.Cells[51, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.OthAmtNotAllowUs37));
                sprOI_Sheet1.Cells[52, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.TotAmtDisallUs37));

                sprOI_Sheet1.Cells[54, iCol].Value = ITR6.PARTA_OI.AmtDisallUs40.NonCompChapXVIIBAmt;
                sprOI_Sheet1.Cells[55, iCol].Value = ITR6.PARTA_OI.AmtDisallUs40.NonComp40aiaChapXVIIBAmt;
                sprOI_Sheet1.Cells[56, iCol].Value = ITR6.PARTA_OI.AmtDisallUs40.NonComp40aibChapXVIIBAmt;
                sprOI_Sheet1.Cells[57, iCol].Value = ITR6.PARTA_OI.AmtDisallUs40.NonComp40aiiiChapXVIIBAmt;
                sprOI_Sheet1.Cells[58, iCol].Value = ITR6.PARTA_OI.AmtDisallUs40.TaxAmtOnProfits;
                sprOI_Sheet1.Cells[59, iCol].Value = ITR6.PARTA_OI.AmtDisallUs40.WTAmt;
                sprOI_Sheet1.Cells[60, iCol].Value = ITR6.PARTA_OI.AmtDisallUs40.RolyatyOrServiceFee;
                sprOI_Sheet1.Cells[61, iCol].Value = ITR6.PARTA_OI.AmtDisallUs40.IntSalBonPartner;
                sprOI_Sheet1.Cells[62, iCol].Value = ITR6.PARTA_OI.AmtDisallUs40.AnyOthDisallowance;
                sprOI_Sheet1.Cells[63, iCol].Value = ITR6.PARTA_OI.AmtDisallUs40.TotAmtDisallUs40;
                sprOI_Sheet1.Cells[64, iCol].Value = ITR6.PARTA_OI.AmtDisallUs40.AnyAmtOfSec40AllowPrevYr;

                sprOI_Sheet1.Cells[66, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.AmtPaidUs40A2b));
                sprOI_Sheet1.Cells[67, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.AmtGT20kCash));
                sprOI_Sheet1.Cells[68, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.ProvPmtGrat));
                sprOI_Sheet1.Cells[69, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.ContToSetupTrust));
                sprOI_Sheet1.Cells[70, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.AnyOthDisallowance));
                sprOI_Sheet1.Cells[71, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.TotAmtDisallUs40A));

                sprOI_Sheet1.Cells[73, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TaxDutyCesAmt));
                sprOI_Sheet1.Cells[74, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.ContToEmpPFSFGF));
                sprOI_Sheet1.Cells[75, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.EmpBonusComm));
                sprOI_Sheet1.Cells[76, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFI));
                sprOI_Sheet1.Cells[77, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.SumPayaleLoanBrToFinComp));
                sprOI_Sheet1.Cells[78, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFISchBank));
                sprOI_Sheet1.Cells[79, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.LeaveEncashPayable));
                sprOI_Sheet1.Cells[80, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.RailwayAsstsPyble));
                sprOI_Sheet1.Cells[81, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.MSEPayable));
                sprOI_Sheet1.Cells[82, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TotAmtUs43b));

                sprOI_Sheet1.Cells[84, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.TaxDutyCesAmt));
                sprOI_Sheet1.Cells[85, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.ContToEmpPFSFGF));
                sprOI_Sheet1.Cells[86, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.EmpBonusComm));
                sprOI_Sheet1.Cells[87, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFI));
                sprOI_Sheet1.Cells[88, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.SumPayaleLoanBrToFinComp));
                sprOI_Sheet1.Cells[89, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFISchBank));
                sprOI_Sheet1.Cells[90, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.LeaveEncashPayable));
                sprOI_Sheet1.Cells[91, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.RailwayAsstsPyble));
                sprOI_Sheet1.Cells[92, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.MSEPayable));
                sprOI_Sheet1.Cells[93, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.TotAmtUs43b));

                sprOI_Sheet1.Cells[95, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionExciseDuty));
                sprOI_Sheet1.Cells[96, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.ServiceTax));
                sprOI_Sheet1.Cells[97, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.VATorSaleTax));
                sprOI_Sheet1.Cells[98, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.CentralGoodServiceTax));
                sprOI_Sheet1.Cells[99, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.StateGoodServiceTax));
                sprOI_Sheet1.Cells[100, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.IntegratedGoodServiceTax));
                sprOI_Sheet1.Cells[101, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionTerrGoodServiceTax));
                sprOI_Sheet1.Cells[102, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.OthDutyTaxCess));
                sprOI_Sheet1.Cells[103, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.TotExciseCustomsVAT));

                sprOI_Sheet1.Cells[104, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DeemedProfUs33ABs));
                sprOI_Sheet1.Cells[105, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DeemedProfUs33AB));
                sprOI_Sheet1.Cells[106, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DeemedProfUs33ABA));
                sprOI_Sheet1.Cells[107, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DeemedProfUs33AC));
                sprOI_Sheet1.Cells[108, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.ProfTaxAmtUs41));
                sprOI_Sheet1.Cells[109, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.PriorAmtIncCrDrPL));
                sprOI_Sheet1.Cells[110, iCol].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmountOfExpDisAllwUs14A));

                sprOI_Sheet1.Cells[111, iCol].Value = ITR6.PARTA_OI.ScheduleTPSAFlg;
            }
        }
    }
}
