using System.Collections.Generic;
using Newtonsoft.Json;


namespace BriteRex.API21
{
    public partial class ITR6_23MainJson
    {
        public partial class ITRJSon
        {
            public partial class DebitPlAcntJSon
            {
                public partial class BadDebtDtlsJSon
                {
                    public partial class OthersPANNotAvlblDtlJson
                    {
                        /// <summary>
                        /// Same rule as the sibling class under Debitplacnt1JSon: a null or empty
                        /// ZipCode is omitted from the JSON rather than written as null or "".
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// Pincode
                        /// </summary>
                        public long PinCode { get; set; }

                        /// <summary>
                        /// Zero is treated as "no pincode" and the key is omitted; any non-zero
                        /// value, including a negative one, is written.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0)
                                return true;
                            else
                                return false;
                        }

                        /// <summary>
                        /// Amount
                        /// </summary>
                        public long Amount { get; set; }
                    }
                }
            }

            /// <summary>
            /// Employee Remuneration and Benifits
            /// </summary>
            public class EmployeeCompJSon
            {
                /// <summary>
                /// Salaries and Wages
                /// </summary>
                public long SalsWages { get; set; }
                /// <summary>
                /// Bonus and commission to staff
                /// </summary>
                public long Bonus { get; set; }
                /// <summary>
                /// Payments for overtime, medical expenses reimbursement
                /// </summary>
                public long MedExpReimb { get; set; }
                /// <summary>
                /// Leave enchasement provision /premium
                /// </summary>
                public long LeaveEncash { get; set; }
                /// <summary>
                /// Leave travel benefit scheme provision/premium
                /// </summary>
                public long LeaveTravelBenft { get; set; }
                /// <summary>
                /// Contribution by employer towards Reserves and Funds
                /// </summary>
                public long ContToSuperAnnFund { get; set; }
                /// <summary>
                /// Contribution to provident fund
                /// </summary>
                public long ContToPF { get; set; }
                /// <summary>
                /// Contributions to gratuity fund
                /// </summary>
                public long ContToGratFund { get; set; }
                /// <summary>
                /// Contributions to other funds (add separate schedulue)
                /// </summary>
                public long ContToOthFund { get; set; }
                /// <summary>
                /// Other Employee Benefits
                /// </summary>
                public long OthEmpBenftExpdr { get; set; }
                /// <summary>
                /// Total Employee Benifits/expenditure
                /// </summary>
                public long TotEmployeeComp { get; set; }

                /// <summary>
                /// Flag text whose key is left out of the JSON when null or empty. AmtPaidToNonRes
                /// is always written, as 0 when unset.
                /// </summary>
                public string AnyCompPaidToNonRes { get; set; }

                /// <summary>
                /// A false return keeps "AnyCompPaidToNonRes" out of the JSON, so an unset flag is
                /// not sent as null or "".
                /// </summary>
                public bool ShouldSerializeAnyCompPaidToNonRes()
                {
                    if (string.IsNullOrEmpty(AnyCompPaidToNonRes))
                        return false;
                    else
                        return true;
                }

                public long AmtPaidToNonRes { get; set; }

            }


            /// <summary>
            /// Insurances on business assets, salary, etc
            /// </summary>
            public class InsurancesJSon
            {
                /// <summary>
                /// Medical insurance premium
                /// </summary>
                public long MedInsur { get; set; }
                /// <summary>
                /// Life insurance premium
                /// </summary>
                public long LifeInsur { get; set; }
                /// <summary>
                /// Key man insurance premium
                /// </summary>
                public long KeyManInsur { get; set; }
                /// <summary>
                /// Other insurance premium
                /// </summary>
                public long OthInsur { get; set; }
                /// <summary>
                /// Total
                /// </summary>
                public long TotInsurances { get; set; }
            }



            /// <summary>
            /// Commissions
            /// </summary>
            public class CommissionExpdrDtlsJSo
            {
                /// <summary>
                /// Non refident
                /// </summary>
                public long NonResOtherCompany { get; set; }
                /// <summary>
                /// Others
                /// </summary>
                public long Others { get; set; }
                /// <summary>
                /// Total
                /// </summary>
                public long Total { get; set; }
            }

            /// <summary>
            /// Royalties
            /// </summary>
            public class RoyalityDtlsJSon
            {
                /// <summary>
                /// Non resident other company
                /// </summary>
                public long NonResOtherCompany { get; set; }
                /// <summary>
                /// Others
                /// </summary>
                public long Others { get; set; }
                /// <summary>
                /// Total
                /// </summary>
                public long Total { get; set; }
            }

            /// <summary>
            /// Professional Technical fee for consultancy
            /// </summary>
            public class ProfessionalConstDtlsJSon
            {
                /// <summary>
                /// Non resident other company
                /// </summary>
                public long NonResOtherCompany { get; set; }
                /// <summary>
                /// Others
                /// </summary>
                public long Others { get; set; }
                /// <summary>
                /// Total
                /// </summary>
                public long Total { get; set; }
            }



            /// <summary>
            /// Rates, Taxes and Duties paid
            /// </summary>
            public class RatesTaxesPaysJSon
            {
                /// <summary>
                /// When null the key is omitted; a set object is written with whatever members
                /// ExciseCustomsVATWithCess declares.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCess ExciseCustomsVAT { get; set; }

            }


            /// <summary>
            /// Interest for bank, non bank related 
            /// </summary>
            public class InterestExpdrtDtlsJSon
            {

