/*
 * Declares nested classes whose public properties form a JSON document read and written by
 * Newtonsoft.Json (Json.NET), with default settings using each property name as its JSON key. Data
 * flows one way: the caller fills the object graph, the serializer reads the properties, and
 * nothing here computes a value. Amounts are Int64, so an amount left unset is written as 0. Lists
 * and a few nested objects carry NullValueHandling.Ignore, so a null one leaves out its key. The
 * ShouldSerialize methods drop some strings when null or empty and some numbers when zero.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5U_23MainJson
    {

        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ManufacturingAccountJson
                {
                    public partial class OpeningInventoryJson
                    {
                        /// <summary>
                        /// A key missing on deserialization leaves the property at the Int64
                        /// default of 0, so an absent amount cannot be told apart from an explicit
                        /// 0.
                        /// </summary>
                        public Int64 DirectWages { get; set; }
                        public Int64 DirectExpenses { get; set; }
                        public Int64 CarriageInward { get; set; }
                        public Int64 PowerAndFuel { get; set; }
                        public Int64 OthDirectExpenses { get; set; }
                        public Int64 IndirectWages { get; set; }
                        public Int64 FactoryRentAndRates { get; set; }
                        public Int64 FactoryInsurance { get; set; }
                        public Int64 FactoryFuelAndPower { get; set; }
                        public Int64 FactoryGeneralExpenses { get; set; }
                        public Int64 DeprctnOfFactoryMachinery { get; set; }
                        /// <summary>
                        /// TotalFactoryOverheads is stored, not summed from the factory fields
                        /// above it; whoever fills the object must set it, or it is written as 0.
                        /// </summary>
                        public Int64 TotalFactoryOverheads { get; set; }
                        /// <summary>
                        /// Also a stored value that no code here derives from the other fields.
                        /// </summary>
                        public Int64 TotalDebtsManfctrngAcc { get; set; }
                    }

                }

                /// <summary>
                /// Flat amounts plus two detail lists and two nested tax objects; every total in it
                /// is a plain settable property.
                /// </summary>
                public class TradingAccountJson
                {
                    public Int64 SaleOfGoods { get; set; }
                    public Int64 SaleOfServices { get; set; }
                    /// <summary>
                    /// With NullValueHandling.Ignore, a null list omits the key entirely, while an
                    /// empty list is still written as []. The list order is kept as given.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }

                    /// <summary>
                    /// Not computed from OtherOperatingRevenueDtls; if the list has amounts 100 and
                    /// 50, this stays 0 until the caller sets it to 150.
                    /// </summary>
                    public Int64 OperatingRevenueTotal { get; set; }

                    public Int64 SalesGrossReceiptsTotal { get; set; }

                    public Int64 GrossRcptFromProfession { get; set; }

                    /// <summary>
                    /// This ExciseCustomsVAT uses the receive class, while
                    /// DutyTaxPay.ExciseCustomsVAT uses the payable class: the same JSON key with
                    /// different shapes. It has no NullValueHandling attribute, so unless the
                    /// serializer settings say otherwise a null here is written as null.
                    /// </summary>
                    public ExciseCustomsVATReceiveJson ExciseCustomsVAT { get; set; }

                    public Int64 TotRevenueFrmOperations { get; set; }
                    public Int64 ClsngStckOfFinishedStcks { get; set; }
                    /// <summary>
                    /// Another stored total, filled by the caller like the others.
                    /// </summary>
                    public Int64 TardingAccTotCred { get; set; }
                    public Int64 OpngStckOfFinishedStcks { get; set; }
                    public Int64 Purchases { get; set; }
                    public Int64 DirectExpenses { get; set; }
                    public Int64 CarriageInward { get; set; }
                    public Int64 PowerAndFuel { get; set; }



                    /// <summary>
                    /// Same rule as the other lists: null drops the key, an empty list writes [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }
                    /// <summary>
                    /// Stored separately from the OtherDirectExpenses list and the direct-expense
                    /// amounts; nothing here keeps them in step.
                    /// </summary>
                    public Int64 DirectExpensesTotal { get; set; }
                    /// <summary>
                    /// The extra wrapper gives the JSON path DutyTaxPay.ExciseCustomsVAT rather
                    /// than putting the payable figures directly on the trading account.
                    /// </summary>
                    public DutyTaxPayJson DutyTaxPay { get; set; }
                    public Int64 GoodsCostPrdcdFrmMA { get; set; }
                    public Int64 GrossProfitFrmBusProf { get; set; }
                    public Int64 IntradayTradingTurnOver { get; set; }
                    public Int64 IntradayTradingIncome { get; set; }

                    /// <summary>
                    /// One-property wrapper whose only job is that extra level of nesting in the
                    /// JSON.
                    /// </summary>
                    public class DutyTaxPayJson
                    {
                        public ExciseCustomsVATPayableJson ExciseCustomsVAT { get; set; }
                    }

                    /// <summary>
                    /// Item of OtherDirectExpenses. It has no ShouldSerialize method, so a null
                    /// NatureOfDirectExpense is written as null rather than left out.
                    /// </summary>
                    public class OtherDirectExpensesJson
                    {
                        public String NatureOfDirectExpense { get; set; }
                        public Int64 Amount { get; set; }

                    }
                    /// <summary>
                    /// Has 12 amounts: CustomDuty, CounterVailDuty and SplAddDuty on top of the 9
                    /// in ExciseCustomsVATReceiveJson. The classes share no base type, so an
                    /// instance of one cannot be assigned where the other is expected.
                    /// </summary>
                    public class ExciseCustomsVATPayableJson
                    {
                        public Int64 CustomDuty { get; set; }
                        public Int64 CounterVailDuty { get; set; }
                        public Int64 SplAddDuty { get; set; }
                        public Int64 UnionExciseDuty { get; set; }
                        public Int64 ServiceTax { get; set; }
                        public Int64 VATorSaleTax { get; set; }
                        public Int64 CentralGoodServiceTax { get; set; }
                        public Int64 StateGoodServiceTax { get; set; }
                        public Int64 IntegratedGoodServiceTax { get; set; }
                        public Int64 UnionTerrGoodServiceTax { get; set; }
                        public Int64 OthDutyTaxCess { get; set; }
                        /// <summary>
                        /// Stored like the other totals; it is not the sum of the amounts above.
                        /// </summary>
                        public Int64 TotExciseCustomsVAT { get; set; }

                    }

                    /// <summary>
                    /// Receive-side counterpart with 9 amounts and none of the customs-duty fields
                    /// of the payable class.
                    /// </summary>
                    public class ExciseCustomsVATReceiveJson
                    {
                        public Int64 UnionExciseDuty { get; set; }
                        public Int64 ServiceTax { get; set; }
                        public Int64 VATorSaleTax { get; set; }
                        public Int64 CentralGoodServiceTax { get; set; }
                        public Int64 StateGoodServiceTax { get; set; }
                        public Int64 IntegratedGoodServiceTax { get; set; }
                        public Int64 UnionTerrGoodServiceTax { get; set; }
                        public Int64 OthDutyTaxCess { get; set; }
                        public Int64 TotExciseCustomsVAT { get; set; }

                    }
                    /// <summary>
                    /// Item of OtherOperatingRevenueDtls; no member is optional, so every item
                    /// writes both keys.
                    /// </summary>
                    public class OtherOperatingRevenueDtlsJson
                    {
                        public string OperatingRevenueName { get; set; }
                        public Int64 OperatingRevenueAmt { get; set; }

                    }
                }

                /// <summary>
                /// Profit-and-loss part: credits and debits objects, several NatOfBus lists with
                /// their matching income objects, and loose Int64 totals. Nothing here recomputes
                /// any of them.
                /// </summary>
                public class PARTA_PLJson
                {
                    public CreditsToPLJson CreditsToPL { get; set; }
                    public DebitsToPLJson DebitsToPL { get; set; }
                    /// <summary>
                    /// The three NatOfBus lists each carry NullValueHandling.Ignore, so only the
                    /// ones the caller sets appear in the output.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44ADJSon> NatOfBus44AD { get; set; }
                    /// <summary>
                    /// The Persumptive income objects have no attribute, so a null one is written
                    /// as null under default settings.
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
                    /// TotalNumOfMonths is an ordinary Int64 like the amounts; no range is checked
                    /// here.
                    /// </summary>
                    public Int64 TotalNumOfMonths { get; set; }
                    public Int64 TotalPrsumptvIncUs44EGoods { get; set; }
                    public Int64 TotalPrsumptvIncGCUs44E { get; set; }
                    public Int64 SalRemrtnToPartnerFirm { get; set; }
                    public Int64 TotalPrsumptvIncUs44E { get; set; }
                    /// <summary>
                    /// A null NoBooksOfAccPL is written as null, not omitted, because it has no
                    /// NullValueHandling attribute.
                    /// </summary>
                    public NoBooksOfAccPLJson NoBooksOfAccPL { get; set; }
                    public Int64 TurnverFrmSpecActivity { get; set; }
                    public Int64 GrossProfit { get; set; }
                    public Int64 Expenditure { get; set; }
                    public Int64 NetIncomeFrmSpecActivity { get; set; }

                    /// <summary>
                    /// Two parallel sets of six fields, unsuffixed and with the Prf suffix, plus
                    /// TotBusinessProfession. All are independent stored values, so GrossProfit
                    /// minus Expenses is not checked against NetProfit.
                    /// </summary>
                    public class NoBooksOfAccPLJson
                    {
                        public Int64 GrossReceipt { get; set; }
                        public Int64 GrsRcptAccPayeeOrBankMode { get; set; }
                        public Int64 GrsRcptOtherMode { get; set; }
                        public Int64 GrossProfit { get; set; }
                        public Int64 Expenses { get; set; }
                        public Int64 NetProfit { get; set; }
                        public Int64 GrossReceiptPrf { get; set; }
                        public Int64 GrsRcptAccPayeeOrBankModePrf { get; set; }
                        public Int64 GrsRcptOtherModePrf { get; set; }
                        public Int64 GrossProfitPrf { get; set; }
                        public Int64 ExpensesPrf { get; set; }
                        public Int64 NetProfitPrf { get; set; }
                        public Int64 TotBusinessProfession { get; set; }

                    }


                    /// <summary>
                    /// Item of GoodsDtlsUs44AE. OwnedLeasedHiredFlag is a free string, and nothing
                    /// here limits it to particular values.
                    /// </summary>
                    public class GoodsDtlsUs44AEJson
                    {
                        public String RegNumberGoodsCarriage { get; set; }
                        public String OwnedLeasedHiredFlag { get; set; }
                        public Int64 TonnageCapacity { get; set; }
                        public Int64 HoldingPeriod { get; set; }
                        public Int64 PresumptiveIncome { get; set; }
                    }
                    /// <summary>
                    /// The three NatOfBus classes have the same shape but name their code property
                    /// CodeAE, CodeADA or CodeAD, so each list writes a different JSON key for the
                    /// code.
                    /// </summary>
                    public class NatOfBus44AEJson
                    {
                        public String NameOfBusiness { get; set; }
                        public String CodeAE { get; set; }
                        public String Description { get; set; }

                        /// <summary>
                        /// Json.NET finds ShouldSerialize plus a property name by convention and
                        /// skips that property when it returns false. Description null or "" is
                        /// omitted, while " " is written because IsNullOrEmpty does not treat
                        /// whitespace as empty. This only affects writing; reading still fills
                        /// Description if present.
                        /// </summary>
                        public bool ShouldSerializeDescription()
                        {
                            if (string.IsNullOrEmpty(Description))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// Same shape and optional-Description rule as NatOfBus44AEJson, with CodeADA
                    /// as the code key.
                    /// </summary>
                    public class NatOfBus44ADAJSon
                    {
                        public String NameOfBusiness { get; set; }
                        public String CodeADA { get; set; }
                        public String Description { get; set; }

                        /// <summary>
                        /// Omits Description when null or "", exactly as the 44AE version does.
                        /// </summary>
                        public bool ShouldSerializeDescription()
                        {
                            if (string.IsNullOrEmpty(Description))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// Same shape again, with CodeAD as the code key.
                    /// </summary>
                    public class NatOfBus44ADJSon
                    {
                        public String NameOfBusiness { get; set; }
                        public String CodeAD { get; set; }
                        public String Description { get; set; }

                        /// <summary>
                        /// Identical rule: an empty Description never reaches the JSON.
                        /// </summary>
                        public bool ShouldSerializeDescription()
                        {
                            if (string.IsNullOrEmpty(Description))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// Two stored amounts; TotPersumptiveInc44ADA is not derived from GrsReceipt
                    /// here.
                    /// </summary>
                    public class PersumptiveInc44ADAJson
                    {
                        public Int64 GrsReceipt { get; set; }
                        public Int64 TotPersumptiveInc44ADA { get; set; }
                    }
                    /// <summary>
                    /// All six amounts are set separately by the caller; no property here derives
                    /// one from another.
                    /// </summary>
                    public class PersumptiveInc44ADJson
                    {
                        public Int64 GrsTrnOverOrReceipt { get; set; }
                        public Int64 GrsTrnOverBank { get; set; }
                        public Int64 GrsTrnOverAnyOthMode { get; set; }
                        public Int64 TotPersumptiveInc44AD { get; set; }
                        public Int64 PersumptiveInc44AD6Per { get; set; }
                        public Int64 PersumptiveInc44AD8Per { get; set; }
                    }
                    /// <summary>
                    /// Groups the debit lines of the profit-and-loss account with the tax and
                    /// appropriation block that follows them.
                    /// </summary>
                    public class DebitsToPLJson
                    {
                        public DebitPlAcntJson DebitPlAcnt { get; set; }
                        public TaxProvApprJson TaxProvAppr { get; set; }

                        /// <summary>
                        /// ProfitAfterTax, AmtAvlAppr and PartnerAccBalTrf are stored like every
                        /// other field here, not computed from the provisions or the
                        /// brought-forward balance.
                        /// </summary>
                        public class TaxProvApprJson
                        {
                            public Int64 ProvForCurrTax { get; set; }
                            public Int64 ProvDefTax { get; set; }
                            public Int64 ProfitAfterTax { get; set; }
                            public Int64 BalBFPrevYr { get; set; }
                            public Int64 AmtAvlAppr { get; set; }
                            /// <summary>
                            /// Single-field nested object, so the JSON path is
                            /// Appropriations.TrfToReserves.
                            /// </summary>
                            public AppropriationsJson Appropriations { get; set; }
                            public Int64 PartnerAccBalTrf { get; set; }

                            public class AppropriationsJson
                            {
                                public Int64 TrfToReserves { get; set; }
                            }
                        }

                        /// <summary>
                        /// The largest expense object: flat amounts, several nested breakdowns
                        /// whose classes are declared inside it, and two lists or objects that are
                        /// dropped when null.
                        /// </summary>
                        public class DebitPlAcntJson
                        {
                            public Int64 Freight { get; set; }
                            public Int64 ConsumptionOfStores { get; set; }
                            public Int64 PowerFuel { get; set; }
                            public Int64 RentExpdr { get; set; }
                            public Int64 RepairsBldg { get; set; }
                            public Int64 RepairMach { get; set; }
                            /// <summary>
                            /// EmployeeComp, Insurances and the commission, royalty and
                            /// professional breakdowns have no NullValueHandling attribute, so each
                            /// is written as null when unset under default settings.
                            /// </summary>
                            public EmployeeCompJson EmployeeComp { get; set; }
                            public InsurancesJson Insurances { get; set; }
                            public Int64 StaffWelfareExp { get; set; }
                            public Int64 Entertainment { get; set; }
                            public Int64 Hospitality { get; set; }
                            public Int64 Conference { get; set; }
                            public Int64 SalePromoExp { get; set; }
                            public Int64 Advertisement { get; set; }
                            public CommissionExpdrDtlsJson CommissionExpdrDtls { get; set; }
                            public RoyalityDtlsJson RoyalityDtls { get; set; }
                            public ProfessionalConstDtlsJson ProfessionalConstDtls { get; set; }
                            public Int64 HotelBoardLodge { get; set; }
                            public Int64 TravelExp { get; set; }
                            public Int64 ForeignTravelExp { get; set; }
                            public Int64 ConveyanceExp { get; set; }
                            public Int64 TelephoneExp { get; set; }
                            public Int64 GuestHouseExp { get; set; }
                            public Int64 ClubExp { get; set; }
                            public Int64 FestivalCelebExp { get; set; }
                            public Int64 Scholarship { get; set; }
                            public Int64 Gift { get; set; }
                            public Int64 Donation { get; set; }
                            /// <summary>
                            /// RatesTaxesPaysJson only wraps ExciseCustomsVATJson, giving the path
                            /// RatesTaxesPays.ExciseCustomsVAT.
                            /// </summary>
                            public RatesTaxesPaysJson RatesTaxesPays { get; set; }

                            public Int64 AuditFee { get; set; }
                            public Int64 SalRemuneration { get; set; }
                            /// <summary>
                            /// Null drops the key; an empty list writes [].
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }

                            /// <summary>
                            /// Kept apart from OtherExpensesDtls; the caller has to match it to the
                            /// list amounts if they should agree.
                            /// </summary>
                            public Int64 OtherExpenses { get; set; }
                            
                            /// <summary>
                            /// Unlike the breakdown objects above, a null BadDebtDtls is left out
                            /// of the JSON altogether.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public BadDebtDtlsJson BadDebtDtls { get; set; }

                            public Int64 ProvForBadDoubtDebt { get; set; }
                            public Int64 OthProvisionsExpdr { get; set; }

                            /// <summary>
                            /// PBIDTA and PBT are stored figures; no code here derives them from
                            /// the expense lines.
                            /// </summary>
                            public Int64 PBIDTA { get; set; }

                            /// <summary>
                            /// Dropped when null, like BadDebtDtls.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public InterestExpdrtDtlsJson InterestExpdrtDtls { get; set; }

                            public Int64 DepreciationAmort { get; set; }
                            public Int64 PBT { get; set; }

            /// <summary>
            /// Although it is indented further out, this class sits inside DebitPlAcntJson's
            /// braces, so its full name runs through DebitPlAcntJson. The same holds for every
            /// class down to EmployeeCompJson.
            /// </summary>
            public class InterestExpdrtDtlsJson
                        {
                            public Int64 NonResOtherCompany { get; set; }
                            public Int64 Others { get; set; }
                            public Int64 ResPartners { get; set; }
                            public Int64 ResOthers { get; set; }
                            /// <summary>
                            /// InterestExpdr is stored, not summed from the four parts above.
                            /// </summary>
                            public Int64 InterestExpdr { get; set; }
                        }
                        /// <summary>
                        /// Two lists, each paired with a stored total. The list totals are not
                        /// computed from their items, and BadDebt is not computed from the totals.
                        /// </summary>
                        public class BadDebtDtlsJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<BadDebtAmtDtlsJSon> BadDebtAmtDtls { get; set; }

                            public Int64 BadDebtAmtDtlsTotal { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OthersPANNotAvlblDtlJSon> OthersPANNotAvlblDtl { get; set; }
                            public Int64 OthersPANNotAvlblDtlTotal { get; set; }
                            public Int64 OthersAmtLt1Lakh { get; set; }
                            public Int64 BadDebt { get; set; }
                            /// <summary>
                            /// Item of BadDebtAmtDtls. PAN has no ShouldSerialize method and is
                            /// written even when null, while Aadhaar is dropped when null or empty.
                            /// </summary>
                            public class BadDebtAmtDtlsJSon
                            {
                                public string PAN { get; set; }
                                public string Aadhaar { get; set; }
                                /// <summary>
                                /// Returns false for null or "", so Json.NET leaves the Aadhaar key
                                /// out of this item.
                                /// </summary>
                                public bool ShouldSerializeAadhaar()
                                {
                                    if (string.IsNullOrEmpty(Aadhaar))
                                        return false;
                                    else
                                        return true;
                                }
                                public Int64 Amount { get; set; }
                            }
                            /// <summary>
                            /// Item of OthersPANNotAvlblDtl: a name, address fields and an amount.
                            /// PremisesBuildingName, RoadStreetPostOffice, PinCode and ZipCode are
                            /// optional, and the other strings are written even when null.
                            /// </summary>
                            public class OthersPANNotAvlblDtlJSon
                            {


                                public String Name { get; set; }
                                public string FlatDoorBlockNumber { get; set; }
                                public string PremisesBuildingName { get; set; }
                                /// <summary>
                                /// Drops PremisesBuildingName when null or ""; a value of only
                                /// spaces is still written.
                                /// </summary>
                                public bool ShouldSerializePremisesBuildingName()
                                {
                                    if (string.IsNullOrEmpty(PremisesBuildingName))
                                        return false;
                                    else
                                        return true;
                                }
                                public string RoadStreetPostOffice { get; set; }
                                /// <summary>
                                /// Same null-or-empty rule for RoadStreetPostOffice.
                                /// </summary>
                                public bool ShouldSerializeRoadStreetPostOffice()
                                {
                                    if (string.IsNullOrEmpty(RoadStreetPostOffice))
                                        return false;
                                    else
                                        return true;
                                }
                                public string AreaLocality { get; set; }
                                public string TownCityDistrict { get; set; }
                                public string StateCode { get; set; }
                                public string CountryCode { get; set; }
                                public Int64 PinCode { get; set; }
                                /// <summary>
                                /// A numeric test rather than a string one: PinCode 0 is omitted,
                                /// and any other value, negatives included, is written. A missing
                                /// PinCode reads back as 0 and so stays omitted on the next write.
                                /// </summary>
                                public bool ShouldSerializePinCode()
                                {
                                    if (PinCode != 0)
                                        return true;
                                    else
                                        return false;
                                }
                                public string ZipCode { get; set; }
                                /// <summary>
                                /// Drops ZipCode when null or "", so an address can carry PinCode,
                                /// ZipCode, both or neither.
                                /// </summary>
                                public bool ShouldSerializeZipCode()
                                {
                                    if (string.IsNullOrEmpty(ZipCode))

                                        return false;
                                    else
                                        return true;
                                }
                                public Int64 Amount { get; set; }

                            }

                        }
                        /// <summary>
                        /// Item of OtherExpensesDtls; both keys are written for every item.
                        /// </summary>
                        public class OtherExpensesDtlsJson
                        {
                            public String ExpenseNature { get; set; }
                            public Int64 Amount { get; set; }
                        }

                        /// <summary>
                        /// Uses ExciseCustomsVATJson, declared further down in PARTA_PLJson; the
                        /// name resolves through the enclosing classes, so it is the 10-amount
                        /// variant that has Cess.
                        /// </summary>
                        public class RatesTaxesPaysJson
                        {
                            public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                        }
                        /// <summary>
                        /// ProfessionalConstDtlsJson, RoyalityDtlsJson and CommissionExpdrDtlsJson
                        /// have the same three fields but are separate types. Total is stored, not
                        /// the sum of NonResOtherCompany and Others.
                        /// </summary>
                        public class ProfessionalConstDtlsJson
                        {
                            public Int64 NonResOtherCompany { get; set; }
                            public Int64 Others { get; set; }
                            public Int64 Total { get; set; }
                        }
                        /// <summary>
                        /// Same shape as ProfessionalConstDtlsJson; Total is set by the caller.
                        /// </summary>
                        public class RoyalityDtlsJson
                        {
                            public Int64 NonResOtherCompany { get; set; }
                            public Int64 Others { get; set; }
                            public Int64 Total { get; set; }
                        }
                        /// <summary>
                        /// Same shape again; Total is set by the caller.
                        /// </summary>
                        public class CommissionExpdrDtlsJson
                        {
                            public Int64 NonResOtherCompany { get; set; }
                            public Int64 Others { get; set; }
                            public Int64 Total { get; set; }
                        }
                        /// <summary>
                        /// TotInsurances is a stored field, independent of the four insurance
                        /// amounts.
                        /// </summary>
                        public class InsurancesJson
                        {
                            public Int64 MedInsur { get; set; }
                            public Int64 LifeInsur { get; set; }
                            public Int64 KeyManInsur { get; set; }
                            public Int64 OthInsur { get; set; }
                            public Int64 TotInsurances { get; set; }

                        }

                        /// <summary>
                        /// TotEmployeeComp is stored, not summed. AnyCompPaidToNonRes is a free
                        /// string, and nothing here ties it to AmtPaidToNonRes being zero or not.
                        /// </summary>
                        public class EmployeeCompJson
                        {
                            public Int64 SalsWages { get; set; }
                            public Int64 Bonus { get; set; }
                            public Int64 MedExpReimb { get; set; }
                            public Int64 LeaveEncash { get; set; }
                            public Int64 LeaveTravelBenft { get; set; }
                            public Int64 ContToSuperAnnFund { get; set; }
                            public Int64 ContToPF { get; set; }
                            public Int64 ContToGratFund { get; set; }
                            public Int64 ContToOthFund { get; set; }
                            public Int64 OthEmpBenftExpdr { get; set; }
                            public Int64 TotEmployeeComp { get; set; }
                            public String AnyCompPaidToNonRes { get; set; }
                            public Int64 AmtPaidToNonRes { get; set; }
                        }


                    }

                    }

                    /// <summary>
                    /// Credits side of the profit-and-loss account. Although its text sits below
                    /// DebitsToPLJson, it is declared directly inside PARTA_PLJson.
                    /// </summary>
                    public class CreditsToPLJson
                    {
                        public Int64 GrossProfitTrnsfFrmTrdAcc { get; set; }
                        public OthIncomeJson OthIncome { get; set; }
                        /// <summary>
                        /// TotCreditsToPL is not computed from GrossProfitTrnsfFrmTrdAcc and
                        /// OthIncome.TotOthIncome; the caller supplies it.
                        /// </summary>
                        public Int64 TotCreditsToPL { get; set; }

                        /// <summary>
                        /// Income amounts plus an optional detail list. TotOthIncome is stored, not
                        /// summed from the lines around it.
                        /// </summary>
                        public class OthIncomeJson
                        {
                            public Int64 RentInc { get; set; }
                            public Int64 Comissions { get; set; }
                            public Int64 Dividends { get; set; }
                            public Int64 InterestInc { get; set; }
                            public Int64 ProfitOnSaleFixedAsset { get; set; }
                            public Int64 ProfitOnInvChrSTT { get; set; }
                            public Int64 ProfitOnOthInv { get; set; }
                            public Int64 ProfitOnCurrFluct { get; set; }
                            public Int64 ProfitOnCnvInvntryToCapAsst { get; set; }
                            public Int64 ProfitOnAgriIncome { get; set; }
                            /// <summary>
                            /// Omitted when null, written as [] when empty.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                            public Int64 MiscOthIncome { get; set; }
                            public Int64 TotOthIncome { get; set; }
                            public Int64 LiabilityWrittenBack { get; set; }

                            /// <summary>
                            /// Item of OtherIncDtls; both keys are written for every item.
                            /// </summary>
                            public class OtherIncDtlsJson
                            {
                                public String NatureOfIncome { get; set; }
                                public Int64 Amount { get; set; }
                            }
                        }
                    }
                    /// <summary>
                    /// The third excise, customs and VAT variant, with 10 amounts: it has Cess,
                    /// which the receive and payable classes lack, and has no customs-duty fields.
                    /// </summary>
                    public class ExciseCustomsVATJson
                    {
                        public Int64 UnionExciseDuty { get; set; }
                        public Int64 ServiceTax { get; set; }
                        public Int64 VATorSaleTax { get; set; }
                        public Int64 Cess { get; set; }
                        public Int64 CentralGoodServiceTax { get; set; }
                        public Int64 StateGoodServiceTax { get; set; }
                        public Int64 IntegratedGoodServiceTax { get; set; }
                        public Int64 UnionTerrGoodServiceTax { get; set; }
                        public Int64 OthDutyTaxCess { get; set; }
                        public Int64 TotExciseCustomsVAT { get; set; }
                    }
                }

                public partial class PARTA_OIJSon
                {
                    /// <summary>
                    /// MethodOfAcct, ChangeInAcctMethFlg, ScheduleTPSAFlg and the other string
                    /// fields are free strings with no ShouldSerialize method, so null is written
                    /// as null under default settings.
                    /// </summary>
                    public String MethodOfAcct { get; set; }
                    public String ChangeInAcctMethFlg { get; set; }
                    public Int64 ProfDeviatDueAcctMeth { get; set; }
                    public Int64 DecProOrIncLossUs145_2 { get; set; }

                    /// <summary>
                    /// The only nested object in this class marked NullValueHandling.Ignore; the
                    /// disallowance objects below it are written as null when unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public MethodOfValClgStkJson MethodOfValClgStk { get; set; }
                    public NoCredToPLAmtJson NoCredToPLAmt { get; set; }
                    public AmtDisallUs36Json AmtDisallUs36 { get; set; }
                    public AmtDisallUs37Json AmtDisallUs37 { get; set; }
                    public AmtDisallUs40Json AmtDisallUs40 { get; set; }
                    public AmtDisallUs40AJson AmtDisallUs40A { get; set; }
                    public AmtDisallUs43BPyNowAllJson AmtDisallUs43BPyNowAll { get; set; }
                    public AmtDisall43BJson AmtDisall43B { get; set; }
                    public AmtExciseCustomsVATOutstandingJson AmtExciseCustomsVATOutstanding { get; set; }
                    /// <summary>
                    /// DeemedProfUs33ABs has no matching ShouldSerialize method, because Json.NET
                    /// matches by exact name, so it is written even when 0.
                    /// </summary>
                    public Int64 DeemedProfUs33ABs { get; set; }
                    public Int64 DeemedProfUs33AB { get; set; }
                    /// <summary>
                    /// Governs DeemedProfUs33AB only: 0 leaves the key out, and any other value,
                    /// negatives included, is written.
                    /// </summary>
                    public Boolean ShouldSerializeDeemedProfUs33AB()
                    {
                        if (DeemedProfUs33AB != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// No ShouldSerialize method matches DeemedProfUs33AC, so its 0 is written.
                    /// </summary>
                    public Int64 DeemedProfUs33AC { get; set; }
                    public Int64 DeemedProfUs33ABA { get; set; }
                    /// <summary>
                    /// Same zero test as for DeemedProfUs33AB, applied to DeemedProfUs33ABA.
                    /// </summary>
                    public Boolean ShouldSerializeDeemedProfUs33ABA()
                    {
                        if (DeemedProfUs33ABA != 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 ProfTaxAmtUs41 { get; set; }
                    public Int64 PriorAmtIncCrDrPL { get; set; }
                    public Int64 AmountOfExpDisAllwUs14A { get; set; }
                    public String ScheduleTPSAFlg { get; set; }

                    public partial class MethodOfValClgStkJson
                    {
                        /// <summary>
                        /// Three free-text strings; a null ValRawMaterial, ValFinishedGoods or
                        /// ChngStockValMetFlg is written as null inside the object whenever the
                        /// object itself is set.
                        /// </summary>
                        public String ValRawMaterial { get; set; }
                        public String ValFinishedGoods { get; set; }
                        public String ChngStockValMetFlg { get; set; }
                    }
                }
            }
        }
    }
}
