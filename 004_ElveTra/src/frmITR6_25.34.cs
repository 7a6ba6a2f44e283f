/*
 * Builds the manufacturing account, trading account and profit-and-loss parts of an ITR6 object
 * from values held on this form. GeneratePARTA_PL reads fixed rows of column 6 from three spread
 * sheets: sprManuAc_Sheet1, sprTrading_Sheet1 and sprPLAccount_Sheet1. It turns each cell into a
 * whole number and copies repeating detail rows from DataTables whose columns are named Col1, Col2
 * and so on. Each parent object is created before its child fields or lists are assigned, so the
 * order of steps matters. The loop counter i is a class member, not a local, so every loop here
 * overwrites the same value.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Assigns new ManufacturingAccount, TradingAccount and PARTA_PL objects on the ITR6 passed
        /// by ref, replacing whatever those properties held before. Almost every amount takes the
        /// same two steps. First, Conversion.Val reads a text cell from its leading digits,
        /// skipping spaces and stopping at the first character it cannot use, so an empty cell
        /// gives 0 and "1,250" gives 1. Then Math.Round rounds a half to the even neighbour before
        /// the cast to long, so 2.5 becomes 2 and 3.5 becomes 4.
        /// </summary>
        private void GeneratePARTA_PL(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Every manufacturing figure comes from column 6 of sprManuAc_Sheet1, one row per
            // field. Totals such as OpngInvntryTotal, TotalFactoryOverheads and CostOfGoodsPrdcd
            // are read from their own rows rather than added up here, so they are only as right as
            // the sheet. DirectExpenses is read from row 10, below its parts in rows 7 to 9. Rows
            // 6, 11 and 20 are not read by this method.
            ITR6.ManufacturingAccount = new BriteRex.API21.ITR6_25MainJson.ITRJSon.ManufacturingAccountJSon
            {
                OpeningInventory = new BriteRex.API21.ITR6_25MainJson.ITRJSon.OpeningInventoryJSon
                {
                    OpngStckRawMat = (long)System.Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[1, 6].Value)),
                    OpngStckWrkinPrgrs = (long)System.Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[2, 6].Value)),
                    OpngInvntryTotal = (long)System.Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[3, 6].Value)),
                    Purchases = (long)System.Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[4, 6].Value)),
                    DirectWages = (long)System.Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[5, 6].Value)),
                    DirectExpenses = (long)System.Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[10, 6].Value)),
                    CarriageInward = (long)System.Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[7, 6].Value)),
                    PowerAndFuel = (long)System.Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[8, 6].Value)),
                    OthDirectExpenses = (long)System.Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[9, 6].Value)),
                    IndirectWages = (long)System.Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[12, 6].Value)),
                    FactoryRentAndRates = (long)System.Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[13, 6].Value)),
                    FactoryInsurance = (long)System.Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[14, 6].Value)),
                    FactoryFuelAndPower = (long)System.Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[15, 6].Value)),
                    FactoryGeneralExpenses = (long)System.Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[16, 6].Value)),
                    DeprctnOfFactoryMachinery = (long)System.Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[17, 6].Value)),
                    TotalFactoryOverheads = (long)System.Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[18, 6].Value)),
                    TotalDebtsManfctrngAcc = (long)System.Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[19, 6].Value))
                },
                ClosingStock = new BriteRex.API21.ITR6_25MainJson.ITRJSon.ClosingStockJSon
                {
                    ClsngStckRawMaterial = (long)System.Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[21, 6].Value)),
                    ClsngStckWrkInPrgrs = (long)System.Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[22, 6].Value)),
                    ClsngStckTotal = (long)System.Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[23, 6].Value))
                },
                CostOfGoodsPrdcd = (long)System.Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[24, 6].Value))
            };

            // Only the two sales figures are set in the initializer. The remaining trading fields
            // are assigned after this object exists, because the detail lists below are attached
            // to it.
            ITR6.TradingAccount = new BriteRex.API21.ITR6_25MainJson.ITRJSon.TradingAccountJSon
            {
                SaleOfGoods = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[2, 6].Value)),
                SaleOfServices = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[3, 6].Value))
            };
            // The list is created only when the table has rows. With zero rows,
            // OtherOperatingRevenueDtls is left unassigned rather than set to an empty list.
            if (dtPL_TR_OOR.Rows.Count > 0)
            {
                ITR6.TradingAccount.OtherOperatingRevenueDtls = new List<BriteRex.API21.ITR6_25MainJson.ITRJSon.TradingAccountJSon.OtherOperatingRevenueDtlsJson>();
                // The loop bound is inclusive, so a table of 3 rows runs i through 0, 1 and 2.
                int loopTo = dtPL_TR_OOR.Rows.Count - 1;

                // Uses the shared class-level i, which the following loops reuse.
                for (i = 0; i <= loopTo; i++)
                {
                    // Each row gets its own instance, added in table order, so the list keeps the
                    // grid's row order.
                    var revenueDtl = new BriteRex.API21.ITR6_25MainJson.ITRJSon.TradingAccountJSon.OtherOperatingRevenueDtlsJson();
                    // Col1 holds the revenue name and Col2 the amount. A DBNull cell becomes an
                    // empty string through ToString, and Val reads that as 0.
                    revenueDtl.OperatingRevenueName = dtPL_TR_OOR.Rows[i]["Col1"].ToString();
                    revenueDtl.OperatingRevenueAmt = (long)System.Math.Round(Conversion.Val(dtPL_TR_OOR.Rows[i]["Col2"].ToString()));
                    ITR6.TradingAccount.OtherOperatingRevenueDtls.Add(revenueDtl);
                }
            }

            // OperatingRevenueTotal is read from row 4 rather than summed from dtPL_TR_OOR, so it
            // carries whatever total the sheet shows.
            ITR6.TradingAccount.OperatingRevenueTotal = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[4, 6].Value));
            ITR6.TradingAccount.SalesGrossReceiptsTotal = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[5, 6].Value));
            ITR6.TradingAccount.GrossRcptFromProfession = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[6, 6].Value));
            // The duty and tax amounts on sales occupy rows 8 to 16, and row 16 holds their total.
            // Row 7 is not read.
            ITR6.TradingAccount.ExciseCustomsVAT = new BriteRex.API21.ITR6_25MainJson.ITRJSon.ExciseCustomsVATJson
            {
                UnionExciseDuty = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[8, 6].Value)),
                ServiceTax = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[9, 6].Value)),
                VATorSaleTax = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[10, 6].Value)),
                CentralGoodServiceTax = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[11, 6].Value)),
                StateGoodServiceTax = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[12, 6].Value)),
                IntegratedGoodServiceTax = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[13, 6].Value)),
                UnionTerrGoodServiceTax = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[14, 6].Value)),
                OthDutyTaxCess = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[15, 6].Value)),
                TotExciseCustomsVAT = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[16, 6].Value))
            };
            // Rows 17 to 21 carry revenue from operations, closing stock of finished goods, the
            // credit total, opening stock and purchases, in that order.
            ITR6.TradingAccount.TotRevenueFrmOperations = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[17, 6].Value));
            ITR6.TradingAccount.ClsngStckOfFinishedStcks = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[18, 6].Value));
            ITR6.TradingAccount.TardingAccTotCred = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[19, 6].Value));
            ITR6.TradingAccount.OpngStckOfFinishedStcks = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[20, 6].Value));
            ITR6.TradingAccount.Purchases = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[21, 6].Value));
            // DirectExpenses reads row 26, the row after its parts in rows 23 to 25. Row 22 is not
            // read. This is the same total-after-parts layout used for the manufacturing sheet.
            ITR6.TradingAccount.DirectExpenses = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[26, 6].Value));
            ITR6.TradingAccount.CarriageInward = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[23, 6].Value));
            ITR6.TradingAccount.PowerAndFuel = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[24, 6].Value));
            ITR6.TradingAccount.TotOthDirectExpenses = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[25, 6].Value));
            // Other direct expenses follow the same pattern as the revenue list. The list exists
            // only when dtPL_TR_ODE has rows; Col1 gives the nature and Col2 the amount.
            if (dtPL_TR_ODE.Rows.Count > 0)
            {
                ITR6.TradingAccount.OtherDirectExpenses = new List<BriteRex.API21.ITR6_25MainJson.ITRJSon.TradingAccountJSon.OtherDirectExpensesJson>();
                int loopTo2 = dtPL_TR_ODE.Rows.Count - 1;

                for (i = 0; i <= loopTo2; i++)
                {
                    var directExpenseDtl = new BriteRex.API21.ITR6_25MainJson.ITRJSon.TradingAccountJSon.OtherDirectExpensesJson();
                    directExpenseDtl.NatureOfDirectExpense = dtPL_TR_ODE.Rows[i]["Col1"].ToString();
                    directExpenseDtl.Amount = (long)System.Math.Round(Conversion.Val(dtPL_TR_ODE.Rows[i]["Col2"].ToString()));
                    ITR6.TradingAccount.OtherDirectExpenses.Add(directExpenseDtl);
                }
            }

            // The duties paid on the debit side come from rows 28 to 39, with row 39 as the total.
            // This object type also carries customs, countervailing and special additional duty
            // fields, which the sales-side block above does not.
            ITR6.TradingAccount.DutyTaxPay = new BriteRex.API21.ITR6_25MainJson.ITRJSon.TradingAccountJSon.DutyTaxPayJSon
            {
                ExciseCustomsVAT = new BriteRex.API21.ITR6_25MainJson.ITRJSon.ExciseCustomsVATWithCustomJson
                {
                    CustomDuty = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[28, 6].Value)),
                    CounterVailDuty = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[29, 6].Value)),
                    SplAddDuty = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[30, 6].Value)),
                    UnionExciseDuty = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[31, 6].Value)),
                    ServiceTax = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[32, 6].Value)),
                    VATorSaleTax = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[33, 6].Value)),
                    CentralGoodServiceTax = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[34, 6].Value)),
                    StateGoodServiceTax = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[35, 6].Value)),
                    IntegratedGoodServiceTax = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[36, 6].Value)),
                    UnionTerrGoodServiceTax = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[37, 6].Value)),
                    OthDutyTaxCess = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[38, 6].Value)),
                    TotExciseCustomsVAT = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[39, 6].Value))
                }
            };
            // The last four trading rows, 40 to 43, give goods cost carried from manufacturing,
            // gross profit and the two intraday trading figures.
            ITR6.TradingAccount.GoodsCostPrdcdFrmMA = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[40, 6].Value));
            ITR6.TradingAccount.GrossProfitFrmBusProf = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[41, 6].Value));
            ITR6.TradingAccount.IntradayTradingTurnOver = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[42, 6].Value));
            ITR6.TradingAccount.IntradayTradingIncome = (long)System.Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[43, 6].Value));

            // Everything from here down hangs off this new PARTA_PL object.
            ITR6.PARTA_PL = new BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_PLJSon();
            // nxtColmn holds the same column index 6 used as a literal elsewhere. Only the
            // appropriation rows index through it.
            int nxtColmn = 6;
            // Row 0 gives the gross profit carried from trading, and rows 2 to 11 give the named
            // other-income heads. Row 1 is not read. OthIncome is built here so the detail list
            // below has a parent to attach to.
            ITR6.PARTA_PL.CreditsToPL = new BriteRex.API21.ITR6_25MainJson.ITRJSon.CreditsToPLJSon
            {
                GrossProfitTrnsfFrmTrdAcc = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[0, 6].Value)),
                OthIncome = new BriteRex.API21.ITR6_25MainJson.ITRJSon.OthIncomeJSon
                {
                    RentInc = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[2, 6].Value)),
                    Comissions = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[3, 6].Value)),
                    Dividends = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[4, 6].Value)),
                    InterestInc = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[5, 6].Value)),
                    ProfitOnSaleFixedAsset = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[6, 6].Value)),
                    ProfitOnInvChrSTT = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[7, 6].Value)),
                    ProfitOnOthInv = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[8, 6].Value)),
                    ProfitOnCurrFluct = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[9, 6].Value)),
                    ProfitOnCnvInvntryToCapAsst = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[10, 6].Value)),
                    ProfitOnAgriIncome = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[11, 6].Value))
                }
            };
            // The list of other income items is created only when dtPL_AOI has rows. Col1 is the
            // nature of income and Col2 the amount.
            if (dtPL_AOI.Rows.Count > 0)
            {
                ITR6.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls = new List<BriteRex.API21.ITR6_25MainJson.ITRJSon.OthIncomeJSon.OtherIncDtlsJson>();
                int loopTo4 = dtPL_AOI.Rows.Count - 1;

                for (i = 0; i <= loopTo4; i++)
                {
                    var incomeDtl = new BriteRex.API21.ITR6_25MainJson.ITRJSon.OthIncomeJSon.OtherIncDtlsJson();
                    incomeDtl.NatureOfIncome = dtPL_AOI.Rows[i]["Col1"].ToString();
                    incomeDtl.Amount = (long)System.Math.Round(Conversion.Val(dtPL_AOI.Rows[i]["Col2"].ToString()));
                    ITR6.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls.Add(incomeDtl);
                }
            }

            // The miscellaneous income, the other-income total and the total credits come from
            // rows 12 to 14. They are read from the sheet, not summed from the list above.
            ITR6.PARTA_PL.CreditsToPL.OthIncome.MiscOthIncome = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[12, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.TotOthIncome = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.TotCreditsToPL = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[14, 6].Value));
            // Debits come from rows 15 to 81 and fill nested groups for employee compensation,
            // insurance, commission, royalty, professional fees and rates and taxes. The header
            // rows between the groups are not read. Row 33 is a Yes/No cell and is handled
            // separately below.
            ITR6.PARTA_PL.DebitsToPL = new BriteRex.API21.ITR6_25MainJson.ITRJSon.DebitsToPLJSon
            {
                DebitPlAcnt = new BriteRex.API21.ITR6_25MainJson.ITRJSon.DebitPlAcntJSon
                {
                    Freight = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[15, 6].Value)),
                    ConsumptionOfStores = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[16, 6].Value)),
                    PowerFuel = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[17, 6].Value)),
                    RentExpdr = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[18, 6].Value)),
                    RepairsBldg = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[19, 6].Value)),
                    RepairMach = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[20, 6].Value)),
                    EmployeeComp = new BriteRex.API21.ITR6_25MainJson.ITRJSon.EmployeeCompJSon
                    {
                        SalsWages = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[22, 6].Value)),
                        Bonus = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[23, 6].Value)),
                        MedExpReimb = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[24, 6].Value)),
                        LeaveEncash = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[25, 6].Value)),
                        LeaveTravelBenft = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[26, 6].Value)),
                        ContToSuperAnnFund = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[27, 6].Value)),
                        ContToPF = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[28, 6].Value)),
                        ContToGratFund = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[29, 6].Value)),
                        ContToOthFund = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[30, 6].Value)),
                        OthEmpBenftExpdr = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[31, 6].Value)),
                        TotEmployeeComp = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[32, 6].Value)),
                        AmtPaidToNonRes = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[34, 6].Value))
                    },
                    Insurances = new BriteRex.API21.ITR6_25MainJson.ITRJSon.InsurancesJSon
                    {
                        MedInsur = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[36, 6].Value)),
                        LifeInsur = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[37, 6].Value)),
                        KeyManInsur = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[38, 6].Value)),
                        OthInsur = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[39, 6].Value)),
                        TotInsurances = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[40, 6].Value))
                    },
                    StaffWelfareExp = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[41, 6].Value)),
                    Entertainment = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[42, 6].Value)),
                    Hospitality = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[43, 6].Value)),
                    Conference = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[44, 6].Value)),
                    SalePromoExp = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[45, 6].Value)),
                    Advertisement = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[46, 6].Value)),
                    CommissionExpdrDtls = new BriteRex.API21.ITR6_25MainJson.ITRJSon.CommissionExpdrDtlsJSo
                    {
                        NonResOtherCompany = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[48, 6].Value)),
                        Others = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[49, 6].Value)),
                        Total = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[50, 6].Value))
                    },
                    RoyalityDtls = new BriteRex.API21.ITR6_25MainJson.ITRJSon.RoyalityDtlsJSon
                    {
                        NonResOtherCompany = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[52, 6].Value)),
                        Others = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[53, 6].Value)),
                        Total = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[54, 6].Value))
                    },
                    ProfessionalConstDtls = new BriteRex.API21.ITR6_25MainJson.ITRJSon.ProfessionalConstDtlsJSon
                    {
                        NonResOtherCompany = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[56, 6].Value)),
                        Others = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[57, 6].Value)),
                        Total = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[58, 6].Value))
                    },
                    HotelBoardLodge = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[59, 6].Value)),
                    TravelExp = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[60, 6].Value)),
                    ForeignTravelExp = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[61, 6].Value)),
                    ConveyanceExp = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[62, 6].Value)),
                    TelephoneExp = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[63, 6].Value)),
                    GuestHouseExp = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[64, 6].Value)),
                    ClubExp = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[65, 6].Value)),
                    FestivalCelebExp = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[66, 6].Value)),
                    Scholarship = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[67, 6].Value)),
                    Gift = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[68, 6].Value)),
                    Donation = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[69, 6].Value)),
                    RatesTaxesPays = new BriteRex.API21.ITR6_25MainJson.ITRJSon.RatesTaxesPaysJSon()
                    {
                        ExciseCustomsVAT = new BriteRex.API21.ITR6_25MainJson.ITRJSon.ExciseCustomsVATWithCess
                        {
                            UnionExciseDuty = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[71, 6].Value)),
                            ServiceTax = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[72, 6].Value)),
                            VATorSaleTax = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[73, 6].Value)),
                            Cess = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[74, 6].Value)),
                            CentralGoodServiceTax = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[75, 6].Value)),
                            StateGoodServiceTax = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[76, 6].Value)),
                            IntegratedGoodServiceTax = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[77, 6].Value)),
                            UnionTerrGoodServiceTax = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[78, 6].Value)),
                            OthDutyTaxCess = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[79, 6].Value)),
                            TotExciseCustomsVAT = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[80, 6].Value))
                        }
                    },
                    AuditFee = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[81, 6].Value))
                }
            };
            // Row 33 is compared as display Text with a case-sensitive binary compare. Exactly
            // "Yes" gives "Y" and exactly "No" gives "N". Anything else, such as "yes" or an empty
            // cell, leaves AnyCompPaidToNonRes unassigned. This step needs EmployeeComp, which the
            // initializer above creates.
            if (Operators.CompareString(sprPLAccount_Sheet1.Cells[33, 6].Text, "Yes", false) == 0)
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes = "Y";
            else if (Operators.CompareString(sprPLAccount_Sheet1.Cells[33, 6].Text, "No", false) == 0)
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes = "N";
            // Other expense items are listed only when dtPL_OthEx has rows. Col1 is the nature and
            // Col2 the amount.
            if (dtPL_OthEx.Rows.Count > 0)
            {
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls = new List<BriteRex.API21.ITR6_25MainJson.ITRJSon.DebitPlAcntJSon.OtherExpensesDtlsJson>();
                int loopTo6 = dtPL_OthEx.Rows.Count - 1;

                for (i = 0; i <= loopTo6; i++)
                {
                    var expenseDtl = new BriteRex.API21.ITR6_25MainJson.ITRJSon.DebitPlAcntJSon.OtherExpensesDtlsJson();
                    expenseDtl.ExpenseNature = dtPL_OthEx.Rows[i]["Col1"].ToString();
                    expenseDtl.Amount = (long)System.Math.Round(Conversion.Val(dtPL_OthEx.Rows[i]["Col2"].ToString()));
                    ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls.Add(expenseDtl);
                }
            }

            // Row 82 gives the other-expenses amount. It is set independently of the detail list.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpenses = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[82, 6].Value));
            // BadDebtDtls is always created, even with no bad-debt rows, because the amounts from
            // rows 83 to 86 are written into it whether or not any list is filled.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls = new BriteRex.API21.ITR6_25MainJson.ITRJSon.DebitPlAcntJSon.BadDebtDtlsJSon();
            if (dtPL_BadD.Rows.Count > 0)
            {
                // Bad debts listed by PAN are built only when dtPL_BadD has rows.
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls = new List<BriteRex.API21.ITR6_25MainJson.ITRJSon.DebitPlAcntJSon.BadDebtDtlsJSon.BadDebtAmtDtlsJson>();
                int loopTo8 = dtPL_BadD.Rows.Count - 1;

                for (i = 0; i <= loopTo8; i++)
                {
                    var badDebtDtl = new BriteRex.API21.ITR6_25MainJson.ITRJSon.DebitPlAcntJSon.BadDebtDtlsJSon.BadDebtAmtDtlsJson();
                    // The PAN in Col1 is upper-cased with Strings.UCase, so mixed-case entries are
                    // stored in capitals. Col2 holds the amount.
                    badDebtDtl.PAN = Strings.UCase(dtPL_BadD.Rows[i]["Col1"].ToString());
                    badDebtDtl.Amount = (long)System.Math.Round(Conversion.Val(dtPL_BadD.Rows[i]["Col2"].ToString()));
                    ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls.Add(badDebtDtl);
                }
            }

            // Row 83 supplies the total for the PAN-wise list.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtlsTotal = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[83, 6].Value));
            // Bad debts without a PAN carry a full address per row, spread over Col1 to Col10. The
            // list is created only when dtPL_OthBadD has rows.
            if (dtPL_OthBadD.Rows.Count > 0)
            {
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl = new List<BriteRex.API21.ITR6_25MainJson.ITRJSon.DebitPlAcntJSon.BadDebtDtlsJSon.OthersPANNotAvlblDtlJson>();
                int loopTo10 = dtPL_OthBadD.Rows.Count - 1;

                for (i = 0; i <= loopTo10; i++)
                {
                    var otherBadDebtDtl = new BriteRex.API21.ITR6_25MainJson.ITRJSon.DebitPlAcntJSon.BadDebtDtlsJSon.OthersPANNotAvlblDtlJson();
                    otherBadDebtDtl.Name = dtPL_OthBadD.Rows[i]["Col1"].ToString();
                    otherBadDebtDtl.FlatDoorBlockNumber = dtPL_OthBadD.Rows[i]["Col2"].ToString();
                    // Col3 and Col4 are copied only when they are not empty. CompareString treats
                    // null and an empty string as equal, so a blank or DBNull cell leaves the
                    // property unassigned instead of storing an empty string.
                    if (Operators.CompareString(dtPL_OthBadD.Rows[i]["Col3"].ToString(), "", false) != 0)
                        otherBadDebtDtl.PremisesBuildingName = dtPL_OthBadD.Rows[i]["Col3"].ToString();
                    if (Operators.CompareString(dtPL_OthBadD.Rows[i]["Col4"].ToString(), "", false) != 0)
                        otherBadDebtDtl.RoadStreetPostOffice = dtPL_OthBadD.Rows[i]["Col4"].ToString();
                    // Area and town are copied as text even when blank, unlike the two optional
                    // fields above.
                    otherBadDebtDtl.AreaLocality = dtPL_OthBadD.Rows[i]["Col5"].ToString();
                    otherBadDebtDtl.TownCityDistrict = dtPL_OthBadD.Rows[i]["Col6"].ToString();
                    // The state text in Col7 is passed through TPITRMod1.EncodeState, and its
                    // result becomes StateCode.
                    otherBadDebtDtl.StateCode = TPITRMod1.EncodeState(dtPL_OthBadD.Rows[i]["Col7"].ToString());
                    // When Col8 contains a hyphen, only the second piece after Split is kept, so
                    // "AB-12" gives "12" and "AB-1-2" gives "1". Text without a hyphen falls back
                    // to "91".
                    if (dtPL_OthBadD.Rows[i]["Col8"].ToString().Contains("-"))
                        otherBadDebtDtl.CountryCode = dtPL_OthBadD.Rows[i]["Col8"].ToString().Split('-')[1];
                    else
                        otherBadDebtDtl.CountryCode = "91";
                    // If Col9 is exactly FOREIGN, in a case-sensitive match, that same text goes
                    // into ZipCode and PinCode stays unset. Any other text goes through Val into
                    // PinCode. Because Val skips spaces, "12 34" gives 1234, and an empty cell
                    // gives 0.
                    if (Operators.CompareString(dtPL_OthBadD.Rows[i]["Col9"].ToString(), "FOREIGN", false) == 0)
                        otherBadDebtDtl.ZipCode = dtPL_OthBadD.Rows[i]["Col9"].ToString();
                    else
                        otherBadDebtDtl.PinCode = (long)System.Math.Round(Conversion.Val(dtPL_OthBadD.Rows[i]["Col9"].ToString()));
                    // Col10 holds the amount for this debtor.
                    otherBadDebtDtl.Amount = (long)System.Math.Round(Conversion.Val(dtPL_OthBadD.Rows[i]["Col10"].ToString()));
                    ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl.Add(otherBadDebtDtl);
                }
            }

            // Rows 84 to 86 give the no-PAN total, the small-amount bad debts and the overall bad
            // debt figure.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtlTotal = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[84, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[85, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[86, 6].Value));
            // Rows 87 to 89 give the two provision amounts and PBIDTA. Each is read from the
            // sheet, not derived from the debits above.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[87, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[88, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PBIDTA = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[89, 6].Value));
            // Interest paid is split into non-resident and other payees on rows 91 and 92, with
            // their total on row 93. Row 90 is not read.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls = new BriteRex.API21.ITR6_25MainJson.ITRJSon.InterestExpdrtDtlsJSon
            {
                NonResOtherCompany = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[91, 6].Value)),
                Others = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[92, 6].Value)),
                InterestExpdr = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[93, 6].Value))
            };
            // Depreciation on row 94 and profit before tax on row 95 close the debit block.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.DepreciationAmort = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[94, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PBT = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[95, 6].Value));
            // Rows 96 to 100 give the tax provisions, profit after tax, the brought-forward
            // balance and the amount available. The appropriations on rows 102 to 107 take a
            // different route: Val's double is turned into a string and then into a long by
            // Conversions.ToLong, instead of Math.Round and a cast. Row 108 gives the balance
            // transferred to partners.
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr = new BriteRex.API21.ITR6_25MainJson.ITRJSon.TaxProvApprJSon
            {
                ProvForCurrTax = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[96, 6].Value)),
                ProvDefTax = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[97, 6].Value)),
                ProfitAfterTax = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[98, 6].Value)),
                BalBFPrevYr = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[99, 6].Value)),
                AmtAvlAppr = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[100, 6].Value)),
                Appropriations = new BriteRex.API21.ITR6_25MainJson.ITRJSon.AppropriationsJSon
                {
                    TrfToReserves = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[102, nxtColmn].Value))),
                    ProposedDividend = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[103, nxtColmn].Value))),
                    TaxOnDividend = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[104, nxtColmn].Value))),
                    AppropriationsCSR = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[105, nxtColmn].Value))),
                    AnyOtherAppr = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[106, nxtColmn].Value))),
                    TotAppropriations = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[107, nxtColmn].Value)))
                },
                PartnerAccBalTrf = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[108, 6].Value))
            };

            // totAmt and totMnth gather presumptive income and holding months from the 44AE
            // goods-carriage rows. If dtPL_44AE is empty, both stay 0, and the totals below are
            // written as 0.
            double totAmt = 0;
            // Because totMnth is a short, each addition below is rounded and cast back to short.
            short totMnth = 0;
            // The 44AE business list is built only when row 109 is non-zero. Otherwise
            // NatOfBus44AE stays unassigned, even if business activity rows are marked 44AE.
            if (Conversion.Val(sprPLAccount_Sheet1.Cells[109, 6].Value) != 0d)
            {
                ITR6.PARTA_PL.NatOfBus44AE = new List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_PLJSon.NatOfBus44AEJson>();
                // Scans the business activity grid from row 0 up to NonEmptyRowCount - 1.
                int loopTo12 = sprBusinessActivity_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo12; i++)
                {
                    // Only rows whose column 4 text is exactly "44AE" are copied. Columns 0 and 1
                    // give the code and the name.
                    if (Operators.CompareString(sprBusinessActivity_Sheet1.Cells[i, 4].Text, "44AE", false) == 0)
                    {
                        var business44AE = new BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_PLJSon.NatOfBus44AEJson();
                        business44AE.CodeAE = sprBusinessActivity_Sheet1.Cells[i, 0].Text;
                        business44AE.NameOfBusiness = sprBusinessActivity_Sheet1.Cells[i, 1].Text;
                        // The description joins columns 2 and 3 with a space and trims the result,
                        // so a column 2 of "Transport" with an empty column 3 gives "Transport"
                        // with no trailing space.
                        business44AE.Description = Strings.Trim(sprBusinessActivity_Sheet1.Cells[i, 2].Text + " " + sprBusinessActivity_Sheet1.Cells[i, 3].Text);
                        ITR6.PARTA_PL.NatOfBus44AE.Add(business44AE);
                    }
                }
            }
            // Sets the shared counter to 0. The loop below assigns it again when rows exist, so
            // this value only remains when dtPL_44AE is empty.
            i = 0;
            if (dtPL_44AE.Rows.Count > 0)
            {
                // Goods-carriage details are listed only when dtPL_44AE has rows. Col1 is the
                // registration number and Col2 the owned, leased or hired flag.
                ITR6.PARTA_PL.GoodsDtlsUs44AE = new List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_PLJSon.GoodsDtlsUs44AEJson>();
                int loopTo14 = dtPL_44AE.Rows.Count - 1;
                for (i = 0; i <= loopTo14; i++)
                {
                    var goods44AE = new BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_PLJSon.GoodsDtlsUs44AEJson();
                    goods44AE.RegNumberGoodsCarriage = dtPL_44AE.Rows[i]["Col1"].ToString();
                    goods44AE.OwnedLeasedHiredFlag = dtPL_44AE.Rows[i]["Col2"].ToString();
                    // These three fields use Conversions.ToLong on the raw text. Unlike Val, this
                    // raises an exception for empty or non-numeric text, so Col3, Col4 and Col5
                    // must each hold a number for the loop to finish.
                    goods44AE.TonnageCapacity = Conversions.ToLong(dtPL_44AE.Rows[i]["Col3"].ToString());
                    goods44AE.HoldingPeriod = Conversions.ToLong(dtPL_44AE.Rows[i]["Col4"].ToString());
                    goods44AE.PresumptiveIncome = Conversions.ToLong(dtPL_44AE.Rows[i]["Col5"].ToString());
                    // The running totals re-read Col5 and Col4 with Val. For a row with Col4 "12"
                    // and Col5 "90000", totMnth grows by 12 and totAmt by 90000.
                    totAmt += Conversion.Val(dtPL_44AE.Rows[i]["Col5"].ToString());
                    totMnth = (short)System.Math.Round(totMnth + Conversion.Val(dtPL_44AE.Rows[i]["Col4"].ToString()));
                    ITR6.PARTA_PL.GoodsDtlsUs44AE.Add(goods44AE);
                }
            }

            // TotalNumOfMonths is the sum of Col4 over all rows, passed through totMnth's string
            // form; two rows of 12 and 6 months give 18. TotalPrsumptvIncUs44EGoods is the rounded
            // sum of Col5.
            ITR6.PARTA_PL.TotalNumOfMonths = Conversions.ToLong(totMnth.ToString());
            ITR6.PARTA_PL.TotalPrsumptvIncUs44EGoods = (long)System.Math.Round(totAmt);
            // The net figure subtracts the number parsed from txtSalRemrtnToPartnerFirm. With
            // totAmt at 90000 and the box holding "15000", the result is 75000. An empty box
            // subtracts 0, and a larger deduction gives a negative result.
            ITR6.PARTA_PL.TotalPrsumptvIncUs44E = (long)System.Math.Round(totAmt - Conversion.Val(txtSalRemrtnToPartnerFirm.Text));
            // The per-section list is built when either the gross receipts total on row 115 or the
            // net profit total on row 120 is non-zero. When both are zero, NoBooksOfAccPLDetails
            // stays unassigned.
            if (Conversion.Val(sprPLAccount_Sheet1.Cells[115, 6].Value) != 0d | Conversion.Val(sprPLAccount_Sheet1.Cells[120, 6].Value) != 0d)
            {
                // Adds four entries in a fixed order, 44B, 44BB, 44BBA and 44BBB, even when some
                // of their amounts are 0. Gross receipts come from rows 111 to 114 and net profits
                // from rows 116 to 119, so each section's profit row sits five rows below its
                // receipt row.
                ITR6.PARTA_PL.NoBooksOfAccPLDetails = new List<BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson>();
                var noBooksDtl = new BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                noBooksDtl.Section = "44B";
                noBooksDtl.GrossReceipt = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[111, 6].Value));
                noBooksDtl.NetProfit = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[116, 6].Value));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(noBooksDtl);
                // Each section gets its own new instance before its Section, GrossReceipt and
                // NetProfit are set.
                noBooksDtl = new BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                noBooksDtl.Section = "44BB";
                noBooksDtl.GrossReceipt = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[112, 6].Value));
                noBooksDtl.NetProfit = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[117, 6].Value));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(noBooksDtl);
                noBooksDtl = new BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                noBooksDtl.Section = "44BBA";
                noBooksDtl.GrossReceipt = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[113, 6].Value));
                noBooksDtl.NetProfit = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[118, 6].Value));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(noBooksDtl);
                noBooksDtl = new BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                noBooksDtl.Section = "44BBB";
                noBooksDtl.GrossReceipt = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[114, 6].Value));
                noBooksDtl.NetProfit = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[119, 6].Value));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(noBooksDtl);
            }

            // NoBooksOfAccPL is always assigned. It takes the totals on rows 115 and 120 even when
            // both are zero and the per-section list above was skipped.
            ITR6.PARTA_PL.NoBooksOfAccPL = new BriteRex.API21.ITR6_25MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLJson
            {
                GrossReceipt = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[115, 6].Value)),
                NetProfit = (long)System.Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[120, 6].Value))
            };
        }
    }
}