                /// <summary>
                /// Non resident other company
                /// </summary>
                public long NonResOtherCompany { get; set; }

                /// <summary>
                /// Others
                /// </summary>
                public long Others { get; set; }

                /// <summary>
                /// Interest expenditure
                /// </summary>
                public long InterestExpdr { get; set; }

            }


            /// <summary>
            /// Tax, Provision and Appropriation
            /// </summary>
            public class TaxProvApprJSon
            {
                /// <summary>
                /// Provision for current year tax
                /// </summary>
                public long ProvForCurrTax { get; set; }
                /// <summary>
                /// Provision for deferred tax/income tax or charge
                /// </summary>
                public long ProvDefTax { get; set; }
                /// <summary>
                /// Profit after tax
                /// </summary>
                public long ProfitAfterTax { get; set; }
                /// <summary>
                /// Balance brought forward from previous year
                /// </summary>
                public long BalBFPrevYr { get; set; }
                /// <summary>
                /// Amount available for appropriation
                /// </summary>
                public long AmtAvlAppr { get; set; }
                /// <summary>
                /// A null Appropriations group is omitted, while the surrounding long amounts are
                /// always written, as 0 if unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AppropriationsJSon Appropriations { get; set; }
                /// <summary>
                /// Balance transferred to partners capital account
                /// </summary>
                public long PartnerAccBalTrf { get; set; }

            }

            /// <summary>
            /// Appropriation lines. TotAppropriations is stored as given; nothing here adds up the
            /// lines above it.
            /// </summary>
            public class AppropriationsJSon
            {

                /// <summary>
                /// Add:transferred to reserves
                /// </summary>
                public long TrfToReserves { get; set; }

                /// <summary>
                /// Add:proposed dividend
                /// </summary>
                public long ProposedDividend { get; set; }

                /// <summary>
                /// Add:Tax on dividend
                /// </summary>
                public long TaxOnDividend { get; set; }

                /// <summary>
                /// Add:Appropriations towards CSR activity
                /// </summary>
                public long AppropriationsCSR { get; set; }

                /// <summary>
                /// Add:any other appropriations
                /// </summary>
                public long AnyOtherAppr { get; set; }

                /// <summary>
                /// Total appropriation
                /// </summary>
                public long TotAppropriations { get; set; }

            }



            /// <summary>
            /// Manifacturing account
            /// </summary>
            public class ManufacturingAccountIndASJSon
            {

                /// <summary>
                /// This property has no NullValueHandling attribute, so a null value is written as
                /// JSON null unless the serializer settings say otherwise.
                /// </summary>
                public Openinginventory1JSon OpeningInventory { get; set; }

                /// <summary>
                /// This property has no NullValueHandling attribute either, so a null ClosingStock
                /// is written as null.
                /// </summary>
                public Closingstock1JSon ClosingStock { get; set; }
                /// <summary>
                /// Cost of goods produced
                /// </summary>
                public long CostOfGoodsPrdcd { get; set; }
            }

            /// <summary>
            /// Opening inventory and factory costs. The totals fields are stored as given and not
            /// derived from the lines.
            /// </summary>
            public class Openinginventory1JSon
            {
                /// <summary>
                /// Raw materials
                /// </summary>
                public long OpngStckRawMat { get; set; }
                /// <summary>
                /// Of WIP
                /// </summary>
                public long OpngStckWrkinPrgrs { get; set; }

                /// <summary>
                /// Total(zero/positive)
                /// </summary>
                public long OpngInvntryTotal { get; set; }

                /// <summary>
                /// Add:purchases
                /// </summary>
                public long Purchases { get; set; }

                /// <summary>
                /// Direct wages
                /// </summary>
                public long DirectWages { get; set; }

                /// <summary>
                /// Direct expenses
                /// </summary>
                public long DirectExpenses { get; set; }

                /// <summary>
                /// Carriage inward, freight inward
                /// </summary>
                public long CarriageInward { get; set; }

                /// <summary>
                /// Power and fuel
                /// </summary>
                public long PowerAndFuel { get; set; }

                /// <summary>
                /// Other direct expenses
                /// </summary>
                public long OthDirectExpenses { get; set; }

                /// <summary>
                /// Indirect wages
                /// </summary>
                public long IndirectWages { get; set; }

                /// <summary>
                /// Factory rent and rates
                /// </summary>
                public long FactoryRentAndRates { get; set; }

                /// <summary>
                /// Factory insurance
                /// </summary>
                public long FactoryInsurance { get; set; }

                /// <summary>
                /// Factory fuel and power
                /// </summary>
                public long FactoryFuelAndPower { get; set; }

                /// <summary>
                /// Factory general expenses
                /// </summary>
                public long FactoryGeneralExpenses { get; set; }

                /// <summary>
                /// Depreciation of plant and machinery
                /// </summary>
                public long DeprctnOfFactoryMachinery { get; set; }

                /// <summary>
                /// Total factory overheads
                /// </summary>
                public long TotalFactoryOverheads { get; set; }

                /// <summary>
                /// total (carry this to manufacturing accounts debit side, item 67)
                /// </summary>
                public long TotalDebtsManfctrngAcc { get; set; }

            }

            /// <summary>
            /// ClsngStckTotal is stored as given and not summed from the raw-material and
            /// work-in-progress values.
            /// </summary>
            public class Closingstock1JSon
            {

