using System.ComponentModel;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Newtonsoft.Json;
using MySql.Data.MySqlClient;
using static BriteRex.API21.ITR6_26MainJson;
using ElveTra;
using ElvaTec;
using System.IO.Compression;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_26 : Form
    { 
        private void ImportPartA_PL(ref ITRJSon.ITR6JSon ITR6)
        {
            short i = 6;
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ManufacturingAccount))
            {
                sprManuAc_Sheet1.Cells[1, i].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.OpngStckRawMat));
                sprManuAc_Sheet1.Cells[2, i].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.OpngStckWrkinPrgrs));
                sprManuAc_Sheet1.Cells[3, i].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.OpngInvntryTotal));
                sprManuAc_Sheet1.Cells[4, i].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.Purchases));
                sprManuAc_Sheet1.Cells[5, i].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.DirectWages));
                sprManuAc_Sheet1.Cells[10, i].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.DirectExpenses));
                sprManuAc_Sheet1.Cells[7, i].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.CarriageInward));
                sprManuAc_Sheet1.Cells[8, i].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.PowerAndFuel));
                sprManuAc_Sheet1.Cells[9, i].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.OthDirectExpenses));
                sprManuAc_Sheet1.Cells[12, i].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.IndirectWages));
                sprManuAc_Sheet1.Cells[13, i].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.FactoryRentAndRates));
                sprManuAc_Sheet1.Cells[14, i].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.FactoryInsurance));
                sprManuAc_Sheet1.Cells[15, i].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.FactoryFuelAndPower));
                sprManuAc_Sheet1.Cells[16, i].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.FactoryGeneralExpenses));
                sprManuAc_Sheet1.Cells[17, i].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.DeprctnOfFactoryMachinery));
                sprManuAc_Sheet1.Cells[18, i].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.TotalFactoryOverheads));
                sprManuAc_Sheet1.Cells[19, i].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.TotalDebtsManfctrngAcc));
                sprManuAc_Sheet1.Cells[21, i].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.ClosingStock.ClsngStckRawMaterial));
                sprManuAc_Sheet1.Cells[22, i].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.ClosingStock.ClsngStckWrkInPrgrs));
                sprManuAc_Sheet1.Cells[23, i].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.ClosingStock.ClsngStckTotal));
                sprManuAc_Sheet1.Cells[24, i].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.CostOfGoodsPrdcd));
            }
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.TradingAccount))
            {
                sprTrading_Sheet1.Cells[2, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.SaleOfGoods));
                sprTrading_Sheet1.Cells[3, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.SaleOfServices));
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.TradingAccount.OtherOperatingRevenueDtls))
                {
                    foreach (var e in ITR6.TradingAccount.OtherOperatingRevenueDtls)
                    {
                        var r = dtPL_TR_OOR.NewRow();
                        r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        r["AY"] = TPITRMod1.strAY;
                        r["Description"] = sprTrading_Sheet1.Cells[4, 5].Tag;
                        r["Col1"] = e.OperatingRevenueName;
                        r["Col2"] = e.OperatingRevenueAmt;
                        r["ITRType"] = "ITR-6";
                        dtPL_TR_OOR.Rows.Add(r);
                    }
                }
                sprTrading_Sheet1.Cells[4, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.OperatingRevenueTotal));
                sprTrading_Sheet1.Cells[5, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.SalesGrossReceiptsTotal));
                sprTrading_Sheet1.Cells[6, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.GrossRcptFromProfession));
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.TradingAccount.ExciseCustomsVAT))
                {
                    sprTrading_Sheet1.Cells[8, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.UnionExciseDuty));
                    sprTrading_Sheet1.Cells[9, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.ServiceTax));
                    sprTrading_Sheet1.Cells[10, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.VATorSaleTax));
                    sprTrading_Sheet1.Cells[11, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.CentralGoodServiceTax));
                    sprTrading_Sheet1.Cells[12, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.StateGoodServiceTax));
                    sprTrading_Sheet1.Cells[13, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.IntegratedGoodServiceTax));
                    sprTrading_Sheet1.Cells[14, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.UnionTerrGoodServiceTax));
                    sprTrading_Sheet1.Cells[15, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.OthDutyTaxCess));
                    sprTrading_Sheet1.Cells[16, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.TotExciseCustomsVAT));
                }
                sprTrading_Sheet1.Cells[17, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.TotRevenueFrmOperations));
                sprTrading_Sheet1.Cells[18, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ClsngStckOfFinishedStcks));
                sprTrading_Sheet1.Cells[19, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.TardingAccTotCred));
                sprTrading_Sheet1.Cells[20, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.OpngStckOfFinishedStcks));
                sprTrading_Sheet1.Cells[21, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.Purchases));
                sprTrading_Sheet1.Cells[26, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DirectExpenses));
                sprTrading_Sheet1.Cells[23, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.CarriageInward));
                sprTrading_Sheet1.Cells[24, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.PowerAndFuel));
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.TradingAccount.OtherDirectExpenses))
                {
                    foreach (var n in ITR6.TradingAccount.OtherDirectExpenses)
                    {
                        var r = dtPL_TR_ODE.NewRow();
                        r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        r["AY"] = TPITRMod1.strAY;
                        r["Description"] = sprTrading_Sheet1.Cells[25, 5].Tag;
                        r["Col1"] = n.NatureOfDirectExpense;
                        r["Col2"] = n.Amount;
                        r["ITRType"] = "ITR-6";
                        dtPL_TR_ODE.Rows.Add(r);
                    }
                }
                sprTrading_Sheet1.Cells[25, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.TotOthDirectExpenses));
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.TradingAccount.DutyTaxPay))
                {
                    sprTrading_Sheet1.Cells[28, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CustomDuty));
                    sprTrading_Sheet1.Cells[29, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty));
                    sprTrading_Sheet1.Cells[30, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.SplAddDuty));
                    sprTrading_Sheet1.Cells[31, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty));
                    sprTrading_Sheet1.Cells[32, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.ServiceTax));
                    sprTrading_Sheet1.Cells[33, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax));
                    sprTrading_Sheet1.Cells[34, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax));
                    sprTrading_Sheet1.Cells[35, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax));
                    sprTrading_Sheet1.Cells[36, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax));
                    sprTrading_Sheet1.Cells[37, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax));
                    sprTrading_Sheet1.Cells[38, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess));
                    sprTrading_Sheet1.Cells[39, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT));
                }
                sprTrading_Sheet1.Cells[40, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.GoodsCostPrdcdFrmMA));
                sprTrading_Sheet1.Cells[41, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.GrossProfitFrmBusProf));
                sprTrading_Sheet1.Cells[42, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.IntradayTradingTurnOver));
                sprTrading_Sheet1.Cells[43, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.IntradayTradingIncome));
                sprTrading_Sheet1.Cells[44, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.TurnoverFutureTrd));
                sprTrading_Sheet1.Cells[45, i].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.IncomeFutureTrd));
            }
            sprPLAccount_Sheet1.Cells[0, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.GrossProfitTrnsfFrmTrdAcc));
            sprPLAccount_Sheet1.Cells[2, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.RentInc));
            sprPLAccount_Sheet1.Cells[3, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.Comissions));
            sprPLAccount_Sheet1.Cells[4, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.Dividends));
            sprPLAccount_Sheet1.Cells[5, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.InterestInc));
            sprPLAccount_Sheet1.Cells[6, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset));
            sprPLAccount_Sheet1.Cells[7, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnInvChrSTT));
            sprPLAccount_Sheet1.Cells[8, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnOthInv));
            sprPLAccount_Sheet1.Cells[9, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCurrFluct));
            sprPLAccount_Sheet1.Cells[10, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst));
            sprPLAccount_Sheet1.Cells[11, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnAgriIncome));
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls))
            {
                foreach (var s in ITR6.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls)
                {
                    var r = dtPL_AOI.NewRow();
                    r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    r["AY"] = TPITRMod1.strAY;
                    r["Description"] = sprPLAccount_Sheet1.Cells[12, 5].Tag;
                    r["Col1"] = s.NatureOfIncome;
                    r["Col2"] = s.Amount;
                    r["ITRType"] = "ITR-6";
                    dtPL_AOI.Rows.Add(r);
                }
            }
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.PARTA_PL.CreditsToPL.OthIncome.LiabilityWrittenBack) && Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.LiabilityWrittenBack) != 0)
            {
                var r = dtPL_AOI.NewRow();
                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                r["AY"] = TPITRMod1.strAY;
                r["Description"] = sprPLAccount_Sheet1.Cells[12, 5].Tag;
                r["Col1"] = "Liabilities written back";
                r["Col2"] = Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.LiabilityWrittenBack);
                r["ITRType"] = "ITR-6";
                dtPL_AOI.Rows.Add(r);
            }
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.PARTA_PL.CreditsToPL.OthIncome.AmtofInterest) && Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.AmtofInterest) != 0)
            {
                var r = dtPL_AOI.NewRow();
                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                r["AY"] = TPITRMod1.strAY;
                r["Description"] = sprPLAccount_Sheet1.Cells[12, 5].Tag;
                r["Col1"] = "Amount of interest due or received from partnership firm";
                r["Col2"] = Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.AmtofInterest);
                r["ITRType"] = "ITR-6";
                dtPL_AOI.Rows.Add(r);
            }
            sprPLAccount_Sheet1.Cells[12, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.MiscOthIncome));
            sprPLAccount_Sheet1.Cells[13, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.TotOthIncome));
            sprPLAccount_Sheet1.Cells[14, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.TotCreditsToPL));
            sprPLAccount_Sheet1.Cells[15, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Freight));
            sprPLAccount_Sheet1.Cells[16, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ConsumptionOfStores));
            sprPLAccount_Sheet1.Cells[17, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PowerFuel));
            sprPLAccount_Sheet1.Cells[18, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RentExpdr));
            sprPLAccount_Sheet1.Cells[19, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairsBldg));
            sprPLAccount_Sheet1.Cells[20, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairMach));
            sprPLAccount_Sheet1.Cells[22, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages));
            sprPLAccount_Sheet1.Cells[23, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus));
            sprPLAccount_Sheet1.Cells[24, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb));
            sprPLAccount_Sheet1.Cells[25, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash));
            sprPLAccount_Sheet1.Cells[26, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft));
            sprPLAccount_Sheet1.Cells[27, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund));
            sprPLAccount_Sheet1.Cells[28, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF));
            sprPLAccount_Sheet1.Cells[29, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund));
            sprPLAccount_Sheet1.Cells[30, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund));
            sprPLAccount_Sheet1.Cells[31, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr));
            sprPLAccount_Sheet1.Cells[32, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp));
            if (Operators.CompareString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes, "Y", false) == 0)
            {
                sprPLAccount_Sheet1.Cells[33, i].Text = "Yes";
            }
            else if (Operators.CompareString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes, "N", false) == 0)
            {
                sprPLAccount_Sheet1.Cells[33, i].Text = "No";
            }
            sprPLAccount_Sheet1.Cells[34, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes));
            sprPLAccount_Sheet1.Cells[36, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.MedInsur));
            sprPLAccount_Sheet1.Cells[37, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur));
            sprPLAccount_Sheet1.Cells[38, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur));
            sprPLAccount_Sheet1.Cells[39, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.OthInsur));
            sprPLAccount_Sheet1.Cells[40, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances));
            sprPLAccount_Sheet1.Cells[41, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.StaffWelfareExp));
            sprPLAccount_Sheet1.Cells[42, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Entertainment));
            sprPLAccount_Sheet1.Cells[43, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Hospitality));
            sprPLAccount_Sheet1.Cells[44, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Conference));
            sprPLAccount_Sheet1.Cells[45, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.SalePromoExp));
            sprPLAccount_Sheet1.Cells[46, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Advertisement));
            sprPLAccount_Sheet1.Cells[48, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany));
            sprPLAccount_Sheet1.Cells[49, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others));
            sprPLAccount_Sheet1.Cells[50, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total));
            sprPLAccount_Sheet1.Cells[52, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany));
            sprPLAccount_Sheet1.Cells[53, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others));
            sprPLAccount_Sheet1.Cells[54, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total));
            sprPLAccount_Sheet1.Cells[56, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany));
            sprPLAccount_Sheet1.Cells[57, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others));
            sprPLAccount_Sheet1.Cells[58, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total));
            sprPLAccount_Sheet1.Cells[59, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.HotelBoardLodge));
            sprPLAccount_Sheet1.Cells[60, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.TravelExp));
            sprPLAccount_Sheet1.Cells[61, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ForeignTravelExp));
            sprPLAccount_Sheet1.Cells[62, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ConveyanceExp));
            sprPLAccount_Sheet1.Cells[63, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.TelephoneExp));
            sprPLAccount_Sheet1.Cells[64, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.GuestHouseExp));
            sprPLAccount_Sheet1.Cells[65, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ClubExp));
            sprPLAccount_Sheet1.Cells[66, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.FestivalCelebExp));
            sprPLAccount_Sheet1.Cells[67, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Scholarship));
            sprPLAccount_Sheet1.Cells[68, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Gift));
            sprPLAccount_Sheet1.Cells[69, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Donation));
            sprPLAccount_Sheet1.Cells[71, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty));
            sprPLAccount_Sheet1.Cells[72, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax));
            sprPLAccount_Sheet1.Cells[73, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax));
            sprPLAccount_Sheet1.Cells[74, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess));
            sprPLAccount_Sheet1.Cells[75, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax));
            sprPLAccount_Sheet1.Cells[76, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax));
            sprPLAccount_Sheet1.Cells[77, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax));
            sprPLAccount_Sheet1.Cells[78, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax));
            sprPLAccount_Sheet1.Cells[79, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess));
            sprPLAccount_Sheet1.Cells[80, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT));
            sprPLAccount_Sheet1.Cells[81, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.AuditFee));
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls))
            {
                foreach (var o in ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls)
                {
                    var r = dtPL_OthEx.NewRow();
                    r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    r["AY"] = TPITRMod1.strAY;
                    r["Description"] = sprPLAccount_Sheet1.Cells[82, 5].Tag;
                    r["Col1"] = o.ExpenseNature;
                    r["Col2"] = o.Amount;
                    r["ITRType"] = "ITR-6";
                    dtPL_OthEx.Rows.Add(r);
                }
            }
            sprPLAccount_Sheet1.Cells[82, i].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpenses);
            sprPLAccount_Sheet1.Cells[83, 6].Value = 0;
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls))
            {
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls))
                {
                    foreach (var p in ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls)
                    {
                        var r = dtPL_BadD.NewRow();
                        r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        r["AY"] = TPITRMod1.strAY;
                        r["Description"] = sprPLAccount_Sheet1.Cells[83, 5].Tag;
                        r["Col1"] = p.PAN;
                        r["Col2"] = p.Amount;
                        sprPLAccount_Sheet1.Cells[83, 6].Value = (Conversion.Val(sprPLAccount_Sheet1.Cells[83, 6].Value) + Conversion.Val(p.Amount));
                        r["ITRType"] = "ITR-6";
                        dtPL_BadD.Rows.Add(r);
                    }
                }
                sprPLAccount_Sheet1.Cells[84, i].Text = Conversions.ToString(0);
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl))
                {
                    foreach (var q in ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl)
                    {
                        var r = dtPL_OthBadD.NewRow();
                        r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        r["AY"] = TPITRMod1.strAY;
                        r["Description"] = sprPLAccount_Sheet1.Cells[84, 5].Tag;
                        r["Col1"] = q.Name;
                        r["Col2"] = q.FlatDoorBlockNumber;
                        r["Col3"] = q.PremisesBuildingName;
                        r["Col4"] = q.RoadStreetPostOffice;
                        r["Col5"] = q.AreaLocality;
                        r["Col6"] = q.TownCityDistrict;
                        r["Col7"] = TPITRMod1.DecodeState(q.StateCode);
                        r["Col8"] = TPITRMod1.GetCountryName(q.CountryCode);
                        r["Col9"] = q.PinCode;
                        if (Conversion.Val(q.PinCode) == 0)
                        {
                            r["Col9"] = q.ZipCode;
                        }
                        r["Col10"] = q.Amount;
                        sprPLAccount_Sheet1.Cells[84, i].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[84, i].Value) + Conversion.Val(q.Amount));
                        r["ITRType"] = "ITR-6";
                        dtPL_OthBadD.Rows.Add(r);
                    }
                }
                sprPLAccount_Sheet1.Cells[85, i].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh);
                sprPLAccount_Sheet1.Cells[86, i].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt);
            }
            sprPLAccount_Sheet1.Cells[87, i].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt);
            sprPLAccount_Sheet1.Cells[88, i].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr);
            sprPLAccount_Sheet1.Cells[89, i].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PBIDTA);
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls))
            {
                sprPLAccount_Sheet1.Cells[91, i].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany);
                sprPLAccount_Sheet1.Cells[92, i].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others);
                sprPLAccount_Sheet1.Cells[93, i].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr);
            }
            sprPLAccount_Sheet1.Cells[94, i].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.DepreciationAmort);
            sprPLAccount_Sheet1.Cells[95, i].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PBT);
            sprPLAccount_Sheet1.Cells[96, i].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProvForCurrTax);
            sprPLAccount_Sheet1.Cells[97, i].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProvDefTax);
            sprPLAccount_Sheet1.Cells[98, i].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProfitAfterTax);
            sprPLAccount_Sheet1.Cells[99, i].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.BalBFPrevYr);
            sprPLAccount_Sheet1.Cells[100, i].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.AmtAvlAppr);
            sprPLAccount_Sheet1.Cells[102, i].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves);
            sprPLAccount_Sheet1.Cells[103, i].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.ProposedDividend);
            sprPLAccount_Sheet1.Cells[104, i].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TaxOnDividend);
            sprPLAccount_Sheet1.Cells[105, i].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.AppropriationsCSR);
            sprPLAccount_Sheet1.Cells[106, i].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.AnyOtherAppr);
            sprPLAccount_Sheet1.Cells[107, i].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TotAppropriations);
            sprPLAccount_Sheet1.Cells[108, i].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.PartnerAccBalTrf));
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.PARTA_PL.NatOfBus44AE))
            {
                foreach (var r in ITR6.PARTA_PL.NatOfBus44AE)
                {
                    short d = checked((short)sprBusinessActivity_Sheet1.NonEmptyRowCount);
                    if (d < 0) { d = 0; }
                    if (d >= sprBusinessActivity_Sheet1.RowCount - 1)
                    {
                        sprBusinessActivity_Sheet1.RowCount = checked(sprBusinessActivity_Sheet1.RowCount + 1);
                    }
                    sprBusinessActivity_Sheet1.Cells[(int)d, 1].Text = r.NameOfBusiness;
                    sprBusinessActivity_Sheet1.Cells[(int)d, 0].Text = r.CodeAE;
                    sprBusinessActivity_Sheet1.Cells[(int)d, 2].Text = r.Description;
                    sprBusinessActivity_Sheet1.Cells[(int)d, 4].Text = "44AE";
                }
            }
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.PARTA_PL.GoodsDtlsUs44AE))
            {
                foreach (var s in ITR6.PARTA_PL.GoodsDtlsUs44AE)
                {
                    var r = dtPL_44AE.NewRow();
                    r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    r["AY"] = TPITRMod1.strAY;
                    r["Description"] = sprPLAccount_Sheet1.Cells[109, 5].Tag;
                    r["Col1"] = s.RegNumberGoodsCarriage;
                    r["Col2"] = s.OwnedLeasedHiredFlag;
                    r["Col3"] = s.TonnageCapacity;
                    r["Col4"] = s.HoldingPeriod;
                    r["Col5"] = s.PresumptiveIncome;
                    r["ITRType"] = "ITR-6";
                    dtPL_44AE.Rows.Add(r);
                }
            }
            sprPLAccount_Sheet1.Cells[109, i].Text = Conversions.ToString(ITR6.PARTA_PL.TotalPrsumptvIncUs44E);
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.PARTA_PL.NoBooksOfAccPLDetails))
            {
                foreach (var s in ITR6.PARTA_PL.NoBooksOfAccPLDetails)
                {
                    switch (s.Section)
                    {
                        case "44B":
                            sprPLAccount_Sheet1.Cells[111, 6].Text = Conversions.ToString(s.GrossReceipt);
                            sprPLAccount_Sheet1.Cells[120, 6].Text = Conversions.ToString(s.NetProfit);
                            break;
                        case "44BB":
                            sprPLAccount_Sheet1.Cells[112, 6].Text = Conversions.ToString(s.GrossReceipt);
                            sprPLAccount_Sheet1.Cells[121, 6].Text = Conversions.ToString(s.NetProfit);
                            break;
                        case "44BBA":
                            sprPLAccount_Sheet1.Cells[113, 6].Text = Conversions.ToString(s.GrossReceipt);
                            sprPLAccount_Sheet1.Cells[122, 6].Text = Conversions.ToString(s.NetProfit);
                            break;
                        case "44BBB":
                            sprPLAccount_Sheet1.Cells[114, 6].Text = Conversions.ToString(s.GrossReceipt);
                            sprPLAccount_Sheet1.Cells[123, 6].Text = Conversions.ToString(s.NetProfit);
                            break;
                        case "44BBC":
                            sprPLAccount_Sheet1.Cells[115, 6].Text = Conversions.ToString(s.GrossReceipt);
                            sprPLAccount_Sheet1.Cells[124, 6].Text = Conversions.ToString(s.NetProfit);
                            break;
                        case "44BBD":
                            sprPLAccount_Sheet1.Cells[116, 6].Text = Conversions.ToString(s.GrossReceipt);
                            sprPLAccount_Sheet1.Cells[125, 6].Text = Conversions.ToString(s.NetProfit);
                            break;
                        case "44D":
                            sprPLAccount_Sheet1.Cells[117, 6].Text = Conversions.ToString(s.GrossReceipt);
                            sprPLAccount_Sheet1.Cells[126, 6].Text = Conversions.ToString(s.NetProfit);
                            break;
                        case "10TIA":
                            sprPLAccount_Sheet1.Cells[118, 6].Text = Conversions.ToString(s.GrossReceipt);
                            sprPLAccount_Sheet1.Cells[127, 6].Text = Conversions.ToString(s.NetProfit);
                            break;
                    }
                }
            }
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.PARTA_PL.NoBooksOfAccPL))
            {
                sprPLAccount_Sheet1.Cells[119, i].Text = Conversions.ToString(ITR6.PARTA_PL.NoBooksOfAccPL.GrossReceipt);
                sprPLAccount_Sheet1.Cells[128, i].Text = Conversions.ToString(ITR6.PARTA_PL.NoBooksOfAccPL.NetProfit);
            }
        }
    }
}
