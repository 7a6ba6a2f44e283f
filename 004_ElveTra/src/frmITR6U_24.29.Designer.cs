using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static Microsoft.VisualBasic.Conversion;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        private void GeneratePARTA_PL_IAS(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Manufacturing
            ITR6.ManufacturingAccountIndAS = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ManufacturingAccountIndASJSon();
            ITR6.ManufacturingAccountIndAS.OpeningInventory = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Openinginventory1JSon();
            ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngStckRawMat = Convert.ToInt64(Math.Round(Val(sprManu_Ac_Ind_Sheet1.Cells[1, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngStckWrkinPrgrs = Convert.ToInt64(Math.Round(Val(sprManu_Ac_Ind_Sheet1.Cells[2, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngInvntryTotal = Convert.ToInt64(Math.Round(Val(sprManu_Ac_Ind_Sheet1.Cells[3, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.Purchases = Convert.ToInt64(Math.Round(Val(sprManu_Ac_Ind_Sheet1.Cells[4, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.DirectWages = Convert.ToInt64(Math.Round(Val(sprManu_Ac_Ind_Sheet1.Cells[5, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.DirectExpenses = Convert.ToInt64(Math.Round(Val(sprManu_Ac_Ind_Sheet1.Cells[10, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.CarriageInward = Convert.ToInt64(Math.Round(Val(sprManu_Ac_Ind_Sheet1.Cells[7, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.PowerAndFuel = Convert.ToInt64(Math.Round(Val(sprManu_Ac_Ind_Sheet1.Cells[8, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.OthDirectExpenses = Convert.ToInt64(Math.Round(Val(sprManu_Ac_Ind_Sheet1.Cells[9, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.IndirectWages = Convert.ToInt64(Math.Round(Val(sprManu_Ac_Ind_Sheet1.Cells[12, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryRentAndRates = Convert.ToInt64(Math.Round(Val(sprManu_Ac_Ind_Sheet1.Cells[13, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryInsurance = Convert.ToInt64(Math.Round(Val(sprManu_Ac_Ind_Sheet1.Cells[14, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryFuelAndPower = Convert.ToInt64(Math.Round(Val(sprManu_Ac_Ind_Sheet1.Cells[15, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryGeneralExpenses = Convert.ToInt64(Math.Round(Val(sprManu_Ac_Ind_Sheet1.Cells[16, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.DeprctnOfFactoryMachinery = Convert.ToInt64(Math.Round(Val(sprManu_Ac_Ind_Sheet1.Cells[17, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.TotalFactoryOverheads = Convert.ToInt64(Math.Round(Val(sprManu_Ac_Ind_Sheet1.Cells[18, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.TotalDebtsManfctrngAcc = Convert.ToInt64(Math.Round(Val(sprManu_Ac_Ind_Sheet1.Cells[19, 5].Value)));
            ITR6.ManufacturingAccountIndAS.ClosingStock = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Closingstock1JSon();
            ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckRawMaterial = Convert.ToInt64(Math.Round(Val(sprManu_Ac_Ind_Sheet1.Cells[21, 5].Value)));
            ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckWrkInPrgrs = Convert.ToInt64(Math.Round(Val(sprManu_Ac_Ind_Sheet1.Cells[22, 5].Value)));
            ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckTotal = Convert.ToInt64(Math.Round(Val(sprManu_Ac_Ind_Sheet1.Cells[23, 5].Value)));
            ITR6.ManufacturingAccountIndAS.CostOfGoodsPrdcd = Convert.ToInt64(Math.Round(Val(sprManu_Ac_Ind_Sheet1.Cells[24, 5].Value)));
            // Trading
            ITR6.TradingAccountIndAS = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.TradingAccountIndASJSon();
            ITR6.TradingAccountIndAS.SaleOfGoods = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[2, 5].Value)));
            ITR6.TradingAccountIndAS.SaleOfServices = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[3, 5].Value)));
            if (dtPLIAS_TR_OOR.Rows.Count > 0)
            {
                ITR6.TradingAccountIndAS.OtherOperatingRevenueDtls = new System.Collections.Generic.List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.TradingAccountIndASJSon.OtherOperatingRevenueDtlsJson>();
                for (i = 0; i <= dtPLIAS_TR_OOR.Rows.Count - 1; i++)
                {
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.TradingAccountIndASJSon.OtherOperatingRevenueDtlsJson OOR_sch = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.TradingAccountIndASJSon.OtherOperatingRevenueDtlsJson();
                    OOR_sch.OperatingRevenueName = dtPLIAS_TR_OOR.Rows[i]["Col1"].ToString();
                    OOR_sch.OperatingRevenueAmt = Convert.ToInt64(Math.Round(Val(dtPLIAS_TR_OOR.Rows[i]["Col2"].ToString())));
                    ITR6.TradingAccountIndAS.OtherOperatingRevenueDtls.Add(OOR_sch);
                }
            }
            ITR6.TradingAccountIndAS.OperatingRevenueTotal = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[4, 5].Value)));
            ITR6.TradingAccountIndAS.SalesGrossReceiptsTotal = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[5, 5].Value)));
            ITR6.TradingAccountIndAS.GrossRcptFromProfession = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[6, 5].Value)));
            // BreakUp Start
            ITR6.TradingAccountIndAS.ExciseCustomsVAT = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ExciseCustomsVATJson();
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.UnionExciseDuty = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[8, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.ServiceTax = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[9, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.VATorSaleTax = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[10, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.CentralGoodServiceTax = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[11, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.StateGoodServiceTax = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[12, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.IntegratedGoodServiceTax = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[13, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.UnionTerrGoodServiceTax = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[14, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.OthDutyTaxCess = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[15, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.TotExciseCustomsVAT = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[16, 5].Value)));
            // BreakUp END
            ITR6.TradingAccountIndAS.TotRevenueFrmOperations = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[17, 5].Value)));
            ITR6.TradingAccountIndAS.ClsngStckOfFinishedStcks = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[18, 5].Value)));
            ITR6.TradingAccountIndAS.TardingAccTotCred = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[19, 5].Value)));
            ITR6.TradingAccountIndAS.OpngStckOfFinishedStcks = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[20, 5].Value)));
            ITR6.TradingAccountIndAS.Purchases = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[21, 5].Value)));
            // BreakUp of Direct Expenses Start
            ITR6.TradingAccountIndAS.DirectExpenses = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[26, 5].Value)));
            ITR6.TradingAccountIndAS.CarriageInward = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[23, 5].Value)));
            ITR6.TradingAccountIndAS.PowerAndFuel = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[24, 5].Value)));
            ITR6.TradingAccountIndAS.TotOthDirectExpenses = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[25, 5].Value)));
            if (dtPLIAS_TR_ODE.Rows.Count > 0)
            {
                ITR6.TradingAccountIndAS.OtherDirectExpenses = new System.Collections.Generic.List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.TradingAccountIndASJSon.OtherDirectExpensesJson>();
                for (i = 0; i <= dtPLIAS_TR_ODE.Rows.Count - 1; i++)
                {
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.TradingAccountIndASJSon.OtherDirectExpensesJson OOD_sch = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.TradingAccountIndASJSon.OtherDirectExpensesJson();
                    OOD_sch.NatureOfDirectExpense = dtPLIAS_TR_ODE.Rows[i]["Col1"].ToString();
                    OOD_sch.Amount = Convert.ToInt64(Math.Round(Val(dtPLIAS_TR_ODE.Rows[i]["Col2"].ToString())));
                    ITR6.TradingAccountIndAS.OtherDirectExpenses.Add(OOD_sch);
                }
            }
            // BreakUp of Direct Expenses End

            // BreakUp of Duty Tax Paid On Direct Expenses Start
            ITR6.TradingAccountIndAS.DutyTaxPay = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Dutytaxpay1JSon();
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ExciseCustomsVATWithCustomJson();
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CustomDuty = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[28, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[29, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.SplAddDuty = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[30, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[31, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.ServiceTax = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[32, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[33, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[34, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[35, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[36, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[37, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[38, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[39, 5].Value)));
            // BreakUp Of Duty Tax Paid On Direct Expenses End
            ITR6.TradingAccountIndAS.GoodsCostPrdcdFrmMA = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[40, 5].Value)));
            ITR6.TradingAccountIndAS.GrossProfitFrmBusProf = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[41, 5].Value)));
            ITR6.TradingAccountIndAS.IntradayTradingTurnOver = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[42, 5].Value)));
            ITR6.TradingAccountIndAS.IntradayTradingIncome = Convert.ToInt64(Math.Round(Val(spr_Trading_Ind_Sheet1.Cells[43, 5].Value)));
            // Profit & Loss
            ITR6.PARTA_PLIndAS = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_PLIndASJSon();
            ITR6.PARTA_PLIndAS.CreditsToPL = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Creditstopl1JSon();
            ITR6.PARTA_PLIndAS.CreditsToPL.GrossProfitTrnsfFrmTrdAcc = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[0, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Othincome1JSon();
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.RentInc = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[2, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.Comissions = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[3, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.Dividends = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[4, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.InterestInc = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[5, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[6, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnInvChrSTT = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[7, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnOthInv = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[8, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnCurrFluct = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[9, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[10, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnAgriIncome = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[11, 5].Value)));
            if (dtPLIAS_AOI.Rows.Count > 0)
            {
                ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.OtherIncDtls = new System.Collections.Generic.List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.Othincome1JSon.OtherIncDtlsJson>();
                for (i = 0; i <= dtPLIAS_AOI.Rows.Count - 1; i++)
                {
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.Othincome1JSon.OtherIncDtlsJson otherIncJson = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Othincome1JSon.OtherIncDtlsJson();
                    otherIncJson.OthersDesc = dtPLIAS_AOI.Rows[i]["Col1"].ToString();
                    otherIncJson.OthersAmount = Convert.ToInt64(Math.Round(Val(dtPLIAS_AOI.Rows[i]["Col2"].ToString())));
                    ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.OtherIncDtls.Add(otherIncJson);
                }
            }
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.MiscOthIncome = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[12, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.TotOthIncome = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[13, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.TotCreditsToPL = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[14, 5].Value)));
            // Debit
            ITR6.PARTA_PLIndAS.DebitsToPL = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Debitstopl1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Debitplacnt1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Freight = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[15, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ConsumptionOfStores = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[16, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PowerFuel = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[17, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RentExpdr = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[18, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RepairsBldg = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[19, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RepairMach = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[20, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Employeecomp1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[22, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[23, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[24, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[25, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[26, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[27, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[28, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[29, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[30, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[31, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[32, 5].Value)));
            if (sprIndPL_Sheet1.Cells[33, 5].Text == "Yes")
            {
                ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes = "Y";
            }
            else if (sprIndPL_Sheet1.Cells[33, 5].Text == "No")
            {
                ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes = "N";
            }
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[34, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Insurances1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.MedInsur = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[36, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[37, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[38, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.OthInsur = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[39, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[40, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.StaffWelfareExp = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[41, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Entertainment = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[42, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Hospitality = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[43, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Conference = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[44, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.SalePromoExp = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[45, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Advertisement = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[46, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Commissionexpdrdtls1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[48, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[49, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[50, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Royalitydtls1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[52, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[53, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[54, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Professionalconstdtls1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[56, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[57, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[58, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.HotelBoardLodge = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[59, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.TravelExp = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[60, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ForeignTravelExp = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[61, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ConveyanceExp = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[62, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.TelephoneExp = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[63, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.GuestHouseExp = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[64, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ClubExp = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[65, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.FestivalCelebExp = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[66, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Scholarship = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[67, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Gift = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[68, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Donation = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[69, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Ratestaxespays1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ExciseCustomsVATWithCess();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[71, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[72, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[73, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[74, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[75, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[76, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[77, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[78, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[79, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[80, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.AuditFee = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[81, 5].Value)));
            if (dtPLIAS_OthEx.Rows.Count > 0)
            {
                ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpensesDtls = new System.Collections.Generic.List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.Debitplacnt1JSon.OtherExpensesDtlsJson>();
                for (i = 0; i <= dtPLIAS_OthEx.Rows.Count - 1; i++)
                {
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.Debitplacnt1JSon.OtherExpensesDtlsJson otherInc = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Debitplacnt1JSon.OtherExpensesDtlsJson();
                    otherInc.ExpenseNature = dtPLIAS_OthEx.Rows[i]["Col1"].ToString();
                    otherInc.Amount = Convert.ToInt64(Math.Round(Val(dtPLIAS_OthEx.Rows[i]["Col2"].ToString())));
                    ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpensesDtls.Add(otherInc);
                }
            }
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpenses = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[82, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Baddebtdtls1JSon();
            if (dtPLIAS_BadD.Rows.Count > 0)
            {
                ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls = new System.Collections.Generic.List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.Baddebtdtls1JSon.BadDebtAmtDtlsJson>();
                for (i = 0; i <= dtPLIAS_BadD.Rows.Count - 1; i++)
                {
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.Baddebtdtls1JSon.BadDebtAmtDtlsJson bad = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Baddebtdtls1JSon.BadDebtAmtDtlsJson();
                    bad.PAN = Strings.UCase(dtPLIAS_BadD.Rows[i]["Col1"].ToString());
                    bad.Amount = Convert.ToInt64(Math.Round(Val(dtPLIAS_BadD.Rows[i]["Col2"].ToString())));
                    ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls.Add(bad);
                }
            }
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtlsTotal = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[83, 5].Value)));
            if (dtPLIAS_OthBadD.Rows.Count > 0)
            {
                ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl = new System.Collections.Generic.List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.Baddebtdtls1JSon.OthersPANNotAvlblDtlJson>();
                for (i = 0; i <= dtPLIAS_OthBadD.Rows.Count - 1; i++)
                {
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.Baddebtdtls1JSon.OthersPANNotAvlblDtlJson othBad = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Baddebtdtls1JSon.OthersPANNotAvlblDtlJson();
                    othBad.Name = dtPLIAS_OthBadD.Rows[i]["Col1"].ToString();
                    othBad.FlatDoorBlockNumber = dtPLIAS_OthBadD.Rows[i]["Col2"].ToString();
                    if ((dtPLIAS_OthBadD.Rows[i]["Col3"].ToString() ?? "") != "")
                    {
                        othBad.PremisesBuildingName = dtPLIAS_OthBadD.Rows[i]["Col3"].ToString();
                    }
                    if ((dtPLIAS_OthBadD.Rows[i]["Col4"].ToString() ?? "") != "")
                    {
                        othBad.RoadStreetPostOffice = dtPLIAS_OthBadD.Rows[i]["Col4"].ToString();
                    }
                    othBad.AreaLocality = dtPLIAS_OthBadD.Rows[i]["Col5"].ToString();
                    othBad.TownCityDistrict = dtPLIAS_OthBadD.Rows[i]["Col6"].ToString();
                    othBad.StateCode = TPITRMod1.EncodeState(dtPLIAS_OthBadD.Rows[i]["Col7"].ToString());
                    if (dtPLIAS_OthBadD.Rows[i]["Col8"].ToString().Contains("-"))
                    {
                        othBad.CountryCode = dtPLIAS_OthBadD.Rows[i]["Col8"].ToString().Split('-')[1];
                    }
                    else
                    {
                        othBad.CountryCode = "91";
                    }
                    if (dtPLIAS_OthBadD.Rows[i]["Col9"].ToString() == "FOREIGN")
                    {
                        othBad.ZipCode = dtPLIAS_OthBadD.Rows[i]["Col9"].ToString();
                    }
                    else
                    {
                        othBad.PinCode = Conversions.ToLong(dtPLIAS_OthBadD.Rows[i]["Col9"].ToString());
                    }
                    othBad.Amount = Convert.ToInt64(Math.Round(Val(dtPLIAS_OthBadD.Rows[i]["Col10"].ToString())));
                    ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl.Add(othBad);
                }
            }
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtlTotal = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[84, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[85, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[86, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[87, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[88, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PBIDTA = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[89, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Interestexpdrtdtls1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[91, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[92, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[93, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.DepreciationAmort = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[94, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PBT = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[95, 5].Value)));

            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Taxprovappr1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProvForCurrTax = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[96, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProvDefTax = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[97, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProfitAfterTax = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[98, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.BalBFPrevYr = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[99, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.AmtAvlAppr = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[100, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Appropriations1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves = Conversions.ToLong(Conversions.ToString(Val(sprIndPL_Sheet1.Cells[102, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.ProposedDividend = Conversions.ToLong(Conversions.ToString(Val(sprIndPL_Sheet1.Cells[103, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TaxOnDividend = Conversions.ToLong(Conversions.ToString(Val(sprIndPL_Sheet1.Cells[104, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.AppropriationsCSR = Conversions.ToLong(Conversions.ToString(Val(sprIndPL_Sheet1.Cells[105, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.AnyOtherAppr = Conversions.ToLong(Conversions.ToString(Val(sprIndPL_Sheet1.Cells[106, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TotAppropriations = Conversions.ToLong(Conversions.ToString(Val(sprIndPL_Sheet1.Cells[107, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.PartnerAccBalTrf = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[108, 5].Value)));

            ITR6.PARTA_PLIndAS.OtherComprnsvInc = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.OtherComprnsvIncJSon();
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ItemsNotReclsfdPnLJSon();
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ChangesInSurplus = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[110, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ReMesDefinedBenftPlans = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[111, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.EquityOCI = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[112, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.FairValFVTPl = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[113, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ShareOfOtherComprInc = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[114, 5].Value)));
            if (dtPLIAS_ItemsNotRecls.Rows.Count > 0)
            {
                ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OtherIncDtls = new System.Collections.Generic.List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ItemsNotReclsfdPnLJSon.OtherIncDtlsJson>();
                for (i = 0; i <= dtPLIAS_ItemsNotRecls.Rows.Count - 1; i++)
                {
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.ItemsNotReclsfdPnLJSon.OtherIncDtlsJson othNot = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ItemsNotReclsfdPnLJSon.OtherIncDtlsJson();
                    othNot.OthersDesc = dtPLIAS_ItemsNotRecls.Rows[i]["Col1"].ToString();
                    othNot.OthersAmount = Convert.ToInt64(Math.Round(Val(dtPLIAS_ItemsNotRecls.Rows[i]["Col2"].ToString())));
                    ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OtherIncDtls.Add(othNot);
                }
            }
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OthersTotal = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[115, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.IncomeTaxNotPnL = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[116, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.TotalNotPnL = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[117, 5].Value)));

            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ItemsReclsfdPnLJSon();
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.ExchangeDiff = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[119, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.DebtsOCI = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[120, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.EffecPortionGainnLoss = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[121, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.ShareOCI = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[122, 5].Value)));
            if (dtPLIAS_ItemsRecls.Rows.Count > 0)
            {
                ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OtherIncDtls = new System.Collections.Generic.List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ItemsReclsfdPnLJSon.OtherIncDtlsJson>();
                for (i = 0; i <= dtPLIAS_ItemsRecls.Rows.Count - 1; i++)
                {
                    BriteRex.API21.ITR6U_24MainJson.ITRJSon.ItemsReclsfdPnLJSon.OtherIncDtlsJson othScr = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ItemsReclsfdPnLJSon.OtherIncDtlsJson();
                    othScr.NatureOfIncome = dtPLIAS_ItemsRecls.Rows[i]["Col1"].ToString();
                    othScr.Amount = Convert.ToInt64(Math.Round(Val(dtPLIAS_ItemsRecls.Rows[i]["Col2"].ToString())));
                    ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OtherIncDtls.Add(othScr);
                }
            }
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OthersTotal = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[123, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.IncomeTaxReclsPnL = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[124, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.TotalPnL = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[125, 5].Value)));

            ITR6.PARTA_PLIndAS.OtherComprnsvInc.TotalComprIncome = Convert.ToInt64(Math.Round(Val(sprIndPL_Sheet1.Cells[126, 5].Value)));

            i = 0;
        }
    }
}
