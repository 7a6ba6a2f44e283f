using System;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR3U_24 : Form
    {
        private void ImportPartA_PL(ref ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            int ColNo = 6;

            // Manufacturing account
            if (!(ITR3.ManufacturingAccount == null))
            {
                sprManuAc_Sheet1.Cells[1, ColNo].Text = Convert.ToString(ITR3.ManufacturingAccount.OpeningInventory.OpngStckRawMat);
                sprManuAc_Sheet1.Cells[2, ColNo].Text = Convert.ToString(ITR3.ManufacturingAccount.OpeningInventory.OpngStckWrkinPrgrs);
                sprManuAc_Sheet1.Cells[3, ColNo].Text = Convert.ToString(ITR3.ManufacturingAccount.OpeningInventory.OpngInvntryTotal);
                sprManuAc_Sheet1.Cells[4, ColNo].Text = Convert.ToString(ITR3.ManufacturingAccount.OpeningInventory.Purchases);
                sprManuAc_Sheet1.Cells[5, ColNo].Text = Convert.ToString(ITR3.ManufacturingAccount.OpeningInventory.DirectWages);
                sprManuAc_Sheet1.Cells[10, ColNo].Text = Convert.ToString(ITR3.ManufacturingAccount.OpeningInventory.DirectExpenses);
                sprManuAc_Sheet1.Cells[7, ColNo].Text = Convert.ToString(ITR3.ManufacturingAccount.OpeningInventory.CarriageInward);
                sprManuAc_Sheet1.Cells[8, ColNo].Text = Convert.ToString(ITR3.ManufacturingAccount.OpeningInventory.PowerAndFuel);
                sprManuAc_Sheet1.Cells[9, ColNo].Text = Convert.ToString(ITR3.ManufacturingAccount.OpeningInventory.OthDirectExpenses);
                sprManuAc_Sheet1.Cells[12, ColNo].Text = Convert.ToString(ITR3.ManufacturingAccount.OpeningInventory.IndirectWages);
                sprManuAc_Sheet1.Cells[13, ColNo].Text = Convert.ToString(ITR3.ManufacturingAccount.OpeningInventory.FactoryRentAndRates);
                sprManuAc_Sheet1.Cells[14, ColNo].Text = Convert.ToString(ITR3.ManufacturingAccount.OpeningInventory.FactoryInsurance);
                sprManuAc_Sheet1.Cells[15, ColNo].Text = Convert.ToString(ITR3.ManufacturingAccount.OpeningInventory.FactoryFuelAndPower);
                sprManuAc_Sheet1.Cells[16, ColNo].Text = Convert.ToString(ITR3.ManufacturingAccount.OpeningInventory.FactoryGeneralExpenses);
                sprManuAc_Sheet1.Cells[17, ColNo].Text = Convert.ToString(ITR3.ManufacturingAccount.OpeningInventory.DeprctnOfFactoryMachinery);
                sprManuAc_Sheet1.Cells[18, ColNo].Text = Convert.ToString(ITR3.ManufacturingAccount.OpeningInventory.TotalFactoryOverheads);
                sprManuAc_Sheet1.Cells[19, ColNo].Text = Convert.ToString(ITR3.ManufacturingAccount.OpeningInventory.TotalDebtsManfctrngAcc);
                sprManuAc_Sheet1.Cells[21, ColNo].Text = Convert.ToString(ITR3.ManufacturingAccount.ClosingStock.ClsngStckRawMaterial);
                sprManuAc_Sheet1.Cells[22, ColNo].Text = Convert.ToString(ITR3.ManufacturingAccount.ClosingStock.ClsngStckWrkInPrgrs);
                sprManuAc_Sheet1.Cells[23, ColNo].Text = Convert.ToString(ITR3.ManufacturingAccount.ClosingStock.ClsngStckTotal);
                sprManuAc_Sheet1.Cells[24, ColNo].Text = Convert.ToString(ITR3.ManufacturingAccount.CostOfGoodsPrdcd);
            }

            ColNo = 6;
            // Trading account
            if (!(ITR3.TradingAccount == null))
            {
                sprTrading_Sheet1.Cells[2, ColNo].Text = Convert.ToString(ITR3.TradingAccount.SaleOfGoods);
                sprTrading_Sheet1.Cells[3, ColNo].Text = Convert.ToString(ITR3.TradingAccount.SaleOfServices);
                if (!(ITR3.TradingAccount.OtherOperatingRevenueDtls == null))
                {
                    foreach (var OR in ITR3.TradingAccount.OtherOperatingRevenueDtls)
                    {
                        DataRow dr = dtPL_TR_OOR.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = sprTrading_Sheet1.Cells[4, 5].Tag;
                        dr["Col1"] = OR.OperatingRevenueName;
                        dr["Col2"] = OR.OperatingRevenueAmt;
                        dr["ITRType"] = "ITR-3";
                        dtPL_TR_OOR.Rows.Add(dr);
                    }
                }

                sprTrading_Sheet1.Cells[4, ColNo].Text = Convert.ToString(ITR3.TradingAccount.OperatingRevenueTotal);
                sprTrading_Sheet1.Cells[5, ColNo].Text = Convert.ToString(ITR3.TradingAccount.SalesGrossReceiptsTotal);
                sprTrading_Sheet1.Cells[6, ColNo].Text = Convert.ToString(ITR3.TradingAccount.GrossRcptFromProfession);
                if (!(ITR3.TradingAccount.ExciseCustomsVAT == null))
                {
                    sprTrading_Sheet1.Cells[8, ColNo].Text = Convert.ToString(ITR3.TradingAccount.ExciseCustomsVAT.UnionExciseDuty);
                    sprTrading_Sheet1.Cells[9, ColNo].Text = Convert.ToString(ITR3.TradingAccount.ExciseCustomsVAT.ServiceTax);
                    sprTrading_Sheet1.Cells[10, ColNo].Text = Convert.ToString(ITR3.TradingAccount.ExciseCustomsVAT.VATorSaleTax);
                    sprTrading_Sheet1.Cells[11, ColNo].Text = Convert.ToString(ITR3.TradingAccount.ExciseCustomsVAT.CentralGoodServiceTax);
                    sprTrading_Sheet1.Cells[12, ColNo].Text = Convert.ToString(ITR3.TradingAccount.ExciseCustomsVAT.StateGoodServiceTax);
                    sprTrading_Sheet1.Cells[13, ColNo].Text = Convert.ToString(ITR3.TradingAccount.ExciseCustomsVAT.IntegratedGoodServiceTax);
                    sprTrading_Sheet1.Cells[14, ColNo].Text = Convert.ToString(ITR3.TradingAccount.ExciseCustomsVAT.UnionTerrGoodServiceTax);
                    sprTrading_Sheet1.Cells[15, ColNo].Text = Convert.ToString(ITR3.TradingAccount.ExciseCustomsVAT.OthDutyTaxCess);
                    sprTrading_Sheet1.Cells[16, ColNo].Text = Convert.ToString(ITR3.TradingAccount.ExciseCustomsVAT.TotExciseCustomsVAT);
                }

                sprTrading_Sheet1.Cells[17, ColNo].Text = Convert.ToString(ITR3.TradingAccount.TotRevenueFrmOperations);
                sprTrading_Sheet1.Cells[18, ColNo].Text = Convert.ToString(ITR3.TradingAccount.ClsngStckOfFinishedStcks);
                sprTrading_Sheet1.Cells[19, ColNo].Text = Convert.ToString(ITR3.TradingAccount.TardingAccTotCred);
                sprTrading_Sheet1.Cells[20, ColNo].Text = Convert.ToString(ITR3.TradingAccount.OpngStckOfFinishedStcks);
                sprTrading_Sheet1.Cells[21, ColNo].Text = Convert.ToString(ITR3.TradingAccount.Purchases);
                sprTrading_Sheet1.Cells[26, ColNo].Text = Convert.ToString(ITR3.TradingAccount.DirectExpenses);
                sprTrading_Sheet1.Cells[23, ColNo].Text = Convert.ToString(ITR3.TradingAccount.CarriageInward);
                sprTrading_Sheet1.Cells[24, ColNo].Text = Convert.ToString(ITR3.TradingAccount.PowerAndFuel);
                if (!(ITR3.TradingAccount.OtherIncDtls == null))
                {
                    foreach (var OIN in ITR3.TradingAccount.OtherIncDtls)
                    {
                        DataRow dr = dtPL_TR_ODE.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = sprTrading_Sheet1.Cells[25, 5].Tag;
                        dr["Col1"] = OIN.NatureOfIncome;
                        dr["Col2"] = OIN.Amount;
                        dr["ITRType"] = "ITR-3";
                        dtPL_TR_ODE.Rows.Add(dr);
                    }
                }

                sprTrading_Sheet1.Cells[25, ColNo].Text = Convert.ToString(ITR3.TradingAccount.DirectExpensesTotal);
                if (!(ITR3.TradingAccount.DutyTaxPay == null))
                {
                    sprTrading_Sheet1.Cells[28, ColNo].Text = Convert.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CustomDuty);
                    sprTrading_Sheet1.Cells[29, ColNo].Text = Convert.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty);
                    sprTrading_Sheet1.Cells[30, ColNo].Text = Convert.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.SplAddDuty);
                    sprTrading_Sheet1.Cells[31, ColNo].Text = Convert.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty);
                    sprTrading_Sheet1.Cells[32, ColNo].Text = Convert.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.ServiceTax);
                    sprTrading_Sheet1.Cells[33, ColNo].Text = Convert.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax);
                    sprTrading_Sheet1.Cells[34, ColNo].Text = Convert.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax);
                    sprTrading_Sheet1.Cells[35, ColNo].Text = Convert.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax);
                    sprTrading_Sheet1.Cells[36, ColNo].Text = Convert.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax);
                    sprTrading_Sheet1.Cells[37, ColNo].Text = Convert.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax);
                    sprTrading_Sheet1.Cells[38, ColNo].Text = Convert.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess);
                    sprTrading_Sheet1.Cells[39, ColNo].Text = Convert.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT);
                }

                sprTrading_Sheet1.Cells[40, ColNo].Text = Convert.ToString(ITR3.TradingAccount.GoodsCostPrdcdFrmMA);
                sprTrading_Sheet1.Cells[41, ColNo].Text = Convert.ToString(ITR3.TradingAccount.GrossProfitFrmBusProf);
                sprTrading_Sheet1.Cells[42, ColNo].Text = Convert.ToString(ITR3.TradingAccount.TurnoverIntradayTrd);
                sprTrading_Sheet1.Cells[43, ColNo].Text = Convert.ToString(ITR3.TradingAccount.IncomeIntradayTrd);
            }

            sprPLAccount_Sheet1.Cells[0, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.CreditsToPL.GrossProfitTrnsfFrmTrdAcc);
            sprPLAccount_Sheet1.Cells[2, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.RentInc);
            sprPLAccount_Sheet1.Cells[3, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.Comissions);
            sprPLAccount_Sheet1.Cells[4, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.Dividends);
            sprPLAccount_Sheet1.Cells[5, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.InterestInc);
            sprPLAccount_Sheet1.Cells[6, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset);
            sprPLAccount_Sheet1.Cells[7, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnInvChrSTT);
            sprPLAccount_Sheet1.Cells[8, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnOthInv);
            sprPLAccount_Sheet1.Cells[9, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCurrFluct);
            sprPLAccount_Sheet1.Cells[10, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst);
            sprPLAccount_Sheet1.Cells[11, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnAgriIncome);
            if (!(ITR3.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls == null))
            {
                foreach (var OI in ITR3.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls)
                {
                    DataRow dr = dtPL_AOI.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    dr["Description"] = sprPLAccount_Sheet1.Cells[12, 5].Tag;
                    dr["Col1"] = OI.NatureOfIncome;
                    dr["Col2"] = OI.Amount;
                    dr["ITRType"] = "ITR-3";
                    dtPL_AOI.Rows.Add(dr);
                }
            }

            sprPLAccount_Sheet1.Cells[12, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.MiscOthIncome);
            sprPLAccount_Sheet1.Cells[13, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.TotOthIncome);
            sprPLAccount_Sheet1.Cells[14, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.CreditsToPL.TotCreditsToPL);
            sprPLAccount_Sheet1.Cells[15, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.Freight);
            sprPLAccount_Sheet1.Cells[16, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.ConsumptionOfStores);
            sprPLAccount_Sheet1.Cells[17, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.PowerFuel);
            sprPLAccount_Sheet1.Cells[18, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.RentExpdr);
            sprPLAccount_Sheet1.Cells[19, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.RepairsBldg);
            sprPLAccount_Sheet1.Cells[20, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.RepairMach);
            sprPLAccount_Sheet1.Cells[22, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.SalsWages);
            sprPLAccount_Sheet1.Cells[23, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.Bonus);
            sprPLAccount_Sheet1.Cells[24, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.MedExpReimb);
            sprPLAccount_Sheet1.Cells[25, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.LeaveEncash);
            sprPLAccount_Sheet1.Cells[26, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.LeaveTravelBenft);
            sprPLAccount_Sheet1.Cells[27, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.ContToSuperAnnFund);
            sprPLAccount_Sheet1.Cells[28, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.ContToPF);
            sprPLAccount_Sheet1.Cells[29, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.ContToGratFund);
            sprPLAccount_Sheet1.Cells[30, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.ContToOthFund);
            sprPLAccount_Sheet1.Cells[31, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.OthEmpBenftExpdr);
            sprPLAccount_Sheet1.Cells[32, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.TotEmployeeComp);
            if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.AnyCompPaidToNonRes, "Y", false) == 0)
            {
                sprPLAccount_Sheet1.Cells[33, ColNo].Text = "Yes";
            }
            else
            {
                sprPLAccount_Sheet1.Cells[33, ColNo].Text = "No";
            }

            sprPLAccount_Sheet1.Cells[34, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.AmtPaidToNonRes);
            sprPLAccount_Sheet1.Cells[36, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.Insurances.MedInsur);
            sprPLAccount_Sheet1.Cells[37, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.Insurances.LifeInsur);
            sprPLAccount_Sheet1.Cells[38, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.Insurances.KeyManInsur);
            sprPLAccount_Sheet1.Cells[39, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.Insurances.OthInsur);
            sprPLAccount_Sheet1.Cells[40, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.Insurances.TotInsurances);
            sprPLAccount_Sheet1.Cells[41, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.StaffWelfareExp);
            sprPLAccount_Sheet1.Cells[42, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.Entertainment);
            sprPLAccount_Sheet1.Cells[43, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.Hospitality);
            sprPLAccount_Sheet1.Cells[44, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.Conference);
            sprPLAccount_Sheet1.Cells[45, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.SalePromoExp);
            sprPLAccount_Sheet1.Cells[46, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.Advertisement);
            sprPLAccount_Sheet1.Cells[48, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.CommissionExpdrDtls.NonResOtherCompany);
            sprPLAccount_Sheet1.Cells[49, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.CommissionExpdrDtls.Others);
            sprPLAccount_Sheet1.Cells[50, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.CommissionExpdrDtls.Total);
            sprPLAccount_Sheet1.Cells[52, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.RoyalityDtls.NonResOtherCompany);
            sprPLAccount_Sheet1.Cells[53, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.RoyalityDtls.Others);
            sprPLAccount_Sheet1.Cells[54, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.RoyalityDtls.Total);
            sprPLAccount_Sheet1.Cells[56, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.ProfessionalConstDtls.NonResOtherCompany);
            sprPLAccount_Sheet1.Cells[57, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.ProfessionalConstDtls.Others);
            sprPLAccount_Sheet1.Cells[58, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.ProfessionalConstDtls.Total);
            sprPLAccount_Sheet1.Cells[59, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.HotelBoardLodge);
            sprPLAccount_Sheet1.Cells[60, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.TravelExp);
            sprPLAccount_Sheet1.Cells[61, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.ForeignTravelExp);
            sprPLAccount_Sheet1.Cells[62, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.ConveyanceExp);
            sprPLAccount_Sheet1.Cells[63, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.TelephoneExp);
            sprPLAccount_Sheet1.Cells[64, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.GuestHouseExp);
            sprPLAccount_Sheet1.Cells[65, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.ClubExp);
            sprPLAccount_Sheet1.Cells[66, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.FestivalCelebExp);
            sprPLAccount_Sheet1.Cells[67, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.Scholarship);
            sprPLAccount_Sheet1.Cells[68, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.Gift);
            sprPLAccount_Sheet1.Cells[69, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.Donation);
            sprPLAccount_Sheet1.Cells[71, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty);
            sprPLAccount_Sheet1.Cells[72, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.ServiceTax);
            sprPLAccount_Sheet1.Cells[73, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax);
            sprPLAccount_Sheet1.Cells[74, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.Cess);
            sprPLAccount_Sheet1.Cells[75, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax);
            sprPLAccount_Sheet1.Cells[76, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax);
            sprPLAccount_Sheet1.Cells[77, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax);
            sprPLAccount_Sheet1.Cells[78, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax);
            sprPLAccount_Sheet1.Cells[79, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess);
            sprPLAccount_Sheet1.Cells[80, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT);
            sprPLAccount_Sheet1.Cells[81, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.AuditFee);
            if (!(ITR3.PARTA_PL.DebitsToPL.OtherExpensesDtls == null))
            {
                foreach (var OE in ITR3.PARTA_PL.DebitsToPL.OtherExpensesDtls)
                {
                    DataRow dr = dtPL_OthEx.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    dr["Description"] = sprPLAccount_Sheet1.Cells[82, 5].Tag;
                    dr["Col1"] = OE.ExpenseNature;
                    dr["Col2"] = OE.Amount;
                    dr["ITRType"] = "ITR-3";
                    dtPL_OthEx.Rows.Add(dr);
                }
            }

            sprPLAccount_Sheet1.Cells[82, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.OtherExpenses);
            if (!(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls == null))
            {
                if (!(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.BadDebtAmtDtls == null))
                {
                    foreach (var BDD in ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.BadDebtAmtDtls)
                    {
                        DataRow dr = dtPL_BadD.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = sprPLAccount_Sheet1.Cells[83, 5].Tag;
                        dr["Col1"] = BDD.PAN;
                        dr["Col2"] = BDD.Amount;
                        dr["Col3"] = BDD.Aadhaar;
                        dr["ITRType"] = "ITR-3";
                        dtPL_BadD.Rows.Add(dr);
                    }
                }

                sprPLAccount_Sheet1.Cells[83, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.BadDebtAmtDtlsTotal);
            }

            if (!(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.OthersPANNotAvlblDtl == null))
            {
                foreach (var BD in ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.OthersPANNotAvlblDtl)
                {
                    DataRow dr = dtPL_OthBadD.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    dr["Description"] = sprPLAccount_Sheet1.Cells[84, 5].Tag;
                    dr["Col1"] = BD.Name;
                    dr["Col2"] = BD.FlatDoorBlockNumber;
                    dr["Col3"] = BD.PremisesBuildingName;
                    dr["Col4"] = BD.RoadStreetPostOffice;
                    dr["Col5"] = BD.AreaLocality;
                    dr["Col6"] = BD.TownCityDistrict;
                    dr["Col7"] = TPITRMod1.DecodeState(BD.StateCode);
                    dr["Col8"] = TPITRMod1.GetCountryName(BD.CountryCode);
                    dr["Col9"] = BD.PinCode;
                    if (Microsoft.VisualBasic.Conversion.Val(BD.PinCode) == 0)
                    {
                        dr["Col9"] = BD.ZipCode;
                    }

                    dr["Col10"] = BD.Amount;
                    sprPLAccount_Sheet1.Cells[84, ColNo].Text = Convert.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[84, ColNo].Value) + Microsoft.VisualBasic.Conversion.Val(BD.Amount));
                    dr["ITRType"] = "ITR-3";
                    dtPL_OthBadD.Rows.Add(dr);
                }
            }

            sprPLAccount_Sheet1.Cells[85, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.OthersAmtLt1Lakh);
            sprPLAccount_Sheet1.Cells[86, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.BadDebt);
            sprPLAccount_Sheet1.Cells[87, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.ProvForBadDoubtDebt);
            sprPLAccount_Sheet1.Cells[88, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.OthProvisionsExpdr);
            sprPLAccount_Sheet1.Cells[89, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.PBIDTA);
            sprPLAccount_Sheet1.Cells[91, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.InterestExpdrtDtls.NonResOtherCompany);
            sprPLAccount_Sheet1.Cells[92, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.InterestExpdrtDtls.Others);
            sprPLAccount_Sheet1.Cells[93, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.InterestExpdrtDtls.InterestExpdr);
            sprPLAccount_Sheet1.Cells[94, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.DepreciationAmort);
            sprPLAccount_Sheet1.Cells[95, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.DebitsToPL.PBT);
            sprPLAccount_Sheet1.Cells[96, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.TaxProvAppr.ProvForCurrTax);
            sprPLAccount_Sheet1.Cells[97, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.TaxProvAppr.ProvDefTax);
            sprPLAccount_Sheet1.Cells[98, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.TaxProvAppr.ProfitAfterTax);
            sprPLAccount_Sheet1.Cells[99, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.TaxProvAppr.BalBFPrevYr);
            sprPLAccount_Sheet1.Cells[100, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.TaxProvAppr.AmtAvlAppr);
            sprPLAccount_Sheet1.Cells[101, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.TaxProvAppr.TrfToReserves);
            sprPLAccount_Sheet1.Cells[102, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.TaxProvAppr.ProprietorAccBalTrf);
            if (!(ITR3.PARTA_PL.PersumptiveInc44AD == null))
            {
                sprPLAccount_Sheet1.Cells[107, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.GrsTrnOverOrReceipt);
                sprPLAccount_Sheet1.Cells[104, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.GrsTrnOverBank);
                sprPLAccount_Sheet1.Cells[105, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.GrsTotalTrnOverInCash);
                sprPLAccount_Sheet1.Cells[106, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.GrsTrnOverAnyOthMode);
                sprPLAccount_Sheet1.Cells[111, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.TotPersumptiveInc44AD);
                sprPLAccount_Sheet1.Cells[109, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.PersumptiveInc44AD6Per);
                sprPLAccount_Sheet1.Cells[110, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.PersumptiveInc44AD8Per);
            }

            if (!(ITR3.PARTA_PL.NatOfBus44AD == null))
            {
                short RowNoUs44AD = Convert.ToInt16(sprBusinessActivity_Sheet1.NonEmptyRowCount);
                if (RowNoUs44AD < 0)
                {
                    RowNoUs44AD = 0;
                }

                if (RowNoUs44AD >= sprBusinessActivity_Sheet1.RowCount - 1)
                {
                    sprBusinessActivity_Sheet1.RowCount += 1;
                }

                foreach (var N44AD in ITR3.PARTA_PL.NatOfBus44AD)
                {
                    sprBusinessActivity_Sheet1.Cells[RowNoUs44AD, 0].Text = N44AD.CodeAD;
                    sprBusinessActivity_Sheet1.Cells[RowNoUs44AD, 1].Text = N44AD.NameOfBusiness;
                    sprBusinessActivity_Sheet1.Cells[RowNoUs44AD, 2].Text = N44AD.Description;
                    sprBusinessActivity_Sheet1.Cells[RowNoUs44AD, 3].Text = "44AD";
                }
            }

            if (!(ITR3.PARTA_PL.PersumptiveInc44ADA == null))
            {
                sprPLAccount_Sheet1.Cells[113, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.PersumptiveInc44ADA.GrsTrnOverBank44ADA);
                sprPLAccount_Sheet1.Cells[114, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.PersumptiveInc44ADA.GrsTotalTrnOverInCash44ADA);
                sprPLAccount_Sheet1.Cells[115, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.PersumptiveInc44ADA.GrsTrnOverAnyOthMode44ADA);
                sprPLAccount_Sheet1.Cells[116, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.PersumptiveInc44ADA.GrsReceipt);
                sprPLAccount_Sheet1.Cells[117, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.PersumptiveInc44ADA.TotPersumptiveInc44ADA);
            }

            if (!(ITR3.PARTA_PL.NatOfBus44ADA == null))
            {
                short RowNoUs44ADA = Convert.ToInt16(sprBusinessActivity_Sheet1.NonEmptyRowCount);
                if (RowNoUs44ADA < 0)
                {
                    RowNoUs44ADA = 0;
                }

                if (RowNoUs44ADA >= sprBusinessActivity_Sheet1.RowCount - 1)
                {
                    sprBusinessActivity_Sheet1.RowCount += 1;
                }

                foreach (var N44ADA in ITR3.PARTA_PL.NatOfBus44ADA)
                {
                    sprBusinessActivity_Sheet1.Cells[RowNoUs44ADA, 0].Text = N44ADA.CodeADA;
                    sprBusinessActivity_Sheet1.Cells[RowNoUs44ADA, 1].Text = N44ADA.NameOfBusiness;
                    sprBusinessActivity_Sheet1.Cells[RowNoUs44ADA, 2].Text = N44ADA.Description;
                    sprBusinessActivity_Sheet1.Cells[RowNoUs44ADA, 3].Text = "44ADA";
                }
            }

            if (!(ITR3.PARTA_PL.NatOfBus44AE == null))
            {
                short RowNoPUs44AE = Convert.ToInt16(sprBusinessActivity_Sheet1.NonEmptyRowCount);
                if (RowNoPUs44AE < 0)
                {
                    RowNoPUs44AE = 0;
                }

                if (RowNoPUs44AE >= sprBusinessActivity_Sheet1.RowCount - 1)
                {
                    sprBusinessActivity_Sheet1.RowCount += 1;
                }

                foreach (var N44AE in ITR3.PARTA_PL.NatOfBus44AE)
                {
                    sprBusinessActivity_Sheet1.Cells[RowNoPUs44AE, 0].Text = N44AE.CodeAE;
                    sprBusinessActivity_Sheet1.Cells[RowNoPUs44AE, 1].Text = N44AE.NameOfBusiness;
                    sprBusinessActivity_Sheet1.Cells[RowNoPUs44AE, 2].Text = N44AE.Description;
                    sprBusinessActivity_Sheet1.Cells[RowNoPUs44AE, 3].Text = "44AE";
                }
            }

            if (!(ITR3.PARTA_PL.GoodsDtlsUs44AE == null))
            {
                foreach (var G44AE in ITR3.PARTA_PL.GoodsDtlsUs44AE)
                {
                    DataRow dr = dtPL_44AE.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    dr["Description"] = sprPLAccount_Sheet1.Cells[118, 5].Tag;
                    dr["Col1"] = G44AE.RegNumberGoodsCarriage;
                    dr["Col2"] = G44AE.OwnedLeasedHiredFlag;
                    dr["Col3"] = G44AE.TonnageCapacity;
                    dr["Col4"] = G44AE.HoldingPeriod;
                    dr["Col5"] = G44AE.PresumptiveIncome;
                    dr["ITRType"] = "ITR-3";
                    dtPL_44AE.Rows.Add(dr);
                }

                sprPLAccount_Sheet1.Cells[118, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.TotalPrsumptvIncUs44EGoods);
            }

            sprPLAccount_Sheet1.Cells[120, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrossReceipt);
            sprPLAccount_Sheet1.Cells[121, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrsRcptAccPayeeOrBankMode);
            sprPLAccount_Sheet1.Cells[122, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrsRcptOtherMode);
            sprPLAccount_Sheet1.Cells[123, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrossProfit);
            sprPLAccount_Sheet1.Cells[124, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.Expenses);
            sprPLAccount_Sheet1.Cells[125, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.NetProfit);
            sprPLAccount_Sheet1.Cells[127, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrossReceiptPrf);
            sprPLAccount_Sheet1.Cells[128, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrsRcptAccPayeeOrBankModePrf);
            sprPLAccount_Sheet1.Cells[129, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrsRcptOtherModePrf);
            sprPLAccount_Sheet1.Cells[130, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrossProfitPrf);
            sprPLAccount_Sheet1.Cells[131, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.ExpensesPrf);
            sprPLAccount_Sheet1.Cells[132, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.NetProfitPrf);
            sprPLAccount_Sheet1.Cells[133, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.TotBusinessProfession);
            sprPLAccount_Sheet1.Cells[135, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.TurnverFrmSpecActivity);
            sprPLAccount_Sheet1.Cells[136, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.GrossProfit);
            sprPLAccount_Sheet1.Cells[137, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.Expenditure);
            sprPLAccount_Sheet1.Cells[138, ColNo].Text = Convert.ToString(ITR3.PARTA_PL.NetIncomeFrmSpecActivity);
        }
    }
}