                /// <summary>
                /// Clsng Stck Raw Mat..
                /// </summary>
                public long ClsngStckRawMaterial { get; set; }

                /// <summary>
                /// Clsng Stck WIP..
                /// </summary>
                public long ClsngStckWrkInPrgrs { get; set; }

                /// <summary>
                /// Clsng Stck Total..
                /// </summary>
                public long ClsngStckTotal { get; set; }



            }


            /// <summary>
            /// Trading account
            /// </summary>
            public class TradingAccountIndASJSon
            {
                /// <summary>
                /// a.Sale of goods produced by the assessee
                /// </summary>
                public long SaleOfGoods { get; set; }

                /// <summary>
                /// b.Sale of services and facilties
                /// </summary>
                public long SaleOfServices { get; set; }


                /// <summary>
                /// c.Other operating revenues
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }

                /// <summary>
                /// Total operating revenue (zero/positive)(not in excess of total sales/gross receipts)
                /// </summary>
                public long OperatingRevenueTotal { get; set; }

                /// <summary>
                /// Sale PGBP
                /// </summary>
                public long SalesGrossReceiptsTotal { get; set; }

                /// <summary>
                /// Gross feceipts from profession
                /// </summary>
                public long GrossRcptFromProfession { get; set; }

                /// <summary>
                /// The trading side uses ExciseCustomsVATJson here; Dutytaxpay1JSon uses a
                /// different type under the same JSON name.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }

                /// <summary>
                /// Total revenue from operation(Equal to debit item 27)
                /// </summary>
                public long TotRevenueFrmOperations { get; set; }

                /// <summary>
                /// Closing stock of finished goods
                /// </summary>
                public long ClsngStckOfFinishedStcks { get; set; }

                /// <summary>
                /// Total (carry to trading account credit item 10)
                /// </summary>
                public long TardingAccTotCred { get; set; }

                /// <summary>
                /// Opening stock of finished goods
                /// </summary>
                public long OpngStckOfFinishedStcks { get; set; }

                /// <summary>
                /// Purchases
                /// </summary>
                public long Purchases { get; set; }


                /// <summary>
                /// Direct expenses
                /// </summary>
                public long DirectExpenses { get; set; }


                /// <summary>
                /// Carriage inward, freight inward
                /// </summary>
                public long CarriageInward { get; set; }

                /// <summary>
                /// 	Power and fuel
                /// </summary>
                public long PowerAndFuel { get; set; }




                /// <summary>
                /// Itemised other direct expenses, omitted when null. TotOthDirectExpenses below is
                /// stored separately and is not computed from the list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }

                /// <summary>
                /// Total other direct expenses
                /// </summary>
                public long TotOthDirectExpenses { get; set; }


                /// <summary>
                /// Duty,taxes paid by tax
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Dutytaxpay1JSon DutyTaxPay { get; set; }

                /// <summary>
                /// Always written, as 0 when unset.
                /// </summary>
                public long GoodsCostPrdcdFrmMA { get; set; }

                /// <summary>
                /// Always written, as 0 when unset. It is not computed here from the credit and
                /// debit fields.
                /// </summary>
                public long GrossProfitFrmBusProf { get; set; }

                /// <summary>
                /// Always written, as 0 when unset.
                /// </summary>
                public long IntradayTradingTurnOver { get; set; }

                /// <summary>
                /// Always written, as 0 when unset.
                /// </summary>
                public long IntradayTradingIncome { get; set; }



                /// <summary>
                /// Element of OtherDirectExpenses. NatureOfDirectExpense has no ShouldSerialize
                /// method, so a null value is written as null.
                /// </summary>
                public class OtherDirectExpensesJson
                {
                    public string NatureOfDirectExpense { get; set; }

                    public long Amount { get; set; }

                }

                /// <summary>
                /// Element of OtherOperatingRevenueDtls. Both members are always written.
                /// </summary>
                public class OtherOperatingRevenueDtlsJson
                {

                    public string OperatingRevenueName { get; set; }

                    public long OperatingRevenueAmt { get; set; }

                }


            }





            /// <summary>
            /// Wrapper group under DutyTaxPay that holds the ExciseCustomsVATWithCustomJson type.
            /// </summary>
            public class Dutytaxpay1JSon
            {
                /// <summary>
                /// Omitted when null. Its type differs from the ExciseCustomsVAT used in the
                /// trading account and in the rates group.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCustomJson ExciseCustomsVAT { get; set; }
            }



            // **********************************************
            //      Starter for Part A - PL
            // **********************************************
            /// <summary>
            /// Part A P&L
            /// </summary>
            public class PARTA_PLIndASJSon
            {

                /// <summary>
                /// Each of the three P&amp;L sections is left out of the JSON when null, so a
                /// partly filled P&amp;L can be sent.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Creditstopl1JSon CreditsToPL { get; set; }

                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Debitstopl1JSon DebitsToPL { get; set; }

                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OtherComprnsvIncJSon OtherComprnsvInc { get; set; }

            }



            /// <summary>
            /// Credits to P&L
            /// </summary>
            public class Creditstopl1JSon
            {
                /// <summary>
                /// Gross profit transfered from trading account
                /// </summary>
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }

