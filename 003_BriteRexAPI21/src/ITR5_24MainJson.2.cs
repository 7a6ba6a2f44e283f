/*
 * Declares nested data classes that Newtonsoft.Json writes to and reads from a JSON document.
 * Under default serializer settings each property becomes a key with the same name, and each
 * nested object matches a nested class. The classes only hold values: no total, net or other
 * derived figure is worked out here, so code that fills them must set every Tot*, Total and
 * similar field itself. Output is trimmed in two ways. Properties marked NullValueHandling.Ignore
 * are dropped when null, and ShouldSerialize methods, which Newtonsoft.Json finds by name, drop
 * null or empty strings and a zero PinCode.
 */
using Newtonsoft.Json;
using System.Collections.Generic;
using System.ComponentModel;

namespace BriteRex.API21
{
    public partial class ITR5_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class PARTA_BSJson
                {
                    public partial class FundApplyJson
                    {
                        public partial class CurrAssetLoanAdvJson
                        {
                            public partial class CurrAssetJson
                            {
                                public partial class InventoriesJson
                                {
                                    /// <summary>
                                    /// The chain of partial classes down to InventoriesJson lets
                                    /// this declaration add TotInventries to that class. It is a
                                    /// plain long that nothing here fills, so it is written as 0
                                    /// when left unset.
                                    /// </summary>
                                    public long TotInventries { get; set; }                                  
                                }

                            }
                        }
                        /// <summary>
                        /// Groups two investment branches. TotInvestments is stored, not summed
                        /// from LongTermInv and ShortTermInv, so a caller that changes either
                        /// branch must update it too.
                        /// </summary>
                        public class InvestmentsJson
                        {
                            /// <summary>
                            /// Neither child object has a NullValueHandling attribute, so under
                            /// default settings an unset branch is written as a JSON null instead
                            /// of being left out.
                            /// </summary>
                            public LongTermInvJson LongTermInv { get; set; }
                            public ShortTermInvJson ShortTermInv { get; set; }

                            public long TotInvestments { get; set; }                           
                            /// <summary>
                            /// ShortTermInvJson and LongTermInvJson each declare their own nested
                            /// EquityInstrumentsJson. The two types have the same members but are
                            /// distinct, so an instance of one cannot be assigned to the other's
                            /// EquityInstruments property without copying its fields.
                            /// </summary>
                            public class ShortTermInvJson
                            {

                                public EquityInstrumentsJson EquityInstruments { get; set; }
                                public long PreferenceShares { get; set; }

                                public long GovtOrTrustSecurities { get; set; }

                                public long DebenturesOrBonds { get; set; }

                                public long MutualFunds { get; set; }

                                public long Others { get; set; }

                                /// <summary>
                                /// Like every total in these classes, TotShortTermInv is separate
                                /// storage. Nothing checks it against EquityInstruments.Total plus
                                /// the other amounts.
                                /// </summary>
                                public long TotShortTermInv { get; set; }

                                public class EquityInstrumentsJson
                                {

                                    public long ListedEquities { get; set; }

                                    public long UnListedEquities { get; set; }

                                    /// <summary>
                                    /// Total is stored on its own. For example, after setting
                                    /// ListedEquities to 300 and UnListedEquities to 200, Total
                                    /// stays 0 unless the caller writes 500 into it.
                                    /// </summary>
                                    public long Total { get; set; }


                                }

                            }

                            public class LongTermInvJson
                            {
                                /// <summary>
                                /// Apart from the name of its total, this class differs from
                                /// ShortTermInvJson only by this InvInProperty field. Both list the
                                /// other keys in the same order.
                                /// </summary>
                                public long InvInProperty { get; set; }

                                public EquityInstrumentsJson EquityInstruments { get; set; }
                                public long PreferenceShares { get; set; }

                                public long GovtOrTrustSecurities { get; set; }

                                public long DebenturesOrBonds { get; set; }

                                public long MutualFunds { get; set; }

                                public long Others { get; set; }

                                public long TotLongTermInv { get; set; }

                                public class EquityInstrumentsJson
                                {
                                    public long ListedEquities { get; set; }

                                    public long UnListedEquities { get; set; }

                                    public long Total { get; set; }
                                }
                            }
                        }

