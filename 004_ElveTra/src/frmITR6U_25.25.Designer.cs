using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        private void ImportPartA_PL(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            short ClmAY = 6;
            if (!Information.IsNothing(ITR6.ManufacturingAccount))
            {
                sprManuAc_Sheet1.Cells[1, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.OpngStckRawMat));
                sprManuAc_Sheet1.Cells[2, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.OpngStckWrkinPrgrs));
                sprManuAc_Sheet1.Cells[3, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.OpngInvntryTotal));
                sprManuAc_Sheet1.Cells[4, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.Purchases));
                sprManuAc_Sheet1.Cells[5, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.DirectWages));
                sprManuAc_Sheet1.Cells[10, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.DirectExpenses));
                sprManuAc_Sheet1.Cells[7, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.CarriageInward));
                sprManuAc_Sheet1.Cells[8, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.PowerAndFuel));
                sprManuAc_Sheet1.Cells[9, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.OthDirectExpenses));
                sprManuAc_Sheet1.Cells[12, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.IndirectWages));
                sprManuAc_Sheet1.Cells[13, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.FactoryRentAndRates));
                sprManuAc_Sheet1.Cells[14, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.FactoryInsurance));
                sprManuAc_Sheet1.Cells[15, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.FactoryFuelAndPower));
                sprManuAc_Sheet1.Cells[16, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.FactoryGeneralExpenses));
                sprManuAc_Sheet1.Cells[17, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.DeprctnOfFactoryMachinery));
                sprManuAc_Sheet1.Cells[18, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.TotalFactoryOverheads));
                sprManuAc_Sheet1.Cells[19, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.TotalDebtsManfctrngAcc));
                sprManuAc_Sheet1.Cells[21, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.ClosingStock.ClsngStckRawMaterial));
                sprManuAc_Sheet1.Cells[22, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.ClosingStock.ClsngStckWrkInPrgrs));
                sprManuAc_Sheet1.Cells[23, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.ClosingStock.ClsngStckTotal));
                sprManuAc_Sheet1.Cells[24, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.CostOfGoodsPrdcd));
            }

            if (!Information.IsNothing(ITR6.TradingAccount))
            {
                sprTrading_Sheet1.Cells[2, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.SaleOfGoods));
                sprTrading_Sheet1.Cells[3, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.SaleOfServices));
                if (!Information.IsNothing(ITR6.TradingAccount.OtherOperatingRevenueDtls))
                {
                    foreach (var myItem in ITR6.TradingAccount.OtherOperatingRevenueDtls)
                    {
                        var dr = dtPL_TR_OOR.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = sprTrading_Sheet1.Cells[4, 5].Tag;
                        dr["Col1"] = myItem.OperatingRevenueName;
                        dr["Col2"] = myItem.OperatingRevenueAmt;
                        dr["ITRType"] = "ITR-6";
                        dtPL_TR_OOR.Rows.Add(dr);
                    }
                }
                sprTrading_Sheet1.Cells[4, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.OperatingRevenueTotal));
                sprTrading_Sheet1.Cells[5, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.SalesGrossReceiptsTotal));
                sprTrading_Sheet1.Cells[6, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.GrossRcptFromProfession));
                if (!Information.IsNothing(ITR6.TradingAccount.ExciseCustomsVAT))
                {
                    sprTrading_Sheet1.Cells[8, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.UnionExciseDuty));
                    sprTrading_Sheet1.Cells[9, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.ServiceTax));
                    sprTrading_Sheet1.Cells[10, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.VATorSaleTax));
                    sprTrading_Sheet1.Cells[11, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.CentralGoodServiceTax));
                    sprTrading_Sheet1.Cells[12, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.StateGoodServiceTax));
                    sprTrading_Sheet1.Cells[13, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.IntegratedGoodServiceTax));
                    sprTrading_Sheet1.Cells[14, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.UnionTerrGoodServiceTax));
                    sprTrading_Sheet1.Cells[15, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.OthDutyTaxCess));
                    sprTrading_Sheet1.Cells[16, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.TotExciseCustomsVAT));
                }
                sprTrading_Sheet1.Cells[17, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.TotRevenueFrmOperations));
                sprTrading_Sheet1.Cells[18, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ClsngStckOfFinishedStcks));
                sprTrading_Sheet1.Cells[19, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.TardingAccTotCred));
                sprTrading_Sheet1.Cells[20, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.OpngStckOfFinishedStcks));
                sprTrading_Sheet1.Cells[21, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.Purchases));
                sprTrading_Sheet1.Cells[26, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DirectExpenses));
                sprTrading_Sheet1.Cells[23, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.CarriageInward));
                sprTrading_Sheet1.Cells[24, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.PowerAndFuel));
                if (!Information.IsNothing(ITR6.TradingAccount.OtherDirectExpenses))
                {
                    foreach (var myItem in ITR6.TradingAccount.OtherDirectExpenses)
                    {
                        var dr = dtPL_TR_ODE.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = sprTrading_Sheet1.Cells[25, 5].Tag;
                        dr["Col1"] = myItem.NatureOfDirectExpense;
                        dr["Col2"] = myItem.Amount;
                        dr["ITRType"] = "ITR-5";
                        dtPL_TR_ODE.Rows.Add(dr);
                    }
                }
                sprTrading_Sheet1.Cells[25, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.TotOthDirectExpenses));
                if (!Information.IsNothing(ITR6.TradingAccount.DutyTaxPay))
                {
                    sprTrading_Sheet1.Cells[28, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CustomDuty));
                    sprTrading_Sheet1.Cells[29, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty));
                    sprTrading_Sheet1.Cells[30, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.SplAddDuty));
                    sprTrading_Sheet1.Cells[31, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty));
                    sprTrading_Sheet1.Cells[32, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.ServiceTax));
                    sprTrading_Sheet1.Cells[33, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax));
                    sprTrading_Sheet1.Cells[34, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax));
                    sprTrading_Sheet1.Cells[35, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax));
                    sprTrading_Sheet1.Cells[36, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax));
                    sprTrading_Sheet1.Cells[37, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax));
                    sprTrading_Sheet1.Cells[38, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess));
                    sprTrading_Sheet1.Cells[39, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT));
                }
                sprTrading_Sheet1.Cells[40, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.GoodsCostPrdcdFrmMA));
                sprTrading_Sheet1.Cells[41, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.GrossProfitFrmBusProf));
                sprTrading_Sheet1.Cells[42, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.IntradayTradingTurnOver));
                sprTrading_Sheet1.Cells[43, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.IntradayTradingIncome));
            }

            sprPLAccount_Sheet1.Cells[0, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.GrossProfitTrnsfFrmTrdAcc));
            sprPLAccount_Sheet1.Cells[2, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.RentInc));
            sprPLAccount_Sheet1.Cells[3, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.Comissions));
            sprPLAccount_Sheet1.Cells[4, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.Dividends));
            sprPLAccount_Sheet1.Cells[5, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.InterestInc));
            sprPLAccount_Sheet1.Cells[6, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset));
            sprPLAccount_Sheet1.Cells[7, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnInvChrSTT));
            sprPLAccount_Sheet1.Cells[8, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnOthInv));
            sprPLAccount_Sheet1.Cells[9, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCurrFluct));
            sprPLAccount_Sheet1.Cells[10, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst));
            sprPLAccount_Sheet1.Cells[11, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnAgriIncome));
            if (!Information.IsNothing(ITR6.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls))
            {
                foreach (var myItem in ITR6.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls)
                {
                    var dr = dtPL_AOI.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    dr["Description"] = sprPLAccount_Sheet1.Cells[12, 5].Tag;
                    dr["Col1"] = myItem.NatureOfIncome;
                    dr["Col2"] = myItem.Amount;
                    dr["ITRType"] = "ITR-5";
                    dtPL_AOI.Rows.Add(dr);
                }
            }
            sprPLAccount_Sheet1.Cells[12, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.MiscOthIncome));
            sprPLAccount_Sheet1.Cells[13, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.TotOthIncome));
            sprPLAccount_Sheet1.Cells[14, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.TotCreditsToPL));
            sprPLAccount_Sheet1.Cells[15, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Freight));

            sprPLAccount_Sheet1.Cells[16, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ConsumptionOfStores));
            sprPLAccount_Sheet1.Cells[17, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PowerFuel));
            sprPLAccount_Sheet1.Cells[18, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RentExpdr));
            sprPLAccount_Sheet1.Cells[19, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairsBldg));
            sprPLAccount_Sheet1.Cells[20, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairMach));
            sprPLAccount_Sheet1.Cells[22, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages));
            sprPLAccount_Sheet1.Cells[23, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus));
            sprPLAccount_Sheet1.Cells[24, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb));
            sprPLAccount_Sheet1.Cells[25, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash));
            sprPLAccount_Sheet1.Cells[26, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft));
            sprPLAccount_Sheet1.Cells[27, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund));
            sprPLAccount_Sheet1.Cells[28, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF));
            sprPLAccount_Sheet1.Cells[29, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund));
            sprPLAccount_Sheet1.Cells[30, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund));
            sprPLAccount_Sheet1.Cells[31, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr));
            sprPLAccount_Sheet1.Cells[32, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp));
            if (ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes == "Y")
            {
                sprPLAccount_Sheet1.Cells[33, ClmAY].Text = "Yes";
            }
            else if (ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes == "N")
            {
                sprPLAccount_Sheet1.Cells[33, ClmAY].Text = "No";
            }

            sprPLAccount_Sheet1.Cells[34, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes));
            sprPLAccount_Sheet1.Cells[36, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.MedInsur));
            sprPLAccount_Sheet1.Cells[37, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur));
            sprPLAccount_Sheet1.Cells[38, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur));
            sprPLAccount_Sheet1.Cells[39, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.OthInsur));
            sprPLAccount_Sheet1.Cells[40, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances));
            sprPLAccount_Sheet1.Cells[41, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.StaffWelfareExp));
            sprPLAccount_Sheet1.Cells[42, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Entertainment));
            sprPLAccount_Sheet1.Cells[43, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Hospitality));
            sprPLAccount_Sheet1.Cells[44, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Conference));
            sprPLAccount_Sheet1.Cells[45, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.SalePromoExp));
            sprPLAccount_Sheet1.Cells[46, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Advertisement));
            sprPLAccount_Sheet1.Cells[48, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany));
            sprPLAccount_Sheet1.Cells[49, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others));
            sprPLAccount_Sheet1.Cells[50, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total));
            sprPLAccount_Sheet1.Cells[52, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany));
            sprPLAccount_Sheet1.Cells[53, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others));
            sprPLAccount_Sheet1.Cells[54, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total));
            sprPLAccount_Sheet1.Cells[56, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany));
            sprPLAccount_Sheet1.Cells[57, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others));
            sprPLAccount_Sheet1.Cells[58, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total));
            sprPLAccount_Sheet1.Cells[59, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.HotelBoardLodge));
            sprPLAccount_Sheet1.Cells[60, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.TravelExp));
            sprPLAccount_Sheet1.Cells[61, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ForeignTravelExp));
            sprPLAccount_Sheet1.Cells[62, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ConveyanceExp));
            sprPLAccount_Sheet1.Cells[63, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.TelephoneExp));
            sprPLAccount_Sheet1.Cells[64, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.GuestHouseExp));
            sprPLAccount_Sheet1.Cells[65, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ClubExp));
            sprPLAccount_Sheet1.Cells[66, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.FestivalCelebExp));
            sprPLAccount_Sheet1.Cells[67, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Scholarship));
            sprPLAccount_Sheet1.Cells[68, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Gift));
            sprPLAccount_Sheet1.Cells[69, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Donation));
            sprPLAccount_Sheet1.Cells[71, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty));
            sprPLAccount_Sheet1.Cells[72, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax));
            sprPLAccount_Sheet1.Cells[73, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax));
            sprPLAccount_Sheet1.Cells[74, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess));
            sprPLAccount_Sheet1.Cells[75, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax));
            sprPLAccount_Sheet1.Cells[76, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax));
            sprPLAccount_Sheet1.Cells[77, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax));
            sprPLAccount_Sheet1.Cells[78, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax));
            sprPLAccount_Sheet1.Cells[79, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess));
            sprPLAccount_Sheet1.Cells[80, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT));
            sprPLAccount_Sheet1.Cells[81, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.AuditFee));
            if (!Information.IsNothing(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls))
            {
                foreach (var myItem in ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls)
                {
                    var dr = dtPL_OthEx.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    dr["Description"] = sprPLAccount_Sheet1.Cells[82, 5].Tag;
                    dr["Col1"] = myItem.ExpenseNature;
                    dr["Col2"] = myItem.Amount;
                    dr["ITRType"] = "ITR-6";
                    dtPL_OthEx.Rows.Add(dr);
                }
            }
            sprPLAccount_Sheet1.Cells[82, ClmAY].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpenses);
            sprPLAccount_Sheet1.Cells[83, 6].Value = 0;
            if (!Information.IsNothing(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls))
            {
                if (!Information.IsNothing(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls))
                {
                    foreach (var myItem in ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls)
                    {
                        var dr = dtPL_BadD.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = sprPLAccount_Sheet1.Cells[83, 5].Tag;
                        dr["Col1"] = myItem.PAN;
                        dr["Col2"] = myItem.Amount;
                        sprPLAccount_Sheet1.Cells[83, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[83, 6].Value) + Conversion.Val(myItem.Amount);
                        dr["ITRType"] = "ITR-6";
                        dtPL_BadD.Rows.Add(dr);
                    }
                }
                sprPLAccount_Sheet1.Cells[84, ClmAY].Text = Conversions.ToString(0);
                if (!Information.IsNothing(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl))
                {
                    foreach (var myItem in ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl)
                    {
                        var dr = dtPL_OthBadD.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = sprPLAccount_Sheet1.Cells[84, 5].Tag;
                        dr["Col1"] = myItem.Name;
                        dr["Col2"] = myItem.FlatDoorBlockNumber;
                        dr["Col3"] = myItem.PremisesBuildingName;
                        dr["Col4"] = myItem.RoadStreetPostOffice;
                        dr["Col5"] = myItem.AreaLocality;
                        dr["Col6"] = myItem.TownCityDistrict;
                        dr["Col7"] = TPITRMod1.DecodeState(myItem.StateCode);
                        dr["Col8"] = TPITRMod1.GetCountryName(myItem.CountryCode);
                        dr["Col9"] = myItem.PinCode;
                        if (Conversion.Val(myItem.PinCode) == 0)
                        {
                            dr["Col9"] = myItem.ZipCode;
                        }
                        dr["Col10"] = myItem.Amount;
                        sprPLAccount_Sheet1.Cells[84, ClmAY].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[84, ClmAY].Value) + Conversion.Val(myItem.Amount));
                        dr["ITRType"] = "ITR-6";
                        dtPL_OthBadD.Rows.Add(dr);
                    }
                }
                sprPLAccount_Sheet1.Cells[85, ClmAY].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh);
                sprPLAccount_Sheet1.Cells[86, ClmAY].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt);
            }

            sprPLAccount_Sheet1.Cells[87, ClmAY].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt);

            sprPLAccount_Sheet1.Cells[88, ClmAY].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr);
            sprPLAccount_Sheet1.Cells[89, ClmAY].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PBIDTA);
            if (!Information.IsNothing(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls))
            {
                sprPLAccount_Sheet1.Cells[91, ClmAY].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany);
                sprPLAccount_Sheet1.Cells[92, ClmAY].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others);
                sprPLAccount_Sheet1.Cells[93, ClmAY].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr);
            }

            sprPLAccount_Sheet1.Cells[94, ClmAY].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.DepreciationAmort);
            sprPLAccount_Sheet1.Cells[95, ClmAY].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PBT);
            sprPLAccount_Sheet1.Cells[96, ClmAY].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProvForCurrTax);
            sprPLAccount_Sheet1.Cells[97, ClmAY].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProvDefTax);
            sprPLAccount_Sheet1.Cells[98, ClmAY].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProfitAfterTax);
            sprPLAccount_Sheet1.Cells[99, ClmAY].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.BalBFPrevYr);
            sprPLAccount_Sheet1.Cells[100, ClmAY].Text = Conversions.ToString((ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.AmtAvlAppr));
            sprPLAccount_Sheet1.Cells[102, ClmAY].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves);
            sprPLAccount_Sheet1.Cells[103, ClmAY].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.ProposedDividend);
            sprPLAccount_Sheet1.Cells[104, ClmAY].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TaxOnDividend);
            sprPLAccount_Sheet1.Cells[105, ClmAY].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.AppropriationsCSR);
            sprPLAccount_Sheet1.Cells[106, ClmAY].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.AnyOtherAppr);
            sprPLAccount_Sheet1.Cells[107, ClmAY].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TotAppropriations);
            sprPLAccount_Sheet1.Cells[108, ClmAY].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.PartnerAccBalTrf));
            if (!Information.IsNothing(ITR6.PARTA_PL.NatOfBus44AE))
            {
                foreach (var myItem in ITR6.PARTA_PL.NatOfBus44AE)
                {
                    short intRow = (short)sprBusinessActivity_Sheet1.NonEmptyRowCount;
                    if (intRow < 0)
                        intRow = 0;
                    if (intRow >= sprBusinessActivity_Sheet1.RowCount - 1)
                    {
                        var argSheetView = sprBusinessActivity_Sheet1;
                        argSheetView.RowCount = argSheetView.RowCount + 1;
                    }

                    sprBusinessActivity_Sheet1.Cells[intRow, 1].Text = myItem.NameOfBusiness;
                    sprBusinessActivity_Sheet1.Cells[intRow, 0].Text = myItem.CodeAE;
                    sprBusinessActivity_Sheet1.Cells[intRow, 2].Text = myItem.Description;
                    sprBusinessActivity_Sheet1.Cells[intRow, 4].Text = "44AE";
                }
            }

            if (!Information.IsNothing(ITR6.PARTA_PL.GoodsDtlsUs44AE))
            {
                foreach (var myItem in ITR6.PARTA_PL.GoodsDtlsUs44AE)
                {
                    var dr = dtPL_44AE.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    dr["Description"] = sprPLAccount_Sheet1.Cells[109, 5].Tag;
                    dr["Col1"] = myItem.RegNumberGoodsCarriage;
                    dr["Col2"] = myItem.OwnedLeasedHiredFlag;
                    dr["Col3"] = myItem.TonnageCapacity;
                    dr["Col4"] = myItem.HoldingPeriod;
                    dr["Col5"] = myItem.PresumptiveIncome;
                    dr["ITRType"] = "ITR-6";
                    dtPL_44AE.Rows.Add(dr);
                }
            }

            sprPLAccount_Sheet1.Cells[109, ClmAY].Text = Conversions.ToString(ITR6.PARTA_PL.TotalPrsumptvIncUs44E);
            if (!Information.IsNothing(ITR6.PARTA_PL.NoBooksOfAccPLDetails))
            {
                foreach (var myItem in ITR6.PARTA_PL.NoBooksOfAccPLDetails)
                {
                    string Section = myItem.Section;
                    if (Section == "44B")
                    {
                        sprPLAccount_Sheet1.Cells[111, 6].Text = Conversions.ToString(myItem.GrossReceipt);
                        sprPLAccount_Sheet1.Cells[116, 6].Text = Conversions.ToString(myItem.NetProfit);
                    }
                    else if (Section == "44BB")
                    {
                        sprPLAccount_Sheet1.Cells[112, 6].Text = Conversions.ToString(myItem.GrossReceipt);
                        sprPLAccount_Sheet1.Cells[117, 6].Text = Conversions.ToString(myItem.NetProfit);
                    }
                    else if (Section == "44BBA")
                    {
                        sprPLAccount_Sheet1.Cells[113, 6].Text = Conversions.ToString(myItem.GrossReceipt);
                        sprPLAccount_Sheet1.Cells[118, 6].Text = Conversions.ToString(myItem.NetProfit);
                    }
                    else if (Section == "44BBB")
                    {
                        sprPLAccount_Sheet1.Cells[114, 6].Text = Conversions.ToString(myItem.GrossReceipt);
                        sprPLAccount_Sheet1.Cells[119, 6].Text = Conversions.ToString(myItem.NetProfit);
                    }
                }
            }

            if (!Information.IsNothing(ITR6.PARTA_PL.NoBooksOfAccPL))
            {
                sprPLAccount_Sheet1.Cells[115, ClmAY].Text = Conversions.ToString(ITR6.PARTA_PL.NoBooksOfAccPL.GrossReceipt);
                sprPLAccount_Sheet1.Cells[120, ClmAY].Text = Conversions.ToString(ITR6.PARTA_PL.NoBooksOfAccPL.NetProfit);
            }
        }
    }
}
