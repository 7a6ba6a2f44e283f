using System;
using System.Linq;

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Newtonsoft.Json.Linq;
using Application = System.Windows.Forms.Application;
using System.Windows.Forms;
using static BriteRex.API21.ITR5_26MainJson.ITRJson;
using System.Security;
using System.ComponentModel;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR5_26 
    {

        #line hidden
        private void ImportPartA_PL(ref BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json ITR5)
        {
            Int16 i = 6;
            if ((ITR5.ManufacturingAccount is null) == false)
            {
                sprManuAc_Sheet1.Cells[1, i].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.OpngStckRawMat));
                sprManuAc_Sheet1.Cells[2, i].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.OpngStckWrkinPrgrs));
                sprManuAc_Sheet1.Cells[3, i].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.OpngInvntryTotal));
                sprManuAc_Sheet1.Cells[4, i].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.Purchases));
                sprManuAc_Sheet1.Cells[5, i].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.DirectWages));
                sprManuAc_Sheet1.Cells[10, i].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.DirectExpenses));
                sprManuAc_Sheet1.Cells[7, i].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.CarriageInward));
                sprManuAc_Sheet1.Cells[8, i].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.PowerAndFuel));
                sprManuAc_Sheet1.Cells[9, i].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.OthDirectExpenses));
                sprManuAc_Sheet1.Cells[12, i].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.IndirectWages));
                sprManuAc_Sheet1.Cells[13, i].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.FactoryRentAndRates));
                sprManuAc_Sheet1.Cells[14, i].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.FactoryInsurance));
                sprManuAc_Sheet1.Cells[15, i].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.FactoryFuelAndPower));
                sprManuAc_Sheet1.Cells[16, i].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.FactoryGeneralExpenses));
                sprManuAc_Sheet1.Cells[17, i].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.DeprctnOfFactoryMachinery));
                sprManuAc_Sheet1.Cells[18, i].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.TotalFactoryOverheads));
                sprManuAc_Sheet1.Cells[19, i].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.TotalDebtsManfctrngAcc));
                sprManuAc_Sheet1.Cells[21, i].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.ClosingStock.ClsngStckRawMaterial));
                sprManuAc_Sheet1.Cells[22, i].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.ClosingStock.ClsngStckWrkInPrgrs));
                sprManuAc_Sheet1.Cells[23, i].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.ClosingStock.ClsngStckTotal));
                sprManuAc_Sheet1.Cells[24, i].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.CostOfGoodsPrdcd));
            }
            if ((ITR5.TradingAccount is null) == false)
            {
                sprTrading_Sheet1.Cells[2, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.SaleOfGoods));
                sprTrading_Sheet1.Cells[3, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.SaleOfServices));
                if ((ITR5.TradingAccount.OtherOperatingRevenueDtls is null) == false)
                {
                    foreach (ITR5Json.TradingAccountJson.OtherOperatingRevenueDtlsJson OtherOperatingRevenue in ITR5.TradingAccount.OtherOperatingRevenueDtls)
                    {
                        {
                            var withBlock = dtPL_TR_OOR.NewRow();
                            withBlock["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            withBlock["AY"] = TPITRMod1.strAY;
                            withBlock["Description"] = sprTrading_Sheet1.Cells[4, 5].Tag;
                            withBlock["Col1"] = OtherOperatingRevenue.OperatingRevenueName;
                            withBlock["Col2"] = OtherOperatingRevenue.OperatingRevenueAmt;
                            withBlock["ITRType"] = "ITR-5";
                            dtPL_TR_OOR.Rows.Add(withBlock);
                        }
                    }
                }
                sprTrading_Sheet1.Cells[4, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.OperatingRevenueTotal));
                sprTrading_Sheet1.Cells[5, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.SalesGrossReceiptsTotal));
                sprTrading_Sheet1.Cells[6, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.GrossRcptFromProfession));
                if ((ITR5.TradingAccount.ExciseCustomsVAT is null) == false)
                {
                    sprTrading_Sheet1.Cells[8, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.UnionExciseDuty));
                    sprTrading_Sheet1.Cells[9, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.ServiceTax));
                    sprTrading_Sheet1.Cells[10, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.VATorSaleTax));
                    sprTrading_Sheet1.Cells[11, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.CentralGoodServiceTax));
                    sprTrading_Sheet1.Cells[12, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.StateGoodServiceTax));
                    sprTrading_Sheet1.Cells[13, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.IntegratedGoodServiceTax));
                    sprTrading_Sheet1.Cells[14, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.UnionTerrGoodServiceTax));
                    sprTrading_Sheet1.Cells[15, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.OthDutyTaxCess));
                    sprTrading_Sheet1.Cells[16, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.TotExciseCustomsVAT));
                }
                sprTrading_Sheet1.Cells[17, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.TotRevenueFrmOperations));
                sprTrading_Sheet1.Cells[18, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.ClsngStckOfFinishedStcks));
                sprTrading_Sheet1.Cells[19, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.TardingAccTotCred));
                sprTrading_Sheet1.Cells[20, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.OpngStckOfFinishedStcks));
                sprTrading_Sheet1.Cells[21, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.Purchases));

                sprTrading_Sheet1.Cells[26, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DirectExpenses));
                sprTrading_Sheet1.Cells[23, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.CarriageInward));
                sprTrading_Sheet1.Cells[24, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.PowerAndFuel));
                if ((ITR5.TradingAccount.OtherDirectExpenses is null) == false)
                {
                    foreach (ITR5Json.TradingAccountJson.OtherDirectExpensesJson item in ITR5.TradingAccount.OtherDirectExpenses)
                    {
                        var withBlock = dtPL_TR_ODE.NewRow();
                        withBlock["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        withBlock["AY"] = TPITRMod1.strAY;
                        withBlock["Description"] = sprTrading_Sheet1.Cells[25, 5].Tag;
                        withBlock["Col1"] = item.NatureOfDirectExpense;
                        withBlock["Col2"] = item.Amount;
                        withBlock["ITRType"] = "ITR-5";
                        dtPL_TR_ODE.Rows.Add(withBlock);
                    }
                }
                sprTrading_Sheet1.Cells[25, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DirectExpensesTotal));
                if ((ITR5.TradingAccount.DutyTaxPay is null) == false && (ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT is null) == false)
                {
                    sprTrading_Sheet1.Cells[28, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CustomDuty));
                    sprTrading_Sheet1.Cells[29, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty));
                    sprTrading_Sheet1.Cells[30, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.SplAddDuty));
                    sprTrading_Sheet1.Cells[31, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty));
                    sprTrading_Sheet1.Cells[32, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.ServiceTax));
                    sprTrading_Sheet1.Cells[33, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax));
                    sprTrading_Sheet1.Cells[34, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax));
                    sprTrading_Sheet1.Cells[35, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax));
                    sprTrading_Sheet1.Cells[36, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax));
                    sprTrading_Sheet1.Cells[37, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax));
                    sprTrading_Sheet1.Cells[38, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess));
                    sprTrading_Sheet1.Cells[39, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT));
                }
                sprTrading_Sheet1.Cells[40, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.GoodsCostPrdcdFrmMA));
                sprTrading_Sheet1.Cells[41, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.GrossProfitFrmBusProf));

                sprTrading_Sheet1.Cells[42, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.IntradayTradingTurnOver));
                sprTrading_Sheet1.Cells[43, i].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.IntradayTradingIncome));
            }
            sprPLAccount_Sheet1.Cells[0, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.GrossProfitTrnsfFrmTrdAcc));
            sprPLAccount_Sheet1.Cells[2, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.RentInc));
            sprPLAccount_Sheet1.Cells[3, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.Comissions));
            sprPLAccount_Sheet1.Cells[4, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.Dividends));
            sprPLAccount_Sheet1.Cells[5, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.InterestInc));
            sprPLAccount_Sheet1.Cells[6, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset));
            sprPLAccount_Sheet1.Cells[7, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnInvChrSTT));
            sprPLAccount_Sheet1.Cells[8, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnOthInv));
            sprPLAccount_Sheet1.Cells[9, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCurrFluct));
            sprPLAccount_Sheet1.Cells[10, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst));
            sprPLAccount_Sheet1.Cells[11, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnAgriIncome));
            if ((ITR5.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls is null) == false)
            {
                foreach (ITR5Json.PARTA_PLJson.CreditsToPLJson.OthIncomeJson.OtherIncDtlsJson item in ITR5.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls)
                {
                    var withBlock = dtPL_AOI.NewRow();
                    withBlock["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    withBlock["AY"] = TPITRMod1.strAY;
                    withBlock["Description"] = sprPLAccount_Sheet1.Cells[12, 5].Tag;
                    withBlock["Col1"] = item.NatureOfIncome;
                    withBlock["Col2"] = item.Amount;
                    withBlock["ITRType"] = "ITR-5";
                    dtPL_AOI.Rows.Add(withBlock);
                }
            }
            if ((ITR5.PARTA_PL.CreditsToPL.OthIncome.LiabilityWrittenBack == null) == false && Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.LiabilityWrittenBack) != 0d)
            {
                var withBlock = dtPL_AOI.NewRow();
                withBlock["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                withBlock["AY"] = TPITRMod1.strAY;
                withBlock["Description"] = sprPLAccount_Sheet1.Cells[12, 5].Tag;
                withBlock["Col1"] = "Liabilities written back";
                withBlock["Col2"] = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.LiabilityWrittenBack);
                withBlock["ITRType"] = "ITR-5";
                dtPL_AOI.Rows.Add(withBlock);
            }
            if ((ITR5.PARTA_PL.CreditsToPL.OthIncome.AmtofInterest == null) == false && Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.AmtofInterest) != 0d)
            {
                var withBlock = dtPL_AOI.NewRow();
                withBlock["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                withBlock["AY"] = TPITRMod1.strAY;
                withBlock["Description"] = sprPLAccount_Sheet1.Cells[12, 5].Tag;
                withBlock["Col1"] = "Amount of interest due or received from partnership firm";
                withBlock["Col2"] = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.AmtofInterest);
                withBlock["ITRType"] = "ITR-5";
                dtPL_AOI.Rows.Add(withBlock);
            }
            sprPLAccount_Sheet1.Cells[12, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.MiscOthIncome));
            sprPLAccount_Sheet1.Cells[13, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.TotOthIncome));
            sprPLAccount_Sheet1.Cells[14, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.TotCreditsToPL));
            sprPLAccount_Sheet1.Cells[15, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Freight));
            sprPLAccount_Sheet1.Cells[16, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ConsumptionOfStores));
            sprPLAccount_Sheet1.Cells[17, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.PowerFuel));
            sprPLAccount_Sheet1.Cells[18, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RentExpdr));

            sprPLAccount_Sheet1.Cells[19, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairsBldg));
            sprPLAccount_Sheet1.Cells[20, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairMach));

            sprPLAccount_Sheet1.Cells[22, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages));
            sprPLAccount_Sheet1.Cells[23, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus));

            sprPLAccount_Sheet1.Cells[24, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb));

            
            
            sprPLAccount_Sheet1.Cells[25, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash));
            sprPLAccount_Sheet1.Cells[26, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft));
            sprPLAccount_Sheet1.Cells[27, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund));
            sprPLAccount_Sheet1.Cells[28, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF));
            sprPLAccount_Sheet1.Cells[29, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund));
            sprPLAccount_Sheet1.Cells[30, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund));
            sprPLAccount_Sheet1.Cells[31, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr));
            sprPLAccount_Sheet1.Cells[32, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp));
            if (Operators.CompareString(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes, "Y", false) == 0)
            {
                sprPLAccount_Sheet1.Cells[33, i].Text = "Yes";
            }
            else
            {
                sprPLAccount_Sheet1.Cells[33, i].Text = "No";
            }
            sprPLAccount_Sheet1.Cells[34, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes));
            sprPLAccount_Sheet1.Cells[36, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.MedInsur));
            sprPLAccount_Sheet1.Cells[37, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur));
            sprPLAccount_Sheet1.Cells[38, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur));
            sprPLAccount_Sheet1.Cells[39, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.OthInsur));
            sprPLAccount_Sheet1.Cells[40, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances));
            sprPLAccount_Sheet1.Cells[41, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.StaffWelfareExp));
            sprPLAccount_Sheet1.Cells[42, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Entertainment));
            sprPLAccount_Sheet1.Cells[43, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Hospitality));
            sprPLAccount_Sheet1.Cells[44, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Conference));
            sprPLAccount_Sheet1.Cells[45, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.SalePromoExp));
            sprPLAccount_Sheet1.Cells[46, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Advertisement));
            sprPLAccount_Sheet1.Cells[48, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany));
            sprPLAccount_Sheet1.Cells[49, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others));
            sprPLAccount_Sheet1.Cells[50, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total));
            sprPLAccount_Sheet1.Cells[52, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany));
            sprPLAccount_Sheet1.Cells[53, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others));
            sprPLAccount_Sheet1.Cells[54, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total));
            sprPLAccount_Sheet1.Cells[56, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany));
            sprPLAccount_Sheet1.Cells[57, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others));
            sprPLAccount_Sheet1.Cells[58, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total));
            sprPLAccount_Sheet1.Cells[59, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.HotelBoardLodge));
            sprPLAccount_Sheet1.Cells[60, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.TravelExp));
            sprPLAccount_Sheet1.Cells[61, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ForeignTravelExp));
            sprPLAccount_Sheet1.Cells[62, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ConveyanceExp));
            sprPLAccount_Sheet1.Cells[63, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.TelephoneExp));
            sprPLAccount_Sheet1.Cells[64, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.GuestHouseExp));
            sprPLAccount_Sheet1.Cells[65, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ClubExp));
            sprPLAccount_Sheet1.Cells[66, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.FestivalCelebExp));
            sprPLAccount_Sheet1.Cells[67, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Scholarship));
            sprPLAccount_Sheet1.Cells[68, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Gift));
            sprPLAccount_Sheet1.Cells[69, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Donation));
            sprPLAccount_Sheet1.Cells[71, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty));
            sprPLAccount_Sheet1.Cells[72, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax));
            sprPLAccount_Sheet1.Cells[73, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax));
            sprPLAccount_Sheet1.Cells[74, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess));
            sprPLAccount_Sheet1.Cells[75, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax));
            sprPLAccount_Sheet1.Cells[76, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax));
            sprPLAccount_Sheet1.Cells[77, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax));
            sprPLAccount_Sheet1.Cells[78, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax));
            sprPLAccount_Sheet1.Cells[79, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess));
            sprPLAccount_Sheet1.Cells[80, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT));
            sprPLAccount_Sheet1.Cells[81, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.AuditFee));
            sprPLAccount_Sheet1.Cells[82, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.SalRemuneration));
            if ((ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls is null) == false)
            {
                foreach (ITR5Json.PARTA_PLJson.DebitsToPLJson.DebitPlAcntJson.OtherExpensesDtlsJson item in ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls)
                {
                    var withBlock = dtPL_OthEx.NewRow();
                    withBlock["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    withBlock["AY"] = TPITRMod1.strAY;
                    withBlock["Description"] = sprPLAccount_Sheet1.Cells[83, 5].Tag;
                    withBlock["Col1"] = item.ExpenseNature;
                    withBlock["Col2"] = item.Amount;
                    withBlock["ITRType"] = "ITR-5";
                    dtPL_OthEx.Rows.Add(withBlock);
                }
            }

            sprPLAccount_Sheet1.Cells[83, i].Text = Conversions.ToString(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpenses);
            if ((ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls is null) == false)
            {
                if ((ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls is null) == false)
                {
                    foreach (ITR5Json.PARTA_PLJson.DebitsToPLJson.DebitPlAcntJson.BadDebtDtlsJson.BadDebtAmtDtlsJSon item in ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls)
                    {
                        var withBlock = dtPL_BadD.NewRow();
                        withBlock["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        withBlock["AY"] = TPITRMod1.strAY;
                        withBlock["Description"] = sprPLAccount_Sheet1.Cells[84, 5].Tag;
                        withBlock["Col1"] = item.PAN;
                        withBlock["Col2"] = item.Amount;
                        withBlock["Col3"] = TPITRMod1.TrimSpaces(item.Aadhaar);
                        withBlock["ITRType"] = "ITR-5";
                        dtPL_BadD.Rows.Add(withBlock);
                    }
                }
                sprPLAccount_Sheet1.Cells[84, i].Text = Conversions.ToString(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtlsTotal);
                if ((ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl is null) == false)
                {
                    foreach (ITR5Json.PARTA_PLJson.DebitsToPLJson.DebitPlAcntJson.BadDebtDtlsJson.OthersPANNotAvlblDtlJSon item in ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl)
                    {
                        var withBlock = dtPL_OthBadD.NewRow();
                        withBlock["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        withBlock["AY"] = TPITRMod1.strAY;
                        withBlock["Description"] = sprPLAccount_Sheet1.Cells[85, 5].Tag;
                        withBlock["Col1"] = item.Name;
                        withBlock["Col2"] = item.FlatDoorBlockNumber;
                        withBlock["Col3"] = item.PremisesBuildingName;
                        withBlock["Col4"] = item.RoadStreetPostOffice;
                        withBlock["Col5"] = item.AreaLocality;
                        withBlock["Col6"] = item.TownCityDistrict;
                        withBlock["Col7"] = TPITRMod1.DecodeState(item.StateCode);
                        withBlock["Col8"] = TPITRMod1.GetCountryName(item.CountryCode);
                        withBlock["Col9"] = item.PinCode;
                        if (Conversion.Val(item.PinCode) == 0d)
                        {
                            withBlock["Col9"] = item.ZipCode;
                        }

                        withBlock["Col10"] = item.Amount;
                        sprPLAccount_Sheet1.Cells[85, i].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[85, i].Value) + Conversion.Val(item.Amount));
                        withBlock["ITRType"] = "ITR-5";
                        dtPL_OthBadD.Rows.Add(withBlock);
                    }
                }
                sprPLAccount_Sheet1.Cells[86, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh));
                sprPLAccount_Sheet1.Cells[87, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt));

            }
            sprPLAccount_Sheet1.Cells[88, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt));
            sprPLAccount_Sheet1.Cells[89, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr));
            sprPLAccount_Sheet1.Cells[90, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.PBIDTA));

            sprPLAccount_Sheet1.Cells[93, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany));
            sprPLAccount_Sheet1.Cells[94, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others));
            sprPLAccount_Sheet1.Cells[96, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.ResPartners));
            sprPLAccount_Sheet1.Cells[97, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.ResOthers));
            sprPLAccount_Sheet1.Cells[98, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr));
            sprPLAccount_Sheet1.Cells[99, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.DepreciationAmort));
            sprPLAccount_Sheet1.Cells[100, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.PBT));
            sprPLAccount_Sheet1.Cells[101, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.ProvForCurrTax));
            sprPLAccount_Sheet1.Cells[102, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.ProvDefTax));
            sprPLAccount_Sheet1.Cells[103, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.ProfitAfterTax));
            sprPLAccount_Sheet1.Cells[104, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.BalBFPrevYr));
            sprPLAccount_Sheet1.Cells[105, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.AmtAvlAppr));

            sprPLAccount_Sheet1.Cells[106, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves));
            sprPLAccount_Sheet1.Cells[107, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.PartnerAccBalTrf));
            Int16 Row = 0;
            if ((ITR5.PARTA_PL.NatOfBus44AD is null) == false)
            {
                Row = Convert.ToInt16(sprBusinessActivity_Sheet1.NonEmptyRowCount);

                if (Row < 0)
                {
                    Row = 0;
                }

                if (Row >= sprBusinessActivity_Sheet1.RowCount - 1)
                {
                    sprBusinessActivity_Sheet1.RowCount = sprBusinessActivity_Sheet1.RowCount + 1;
                }

                foreach (ITR5Json.PARTA_PLJson.NatOfBus44ADJSon item in ITR5.PARTA_PL.NatOfBus44AD)
                {
                    sprBusinessActivity_Sheet1.Cells[Row, 0].Text = item.CodeAD;
                    sprBusinessActivity_Sheet1.Cells[Row, 1].Text = item.NameOfBusiness;
                    sprBusinessActivity_Sheet1.Cells[Row, 2].Text = item.Description;
                    sprBusinessActivity_Sheet1.Cells[Row, 3].Text = "44AD";
                }
            }
            sprPLAccount_Sheet1.Cells[112, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.GrsTrnOverOrReceipt;
            sprPLAccount_Sheet1.Cells[109, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.GrsTrnOverBank;
            sprPLAccount_Sheet1.Cells[110, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.GrsTotalTrnOverInCash;
            sprPLAccount_Sheet1.Cells[111, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.GrsTrnOverAnyOthMode;
            sprPLAccount_Sheet1.Cells[116, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.TotPersumptiveInc44AD;
            sprPLAccount_Sheet1.Cells[114, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.PersumptiveInc44AD6Per;
            sprPLAccount_Sheet1.Cells[115, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.PersumptiveInc44AD8Per;

            if ((ITR5.PARTA_PL.NatOfBus44ADA is null) == false)
            {
                Row = Convert.ToInt16(sprBusinessActivity_Sheet1.NonEmptyRowCount);

                if (Row < 0)
                {
                    Row = 0;
                }

                if (Row >= sprBusinessActivity_Sheet1.RowCount - 1)
                {
                    sprBusinessActivity_Sheet1.RowCount = sprBusinessActivity_Sheet1.RowCount + 1;
                }

                foreach (ITR5Json.PARTA_PLJson.NatOfBus44ADAJSon item in ITR5.PARTA_PL.NatOfBus44ADA)
                {
                    sprBusinessActivity_Sheet1.Cells[Row, 0].Text = item.CodeADA;
                    sprBusinessActivity_Sheet1.Cells[Row, 1].Text = item.NameOfBusiness;
                    sprBusinessActivity_Sheet1.Cells[Row, 2].Text = item.Description;
                    sprBusinessActivity_Sheet1.Cells[Row, 3].Text = "44ADA";
                }
            }
            sprPLAccount_Sheet1.Cells[118, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.GrsTrnOverBank44ADA));
            sprPLAccount_Sheet1.Cells[119, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.GrsTotalTrnOverInCash44ADA));
            sprPLAccount_Sheet1.Cells[120, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.GrsTrnOverAnyOthMode44ADA));
            sprPLAccount_Sheet1.Cells[121, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.GrsReceipt));
            sprPLAccount_Sheet1.Cells[122, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.TotPersumptiveInc44ADA));

            if ((ITR5.PARTA_PL.NatOfBus44AE is null) == false)
            {
                Row = Convert.ToInt16(sprBusinessActivity_Sheet1.NonEmptyRowCount);

                if (Row < 0)
                {
                    Row = 0;
                }

                if (Row >= sprBusinessActivity_Sheet1.RowCount - 1)
                {
                    sprBusinessActivity_Sheet1.RowCount = sprBusinessActivity_Sheet1.RowCount + 1;
                }

                foreach (ITR5Json.PARTA_PLJson.NatOfBus44AEJson item in ITR5.PARTA_PL.NatOfBus44AE)
                {
                    sprBusinessActivity_Sheet1.Cells[Row, 0].Text = item.CodeAE;
                    sprBusinessActivity_Sheet1.Cells[Row, 1].Text = item.NameOfBusiness;
                    sprBusinessActivity_Sheet1.Cells[Row, 2].Text = item.Description;
                    sprBusinessActivity_Sheet1.Cells[Row, 3].Text = "44AE";
                }
            }

            if ((ITR5.PARTA_PL.GoodsDtlsUs44AE is null) == false)
            {
                foreach (ITR5Json.PARTA_PLJson.GoodsDtlsUs44AEJson item in ITR5.PARTA_PL.GoodsDtlsUs44AE)
                {
                    var withBlock = dtPL_44AE.NewRow();
                    withBlock["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    withBlock["AY"] = TPITRMod1.strAY;
                    withBlock["Description"] = sprPLAccount_Sheet1.Cells[123, 5].Tag;
                    withBlock["Col1"] = item.RegNumberGoodsCarriage;
                    withBlock["Col2"] = item.OwnedLeasedHiredFlag;
                    withBlock["Col3"] = item.TonnageCapacity;
                    withBlock["Col4"] = item.HoldingPeriod;
                    withBlock["Col5"] = item.PresumptiveIncome;
                    withBlock["ITRType"] = "ITR-5";
                    dtPL_44AE.Rows.Add(withBlock);
                }

                sprPLAccount_Sheet1.Cells[123, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.TotalPrsumptvIncUs44EGoods));
            }
            sprPLAccount_Sheet1.Cells[123, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.TotalPrsumptvIncUs44E));
            txtSalRemrtnToPartnerFirm.Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.SalRemrtnToPartnerFirm));

            sprPLAccount_Sheet1.Cells[125, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrossReceipt));
            sprPLAccount_Sheet1.Cells[126, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrsRcptAccPayeeOrBankMode));
            sprPLAccount_Sheet1.Cells[127, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrsRcptOtherMode));
            sprPLAccount_Sheet1.Cells[128, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrossProfit));
            sprPLAccount_Sheet1.Cells[129, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.Expenses));
            sprPLAccount_Sheet1.Cells[130, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.NetProfit));
            sprPLAccount_Sheet1.Cells[132, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrossReceiptPrf));
            sprPLAccount_Sheet1.Cells[133, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrsRcptAccPayeeOrBankModePrf));
            sprPLAccount_Sheet1.Cells[134, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrsRcptOtherModePrf));
            sprPLAccount_Sheet1.Cells[135, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrossProfitPrf));
            sprPLAccount_Sheet1.Cells[136, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.ExpensesPrf));
            sprPLAccount_Sheet1.Cells[137, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.NetProfitPrf));
            sprPLAccount_Sheet1.Cells[138, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.TotBusinessProfession));
            sprPLAccount_Sheet1.Cells[140, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.TurnverFrmSpecActivity));
            sprPLAccount_Sheet1.Cells[141, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.GrossProfit));
            sprPLAccount_Sheet1.Cells[142, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.Expenditure));
            sprPLAccount_Sheet1.Cells[143, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NetIncomeFrmSpecActivity));
            if ((ITR5.PARTA_PL.NonResidentPLDetails is null) == false)
            {
                foreach (ITR5Json.PARTA_PLJson.NonResidentPLDetailsJson item in ITR5.PARTA_PL.NonResidentPLDetails)
                {
                    if (Operators.CompareString(item.Section, "44B", false) == 0)
                    {
                        sprPLAccount_Sheet1.Cells[146, i].Text = Conversions.ToString(Conversion.Val(item.GrossReceipt));
                        sprPLAccount_Sheet1.Cells[152, i].Text = Conversions.ToString(Conversion.Val(item.NetProfit));
                    }
                    if (Operators.CompareString(item.Section, "44BB", false) == 0)
                    {
                        sprPLAccount_Sheet1.Cells[147, i].Text = Conversions.ToString(Conversion.Val(item.GrossReceipt));
                        sprPLAccount_Sheet1.Cells[153, i].Text = Conversions.ToString(Conversion.Val(item.NetProfit));
                    }
                    if (Operators.CompareString(item.Section, "44BBA", false) == 0)
                    {
                        sprPLAccount_Sheet1.Cells[148, i].Text = Conversions.ToString(Conversion.Val(item.GrossReceipt));
                        sprPLAccount_Sheet1.Cells[154, i].Text = Conversions.ToString(Conversion.Val(item.NetProfit));
                    }
                    if (Operators.CompareString(item.Section, "44BBC", false) == 0)
                    {
                        sprPLAccount_Sheet1.Cells[149, i].Text = Conversions.ToString(Conversion.Val(item.GrossReceipt));
                        sprPLAccount_Sheet1.Cells[155, i].Text = Conversions.ToString(Conversion.Val(item.NetProfit));
                    }
                    if (Operators.CompareString(item.Section, "44BBD", false) == 0)
                    {
                        sprPLAccount_Sheet1.Cells[150, i].Text = Conversions.ToString(Conversion.Val(item.GrossReceipt));
                        sprPLAccount_Sheet1.Cells[156, i].Text = Conversions.ToString(Conversion.Val(item.NetProfit));
                    }
                }
            }
            if ((ITR5.PARTA_PL.NonResidentPL is null) == false)
            {
                sprPLAccount_Sheet1.Cells[145, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NonResidentPL.GrossReceipt));
                sprPLAccount_Sheet1.Cells[151, i].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NonResidentPL.NetProfit));
            }
        }
    }
}