                        /// <summary>
                        /// Each of the five amounts is an independent long. NetBlock and
                        /// TotFixedAsset are not computed from GrossBlock, Depreciation or
                        /// CapWrkProg, so leaving them unset emits 0 whatever the other fields
                        /// hold.
                        /// </summary>
                        public class FixedAssetJson
                        {

                            public long GrossBlock { get; set; }

                            public long Depreciation { get; set; }

                            public long NetBlock { get; set; }
                            public long CapWrkProg { get; set; }

                            public long TotFixedAsset { get; set; }
                        }

                    }



                }
                /// <summary>
                /// OpeningInventory and ClosingStock hold objects and have no NullValueHandling
                /// attribute. Leaving either null writes a JSON null under default settings rather
                /// than omitting the key.
                /// </summary>
                public class ManufacturingAccountJson
                {
                    public OpeningInventoryJson OpeningInventory { get; set; }

                    public ClosingStockJson ClosingStock { get; set; }
                    /// <summary>
                    /// CostOfGoodsPrdcd sits beside the two nested objects. It is not derived from
                    /// them and must be set directly.
                    /// </summary>
                    public long CostOfGoodsPrdcd { get; set; }
                    public class ClosingStockJson
                    {
                        public long ClsngStckRawMaterial { get; set; }
                        public long ClsngStckWrkInPrgrs { get; set; }
                        /// <summary>
                        /// ClsngStckTotal is stored, not summed from the raw-material and
                        /// work-in-progress amounts above it.
                        /// </summary>
                        public long ClsngStckTotal { get; set; }
                    }
                    /// <summary>
                    /// Despite its name, this class holds more than opening stock: it also carries
                    /// purchases, wage, expense and factory overhead amounts. TotalFactoryOverheads
                    /// and TotalDebtsManfctrngAcc are stored like the rest and must be kept in step
                    /// by whoever fills the other fields.
                    /// </summary>
                    public class OpeningInventoryJson
                    {
                        public long OpngStckRawMat { get; set; }
                        public long OpngStckWrkinPrgrs { get; set; }
                        public long OpngInvntryTotal { get; set; }
                        public long Purchases { get; set; }
                        public long DirectWages { get; set; }
                        public long DirectExpenses { get; set; }
                        public long CarriageInward { get; set; }
                        public long PowerAndFuel { get; set; }
                        public long OthDirectExpenses { get; set; }
                        public long IndirectWages { get; set; }
                        public long FactoryRentAndRates { get; set; }
                        public long FactoryInsurance { get; set; }
                        public long FactoryFuelAndPower { get; set; }
                        public long FactoryGeneralExpenses { get; set; }
                        public long DeprctnOfFactoryMachinery { get; set; }
                        public long TotalFactoryOverheads { get; set; }
                        public long TotalDebtsManfctrngAcc { get; set; }
                    }
                }
                /// <summary>
                /// Mixes plain amounts with two optional lists and two nested tax objects. Only the
                /// lists carry NullValueHandling.Ignore, so ExciseCustomsVAT and DutyTaxPay are
                /// written as null when unset.
                /// </summary>
                public class TradingAccountJson
                {
                    public long SaleOfGoods { get; set; }
                    public long SaleOfServices { get; set; }
                    /// <summary>
                    /// A null list is left out of the output, but an empty list is still written as
                    /// []. A caller that wants the key absent must leave the list null rather than
                    /// clear it.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }
                    public long OperatingRevenueTotal { get; set; }
                    public long SalesGrossReceiptsTotal { get; set; }
                    public long GrossRcptFromProfession { get; set; }
                    /// <summary>
                    /// ExciseCustomsVAT here uses the receive-side type, while DutyTaxPay wraps the
                    /// payable-side type. The payable type also has CustomDuty, CounterVailDuty and
                    /// SplAddDuty, so the two objects do not share one shape.
                    /// </summary>
                    public ExciseCustomsVATReceiveJson ExciseCustomsVAT { get; set; }
                    public long TotRevenueFrmOperations { get; set; }
                    public long ClsngStckOfFinishedStcks { get; set; }
                    /// <summary>
                    /// Property names double as JSON keys under default settings, so renaming a
                    /// property such as TardingAccTotCred changes the key in the produced document.
                    /// </summary>
                    public long TardingAccTotCred { get; set; }
                    public long OpngStckOfFinishedStcks { get; set; }
                    public long Purchases { get; set; }
                    public long DirectExpenses { get; set; }
                    public long CarriageInward { get; set; }
                    public long PowerAndFuel { get; set; }
                    /// <summary>
                    /// Follows the same null rule as OtherOperatingRevenueDtls. DirectExpensesTotal
                    /// below is stored on its own, not summed from these items.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }
                    public long DirectExpensesTotal { get; set; }
                    public DutyTaxPayJson DutyTaxPay { get; set; }
                    public long GoodsCostPrdcdFrmMA { get; set; }
                    public long GrossProfitFrmBusProf { get; set; }
                    public long IntradayTradingTurnOver { get; set; }
                    public long IntradayTradingIncome { get; set; }
                    /// <summary>
                    /// Exists only to nest the payable-side object one level deeper under the
                    /// DutyTaxPay key.
                    /// </summary>
                    public class DutyTaxPayJson
                    {
                        public ExciseCustomsVATPayableJson ExciseCustomsVAT { get; set; }
                    }
                    /// <summary>
                    /// NatureOfDirectExpense has no ShouldSerialize method, so a null value is
                    /// written as a JSON null rather than dropped.
                    /// </summary>
                    public class OtherDirectExpensesJson
                    {
                        public string NatureOfDirectExpense { get; set; }
                        public long Amount { get; set; }
                    }
                    public class ExciseCustomsVATPayableJson
                    {
                        public long CustomDuty { get; set; }
                        public long CounterVailDuty { get; set; }
                        public long SplAddDuty { get; set; }
                        public long UnionExciseDuty { get; set; }
                        public long ServiceTax { get; set; }
                        public long VATorSaleTax { get; set; }
                        public long CentralGoodServiceTax { get; set; }
                        public long StateGoodServiceTax { get; set; }
                        public long IntegratedGoodServiceTax { get; set; }
                        public long UnionTerrGoodServiceTax { get; set; }
                        public long OthDutyTaxCess { get; set; }
                        /// <summary>
                        /// TotExciseCustomsVAT is stored, not added up from the duty and tax fields
                        /// above.
                        /// </summary>
                        public long TotExciseCustomsVAT { get; set; }
                    }
                    public class ExciseCustomsVATReceiveJson
                    {
                        public long UnionExciseDuty { get; set; }
                        public long ServiceTax { get; set; }
                        public long VATorSaleTax { get; set; }
                        public long CentralGoodServiceTax { get; set; }
                        public long StateGoodServiceTax { get; set; }
                        public long IntegratedGoodServiceTax { get; set; }
                        public long UnionTerrGoodServiceTax { get; set; }
                        public long OthDutyTaxCess { get; set; }
                        /// <summary>
                        /// As in the payable type, this total is independent of the individual
                        /// amounts.
                        /// </summary>
                        public long TotExciseCustomsVAT { get; set; }
                    }
                    /// <summary>
                    /// Each item pairs a name with an amount. OperatingRevenueTotal on the parent
                    /// is not computed from these items.
                    /// </summary>
                    public class OtherOperatingRevenueDtlsJson
                    {
                        public string OperatingRevenueName { get; set; }
                        public long OperatingRevenueAmt { get; set; }
                    }
                }
                public partial class PARTA_PLJson
                {
                    /// <summary>
                    /// CreditsToPL and DebitsToPL have no NullValueHandling attribute, so either
                    /// one left null is written as a JSON null.
                    /// </summary>
                    public CreditsToPLJson CreditsToPL { get; set; }
                    public DebitsToPLJson DebitsToPL { get; set; }
                    /// <summary>
                    /// The four lists in this class are the only members dropped when null. An
                    /// empty list still appears as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44ADJSon> NatOfBus44AD { get; set; }
                    /// <summary>
                    /// PersumptiveInc44AD and PersumptiveInc44ADA are object properties with no
                    /// attribute, so they are emitted as null when unset, unlike the lists beside
                    /// them.
                    /// </summary>
                    public PersumptiveInc44ADJson PersumptiveInc44AD { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44ADAJSon> NatOfBus44ADA { get; set; }
                    public PersumptiveInc44ADAJson PersumptiveInc44ADA { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44AEJson> NatOfBus44AE { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<GoodsDtlsUs44AEJson> GoodsDtlsUs44AE { get; set; }
                    /// <summary>
                    /// These totals and amounts are stored values. None is derived from
                    /// GoodsDtlsUs44AE, even where an item carries HoldingPeriod or
                    /// PresumptiveIncome.
                    /// </summary>
                    public long TotalNumOfMonths { get; set; }
                    public long TotalPrsumptvIncUs44EGoods { get; set; }
                    public long TotalPrsumptvIncGCUs44E { get; set; }
                    public long SalRemrtnToPartnerFirm { get; set; }
                    public long TotalPrsumptvIncUs44E { get; set; }
                    public NoBooksOfAccPLJson NoBooksOfAccPL { get; set; }
                    public long TurnverFrmSpecActivity { get; set; }
                    public long GrossProfit { get; set; }
                    public long Expenditure { get; set; }
                    public long NetIncomeFrmSpecActivity { get; set; }
                    /// <summary>
                    /// Holds two parallel groups of six amounts, the second marked by the Prf
                    /// suffix, plus TotBusinessProfession. No field is computed from another.
                    /// </summary>
                    public class NoBooksOfAccPLJson
                    {
                        public long GrossReceipt { get; set; }
                        public long GrsRcptAccPayeeOrBankMode { get; set; }
                        public long GrsRcptOtherMode { get; set; }
                        public long GrossProfit { get; set; }
                        public long Expenses { get; set; }
                        public long NetProfit { get; set; }
                        public long GrossReceiptPrf { get; set; }
                        public long GrsRcptAccPayeeOrBankModePrf { get; set; }
                        public long GrsRcptOtherModePrf { get; set; }
                        public long GrossProfitPrf { get; set; }
                        public long ExpensesPrf { get; set; }
                        public long NetProfitPrf { get; set; }
                        public long TotBusinessProfession { get; set; }
                    }
                    /// <summary>
                    /// The two string fields have no ShouldSerialize method and are written as null
                    /// when unset. OwnedLeasedHiredFlag is a free string whose value is not checked
                    /// here.
                    /// </summary>
                    public class GoodsDtlsUs44AEJson
                    {
                        public string RegNumberGoodsCarriage { get; set; }
                        public string OwnedLeasedHiredFlag { get; set; }
                        public long TonnageCapacity { get; set; }
                        public long HoldingPeriod { get; set; }
                        public long PresumptiveIncome { get; set; }
                    }
                    /// <summary>
                    /// Only Description is written conditionally. NameOfBusiness and CodeAE are
                    /// always emitted, as null when unset under default settings.
                    /// </summary>
                    public class NatOfBus44AEJson
                    {
                        public string NameOfBusiness { get; set; }
                        public string CodeAE { get; set; }
                        public string Description { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json calls this method, found by the ShouldSerialize prefix
                        /// plus the exact property name, before writing Description. Returning
                        /// false for null or "" leaves the key out, while a string of spaces is not
                        /// empty and is still written. Renaming the property without renaming the
                        /// method breaks the pairing silently.
                        /// </summary>
                        public bool ShouldSerializeDescription()
                        {
                            if (string.IsNullOrEmpty(Description))
                                return false;
                            return true;
                        }
                    }
                    /// <summary>
                    /// Unlike the 44AD and 44AE classes, this one also drops a blank
                    /// NameOfBusiness. CodeADA has no such check and is always written.
                    /// </summary>
                    public class NatOfBus44ADAJSon
                    {
                        public string NameOfBusiness { get; set; }
                        /// <summary>
                        /// Works like ShouldSerializeDescription. A null or empty NameOfBusiness is
                        /// left out of the JSON.
                        /// </summary>
                        public bool ShouldSerializeNameOfBusiness()
                        {
                            if (string.IsNullOrEmpty(NameOfBusiness))
                                return false;
                            return true;
                        }
                        public string CodeADA { get; set; }
                        public string Description { get; set; }
                        public bool ShouldSerializeDescription()
                        {
                            if (string.IsNullOrEmpty(Description))
                                return false;
                            return true;
                        }
                    }
                    /// <summary>
                    /// Has the same shape as NatOfBus44AEJson, with CodeAD in place of CodeAE. Only
                    /// Description is suppressed when blank.
                    /// </summary>
                    public class NatOfBus44ADJSon
                    {
                        public string NameOfBusiness { get; set; }
                        public string CodeAD { get; set; }
                        public string Description { get; set; }
                        public bool ShouldSerializeDescription()
                        {
                            if (string.IsNullOrEmpty(Description))
                                return false;
                            return true;
                        }
                    }
                    /// <summary>
                    /// TotPersumptiveInc44ADA is stored alongside the receipt amounts, and no
                    /// relation between them is enforced here.
                    /// </summary>
                    public class PersumptiveInc44ADAJson
                    {
                        public long GrsReceipt { get; set; }
                        public long GrsTrnOverBank44ADA { get; set; }
                        public long GrsTotalTrnOverInCash44ADA { get; set; }
                        public long GrsTrnOverAnyOthMode44ADA { get; set; }
                        public long TotPersumptiveInc44ADA { get; set; }
                    }
                    /// <summary>
                    /// PersumptiveInc44AD6Per and PersumptiveInc44AD8Per sit beside
                    /// TotPersumptiveInc44AD as independent values. Setting one does not change the
                    /// others.
                    /// </summary>
                    public class PersumptiveInc44ADJson
                    {
                        public long GrsTrnOverOrReceipt { get; set; }
                        public long GrsTrnOverBank { get; set; }
                        public long GrsTotalTrnOverInCash { get; set; }
                        public long GrsTrnOverAnyOthMode { get; set; }
                        public long TotPersumptiveInc44AD { get; set; }
                        public long PersumptiveInc44AD6Per { get; set; }
                        public long PersumptiveInc44AD8Per { get; set; }
                    }
                    /// <summary>
                    /// Neither DebitPlAcnt nor TaxProvAppr is marked to be ignored when null, so
                    /// both keys always appear in the output.
                    /// </summary>
                    public class DebitsToPLJson
                    {
                        public DebitPlAcntJson DebitPlAcnt { get; set; }
                        public TaxProvApprJson TaxProvAppr { get; set; }
                        /// <summary>
                        /// PartnerAccBalTrf is declared after the nested AppropriationsJson class
                        /// but is still a member of TaxProvApprJson, not of AppropriationsJson.
                        /// </summary>
                        public class TaxProvApprJson
                        {
                            public long ProvForCurrTax { get; set; }
                            public long ProvDefTax { get; set; }
                            public long ProfitAfterTax { get; set; }
                            public long BalBFPrevYr { get; set; }
                            public long AmtAvlAppr { get; set; }
                            /// <summary>
                            /// AppropriationsJson has a single member, so this nests one amount
                            /// under its own Appropriations key.
                            /// </summary>
                            public AppropriationsJson Appropriations { get; set; }
                            public class AppropriationsJson
                            {
                                public long TrfToReserves { get; set; }
                            }
                            public long PartnerAccBalTrf { get; set; }
                        }
                        /// <summary>
                        /// Only OtherExpensesDtls, BadDebtDtls and InterestExpdrtDtls are dropped
                        /// when null. EmployeeComp, Insurances, CommissionExpdrDtls, RoyalityDtls,
                        /// ProfessionalConstDtls and RatesTaxesPays are written as null when unset.
                        /// </summary>
                        public class DebitPlAcntJson
                        {
                            public long Freight { get; set; }
                            public long ConsumptionOfStores { get; set; }
                            public long PowerFuel { get; set; }
                            public long RentExpdr { get; set; }
                            public long RepairsBldg { get; set; }
                            public long RepairMach { get; set; }
                            public EmployeeCompJson EmployeeComp { get; set; }
                            public InsurancesJson Insurances { get; set; }
                            public long StaffWelfareExp { get; set; }
                            public long Entertainment { get; set; }
                            public long Hospitality { get; set; }
                            public long Conference { get; set; }
                            public long SalePromoExp { get; set; }
                            public long Advertisement { get; set; }
                            public CommissionExpdrDtlsJson CommissionExpdrDtls { get; set; }
                            public RoyalityDtlsJson RoyalityDtls { get; set; }
                            public ProfessionalConstDtlsJson ProfessionalConstDtls { get; set; }
                            public long HotelBoardLodge { get; set; }
                            public long TravelExp { get; set; }
                            public long ForeignTravelExp { get; set; }
                            public long ConveyanceExp { get; set; }
                            public long TelephoneExp { get; set; }
                            public long GuestHouseExp { get; set; }
                            public long ClubExp { get; set; }
                            public long FestivalCelebExp { get; set; }
                            public long Scholarship { get; set; }
                            public long Gift { get; set; }
                            public long Donation { get; set; }
                            public RatesTaxesPaysJson RatesTaxesPays { get; set; }
                            public long AuditFee { get; set; }
                            public long SalRemuneration { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                            /// <summary>
                            /// OtherExpenses is a separate long and is not the sum of the
                            /// OtherExpensesDtls list above it.
                            /// </summary>
                            public long OtherExpenses { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public BadDebtDtlsJson BadDebtDtls { get; set; }
                            public long ProvForBadDoubtDebt { get; set; }
                            public long OthProvisionsExpdr { get; set; }
                            /// <summary>
                            /// PBIDTA and PBT are stored like every other amount here. The class
                            /// does not derive them from the expense fields.
                            /// </summary>
                            public long PBIDTA { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public InterestExpdrtDtlsJson InterestExpdrtDtls { get; set; }
                            public long DepreciationAmort { get; set; }
                            public long PBT { get; set; }
                            /// <summary>
                            /// InterestExpdr is stored beside the four parts and is not computed
                            /// from them.
                            /// </summary>
                            public class InterestExpdrtDtlsJson
                            {
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                public long ResPartners { get; set; }
                                public long ResOthers { get; set; }
                                public long InterestExpdr { get; set; }
                            }
                            /// <summary>
                            /// Each list has its own stored total, and BadDebt is a further
                            /// independent value. Nulling a list drops that list's key but leaves
                            /// its total field in the output.
                            /// </summary>
                            public class BadDebtDtlsJson
                            {
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<BadDebtAmtDtlsJSon> BadDebtAmtDtls { get; set; }
                                public long BadDebtAmtDtlsTotal { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersPANNotAvlblDtlJSon> OthersPANNotAvlblDtl { get; set; }
                                public long OthersPANNotAvlblDtlTotal { get; set; }
                                public long OthersAmtLt1Lakh { get; set; }
                                public long BadDebt { get; set; }
                                /// <summary>
                                /// PAN and Aadhaar are suppressed independently, so an item may
                                /// carry both, one or neither of these keys. Amount is always
                                /// written.
                                /// </summary>
                                public class BadDebtAmtDtlsJSon
                                {
                                    public string PAN { get; set; }
                                    /// <summary>
                                    /// Returns false for null or "", so a missing PAN produces no
                                    /// key rather than an empty string.
                                    /// </summary>
                                    public bool ShouldSerializePAN()
                                    {
                                        if (string.IsNullOrEmpty(PAN))
                                            return false;
                                        return true;
                                    }
                                    public string Aadhaar { get; set; }
                                    public bool ShouldSerializeAadhaar()
                                    {
                                        if (string.IsNullOrEmpty(Aadhaar))
                                            return false;
                                        return true;
                                    }
                                    public long Amount { get; set; }
                                }
                                /// <summary>
                                /// Only PremisesBuildingName, RoadStreetPostOffice, PinCode and
                                /// ZipCode are conditional. Name, FlatDoorBlockNumber,
                                /// AreaLocality, TownCityDistrict, StateCode and CountryCode are
                                /// always written, as null when unset.
                                /// </summary>
                                public class OthersPANNotAvlblDtlJSon
                                {
                                    public string Name { get; set; }
                                    public string FlatDoorBlockNumber { get; set; }
                                    public string PremisesBuildingName { get; set; }
                                    public bool ShouldSerializePremisesBuildingName()
                                    {
                                        if (string.IsNullOrEmpty(PremisesBuildingName))
                                            return false;
                                        return true;
                                    }
                                    public string RoadStreetPostOffice { get; set; }
                                    public bool ShouldSerializeRoadStreetPostOffice()
                                    {
                                        if (string.IsNullOrEmpty(RoadStreetPostOffice))
                                            return false;
                                        return true;
                                    }
                                    public string AreaLocality { get; set; }
                                    public string TownCityDistrict { get; set; }
                                    public string StateCode { get; set; }
                                    public string CountryCode { get; set; }
                                    public long PinCode { get; set; }
                                    /// <summary>
                                    /// Unlike the string checks, this one tests a number. Zero,
                                    /// which is also the default when nothing is assigned, leaves
                                    /// PinCode out, and any non-zero value, negative ones included,
                                    /// is written. A real PinCode of 0 therefore can never appear
                                    /// in the output.
                                    /// </summary>
                                    public bool ShouldSerializePinCode()
                                    {
                                        if (PinCode != 0)
                                            return true;
                                        else return false;
                                    }
                                    public string ZipCode { get; set; }
                                    /// <summary>
                                    /// Decided independently of PinCode, so an item may emit both,
                                    /// either one or neither.
                                    /// </summary>
                                    public bool ShouldSerializeZipCode()
                                    {
                                        if (string.IsNullOrEmpty(ZipCode))
                                            return false;
                                        return true;
                                    }
                                    public long Amount { get; set; }
                                }
                            }
                            /// <summary>
                            /// ExpenseNature is always written, as null when unset, because it has
                            /// no ShouldSerialize method.
                            /// </summary>
                            public class OtherExpensesDtlsJson
                            {
                                public string ExpenseNature { get; set; }
                                public long Amount { get; set; }
                            }
                            public class RatesTaxesPaysJson
                            {
                                /// <summary>
                                /// This property's type is not declared among these nested classes.
                                /// The compiler finds ExciseCustomsVATJson through the enclosing
                                /// scopes and namespace.
                                /// </summary>
                                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                            }
                            /// <summary>
                            /// ProfessionalConstDtlsJson, RoyalityDtlsJson and
                            /// CommissionExpdrDtlsJson have identical members but are distinct
                            /// types. Values cannot be assigned across them. In each, Total is
                            /// stored, not summed.
                            /// </summary>
                            public class ProfessionalConstDtlsJson
                            {
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                public long Total { get; set; }
                            }
                            public class RoyalityDtlsJson
                            {
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                public long Total { get; set; }
                            }
                            public class CommissionExpdrDtlsJson
                            {
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                public long Total { get; set; }
                            }
                            /// <summary>
                            /// TotInsurances is independent of the four insurance amounts above it.
                            /// </summary>
                            public class InsurancesJson
                            {
                                public long MedInsur { get; set; }
                                public long LifeInsur { get; set; }
                                public long KeyManInsur { get; set; }
                                public long OthInsur { get; set; }
                                public long TotInsurances { get; set; }
                            }
                            /// <summary>
                            /// AnyCompPaidToNonRes is a string with no ShouldSerialize method, so
                            /// it is written as null when unset. AmtPaidToNonRes is a separate long
                            /// not tied to it.
                            /// </summary>
                            public class EmployeeCompJson
                            {
                                public long SalsWages { get; set; }
                                public long Bonus { get; set; }
                                public long MedExpReimb { get; set; }
                                public long LeaveEncash { get; set; }
                                public long LeaveTravelBenft { get; set; }
                                public long ContToSuperAnnFund { get; set; }
                                public long ContToPF { get; set; }
                                public long ContToGratFund { get; set; }
                                public long ContToOthFund { get; set; }
                                public long OthEmpBenftExpdr { get; set; }
                                /// <summary>
                                /// TotEmployeeComp is stored, not computed from the ten amounts
                                /// before it.
                                /// </summary>
                                public long TotEmployeeComp { get; set; }
                                public string AnyCompPaidToNonRes { get; set; }
                                public long AmtPaidToNonRes { get; set; }
                            }
                        }
                    }
                    public partial class CreditsToPLJson
                    {
                        public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                        /// <summary>
                        /// OthIncome has no NullValueHandling attribute, so a null value emits a
                        /// JSON null under this key.
                        /// </summary>
                        public OthIncomeJson OthIncome { get; set; }
                        /// <summary>
                        /// TotCreditsToPL is stored independently of GrossProfitTrnsfFrmTrdAcc and
                        /// the OthIncome amounts.
                        /// </summary>
                        public long TotCreditsToPL { get; set; }
                        public partial class OthIncomeJson
                        {
                            public long RentInc { get; set; }
                            public long Comissions { get; set; }
                            public long Dividends { get; set; }
                            public long InterestInc { get; set; }
                            public long ProfitOnSaleFixedAsset { get; set; }
                            public long ProfitOnInvChrSTT { get; set; }
                            public long ProfitOnOthInv { get; set; }
                            public long ProfitOnCurrFluct { get; set; }
                            public long ProfitOnCnvInvntryToCapAsst { get; set; }
                            /// <summary>
                            /// Like every amount in these classes, this is a whole-number long. It
                            /// defaults to 0 and is written as 0 when never set.
                            /// </summary>
                            public long ProfitOnAgriIncome { get; set; }
                        }
                    }
                }
            }
        }
    }
}
