using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        private void GeneratePARTA_PL(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            ITR6.ManufacturingAccount = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ManufacturingAccountJSon();
            ITR6.ManufacturingAccount.OpeningInventory = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.OpeningInventoryJSon();
            ITR6.ManufacturingAccount.OpeningInventory.OpngStckRawMat = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[1, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.OpngStckWrkinPrgrs = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[2, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.OpngInvntryTotal = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[3, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.Purchases = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[4, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.DirectWages = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[5, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.DirectExpenses = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[10, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.CarriageInward = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[7, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.PowerAndFuel = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[8, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.OthDirectExpenses = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[9, 6].Value));

            ITR6.ManufacturingAccount.OpeningInventory.IndirectWages = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[12, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.FactoryRentAndRates = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[13, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.FactoryInsurance = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[14, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.FactoryFuelAndPower = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[15, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.FactoryGeneralExpenses = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[16, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.DeprctnOfFactoryMachinery = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[17, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.TotalFactoryOverheads = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[18, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.TotalDebtsManfctrngAcc = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[19, 6].Value));

            ITR6.ManufacturingAccount.ClosingStock = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ClosingStockJSon();
            ITR6.ManufacturingAccount.ClosingStock.ClsngStckRawMaterial = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[21, 6].Value));
            ITR6.ManufacturingAccount.ClosingStock.ClsngStckWrkInPrgrs = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[22, 6].Value));
            ITR6.ManufacturingAccount.ClosingStock.ClsngStckTotal = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[23, 6].Value));
            ITR6.ManufacturingAccount.CostOfGoodsPrdcd = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[24, 6].Value));


            ITR6.TradingAccount = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.TradingAccountJSon();
            ITR6.TradingAccount.SaleOfGoods = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[2, 6].Value));
            ITR6.TradingAccount.SaleOfServices = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[3, 6].Value));
            if (dtPL_TR_OOR.Rows.Count > 0)
            {
                ITR6.TradingAccount.OtherOperatingRevenueDtls = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.TradingAccountJSon.OtherOperatingRevenueDtlsJson>();
                int loopTo = dtPL_TR_OOR.Rows.Count - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    var OtherOperatingRevenueDtls = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.TradingAccountJSon.OtherOperatingRevenueDtlsJson();
                    OtherOperatingRevenueDtls.OperatingRevenueName = dtPL_TR_OOR.Rows[i]["Col1"].ToString();
                    OtherOperatingRevenueDtls.OperatingRevenueAmt = (long)Math.Round((((object)(dtPL_TR_OOR.Rows[i]["Col2"].ToString())).ToString() == "" ? 0.0 : Conversion.Val(dtPL_TR_OOR.Rows[i]["Col2"].ToString())));
                    ITR6.TradingAccount.OtherOperatingRevenueDtls.Add(OtherOperatingRevenueDtls);
                }
            }

            ITR6.TradingAccount.OperatingRevenueTotal = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[4, 6].Value));
            ITR6.TradingAccount.SalesGrossReceiptsTotal = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[5, 6].Value));
            ITR6.TradingAccount.GrossRcptFromProfession = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[6, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ExciseCustomsVATJson();
            ITR6.TradingAccount.ExciseCustomsVAT.UnionExciseDuty = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[8, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.ServiceTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[9, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.VATorSaleTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[10, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.CentralGoodServiceTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[11, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.StateGoodServiceTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[12, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.IntegratedGoodServiceTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[13, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.UnionTerrGoodServiceTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[14, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.OthDutyTaxCess = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[15, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.TotExciseCustomsVAT = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[16, 6].Value));
            ITR6.TradingAccount.TotRevenueFrmOperations = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[17, 6].Value));

            ITR6.TradingAccount.ClsngStckOfFinishedStcks = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[18, 6].Value));
            ITR6.TradingAccount.TardingAccTotCred = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[19, 6].Value));

            ITR6.TradingAccount.OpngStckOfFinishedStcks = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[20, 6].Value));
            ITR6.TradingAccount.Purchases = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[21, 6].Value));
            ITR6.TradingAccount.DirectExpenses = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[26, 6].Value));
            ITR6.TradingAccount.CarriageInward = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[23, 6].Value));
            ITR6.TradingAccount.PowerAndFuel = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[24, 6].Value));
            ITR6.TradingAccount.TotOthDirectExpenses = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[25, 6].Value));
            if (dtPL_TR_ODE.Rows.Count > 0)
            {
                ITR6.TradingAccount.OtherDirectExpenses = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.TradingAccountJSon.OtherDirectExpensesJson>();
                int loopTo1 = dtPL_TR_ODE.Rows.Count - 1;
                for (i = 0; i <= loopTo1; i++)
                {
                    var OtherDirectExpenses = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.TradingAccountJSon.OtherDirectExpensesJson();
                    OtherDirectExpenses.NatureOfDirectExpense = dtPL_TR_ODE.Rows[i]["Col1"].ToString();
                    OtherDirectExpenses.Amount = (long)Math.Round((((object)(dtPL_TR_ODE.Rows[i]["Col2"].ToString())).ToString() == "" ? 0.0 : Conversion.Val(dtPL_TR_ODE.Rows[i]["Col2"].ToString())));
                    ITR6.TradingAccount.OtherDirectExpenses.Add(OtherDirectExpenses);
                }
            }

            ITR6.TradingAccount.DutyTaxPay = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.TradingAccountJSon.DutyTaxPayJSon();
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ExciseCustomsVATWithCustomJson();
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CustomDuty = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[28, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[29, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.SplAddDuty = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[30, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[31, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.ServiceTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[32, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[33, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[34, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[35, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[36, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[37, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[38, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[39, 6].Value));

            ITR6.TradingAccount.GoodsCostPrdcdFrmMA = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[40, 6].Value));
            ITR6.TradingAccount.GrossProfitFrmBusProf = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[41, 6].Value));
            ITR6.TradingAccount.IntradayTradingTurnOver = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[42, 6].Value));
            ITR6.TradingAccount.IntradayTradingIncome = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[43, 6].Value));

            ITR6.PARTA_PL = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_PLJSon();
            int rNo = 6;
            ITR6.PARTA_PL.CreditsToPL = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.CreditsToPLJSon();

            ITR6.PARTA_PL.CreditsToPL.GrossProfitTrnsfFrmTrdAcc = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[0, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.OthIncomeJSon();
            ITR6.PARTA_PL.CreditsToPL.OthIncome.RentInc = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[2, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.Comissions = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[3, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.Dividends = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[4, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.InterestInc = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[5, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[6, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnInvChrSTT = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[7, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnOthInv = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[8, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCurrFluct = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[9, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[10, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnAgriIncome = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[11, 6].Value));
            if (dtPL_AOI.Rows.Count > 0)
            {
                ITR6.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.OthIncomeJSon.OtherIncDtlsJson>();
                int loopTo2 = dtPL_AOI.Rows.Count - 1;
                for (i = 0; i <= loopTo2; i++)
                {
                    var OtherIncDtls = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.OthIncomeJSon.OtherIncDtlsJson();
                    OtherIncDtls.NatureOfIncome = dtPL_AOI.Rows[i]["Col1"].ToString();
                    OtherIncDtls.Amount = (long)Math.Round((((object)(dtPL_AOI.Rows[i]["Col2"].ToString())).ToString() == "" ? 0.0 : Conversion.Val(dtPL_AOI.Rows[i]["Col2"].ToString())));
                    ITR6.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls.Add(OtherIncDtls);
                }
            }
            ITR6.PARTA_PL.CreditsToPL.OthIncome.MiscOthIncome = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[12, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.TotOthIncome = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value));

            ITR6.PARTA_PL.CreditsToPL.TotCreditsToPL = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[14, 6].Value));

            ITR6.PARTA_PL.DebitsToPL = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.DebitsToPLJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.DebitPlAcntJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Freight = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[15, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ConsumptionOfStores = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[16, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PowerFuel = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[17, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RentExpdr = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[18, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairsBldg = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[19, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairMach = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[20, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.EmployeeCompJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[22, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[23, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[24, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[25, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[26, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[27, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[28, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[29, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[30, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[31, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[32, 6].Value));
            if (sprPLAccount_Sheet1.Cells[33, 6].Text == "Yes")
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes = "Y";
            else if (sprPLAccount_Sheet1.Cells[33, 6].Text == "No")
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes = "N";
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[34, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.InsurancesJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.MedInsur = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[36, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[37, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[38, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.OthInsur = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[39, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[40, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.StaffWelfareExp = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[41, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Entertainment = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[42, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Hospitality = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[43, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Conference = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[44, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.SalePromoExp = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[45, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Advertisement = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[46, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.CommissionExpdrDtlsJSo();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[48, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[49, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[50, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.RoyalityDtlsJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[52, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[53, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[54, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ProfessionalConstDtlsJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[56, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[57, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[58, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.HotelBoardLodge = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[59, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.TravelExp = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[60, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ForeignTravelExp = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[61, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ConveyanceExp = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[62, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.TelephoneExp = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[63, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.GuestHouseExp = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[64, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ClubExp = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[65, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.FestivalCelebExp = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[66, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Scholarship = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[67, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Gift = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[68, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Donation = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[69, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.RatesTaxesPaysJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ExciseCustomsVATWithCess();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[71, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[72, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[73, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[74, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[75, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[76, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[77, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[78, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[79, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[80, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.AuditFee = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[81, 6].Value));
            if (dtPL_OthEx.Rows.Count > 0)
            {
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.DebitPlAcntJSon.OtherExpensesDtlsJson>();
                int loopTo3 = dtPL_OthEx.Rows.Count - 1;
                for (i = 0; i <= loopTo3; i++)
                {
                    var OtherExpensesDtls = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.DebitPlAcntJSon.OtherExpensesDtlsJson();
                    OtherExpensesDtls.ExpenseNature = dtPL_OthEx.Rows[i]["Col1"].ToString();
                    OtherExpensesDtls.Amount = (long)Math.Round((((object)(dtPL_OthEx.Rows[i]["Col2"].ToString())).ToString() == "" ? 0.0 : Conversion.Val(dtPL_OthEx.Rows[i]["Col2"].ToString())));
                    ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls.Add(OtherExpensesDtls);
                }
            }
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpenses = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[82, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.DebitPlAcntJSon.BadDebtDtlsJSon();
            if (dtPL_BadD.Rows.Count > 0)
            {
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.DebitPlAcntJSon.BadDebtDtlsJSon.BadDebtAmtDtlsJson>();
                int loopTo4 = dtPL_BadD.Rows.Count - 1;
                for (i = 0; i <= loopTo4; i++)
                {
                    var BadDebtAmtDtls = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.DebitPlAcntJSon.BadDebtDtlsJSon.BadDebtAmtDtlsJson();
                    BadDebtAmtDtls.PAN = Strings.UCase(dtPL_BadD.Rows[i]["Col1"].ToString());
                    BadDebtAmtDtls.Amount = (long)Math.Round((((object)(dtPL_BadD.Rows[i]["Col2"].ToString())).ToString() == "" ? 0.0 : Conversion.Val(dtPL_BadD.Rows[i]["Col2"].ToString())));
                    ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls.Add(BadDebtAmtDtls);
                }
            }

            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtlsTotal = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[83, 6].Value));
            if (dtPL_OthBadD.Rows.Count > 0)
            {
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.DebitPlAcntJSon.BadDebtDtlsJSon.OthersPANNotAvlblDtlJson>();
                int loopTo5 = dtPL_OthBadD.Rows.Count - 1;
                for (i = 0; i <= loopTo5; i++)
                {
                    var OthersPANNotAvlblDtl = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.DebitPlAcntJSon.BadDebtDtlsJSon.OthersPANNotAvlblDtlJson();
                    OthersPANNotAvlblDtl.Name = dtPL_OthBadD.Rows[i]["Col1"].ToString();
                    OthersPANNotAvlblDtl.FlatDoorBlockNumber = dtPL_OthBadD.Rows[i]["Col2"].ToString();
                    if (Operators.CompareString(dtPL_OthBadD.Rows[i]["Col3"].ToString(), "", false) != 0)
                        OthersPANNotAvlblDtl.PremisesBuildingName = dtPL_OthBadD.Rows[i]["Col3"].ToString();
                    if (Operators.CompareString(dtPL_OthBadD.Rows[i]["Col4"].ToString(), "", false) != 0)
                        OthersPANNotAvlblDtl.RoadStreetPostOffice = dtPL_OthBadD.Rows[i]["Col4"].ToString();
                    OthersPANNotAvlblDtl.AreaLocality = dtPL_OthBadD.Rows[i]["Col5"].ToString();
                    OthersPANNotAvlblDtl.TownCityDistrict = dtPL_OthBadD.Rows[i]["Col6"].ToString();
                    OthersPANNotAvlblDtl.StateCode = TPITRMod1.EncodeState(dtPL_OthBadD.Rows[i]["Col7"].ToString());
                    if (dtPL_OthBadD.Rows[i]["Col8"].ToString().Contains("-") == true)
                        OthersPANNotAvlblDtl.CountryCode = dtPL_OthBadD.Rows[i]["Col8"].ToString().Split('-')[1];
                    else
                        OthersPANNotAvlblDtl.CountryCode = "91";
                    if (Operators.CompareString(dtPL_OthBadD.Rows[i]["Col9"].ToString(), "FOREIGN", false) == 0)
                        OthersPANNotAvlblDtl.ZipCode = dtPL_OthBadD.Rows[i]["Col9"].ToString();
                    else
                        OthersPANNotAvlblDtl.PinCode = (long)Math.Round((((object)(dtPL_OthBadD.Rows[i]["Col9"].ToString())).ToString() == "" ? 0.0 : Conversion.Val(dtPL_OthBadD.Rows[i]["Col9"].ToString())));
                    OthersPANNotAvlblDtl.Amount = (long)Math.Round((((object)(dtPL_OthBadD.Rows[i]["Col10"].ToString())).ToString() == "" ? 0.0 : Conversion.Val(dtPL_OthBadD.Rows[i]["Col10"].ToString())));
                    ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl.Add(OthersPANNotAvlblDtl);
                }
            }

            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtlTotal = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[84, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[85, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[86, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[87, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[88, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PBIDTA = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[89, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.InterestExpdrtDtlsJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[91, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[92, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[93, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.DepreciationAmort = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[94, 6].Value));


            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PBT = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[95, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.TaxProvApprJSon();
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProvForCurrTax = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[96, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProvDefTax = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[97, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProfitAfterTax = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[98, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.BalBFPrevYr = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[99, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.AmtAvlAppr = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[100, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.AppropriationsJSon();
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[102, (rNo)].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.ProposedDividend = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[103, (rNo)].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TaxOnDividend = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[104, (rNo)].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.AppropriationsCSR = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[105, (rNo)].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.AnyOtherAppr = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[106, (rNo)].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TotAppropriations = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[107, (rNo)].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.PartnerAccBalTrf = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[108, 6].Value));
            var numOfMonths = default(double);
            var TotalNumOfMonths = default(short);
            if (Conversion.Val(sprPLAccount_Sheet1.Cells[109, 6].Value) != 0d)
            {
                int loopTo6 = sprBusinessActivity_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo6; i++)
                {
                    if (ITR6.PARTA_PL.NatOfBus44AE == null)
                        ITR6.PARTA_PL.NatOfBus44AE = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_PLJSon.NatOfBus44AEJson>();
                    if (Operators.CompareString(sprBusinessActivity_Sheet1.Cells[i, 4].Text, "44AE", false) == 0)
                    {
                        var NatOfBus44AE = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_PLJSon.NatOfBus44AEJson();
                        NatOfBus44AE.CodeAE = sprBusinessActivity_Sheet1.Cells[i, 0].Text;
                        NatOfBus44AE.NameOfBusiness = sprBusinessActivity_Sheet1.Cells[i, 1].Text;
                        NatOfBus44AE.Description = Strings.Trim(sprBusinessActivity_Sheet1.Cells[i, 2].Text + " " + sprBusinessActivity_Sheet1.Cells[i, 3].Text);
                        ITR6.PARTA_PL.NatOfBus44AE.Add(NatOfBus44AE);
                    }
                }
            }
            i = 0;
            if (dtPL_44AE.Rows.Count > 0)
            {
                ITR6.PARTA_PL.GoodsDtlsUs44AE = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_PLJSon.GoodsDtlsUs44AEJson>();
                int loopTo7 = dtPL_44AE.Rows.Count - 1;
                for (i = 0; i <= loopTo7; i++)
                {
                    var GoodsDtlsUs44AE = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_PLJSon.GoodsDtlsUs44AEJson();
                    GoodsDtlsUs44AE.RegNumberGoodsCarriage = dtPL_44AE.Rows[i]["Col1"].ToString();
                    GoodsDtlsUs44AE.OwnedLeasedHiredFlag = dtPL_44AE.Rows[i]["Col2"].ToString();
                    GoodsDtlsUs44AE.TonnageCapacity = Conversions.ToLong(dtPL_44AE.Rows[i]["Col3"].ToString());
                    GoodsDtlsUs44AE.HoldingPeriod = Conversions.ToLong(dtPL_44AE.Rows[i]["Col4"].ToString());
                    GoodsDtlsUs44AE.PresumptiveIncome = Conversions.ToLong(dtPL_44AE.Rows[i]["Col5"].ToString());
                    numOfMonths = numOfMonths + Conversion.Val(dtPL_44AE.Rows[i]["Col5"].ToString());
                    TotalNumOfMonths = (short)Math.Round(TotalNumOfMonths + Conversion.Val(dtPL_44AE.Rows[i]["Col4"].ToString()));
                    ITR6.PARTA_PL.GoodsDtlsUs44AE.Add(GoodsDtlsUs44AE);
                }
            }
            ITR6.PARTA_PL.TotalNumOfMonths = Conversions.ToLong(TotalNumOfMonths.ToString());
            ITR6.PARTA_PL.TotalPrsumptvIncUs44EGoods = (long)Math.Round(numOfMonths);
            ITR6.PARTA_PL.TotalPrsumptvIncUs44E = (long)Math.Round(numOfMonths - Conversion.Val(txtSalRemrtnToPartnerFirm.Text));
            if (!(Conversion.Val(sprPLAccount_Sheet1.Cells[115, 6].Value) == 0d) | !(Conversion.Val(sprPLAccount_Sheet1.Cells[120, 6].Value) == 0d))
            {
                ITR6.PARTA_PL.NoBooksOfAccPLDetails = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson>();
                BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson pl = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                pl.Section = "44B";
                pl.GrossReceipt = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[111, 6].Value));
                pl.NetProfit = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[116, 6].Value));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(pl);

                pl = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                pl.Section = "44BB";
                pl.GrossReceipt = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[112, 6].Value));
                pl.NetProfit = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[117, 6].Value));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(pl);

                pl = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                pl.Section = "44BBA";
                pl.GrossReceipt = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[113, 6].Value));
                pl.NetProfit = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[118, 6].Value));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(pl);

                pl = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                pl.Section = "44BBB";
                pl.GrossReceipt = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[114, 6].Value));
                pl.NetProfit = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[119, 6].Value));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(pl);
            }
            ITR6.PARTA_PL.NoBooksOfAccPL = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLJson();
            ITR6.PARTA_PL.NoBooksOfAccPL.GrossReceipt = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[115, 6].Value));
            ITR6.PARTA_PL.NoBooksOfAccPL.NetProfit = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[120, 6].Value));
        }
    }
}
