/*
 * Nested data classes that Newtonsoft.Json converts to and from JSON. Each public property becomes
 * a JSON member of the same name, and each nested class becomes an object, or an array of objects,
 * under its parent's property. No method here computes, validates or sums anything, so totals hold
 * exactly what callers assign. Output is shaped in two ways. [JsonProperty(NullValueHandling =
 * NullValueHandling.Ignore)] drops a list or object property when it is null, and a public bool
 * ShouldSerializeX() method, which Newtonsoft finds by naming convention, drops property X when it
 * returns false. When reading JSON these methods play no part, and a missing member leaves its
 * property at the default value.
 */
using Newtonsoft.Json;
using System.Collections.Generic;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR5UMainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class TradingAccountJson
                {

                    public partial class ExciseCustomsVATPayableJson
                    {
                        /// <summary>
                        /// Amount fields are long, so they hold whole numbers only; any rounding of
                        /// a fractional figure is up to the caller. A long with no attribute or
                        /// ShouldSerialize method is written even when it is 0.
                        /// </summary>
                        public long ServiceTax { get; set; }

                        public long VATorSaleTax { get; set; }

                        public long CentralGoodServiceTax { get; set; }

                        public long StateGoodServiceTax { get; set; }

                        public long IntegratedGoodServiceTax { get; set; }

                        public long UnionTerrGoodServiceTax { get; set; }

                        public long OthDutyTaxCess { get; set; }

                        /// <summary>
                        /// Stored as given: nothing here adds ServiceTax through OthDutyTaxCess
                        /// into it. If a caller sets 100 and 50 on two components, it must also set
                        /// 150 here itself.
                        /// </summary>
                        public long TotExciseCustomsVAT { get; set; }
                    }

                    /// <summary>
                    /// Same shape as the payable class above, plus UnionExciseDuty. Neither has the
                    /// Cess member that ExciseCustomsVATJson further down carries, so values cannot
                    /// be copied one-to-one between the three.
                    /// </summary>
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

                        public long TotExciseCustomsVAT { get; set; }
                    }

                    /// <summary>
                    /// One named revenue line. OperatingRevenueName has no ShouldSerialize method,
                    /// so a null name is still emitted.
                    /// </summary>
                    public class OtherOperatingRevenueDtlsJson
                    {
                        public string OperatingRevenueName { get; set; }

                        public long OperatingRevenueAmt { get; set; }
                    }
                }

                /// <summary>
                /// Holds the CreditsToPL and DebitsToPL objects, the per-section business lists and
                /// presumptive-income objects, and a run of flat long figures at the end.
                /// </summary>
                public class PARTA_PLJson
                {
                    /// <summary>
                    /// These two objects carry no NullValueHandling attribute. Under default
                    /// serializer settings they are written as explicit nulls when unset, unlike
                    /// the four lists below.
                    /// </summary>
                    public CreditsToPLJson CreditsToPL { get; set; }
                    public DebitsToPLJson DebitsToPL { get; set; }

                    /// <summary>
                    /// A null list leaves the NatOfBus44AD key out entirely. An empty list is not
                    /// null, so it is still written, as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44ADJSon> NatOfBus44AD { get; set; }

                    /// <summary>
                    /// The presumptive-income objects are not guarded like the lists. A populated
                    /// NatOfBus44AD list next to a null PersumptiveInc44AD is accepted, and nothing
                    /// in this class prevents it.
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
                    /// The long figures from here to NetIncomeFrmSpecActivity are plain stored
                    /// values with no link to the lists. For example, TotalPrsumptvIncUs44E is not
                    /// recomputed from the goods rows' PresumptiveIncome.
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
                    /// Holds two parallel sets of figures: the plain names and the same names with
                    /// a Prf suffix, plus TotBusinessProfession. The class keeps no relation
                    /// between the sets, so the total is whatever the caller stores.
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
                    /// One row of GoodsDtlsUs44AE. Every member is written, including
                    /// TonnageCapacity, HoldingPeriod and PresumptiveIncome as 0 when not set.
                    /// </summary>
                    public class GoodsDtlsUs44AEJson
                    {
                        public string RegNumberGoodsCarriage { get; set; }

                        /// <summary>
                        /// Free-form string; no check limits it to particular flag values.
                        /// </summary>
                        public string OwnedLeasedHiredFlag { get; set; }

                        public long TonnageCapacity { get; set; }

                        public long HoldingPeriod { get; set; }

                        public long PresumptiveIncome { get; set; }
                    }

                    /// <summary>
                    /// The three NatOfBus classes share one pattern. NameOfBusiness and the code
                    /// member are always written, while Description is written only when
                    /// ShouldSerializeDescription returns true.
                    /// </summary>
                    public class NatOfBus44AEJson
                    {
                        public string NameOfBusiness { get; set; }

                        public string CodeAE { get; set; }

                        public string Description { get; set; }

                        /// <summary>
                        /// Newtonsoft calls this by the ShouldSerialize-plus-property-name
                        /// convention. Description null or "" gives false and no key, while
                        /// "Trading" gives true. A string of spaces is not empty, so it is still
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeDescription()
                        {
                            if(string.IsNullOrEmpty(Description)) return false; else return true;
                        }
                }

                    /// <summary>
                    /// Same as NatOfBus44AEJson, except that its code member is CodeADA.
                    /// </summary>
                    public class NatOfBus44ADAJSon
                    {
                        public string NameOfBusiness { get; set; }

                        public string CodeADA { get; set; }

                        public string Description { get; set; }

                        public bool ShouldSerializeDescription()
                        {
                            if (string.IsNullOrEmpty(Description)) return false; else return true;
                        }
                }

                    /// <summary>
                    /// Third copy of the pattern, with CodeAD. The classes share no base type, so a
                    /// change to the Description rule has to be made in all three.
                    /// </summary>
                    public class NatOfBus44ADJSon
                    {
                        public string NameOfBusiness { get; set; }

                        public string CodeAD { get; set; }

                        public string Description { get; set; }

                        public bool ShouldSerializeDescription()
                        {
                            if (string.IsNullOrEmpty(Description)) return false; else return true;
                        }
                }

                    /// <summary>
                    /// Two stored figures; TotPersumptiveInc44ADA is not derived from GrsReceipt
                    /// here.
                    /// </summary>
                    public class PersumptiveInc44ADAJson
                    {
                        public long GrsReceipt { get; set; }

                        public long TotPersumptiveInc44ADA { get; set; }
                    }

                    /// <summary>
                    /// The three turnover figures are independent longs. Any relation among them,
                    /// and between them and the total or the two percentage-named figures, is not
                    /// enforced here.
                    /// </summary>
                    public class PersumptiveInc44ADJson
                    {
                        public long GrsTrnOverOrReceipt { get; set; }

                        public long GrsTrnOverBank { get; set; }

                        public long GrsTrnOverAnyOthMode { get; set; }

                        public long TotPersumptiveInc44AD { get; set; }

                        public long PersumptiveInc44AD6Per { get; set; }

                        public long PersumptiveInc44AD8Per { get; set; }
                    }

                    /// <summary>
                    /// Splits this side into the expense block DebitPlAcnt and the TaxProvAppr
                    /// block. Neither has a null-ignore attribute.
                    /// </summary>
                    public class DebitsToPLJson
                    {
                        public DebitPlAcntJson DebitPlAcnt { get; set; }
                        public TaxProvApprJson TaxProvAppr { get; set; }

                        public class TaxProvApprJson
                        {
                            public long ProvForCurrTax { get; set; }

                            public long ProvDefTax { get; set; }

                            public long ProfitAfterTax { get; set; }

                            public long BalBFPrevYr { get; set; }

                            public long AmtAvlAppr { get; set; }

                            /// <summary>
                            /// Nested object with a single member. When unset it is serialized as
                            /// null, not as an object holding 0.
                            /// </summary>
                            public AppropriationsJson Appropriations { get; set; }

                            public long PartnerAccBalTrf { get; set; }

                            public class AppropriationsJson
                            {
                                public long TrfToReserves { get; set; }
                            }
                        }

                        /// <summary>
                        /// Mixes flat long lines with nested breakdown objects. Only
                        /// OtherExpensesDtls, BadDebtDtls and InterestExpdrtDtls are dropped when
                        /// null. EmployeeComp, Insurances, the three commission-style objects and
                        /// RatesTaxesPays are emitted even when null.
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

                            /// <summary>
                            /// The rows here and the OtherExpenses figure below are independent;
                            /// the figure is not summed from the rows' Amount values.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }

                            public long OtherExpenses { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public BadDebtDtlsJson BadDebtDtls { get; set; }

                            public long ProvForBadDoubtDebt { get; set; }

                            public long OthProvisionsExpdr { get; set; }

                            /// <summary>
                            /// PBIDTA, DepreciationAmort and PBT are stored values; no arithmetic
                            /// links them in this class.
                            /// </summary>
                            public long PBIDTA { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public InterestExpdrtDtlsJson InterestExpdrtDtls { get; set; }

                            public long DepreciationAmort { get; set; }

                            public long PBT { get; set; }

                            /// <summary>
                            /// InterestExpdr is stored alongside the four parts, not calculated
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
                            /// Each list's total sits beside it as a stored number. For two rows of
                            /// 300 and 200, the class will not set 500; the caller must.
                            /// </summary>
                            public class BadDebtDtlsJson
                            {
                                /// <summary>
                                /// A null list drops the key, but the matching long total is still
                                /// written. An omitted list can therefore appear next to a total of
                                /// 0.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<BadDebtAmtDtlsJSon> BadDebtAmtDtls { get; set; }

                                public long BadDebtAmtDtlsTotal { get; set; }

                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersPANNotAvlblDtlJSon> OthersPANNotAvlblDtl { get; set; }

                                public long OthersPANNotAvlblDtlTotal { get; set; }

                                /// <summary>
                                /// OthersAmtLt1Lakh and BadDebt are flat figures with no computed
                                /// link to the lists above.
                                /// </summary>
                                public long OthersAmtLt1Lakh { get; set; }

                                public long BadDebt { get; set; }

                                /// <summary>
                                /// One row: PAN, which is always written, an optional Aadhaar, and
                                /// Amount.
                                /// </summary>
                                public class BadDebtAmtDtlsJSon
                                {
                                    public string PAN { get; set; }

                                    public string Aadhaar { get; set; }

                                    /// <summary>
                                    /// Aadhaar is omitted when null or empty and written otherwise.
                                    /// Its length and format are not checked here.
                                    /// </summary>
                                    public bool ShouldSerializeAadhaar()
                                    {
                                        if(string.IsNullOrEmpty(Aadhaar)) return false; else return true;
                                    }

                                    public long Amount { get; set; }
                                }

                                /// <summary>
                                /// A name-and-address row with Amount. Four members are
                                /// conditional: PremisesBuildingName, RoadStreetPostOffice and
                                /// ZipCode on a non-empty string, and PinCode on a non-zero value.
                                /// </summary>
                                public class OthersPANNotAvlblDtlJSon
                                {
                                    public string Name { get; set; }

                                    public string FlatDoorBlockNumber { get; set; }

                                    public string PremisesBuildingName { get; set; }

                                    /// <summary>
                                    /// An empty or null building name is left out. Name,
                                    /// FlatDoorBlockNumber, AreaLocality, TownCityDistrict,
                                    /// StateCode and CountryCode have no such method and are always
                                    /// written.
                                    /// </summary>
                                    public bool ShouldSerializePremisesBuildingName()
                                    {
                                        if (string.IsNullOrEmpty(PremisesBuildingName)) return false; else return true;
                                    }

                                    public string RoadStreetPostOffice { get; set; }

                                    public bool ShouldSerializeRoadStreetPostOffice()
                                    {
                                        if (string.IsNullOrEmpty(RoadStreetPostOffice)) return false; else return true;
                                    }

                                    public string AreaLocality { get; set; }

                                    public string TownCityDistrict { get; set; }

                                    public string StateCode { get; set; }

                                    public string CountryCode { get; set; }

                                    public long PinCode { get; set; }

                                    /// <summary>
                                    /// Zero means unset: PinCode = 0 drops the key, and any other
                                    /// value, negative included, is written. PinCode and ZipCode
                                    /// are filtered separately, so a row may carry one, both or
                                    /// neither.
                                    /// </summary>
                                    public bool ShouldSerializePinCode()
                                    {
                                        if (PinCode != 0)
                                            return true;
                                        else
                                            return false;
                                   }

                                    public string ZipCode { get; set; }

                                    public bool ShouldSerializeZipCode()
                                    {
                                        if (string.IsNullOrEmpty(ZipCode)) return false; else return true;
                                    }

                                    /// <summary>
                                    /// Always written, even when 0.
                                    /// </summary>
                                    public long Amount { get; set; }
                                }
                            }

                            public class OtherExpensesDtlsJson
                            {
                                public string ExpenseNature { get; set; }

                                public long Amount { get; set; }
                            }

                            /// <summary>
                            /// Its only member points at ExciseCustomsVATJson, the variant with
                            /// both UnionExciseDuty and Cess. It does not use the payable or
                            /// receive classes in TradingAccountJson.
                            /// </summary>
                            public class RatesTaxesPaysJson
                            {
                                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                            }

                            /// <summary>
                            /// ProfessionalConstDtls, RoyalityDtls and CommissionExpdrDtls share
                            /// the same three members. Total is stored, not summed from
                            /// NonResOtherCompany and Others.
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
                            /// TotInsurances is stored as given, independent of the four insurance
                            /// figures.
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
                            /// TotEmployeeComp is not calculated from the component figures before
                            /// it.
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

                                public long TotEmployeeComp { get; set; }

                                /// <summary>
                                /// String flag written as is. Nothing ties it to AmtPaidToNonRes,
                                /// so a flag with an amount of 0, or the reverse, passes through
                                /// unchanged.
                                /// </summary>
                                public string AnyCompPaidToNonRes { get; set; }

                                public long AmtPaidToNonRes { get; set; }
                            }
                        }
                    }

                    /// <summary>
                    /// Holds the figure carried from the trading account, the OthIncome breakdown,
                    /// and TotCreditsToPL, which this class does not compute.
                    /// </summary>
                    public class CreditsToPLJson
                    {
                        public long GrossProfitTrnsfFrmTrdAcc { get; set; }

                        public OthIncomeJson OthIncome { get; set; }

                        public long TotCreditsToPL { get; set; }

                        public class OthIncomeJson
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

                            public long ProfitOnAgriIncome { get; set; }

                            /// <summary>
                            /// Dropped when null. The rows' Amount values are not added into
                            /// MiscOthIncome or TotOthIncome.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherIncDtlsJson> OtherIncDtls { get; set; }

                            public long MiscOthIncome { get; set; }

                            public long TotOthIncome { get; set; }

                            public class OtherIncDtlsJson
                            {
                                public string NatureOfIncome { get; set; }

                                public long Amount { get; set; }
                            }
                        }
                    }

                    /// <summary>
                    /// Reached through RatesTaxesPaysJson. Of the three similar classes in this
                    /// file, only this one has Cess.
                    /// </summary>
                    public class ExciseCustomsVATJson
                    {
                        public long UnionExciseDuty { get; set; }

                        public long ServiceTax { get; set; }

                        public long VATorSaleTax { get; set; }

                        public long Cess { get; set; }

                        public long CentralGoodServiceTax { get; set; }

                        public long StateGoodServiceTax { get; set; }

                        public long IntegratedGoodServiceTax { get; set; }

                        public long UnionTerrGoodServiceTax { get; set; }

                        public long OthDutyTaxCess { get; set; }

                        /// <summary>
                        /// Stored total, not summed from the members above.
                        /// </summary>
                        public long TotExciseCustomsVAT { get; set; }
                    }
                }

                public partial class PARTA_OIJSon
                {
                    /// <summary>
                    /// Holds flat strings and longs, a set of nested disallowance objects, and two
                    /// deemed-profit members that are filtered by value.
                    /// </summary>
                    public string MethodOfAcct { get; set; }

                    /// <summary>
                    /// Flag strings in this class are not validated; any text set is written
                    /// verbatim.
                    /// </summary>
                    public string ChangeInAcctMethFlg { get; set; }

                    public long ProfDeviatDueAcctMeth { get; set; }

                    /// <summary>
                    /// No JsonProperty renames this member, so the underscore is part of the JSON
                    /// member name.
                    /// </summary>
                    public long DecProOrIncLossUs145_2 { get; set; }

                    /// <summary>
                    /// Only this nested object is dropped when null. The other nested objects in
                    /// this class are emitted as null if unset.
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
                    /// DeemedProfUs33ABs and DeemedProfUs33AC have no ShouldSerialize method and
                    /// are written even at 0, unlike DeemedProfUs33AB and DeemedProfUs33ABA.
                    /// </summary>
                    public long DeemedProfUs33ABs { get; set; }

                    public long DeemedProfUs33AB { get; set; }

                    /// <summary>
                    /// A value of 0 gives false and no key, while 2500 or -10 gives true and the
                    /// value is written. On reading, an absent key also comes back as 0, so
                    /// round-tripping loses nothing.
                    /// </summary>
                    public bool ShouldSerializeDeemedProfUs33AB()
                    {
                        if (DeemedProfUs33AB != 0) return true; else return false;
                    }

                    public long DeemedProfUs33AC { get; set; }

                    public long DeemedProfUs33ABA { get; set; }

                    /// <summary>
                    /// Same zero test as for DeemedProfUs33AB.
                    /// </summary>
                    public bool ShouldSerializeDeemedProfUs33ABA()
                    {
                        if (DeemedProfUs33ABA != 0) return true; else return false;
                    }

                    public long ProfTaxAmtUs41 { get; set; }

                    public long PriorAmtIncCrDrPL { get; set; }

                    public long AmountOfExpDisAllwUs14A { get; set; }

                    public string ScheduleTPSAFlg { get; set; }


                    /// <summary>
                    /// Optional block. EffectOnPL and DecProOrIncLossUs145_A are stored figures
                    /// with no link to ChngStockValMetFlg.
                    /// </summary>
                    public class MethodOfValClgStkJson
                    {
                        public string ValRawMaterial { get; set; }

                        public string ValFinishedGoods { get; set; }

                        public string ChngStockValMetFlg { get; set; }

                        public long EffectOnPL { get; set; }

                        public long DecProOrIncLossUs145_A { get; set; }
                    }

                    /// <summary>
                    /// TotNoCredToPLAmt is set by the caller, not summed from the five figures
                    /// before it.
                    /// </summary>
                    public class NoCredToPLAmtJson
                    {
                        public long Section28Items { get; set; }

                        public long ProformaCreditsDue { get; set; }

                        public long PrevYrEscalClaim { get; set; }

                        public long OthItemInc { get; set; }

                        public long CapReceipt { get; set; }

                        public long TotNoCredToPLAmt { get; set; }
                    }

                    public class AmtDisallUs36Json
                    {
                        public long StkInsurPrem { get; set; }

                        public long EmpHealthInsurPrem { get; set; }

                        public long EmpBonusCommSum { get; set; }

                        public long IntOnBorrCap { get; set; }

                        public long ZeroCoupBondDisc { get; set; }

                        public long RecogPFContribAmt { get; set; }

                        public long AppSuperAnnFundAmt { get; set; }

                        public long PensionSchemeSec80CCD { get; set; }

                        public long AppGratFundAmt { get; set; }

                        public long OthFundAmt { get; set; }

                        public long EmpContributionCredits { get; set; }

                        public long BadDebtDoubtAmt { get; set; }

                        public long BadDebtDoubtProvn { get; set; }

                        public long SpecResrvTranfr { get; set; }

                        public long FamPlanPromoExp { get; set; }

                        public long SecuritiesPaidAmt { get; set; }

                        public long MrktLossOthExpLossICDS { get; set; }

                        public long ExpGovtApprovedSugarPrice { get; set; }

                        public long AnyOthDisallowance { get; set; }

                        public long TotAmtDisallUs36 { get; set; }

                        /// <summary>
                        /// A nested object with no null-ignore attribute, so it is emitted as null
                        /// when unset. TotAmtDisallUs36 above it is likewise stored rather than
                        /// computed.
                        /// </summary>
                        public NoOfEmployeesEmployedJson NoOfEmployeesEmployed { get; set; }

                        public class NoOfEmployeesEmployedJson
                        {
                            public long DeployedInIndia { get; set; }

                            public long DeployedOutSideIndia { get; set; }

                            /// <summary>
                            /// Stored, so DeployedInIndia 8 and DeployedOutSideIndia 2 yield 10
                            /// here only if the caller sets it.
                            /// </summary>
                            public long Total { get; set; }
                        }
                    }

                    public class AmtDisallUs37Json
                    {
                        public long CapitalNatureExp { get; set; }

                        public long PersonalExp { get; set; }

                        public long BusOrProfessnExp { get; set; }

                        public long PoliticPartyExp { get; set; }

                        public long LawVoilatPenalExp { get; set; }

                        public long OthPenalFineExp { get; set; }

                        public long OffenceExp { get; set; }

                        public long ContigentLiability { get; set; }

                        public long OthAmtNotAllowUs37 { get; set; }

                        /// <summary>
                        /// Stored independently of the nine figures above it.
                        /// </summary>
                        public long TotAmtDisallUs37 { get; set; }
                    }

                    public partial class AmtDisallUs40Json
                    {
                        public long NonCompChapXVIIBAmt { get; set; }

                        public long NonComp40aiiChapXVIIBAmt { get; set; }

                        public long NonComp40aibChapXVIIBAmt { get; set; }

                        public long NonComp40aiiiChapXVIIBAmt { get; set; }

                        public long TaxAmtOnProfits { get; set; }

                        public long WTAmt { get; set; }

                        public long RolyatyOrServiceFee { get; set; }

                        public long IntSalBonPartner { get; set; }

                        public long AnyOthDisallowance { get; set; }

                        /// <summary>
                        /// Every member of this class is a long written on each serialization. This
                        /// total is not computed from them.
                        /// </summary>
                        public long TotAmtDisallUs40 { get; set; }
                    }
                }
            }
        }
    }
}