                /// <summary>
                /// A null OthIncome group is omitted; GrossProfitTrnsfFrmTrdAcc and TotCreditsToPL
                /// are always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Othincome1JSon OthIncome { get; set; }
                /// <summary>
                /// Total credits to P&L
                /// </summary>
                public long TotCreditsToPL { get; set; }
            }


            ///<summary>
            /// Other income
            /// </summary>
            public class Othincome1JSon
            {
                /// <summary>
                /// Rent
                /// </summary>
                public long RentInc { get; set; }

                /// <summary>
                /// Commissions
                /// </summary>
                public long Comissions { get; set; }

                /// <summary>
                /// dividends
                /// </summary>
                public long Dividends { get; set; }

                /// <summary>
                /// interest
                /// </summary>
                public long InterestInc { get; set; }

                /// <summary>
                /// Profit of sale of fixed asset (sch. FA)
                /// </summary>
                public long ProfitOnSaleFixedAsset { get; set; }

                /// <summary>
                /// profit on sale of investment other than chapter VII
                /// </summary>
                public long ProfitOnInvChrSTT { get; set; }

                /// <summary>
                /// profit on sale of investment under chapter VI
                /// </summary>
                public long ProfitOnOthInv { get; set; }

                /// <summary>
                /// profit on currency fluctuation
                /// </summary>
                public long ProfitOnCurrFluct { get; set; }

                /// <summary>
                /// Profit on conversion of inventory into capital assts(see instructions)
                /// </summary>
                public long ProfitOnCnvInvntryToCapAsst { get; set; }


                /// <summary>
                /// Profit on agricultural income
                /// </summary>
                public long ProfitOnAgriIncome { get; set; }

                /// <summary>
                /// Itemised other income, omitted when null. An empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                /// <summary>
                /// Miscellaneous other income
                /// </summary>
                public long MiscOthIncome { get; set; }
                /// <summary>
                /// Total other income
                /// </summary>
                public long TotOthIncome { get; set; }



                /// <summary>
                /// Element of OtherIncDtls. This name is also used by nested classes in
                /// ItemsNotReclsfdPnLJSon and ItemsReclsfdPnLJSon; each property binds to the class
                /// nested in its own type.
                /// </summary>
                public class OtherIncDtlsJson
                {
                    public string OthersDesc { get; set; }

                    public long OthersAmount { get; set; }

                }


            }



            /// <summary>
            /// Both debit groups are omitted when null.
            /// </summary>
            public class Debitstopl1JSon
            {

                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Debitplacnt1JSon DebitPlAcnt { get; set; }

                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Taxprovappr1JSon TaxProvAppr { get; set; }
            }



            /// <summary>
            /// Expense lines are always written, as 0 when unset, while nested groups and lists are
            /// omitted when null. PBIDTA and PBT are stored as given and not derived here.
            /// </summary>
            public class Debitplacnt1JSon
            {


                /// <summary>
                /// Freight and carriage outward expenses
                /// </summary>
                public long Freight { get; set; }

                /// <summary>
                /// Consumption of stores and packing materials
                /// </summary>
                public long ConsumptionOfStores { get; set; }

                /// <summary>
                /// Power and fuel
                /// </summary>
                public long PowerFuel { get; set; }

                /// <summary>
                /// Rent on building,land,furniture etc(excluding leasedline)
                /// </summary>
                public long RentExpdr { get; set; }

                /// <summary>
                /// Repairs to building
                /// </summary>
                public long RepairsBldg { get; set; }

                /// <summary>
                /// Repairs to machinery
                /// </summary>
                public long RepairMach { get; set; }

                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Employeecomp1JSon EmployeeComp { get; set; }

                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Insurances1JSon Insurances { get; set; }
                /// <summary>
                /// Staff welfare expenses
                /// </summary>
                public long StaffWelfareExp { get; set; }
                /// <summary>
                /// Entertainment expenses
                /// </summary>
                public long Entertainment { get; set; }
                /// <summary>
                /// Hospitality
                /// </summary>
         		public long Hospitality { get; set; }
                /// <summary>
                /// Conference
                /// </summary>
         		public long Conference { get; set; }
                /// <summary>
                /// Sales Promotion expenses
                /// </summary>
         		public long SalePromoExp { get; set; }

                /// <summary>
                /// Advertisement expenses
                /// </summary>
         		public long Advertisement { get; set; }

                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Commissionexpdrdtls1JSon CommissionExpdrDtls { get; set; }

                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Royalitydtls1JSon RoyalityDtls { get; set; }

                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Professionalconstdtls1JSon ProfessionalConstDtls { get; set; }

                /// <summary>
                /// Hotel,boarding and lodging expenses
                /// </summary>
        		public long HotelBoardLodge { get; set; }
                /// <summary>
                /// Travelling expenses other than cost of travel out of india
                /// </summary>
        		public long TravelExp { get; set; }
                /// <summary>
                /// Cost of travel out of India
                /// </summary>
        		public long ForeignTravelExp { get; set; }
                /// <summary>
                /// conveyance expenses
                /// </summary>
        		public long ConveyanceExp { get; set; }
                /// <summary>
                /// telephone expense
                /// </summary>
        		public long TelephoneExp { get; set; }
                /// <summary>
                /// guest,house expenses
                /// </summary>
        		public long GuestHouseExp { get; set; }
                /// <summary>
                /// club expenses
                /// </summary>
                public long ClubExp { get; set; }
                /// <summary>
                /// festival celbn expenses
                /// </summary>
                public long FestivalCelebExp { get; set; }
                /// <summary>
                /// Scholorship grandts
                /// </summary>
                public long Scholarship { get; set; }
                /// <summary>
                /// Gifts
                /// </summary>
                public long Gift { get; set; }

                /// <summary>
                /// donations
                /// </summary>
                public long Donation { get; set; }
               

                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Ratestaxespays1JSon RatesTaxesPays { get; set; }

                /// <summary>
                /// Audi fee
                /// </summary>
                public long AuditFee { get; set; }



                /// <summary>
                /// Itemised other expenses, omitted when null; OtherExpenses below is a separate
                /// value and not summed from this list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                /// <summary>
                ///  other expenses
                /// </summary>
                public long OtherExpenses { get; set; }

                /// <summary>
                /// Omitted when null; bad-debt detail lives in Baddebtdtls1JSon.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Baddebtdtls1JSon BadDebtDtls { get; set; }

                /// <summary>
                /// provision for bad and doubtful debts
                /// </summary>
                public long ProvForBadDoubtDebt { get; set; }

                /// <summary>
                /// other provisons,if any
                /// </summary>
                public long OthProvisionsExpdr { get; set; }

                /// <summary>
                /// Profit before interest, depreciation and tax(PBIDT)
                /// </summary>
                public long PBIDTA { get; set; }

                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Interestexpdrtdtls1JSon InterestExpdrtDtls { get; set; }

                /// <summary>
                /// Depreciation 
                /// </summary>
                public long DepreciationAmort { get; set; }

                /// <summary>
                /// Profit befor tax
                /// </summary>
                public long PBT { get; set; }


                /// <summary>
                /// This class has the same shape as Baddebtdtls1JSon.BadDebtAmtDtlsJson, but the
                /// list in Baddebtdtls1JSon resolves to its own nested class, so changes made here
                /// do not reach that list.
                /// </summary>
                public class BadDebtAmtDtlsJson
                {
                    /// <summary>
                    /// PAN
                    /// </summary>
                    public string PAN { get; set; }

                    /// <summary>
                    /// Aadhaar
                    /// </summary>
                    public string Aadhaar { get; set; }

                    /// <summary>
                    /// Same Aadhaar rule as Baddebtdtls1JSon.BadDebtAmtDtlsJson: omitted when null
                    /// or empty, while PAN is always written.
                    /// </summary>
                    public bool ShouldSerializeAadhaar()
                    {
                        if (string.IsNullOrEmpty(Aadhaar))
                            return false;
                        else
                            return true;
                    }


                    public long Amount { get; set; }

                }

                /// <summary>
                /// Element of OtherExpensesDtls. ExpenseNature is written as null when unset.
                /// </summary>
                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { get; set; }

                    public long Amount { get; set; }


                }

            }



            /// <summary>
            /// Employee Remuneration and Benifits
            /// </summary>
            public class Employeecomp1JSon
            {
                /// <summary>
                /// Salaries and Wages
                /// </summary>
                public long SalsWages { get; set; }
                /// <summary>
                /// Bonus and commission to staff
                /// </summary>
                public long Bonus { get; set; }
                /// <summary>
                /// Payments for overtime, medical expenses reimbursement
                /// </summary>
                public long MedExpReimb { get; set; }
                /// <summary>
                /// Leave enchasement provision /premium
                /// </summary>
                public long LeaveEncash { get; set; }
                /// <summary>
                /// Leave travel benefit scheme provision/premium
                /// </summary>
                public long LeaveTravelBenft { get; set; }
                /// <summary>
                /// Contribution by employer towards Reserves and Funds
                /// </summary>
                public long ContToSuperAnnFund { get; set; }
                /// <summary>
                /// Contribution to provident fund
                /// </summary>
                public long ContToPF { get; set; }
                /// <summary>
                /// Contributions to gratuity fund
                /// </summary>
                public long ContToGratFund { get; set; }
                /// <summary>
                /// Contributions to other funds (add separate schedulue)
                /// </summary>
                public long ContToOthFund { get; set; }
                /// <summary>
                /// Other Employee Benefits
                /// </summary>
                public long OthEmpBenftExpdr { get; set; }
                /// <summary>
                /// Total Employee Benifits/expenditure
                /// </summary>
                public long TotEmployeeComp { get; set; }
				
				/// <summary>
				/// Flag text whose key is omitted when null or empty; AmtPaidToNonRes below is
				/// always written.
				/// </summary>
				public string AnyCompPaidToNonRes { get; set; }
				
				/// <summary>
				/// Picked up by Newtonsoft.Json by name; false omits the key, so an empty answer is
				/// never serialized.
				/// </summary>
				public bool ShouldSerializeAnyCompPaidToNonRes()
				{
					if (string.IsNullOrEmpty(AnyCompPaidToNonRes))
						return false;
					else
						return true;
				}
				
				public long AmtPaidToNonRes { get; set; }

            }



            /// <summary>
            /// Insurances on business assets, salary, etc
            /// </summary>
            public class Insurances1JSon
            {
                /// <summary>
                /// Medical insurance premium
                /// </summary>
                public long MedInsur { get; set; }
                /// <summary>
                /// Life insurance premium
                /// </summary>
                public long LifeInsur { get; set; }
                /// <summary>
                /// Key man insurance premium
                /// </summary>
                public long KeyManInsur { get; set; }
                /// <summary>
                /// Other insurance premium
                /// </summary>
                public long OthInsur { get; set; }
                /// <summary>
                /// Total
                /// </summary>
                public long TotInsurances { get; set; }
            }



            /// <summary>
            /// Commissions
            /// </summary>
            public class Commissionexpdrdtls1JSon
            {
                /// <summary>
                /// Non refident
                /// </summary>
                public long NonResOtherCompany { get; set; }
                /// <summary>
                /// Others
                /// </summary>
                public long Others { get; set; }
                /// <summary>
                /// Total
                /// </summary>
                public long Total { get; set; }
            }

            /// <summary>
            /// Royalties
            /// </summary>
            public class Royalitydtls1JSon
            {
                /// <summary>
                /// Non resident other company
                /// </summary>
                public long NonResOtherCompany { get; set; }
                /// <summary>
                /// Others
                /// </summary>
                public long Others { get; set; }
                /// <summary>
                /// Total
                /// </summary>
                public long Total { get; set; }
            }

            /// <summary>
            /// Professional Technical fee for consultancy
            /// </summary>
            public class Professionalconstdtls1JSon
            {
                /// <summary>
                /// Non resident other company
                /// </summary>
                public long NonResOtherCompany { get; set; }
                /// <summary>
                /// Others
                /// </summary>
                public long Others { get; set; }
                /// <summary>
                /// Total
                /// </summary>
                public long Total { get; set; }
            }



            /// <summary>
            /// Rates, Taxes and Duties paid
            /// </summary>
            public class Ratestaxespays1JSon
            {
                /// <summary>
                /// Omitted from the JSON when null, like the other nested groups in the debit side.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCess ExciseCustomsVAT { get; set; }
            }



            /// <summary>
            /// Bad-debt breakdown. The two lists are left out of the JSON when null, but the four
            /// long totals are always written, as 0 when not set.
            /// </summary>
            public class Baddebtdtls1JSon
            {
                /// <summary>
                /// Entries identified by PAN, with Aadhaar optional. A null list is omitted; an
                /// empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BadDebtAmtDtlsJson> BadDebtAmtDtls { get; set; }


                /// <summary>
                /// Entries for parties without a PAN, carrying a postal address instead. A null
                /// list is omitted; an empty list is still written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersPANNotAvlblDtlJson> OthersPANNotAvlblDtl { get; set; }

                /// <summary>
                /// Total of the BadDebtAmtDtls entries; it is stored as given, and nothing here
                /// sums the list.
                /// </summary>
                public long BadDebtAmtDtlsTotal { get; set; }

                /// <summary>
                /// Total of the OthersPANNotAvlblDtl entries; it is stored as given and not
                /// computed from the list.
                /// </summary>
                public long OthersPANNotAvlblDtlTotal { get; set; }

                public long OthersAmtLt1Lakh { get; set; }

                public long BadDebt { get; set; }


                /// <summary>
                /// This class, not the one nested under
                /// ITR6_23MainJson.ITRJSon.DebitPlAcntJSon.BadDebtDtlsJSon, is the element type of
                /// the OthersPANNotAvlblDtl list above, because C# resolves the name to the nearest
                /// enclosing scope.
                /// </summary>
                public class OthersPANNotAvlblDtlJson
                {
                    /// <summary>
                    /// Name
                    /// </summary>
                    public string Name { get; set; }

                    /// <summary>
                    /// Flat/Door/Block No
                    /// </summary>
                    public string FlatDoorBlockNumber { get; set; }



                    /// <summary>
                    /// Premises/Building/Village
                    /// </summary>
                    public string PremisesBuildingName { get; set; }

                    /// <summary>
                    /// Optional address line: omitted from the JSON when null or empty, so the key
                    /// appears only when text was supplied.
                    /// </summary>
                    public bool ShouldSerializePremisesBuildingName()
                    {
                        if (string.IsNullOrEmpty(PremisesBuildingName))
                            return false;
                        else
                            return true;
                    }


                    /// <summary>
                    /// Road/Street/Post office
                    /// </summary>
                    public string RoadStreetPostOffice { get; set; }

                    /// <summary>
                    /// Optional address line: omitted when null or empty, same convention as the
                    /// other address parts.
                    /// </summary>
                    public bool ShouldSerializeRoadStreetPostOffice()
                    {
                        if (string.IsNullOrEmpty(RoadStreetPostOffice))
                            return false;
                        else
                            return true;
                    }


                    /// <summary>
                    /// Area/Locality
                    /// </summary>
                    public string AreaLocality { get; set; }

                    /// <summary>
                    /// Optional address line: omitted when null or empty. Name,
                    /// FlatDoorBlockNumber, TownCityDistrict, StateCode and CountryCode have no
                    /// such method and are always written, as null if unset.
                    /// </summary>
                    public bool ShouldSerializeAreaLocality()
                    {
                        if (string.IsNullOrEmpty(AreaLocality))
                            return false;
                        else
                            return true;
                    }



                    /// <summary>
                    /// Town/Cit/District
                    /// </summary>
                    public string TownCityDistrict { get; set; }

                    /// <summary>
                    /// State code
                    /// </summary>
                    public string StateCode { get; set; }

                    /// <summary>
                    /// country code
                    /// </summary>
                    public string CountryCode { get; set; }


                    /// <summary>
                    /// Zip Code
                    /// </summary>
                    public string ZipCode { get; set; }

                    /// <summary>
                    /// Newtonsoft.Json calls ShouldSerializeZipCode by naming convention; returning
                    /// false drops "ZipCode" from the JSON entirely, so a null or empty string
                    /// never reaches the output as null or "".
                    /// </summary>
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
                    }



                    /// <summary>
                    /// Pincode
                    /// </summary>
                    public long PinCode { get; set; }

                    /// <summary>
                    /// PinCode is a long, so it can never be null; zero stands for "not entered"
                    /// here and the key is left out of the JSON. A real pincode therefore must be
                    /// non-zero to be written.
                    /// </summary>
                    public bool ShouldSerializePinCode()
                    {
                        if (PinCode != 0)
                            return true;
                        else
                            return false;
                    }


                    /// <summary>
                    /// Amount
                    /// </summary>
                    public long Amount { get; set; }
                }


                /// <summary>
                /// The BadDebtAmtDtls list resolves to this nested class, not to
                /// Debitplacnt1JSon.BadDebtAmtDtlsJson, which has the same shape.
                /// </summary>
                public class BadDebtAmtDtlsJson
                {
                    /// <summary>
                    /// PAN
                    /// </summary>
                    public string PAN { get; set; }

                    /// <summary>
                    /// Aadhaar
                    /// </summary>
                    public string Aadhaar { get; set; }

                    /// <summary>
                    /// Aadhaar is optional beside PAN; a null or empty value drops the key instead
                    /// of serializing null. PAN has no such method and is always written.
                    /// </summary>
                    public bool ShouldSerializeAadhaar()
                    {
                        if (string.IsNullOrEmpty(Aadhaar))
                            return false;
                        else
                            return true;
                    }


                    public long Amount { get; set; }

                }


            }



            /// <summary>
            /// Interest for bank, non bank related 
            /// </summary>
            public class Interestexpdrtdtls1JSon
            {

                /// <summary>
                /// Non resident other company
                /// </summary>
                public long NonResOtherCompany { get; set; }

                /// <summary>
                /// Others
                /// </summary>
                public long Others { get; set; }

                /// <summary>
                /// Interest expenditure
                /// </summary>
                public long InterestExpdr { get; set; }

            }



            /// <summary>
            /// Tax, Provision and Appropriation
            /// </summary>
            public class Taxprovappr1JSon
            {
                /// <summary>
                /// Provision for current year tax
                /// </summary>
                public long ProvForCurrTax { get; set; }
                /// <summary>
                /// Provision for deferred tax/income tax or charge
                /// </summary>
                public long ProvDefTax { get; set; }
                /// <summary>
                /// Profit after tax
                /// </summary>
                public long ProfitAfterTax { get; set; }
                /// <summary>
                /// Balance brought forward from previous year
                /// </summary>
                public long BalBFPrevYr { get; set; }
                /// <summary>
                /// Amount available for appropriation
                /// </summary>
                public long AmtAvlAppr { get; set; }
                /// <summary>
                /// A null Appropriations group is omitted; the long fields around it are always
                /// written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Appropriations1JSon Appropriations { get; set; }
                /// <summary>
                /// Balance transferred to partners capital account
                /// </summary>
                public long PartnerAccBalTrf { get; set; }

            }



            /// <summary>
            /// The a–e lines feed the f total, but the total is stored as given and not computed in
            /// this class.
            /// </summary>
            public class Appropriations1JSon
            {

                /// <summary>
                /// a. Add: transferred to reserves
                /// </summary>
                public long TrfToReserves { get; set; }

                /// <summary>
                /// b. Add: proposed dividend
                /// </summary>
                public long ProposedDividend { get; set; }

                /// <summary>
                /// c. Add: Tax on dividend
                /// </summary>
                public long TaxOnDividend { get; set; }

                /// <summary>
                /// d. Add: Appropriation towards CSR activity
                /// </summary>
                public long AppropriationsCSR { get; set; }

                /// <summary>
                /// e. Add: Any other appropciations
                /// </summary>
                public long AnyOtherAppr { get; set; }

                /// <summary>
                /// f. Total appropriations
                /// </summary>
                public long TotAppropriations { get; set; }
            }



            /// <summary>
            /// Both sections are omitted when null; TotalComprIncome is always written.
            /// </summary>
            public class OtherComprnsvIncJSon
            {
                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ItemsNotReclsfdPnLJSon ItemsNotReclsfdPnL { get; set; }

                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ItemsReclsfdPnLJSon ItemsReclsfdPnL { get; set; }

                /// <summary>
                /// Always written, as 0 when unset, and not computed from the two sections.
                /// </summary>
                public long TotalComprIncome { get; set; }

            }

            public class ItemsNotReclsfdPnLJSon
            {

                public long ChangesInSurplus { get; set; }

                public long ReMesDefinedBenftPlans { get; set; }

                public long EquityOCI { get; set; }

                public long FairValFVTPl { get; set; }

                public long ShareOfOtherComprInc { get; set; }

                public long OthersTotal { get; set; }

                public long IncomeTaxNotPnL { get; set; }

                public long TotalNotPnL { get; set; }

                /// <summary>
                /// Omitted when null. The element type is the OtherIncDtlsJson nested in this class
                /// (OthersDesc and OthersAmount).
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }




                /// <summary>
                /// Same JSON shape as Othincome1JSon.OtherIncDtlsJson, but it is a separate type.
                /// </summary>
                public class OtherIncDtlsJson
                {

                    public string OthersDesc { get; set; }

                    public long OthersAmount { get; set; }

                }

            }


            public class ItemsReclsfdPnLJSon
            {

                public long ExchangeDiff { get; set; }

                public long DebtsOCI { get; set; }

                public long EffecPortionGainnLoss { get; set; }

                public long ShareOCI { get; set; }

                /// <summary>
                /// Omitted when null. This element type uses NatureOfIncome and Amount, so it
                /// serializes with different keys from the non-reclassified list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }

                public long OthersTotal { get; set; }

                public long IncomeTaxReclsPnL { get; set; }

                public long TotalPnL { get; set; }







                /// <summary>
                /// These keys differ from the sibling OtherIncDtlsJson classes; renaming a property
                /// changes the JSON key.
                /// </summary>
                public class OtherIncDtlsJson
                {

                    public string NatureOfIncome { get; set; }

                    public long Amount { get; set; }

                }



            }




            /// <summary>
            /// Nested groups here have no NullValueHandling attribute except MethodOfValClgStk, so
            /// the other unset groups are written as null.
            /// </summary>
            public class PARTA_OIJSon
            {

                /// <summary>
                /// Method of accounting regularly employ by the assesee
                /// </summary>
                public string MethodOfAcct { get; set; }

                /// <summary>
                /// Method of accounting changed from precedind year?
                /// </summary>
                public string ChangeInAcctMethFlg { get; set; }

                /// <summary>
                /// Profit deviatiion due to changes in accounting methods(explanation provided by extra notes to ITR)
                /// </summary>
                public long ProfDeviatDueAcctMeth { get; set; }

                /// <summary>
                /// Declared profit/income/loss as per sec 145(2)
                /// </summary>
                public long DecProOrIncLossUs145_2 { get; set; }

                /// <summary>
                /// Only this group is omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public MethodOfValClgStkJSon MethodOfValClgStk { get; set; }

                /// <summary>
                /// No NullValueHandling attribute, so a null value is written as null.
                /// </summary>
                public NoCredToPLAmtJSon NoCredToPLAmt { get; set; }

                /// <summary>
                ///  Amount disallowed us 36
                /// </summary>
                public AmtDisallUs36JSo AmtDisallUs36 { get; set; }

                /// <summary>
                /// Amount disallowed us 37
                /// </summary>
                public AmtDisallUs37JSon AmtDisallUs37 { get; set; }

                /// <summary>
                /// Amount disallowed us 40
                /// </summary>
                public AmtDisallUs40JSon AmtDisallUs40 { get; set; }

                /// <summary>
                /// Amount disallowed us 40A
                /// </summary>
                public AmtDisallUs40AJSon AmtDisallUs40A { get; set; }

                /// <summary>
                /// Amount disallowed us 43B - paid till due date of furnishing of ROI
                /// </summary>
                public AmtDisallUs43BPyNowAllJSon AmtDisallUs43BPyNowAll { get; set; }

                /// <summary>
                /// Amount disallowed 43B
                /// </summary>
                public AmtDisall43BJSon AmtDisall43B { get; set; }

                /// <summary>
                /// Amount of Excise/Customs/VAT outstanding for more than 6 months
                /// </summary>
                public AmtExciseCustomsVATOutstandingJSon AmtExciseCustomsVATOutstanding { get; set; }




                /// <summary>
                /// Amount of deemed profit us 33ABA
                /// </summary>
                public long DeemedProfUs33ABs { get; set; }

                /// <summary>
                /// Amount of deemed profit us 33AB
                /// </summary>
                public long DeemedProfUs33AB { get; set; }

                /// <summary>
                /// Amount of deemed profit us 33ABA
                /// </summary>
                public long DeemedProfUs33ABA { get; set; }

                /// <summary>
                /// Amount of deemed profit us 33AC
                /// </summary>
                public long DeemedProfUs33AC { get; set; }

                /// <summary>
                /// Amount of profition respect of which profits based on deemed profit earned are taxable
                /// </summary>
                public long ProfTaxAmtUs41 { get; set; }

                /// <summary>
                /// Lias of a p/yr now allowed as deduction in any p/yr and prior p/y item credited to P/L
                /// </summary>
                public long PriorAmtIncCrDrPL { get; set; }


                /// <summary>
                /// Amount of expenditure disallowed us 14A
                /// </summary>
                public long AmountOfExpDisAllwUs14A { get; set; }

                /// <summary>
                /// Plain string with no ShouldSerialize method, so an unset value is written as
                /// null.
                /// </summary>
                public string ScheduleTPSAFlg { get; set; }
            }


            public class MethodOfValClgStkJSon
            {

                /// <summary>
                /// Valuation of raw metterial
                /// </summary>
                public string ValRawMaterial { get; set; }


                /// <summary>
                /// Valuation of Finished goods
                /// </summary>
                public string ValFinishedGoods { get; set; }


                /// <summary>
                /// Change in the method of valuation
                /// </summary>
                public string ChngStockValMetFlg { get; set; }

                /// <summary>
                /// Effect on profit
                /// </summary>
                public long EffectOnPL { get; set; }

                /// <summary>
                /// Declared profit/income/loss as per sec 145A
                /// </summary>
                public long DecProOrIncLossUs145_A { get; set; }
            }




            public partial class NoCredToPLAmtJSon
            {

                /// <summary>
                /// Always written, as 0 when unset, like the other members of this class.
                /// </summary>
                public long Section28Items { get; set; }

                public long ProformaCreditsDue { get; set; }

                public long PrevYrEscalClaim { get; set; }

                public long OthItemInc { get; set; }

            }












        }
    }
}
