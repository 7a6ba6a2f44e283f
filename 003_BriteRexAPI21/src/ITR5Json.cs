/*
 * Holds one return section as plain Newtonsoft.Json data classes, nested inside the partial class
 * chain so they serialize to and from one JSON tree. The sections are a trading account, a
 * profit-and-loss part with credit, debit and 44AD/44ADA/44AE blocks, and a part of further
 * disclosures. Nothing here computes or checks a value: every total and subtotal is an ordinary
 * long that the code filling the object must keep consistent with its parts. Output shape is
 * steered only by NullValueHandling.Ignore attributes and ShouldSerialize methods; every other
 * property is written with whatever value it holds.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5U_22MainJson
    {
        public partial class ITRJson
        {

            public partial class ITR5Json
            {

                public partial class TradingAccountJson
                {
                    /// <summary>
                    /// With Ignore, a null list is left out of the output, and a JSON null leaves
                    /// the property untouched on reading. Callers must therefore expect null here
                    /// rather than an empty list when no rows were given, while an empty list is
                    /// still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }
                    /// <summary>
                    /// Stored as given: nothing adds the OtherOperatingRevenueDtls amounts into
                    /// this total, so whoever fills the object must set both and keep them in step.
                    /// </summary>
                    public long OperatingRevenueTotal { get; set; }
                    public long SalesGrossReceiptsTotal { get; set; }
                    public long GrossRcptFromProfession { get; set; }
                    /// <summary>
                    /// Unlike the row lists, this object has no Ignore attribute, so when it is
                    /// left null the key is still written, as null under the serializer's default
                    /// settings.
                    /// </summary>
                    public ExciseCustomsVATReceiveJson ExciseCustomsVAT { get; set; }
                    public long TotRevenueFrmOperations { get; set; }
                    public long ClsngStckOfFinishedStcks { get; set; }
                    /// <summary>
                    /// Money fields are whole-number longs, and a key missing from incoming JSON
                    /// leaves the value at 0, so after reading, an absent figure and a real zero
                    /// look the same.
                    /// </summary>
                    public long TardingAccTotCred { get; set; }
                    public long OpngStckOfFinishedStcks { get; set; }
                    public long Purchases { get; set; }
                    public long DirectExpenses { get; set; }
                    public long CarriageInward { get; set; }
                    public long PowerAndFuel { get; set; }
                    /// <summary>
                    /// Same Ignore rule as OtherOperatingRevenueDtls: a null list is omitted, and
                    /// rows only appear when a list instance is assigned.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }
                    /// <summary>
                    /// A stored figure, not derived from Purchases, DirectExpenses, CarriageInward,
                    /// PowerAndFuel or the OtherDirectExpenses rows; it changes only when the
                    /// caller sets it.
                    /// </summary>
                    public long DirectExpensesTotal { get; set; }
                    /// <summary>
                    /// Uses the payable variant of the duty block, while ExciseCustomsVAT above
                    /// uses the receive variant, so the two keys of that name in this object carry
                    /// different field sets.
                    /// </summary>
                    public DutyTaxPayJson DutyTaxPay { get; set; }

                    public long GoodsCostPrdcdFrmMA { get; set; }
                    /// <summary>
                    /// Not linked to CreditsToPLJson.GrossProfitTrnsfFrmTrdAcc; code that fills the
                    /// P&amp;L must copy the value across itself.
                    /// </summary>
                    public long GrossProfitFrmBusProf { get; set; }

                    /// <summary>
                    /// Wrapper whose only job is to add a nesting level, so the payable duties
                    /// appear as DutyTaxPay.ExciseCustomsVAT in the JSON.
                    /// </summary>
                    public class DutyTaxPayJson
                    {
                        public ExciseCustomsVATPayableJson ExciseCustomsVAT { get; set; }
                    }
                    public class OtherDirectExpensesJson
                    {
                        /// <summary>
                        /// Free text paired with Amount below; no check ties a row's text to its
                        /// amount or rejects a row with a null nature.
                        /// </summary>
                        public string NatureOfDirectExpense { get; set; }
                        public long Amount { get; set; }
                    }
                    /// <summary>
                    /// Payable-side duty figures: compared with ExciseCustomsVATReceiveJson it adds
                    /// CustomDuty, CounterVailDuty and SplAddDuty, so the two types cannot be
                    /// swapped even though both sit under a property named ExciseCustomsVAT.
                    /// </summary>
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
                        /// Stored beside the eleven amounts above rather than computed from them;
                        /// with CustomDuty 100, ServiceTax 50 and the rest 0, this reads 150 only
                        /// if the caller writes 150.
                        /// </summary>
                        public long TotExciseCustomsVAT { get; set; }

                    }
                    /// <summary>
                    /// Receive-side duty figures: eight amounts plus a stored total, all written
                    /// even when 0 because no ShouldSerialize method exists here.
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
                    /// One row of the OtherOperatingRevenueDtls list; the name is written even when
                    /// null, since it has neither an Ignore attribute nor a ShouldSerialize method.
                    /// </summary>
                    public class OtherOperatingRevenueDtlsJson
                    {
                        public string OperatingRevenueName { get; set; }
                        public long OperatingRevenueAmt { get; set; }

                    }
                }
                /// <summary>
                /// The account itself lives in CreditsToPL and DebitsToPL; the NatOfBus lists,
                /// PersumptiveInc blocks, goods-carriage rows, NoBooksOfAccPL and special-activity
                /// figures sit beside it. The class does not enforce which of these are filled
                /// together.
                /// </summary>
                public class PARTA_PLJson
                {

                    public CreditsToPLJson CreditsToPL { get; set; }
                    public DebitsToPLJson DebitsToPL { get; set; }
                    /// <summary>
                    /// Each NatOfBus list is dropped from output when null, and inside each row
                    /// Description is dropped too when it is null or zero-length.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44ADJSon> NatOfBus44AD { get; set; }
                    public PersumptiveInc44ADJson PersumptiveInc44AD { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44ADAJSon> NatOfBus44ADA { get; set; }
                    public PersumptiveInc44ADAJson PersumptiveInc44ADA { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44AEJson> NatOfBus44AE { get; set; }
                    /// <summary>
                    /// Per-vehicle rows; the totals further down are separate stored values, so
                    /// adding or removing a row does not change them.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<GoodsDtlsUs44AEJson> GoodsDtlsUs44AE { get; set; }
                    public long TotalNumOfMonths { get; set; }
                    /// <summary>
                    /// These presumptive totals are stored values, and nothing here sums the
                    /// GoodsDtlsUs44AE rows' PresumptiveIncome into them.
                    /// </summary>
                    public long TotalPrsumptvIncUs44EGoods { get; set; }
                    public long TotalPrsumptvIncGCUs44E { get; set; }
                    public long SalRemrtnToPartnerFirm { get; set; }
                    public long TotalPrsumptvIncUs44E { get; set; }
                    /// <summary>
                    /// Has no Ignore attribute, so a null NoBooksOfAccPL is still written as a null
                    /// key under default settings, unlike the lists above.
                    /// </summary>
                    public NoBooksOfAccPLJson NoBooksOfAccPL { get; set; }
                    public long TurnverFrmSpecActivity { get; set; }
                    public long GrossProfit { get; set; }
                    public long Expenditure { get; set; }
                    /// <summary>
                    /// Stored independently of TurnverFrmSpecActivity, GrossProfit and Expenditure;
                    /// no subtraction is done in code.
                    /// </summary>
                    public long NetIncomeFrmSpecActivity { get; set; }
                    /// <summary>
                    /// Two parallel sets of figures, the unsuffixed ones and those ending in Prf,
                    /// followed by TotBusinessProfession. None is derived from another within this
                    /// class.
                    /// </summary>
                    public class NoBooksOfAccPLJson
                    {
                        public long GrossReceipt { get; set; }

                        /// <summary>
                        /// The gross receipt is split by payment mode here and in GrsRcptOtherMode,
                        /// but GrossReceipt is set on its own: parts of 700 and 300 give 1000 only
                        /// if the caller writes 1000.
                        /// </summary>
                        public long GrsRcptAccPayeeOrBankMode
                        { get; set; }
                        public long GrsRcptOtherMode { get; set; }
                        public long GrossProfit { get; set; }
                        public long Expenses { get; set; }

                        public long NetProfit
                        { get; set; }

                        public long GrossReceiptPrf { get; set; }
                        public long GrsRcptAccPayeeOrBankModePrf { get; set; }
                        public long GrsRcptOtherModePrf { get; set; }
                        public long GrossProfitPrf { get; set; }
                        public long ExpensesPrf { get; set; }
                        public long NetProfitPrf
                        { get; set; }
                        /// <summary>
                        /// A stored total; it does not add NetProfit and NetProfitPrf by itself.
                        /// </summary>
                        public long TotBusinessProfession { get; set; }
                    }
                    public class GoodsDtlsUs44AEJson
                    {
                        public string RegNumberGoodsCarriage { get; set; }
                        /// <summary>
                        /// A plain string flag; no set of accepted values is checked here, so any
                        /// text, or null, is serialized as given.
                        /// </summary>
                        public string OwnedLeasedHiredFlag { get; set; }
                        public long TonnageCapacity { get; set; }
                        /// <summary>
                        /// Whole-number count stored as given; no range is checked.
                        /// </summary>
                        public long HoldingPeriod { get; set; }
                        public long PresumptiveIncome { get; set; }
                    }
                    public class NatOfBus44AEJson
                    {
                        public string NameOfBusiness { get; set; }
                        public string CodeAE { get; set; }
                        public string Description { get; set; }
                        /// <summary>
                        /// Json.NET calls ShouldSerialize plus the property name before writing
                        /// that property, and a false result drops the key. Null and a zero-length
                        /// Description are both omitted, while a whitespace-only value such as " "
                        /// is still written.
                        /// </summary>
                        public bool ShouldSerializeDescription()
                        {
                            // NameOfBusiness and CodeAE carry no such check, so a row with only
                            // those two set serializes with exactly two keys.
                            if (String.IsNullOrEmpty(Description))
                                return false;
                            else return true;
                        }
                    }
                    public class NatOfBus44ADAJSon
                    {
                        public string NameOfBusiness { get; set; }
                        public string CodeADA { get; set; }
                        public string Description { get; set; }
                        /// <summary>
                        /// Same rule as in NatOfBus44AEJson: Description is written only when it is
                        /// neither null nor zero-length.
                        /// </summary>
                        public bool ShouldSerializeDescription()
                        {
                            if (String.IsNullOrEmpty(Description))
                                return false;
                            else return true;
                        }
                    }
                    public class NatOfBus44ADJSon
                    {
                        public string NameOfBusiness { get; set; }
                        public string CodeAD { get; set; }
                        public string Description { get; set; }
                        /// <summary>
                        /// Same omission rule again; these three row types differ only in the name
                        /// of their code property.
                        /// </summary>
                        public bool ShouldSerializeDescription()
                        {
                            if (String.IsNullOrEmpty(Description))
                                return false;
                            else return true;
                        }
                    }
                    /// <summary>
                    /// Receipt and presumptive income are both stored; neither is computed from the
                    /// other.
                    /// </summary>
                    public class PersumptiveInc44ADAJson
                    {

                        public long GrsReceipt { get; set; }
                        public long TotPersumptiveInc44ADA { get; set; }
                    }
                    /// <summary>
                    /// The bank and other-mode turnover, their combined figure and the two Per
                    /// fields are all stored separately, and no arithmetic in this class links
                    /// them.
                    /// </summary>
                    public class PersumptiveInc44ADJson
                    {
                        public long GrsTrnOverOrReceipt { get; set; }
                        public long GrsTrnOverBank { get; set; }
                        public long GrsTrnOverAnyOthMode { get; set; }
                        public long TotPersumptiveInc44AD { get; set; }
                        public long PersumptiveInc44AD6Per
                        { get; set; }
                        public long PersumptiveInc44AD8Per { get; set; }
                    }

                    /// <summary>
                    /// Splits debits into the expense account, DebitPlAcnt, and the tax-provision
                    /// and appropriation block, TaxProvAppr. Each serializes as its own nested
                    /// object, or as null when left unset.
                    /// </summary>
                    public class DebitsToPLJson
                    {
                        public DebitPlAcntJson DebitPlAcnt { get; set; }
                        public TaxProvApprJson TaxProvAppr { get; set; }

                        /// <summary>
                        /// A chain of stored figures from the provisions through ProfitAfterTax,
                        /// BalBFPrevYr and AmtAvlAppr to Appropriations and PartnerAccBalTrf. No
                        /// code links them, so changing one leaves the others as they were.
                        /// </summary>
                        public class TaxProvApprJson
                        {
                            public long ProvForCurrTax { get; set; }

                            public long ProvDefTax { get; set; }
                            public long ProfitAfterTax { get; set; }
                            public long BalBFPrevYr { get; set; }
                            public long AmtAvlAppr { get; set; }
                            public AppropriationsJson Appropriations { get; set; }
                            public long PartnerAccBalTrf { get; set; }
                            /// <summary>
                            /// Single-field wrapper, giving the transfer its own nested
                            /// Appropriations object in the JSON.
                            /// </summary>
                            public class AppropriationsJson
                            {
                                public long TrfToReserves { get; set; }
                            }
                        }
                        /// <summary>
                        /// Mixes flat long amounts with nested breakdown objects. Of the nested
                        /// objects, only OtherExpensesDtls, BadDebtDtls and InterestExpdrtDtls are
                        /// dropped when null; the others are written as null keys.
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
                            /// Dropped when null; OtherExpenses below is a separate stored amount
                            /// and is not summed from these rows.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }

                            public long OtherExpenses { get; set; }

                            /// <summary>
                            /// Unlike most nested objects in this class, a null BadDebtDtls is
                            /// omitted entirely rather than written as null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public BadDebtDtlsJson BadDebtDtls { get; set; }

                            public long ProvForBadDoubtDebt { get; set; }
                            public long OthProvisionsExpdr { get; set; }

                            /// <summary>
                            /// Stored as given: no expense fields above are subtracted to produce
                            /// it.
                            /// </summary>
                            public long PBIDTA { get; set; }

                            /// <summary>
                            /// Omitted when null, like BadDebtDtls; a non-null instance is written
                            /// with all five of its amounts, zeros included.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public InterestExpdrtDtlsJson InterestExpdrtDtls { get; set; }
                            public long DepreciationAmort { get; set; }

                            /// <summary>
                            /// Stored, not derived from PBIDTA, InterestExpdrtDtls or
                            /// DepreciationAmort.
                            /// </summary>
                            public long PBT { get; set; }

                            /// <summary>
                            /// Four breakdown amounts plus InterestExpdr, which is stored rather
                            /// than summed from them.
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
                            /// Two row lists, one with PAN or Aadhaar per party and one with a name
                            /// and address per party, each with its own stored total, then
                            /// OthersAmtLt1Lakh and BadDebt. No total here is summed from rows.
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
                                /// PAN is written even when null, while Aadhaar is written only
                                /// when set, so a row can carry either identifier or both.
                                /// </summary>
                                public class BadDebtAmtDtlsJSon
                                {

                                    public string PAN { get; set; }
                                    public string Aadhaar { get; set; }
                                    /// <summary>
                                    /// Returns false for null or zero-length Aadhaar, which makes
                                    /// Json.NET skip the key, so an unset Aadhaar never appears as
                                    /// null or as an empty string.
                                    /// </summary>
                                    public bool ShouldSerializeAadhaar()
                                    {
                                        if (String.IsNullOrEmpty(Aadhaar))
                                            return false;
                                        else return true;
                                    }
                                    public long Amount { get; set; }
                                }
                                /// <summary>
                                /// An address row: Name, FlatDoorBlockNumber, AreaLocality,
                                /// TownCityDistrict, StateCode, CountryCode and Amount are always
                                /// written. The building, street, PIN and ZIP fields appear only
                                /// when set.
                                /// </summary>
                                public class OthersPANNotAvlblDtlJSon
                                {
                                    public string Name { get; set; }
                                    public string FlatDoorBlockNumber { get; set; }

                                    public string PremisesBuildingName { get; set; }
                                    /// <summary>
                                    /// Drops PremisesBuildingName when it is null or zero-length,
                                    /// following the same conditional-serialization convention as
                                    /// the Description checks.
                                    /// </summary>
                                    public bool ShouldSerializePremisesBuildingName()
                                    {
                                        if (String.IsNullOrEmpty(PremisesBuildingName))
                                            return false;
                                        else return true;
                                    }
                                    public string RoadStreetPostOffice { get; set; }
                                    /// <summary>
                                    /// Same rule for RoadStreetPostOffice; each optional field is
                                    /// checked on its own, so any mix of them can be present.
                                    /// </summary>
                                    public bool ShouldSerializeRoadStreetPostOffice()
                                    {
                                        if (String.IsNullOrEmpty(RoadStreetPostOffice))
                                            return false;
                                        else return true;
                                    }
                                    public string AreaLocality { get; set; }
                                    public string TownCityDistrict { get; set; }
                                    /// <summary>
                                    /// Written even when null; unlike the fields around it, no
                                    /// ShouldSerialize method guards it.
                                    /// </summary>
                                    public string StateCode { get; set; }
                                    public string CountryCode { get; set; }
                                    public long PinCode { get; set; }
                                    /// <summary>
                                    /// Unlike the string checks, this tests for 0: a PIN of 0,
                                    /// which is also what a missing key leaves after reading, is
                                    /// dropped. Any non-zero value, negatives included, is written.
                                    /// </summary>
                                    public bool ShouldSerializePinCode()
                                    {
                                        if (PinCode != 0)
                                            return true;
                                        else return false;
                                    }
                                    public string ZipCode { get; set; }
                                    /// <summary>
                                    /// Independent of ShouldSerializePinCode, so a row can emit
                                    /// PinCode, ZipCode, both or neither depending only on which
                                    /// are set.
                                    /// </summary>
                                    public bool ShouldSerializeZipCode()
                                    {
                                        if (String.IsNullOrEmpty(ZipCode))
                                            return false;
                                        else return true;
                                    }
                                    /// <summary>
                                    /// Always written, including 0, since no ShouldSerialize method
                                    /// covers it.
                                    /// </summary>
                                    public long Amount { get; set; }
                                }
                            }

                            /// <summary>
                            /// Row type for OtherExpensesDtls: a free-text nature and an amount,
                            /// both written as held.
                            /// </summary>
                            public class OtherExpensesDtlsJson
                            {
                                public string ExpenseNature { get; set; }
                                public long Amount { get; set; }
                            }
                            /// <summary>
                            /// Refers to ExciseCustomsVATJson, declared further down at the
                            /// PARTA_PLJson level; C# resolves the nested name outward through the
                            /// enclosing classes.
                            /// </summary>
                            public class RatesTaxesPaysJson
                            {
                                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                            }
                            /// <summary>
                            /// Same shape as RoyalityDtlsJson and CommissionExpdrDtlsJson: two
                            /// parts and a stored Total that the caller must keep equal to their
                            /// sum.
                            /// </summary>
                            public class ProfessionalConstDtlsJson
                            {

                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                public long Total { get; set; }
                            }
                            /// <summary>
                            /// Total is not computed, so NonResOtherCompany 40 and Others 60 read
                            /// as 100 only if set so.
                            /// </summary>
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
                            /// Four insurance amounts and a stored TotInsurances; none of them is
                            /// omitted when 0.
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
                            /// Ten compensation components, a stored TotEmployeeComp and a
                            /// non-resident flag with its amount; all are written as held.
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
                                /// A string flag with no value check; AmtPaidToNonRes is written
                                /// whatever this holds, so the two are not kept in step by code.
                                /// </summary>
                                public string AnyCompPaidToNonRes { get; set; }
                                public long AmtPaidToNonRes { get; set; }

                            }
                        }
                    }
                    /// <summary>
                    /// GrossProfitTrnsfFrmTrdAcc is not read from TradingAccountJson, and
                    /// TotCreditsToPL is not summed from it and OthIncome; the caller sets all
                    /// three.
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
                            /// Dropped when null; MiscOthIncome and TotOthIncome stay separate
                            /// stored values that do not follow the rows.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                            public long MiscOthIncome { get; set; }
                            /// <summary>
                            /// Stored total over the income items above, not recomputed when any of
                            /// them changes.
                            /// </summary>
                            public long TotOthIncome { get; set; }

                            public class OtherIncDtlsJson
                            {
                                public string NatureOfIncome { get; set; }
                                public long Amount { get; set; }
                            }


                        }
                    }
                    /// <summary>
                    /// A third duty block, shared through RatesTaxesPaysJson: it has a Cess field
                    /// and no customs fields, so its keys differ from both TradingAccountJson
                    /// variants.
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
                        public long TotExciseCustomsVAT { get; set; }
                    }
                }
                public partial class PARTA_OIJSon
                {
                    /// <summary>
                    /// Plain strings for method and change flag; values are passed through
                    /// unchecked, and null is written as null.
                    /// </summary>
                    public string MethodOfAcct { get; set; }
                    public string ChangeInAcctMethFlg { get; set; }
                    public long ProfDeviatDueAcctMeth { get; set; }
                    public long DecProOrIncLossUs145_2 { get; set; }

                    /// <summary>
                    /// Omitted when null, so the stock-valuation block appears only when an
                    /// instance is assigned.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public MethodOfValClgStkJson MethodOfValClgStk { get; set; }
                    /// <summary>
                    /// These disallowance and outstanding-amount objects have no Ignore attribute,
                    /// so each is written as a null key when left unset.
                    /// </summary>
                    public NoCredToPLAmtJson NoCredToPLAmt { get; set; }
                    public AmtDisallUs36Json AmtDisallUs36 { get; set; }
                    public AmtDisallUs37Json AmtDisallUs37 { get; set; }
                    public AmtDisallUs40Json AmtDisallUs40 { get; set; }
                    public AmtDisallUs40AJson AmtDisallUs40A { get; set; }
                    public AmtDisallUs43BPyNowAllJson AmtDisallUs43BPyNowAll { get; set; }
                    public AmtDisall43BJson AmtDisall43B { get; set; }
                    public AmtExciseCustomsVATOutstandingJson AmtExciseCustomsVATOutstanding { get; set; }
                    /// <summary>
                    /// Has no ShouldSerialize method and is written even when 0, unlike
                    /// DeemedProfUs33AB just below.
                    /// </summary>
                    public long DeemedProfUs33ABs { get; set; }

                    public long DeemedProfUs33AB { get; set; }
                    /// <summary>
                    /// Json.NET omits DeemedProfUs33AB when this returns false, so a value of 0
                    /// never appears in the output, while DeemedProfUs33AC below has no such check
                    /// and is written as 0.
                    /// </summary>
                    public bool ShouldSerializeDeemedProfUs33AB()
                    {
                        if (DeemedProfUs33AB != 0)
                            return true;
                        else return false;
                    }
                    public long DeemedProfUs33AC { get; set; }

                    public long DeemedProfUs33ABA { get; set; }
                    /// <summary>
                    /// Same zero rule for DeemedProfUs33ABA: a value of 0, or a key missing on
                    /// reading, leaves it out of the output.
                    /// </summary>
                    public bool ShouldSerializeDeemedProfUs33ABA()
                    {
                        if (DeemedProfUs33ABA != 0)
                            return true;
                        else return false;
                    }

                    /// <summary>
                    /// This and the amounts after it are written even when 0.
                    /// </summary>
                    public long ProfTaxAmtUs41 { get; set; }

                    public long PriorAmtIncCrDrPL { get; set; }
                    public long AmountOfExpDisAllwUs14A { get; set; }
                    /// <summary>
                    /// A flag kept as a string, written unchecked.
                    /// </summary>
                    public string ScheduleTPSAFlg { get; set; }

                    /// <summary>
                    /// Valuation methods are strings; EffectOnPL and DecProOrIncLossUs145_A are
                    /// stored amounts that are not derived from the flag.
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
                    /// Five items plus TotNoCredToPLAmt, which is stored rather than summed, so
                    /// with Section28Items 10 and CapReceipt 5 the total reads 15 only if the
                    /// caller sets it.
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
                    public partial class AmtDisallUs36Json
                    {
                        /// <summary>
                        /// The class is declared partial, so other declarations of it can add
                        /// members to the same JSON object. The nine amounts declared here have no
                        /// ShouldSerialize method in this declaration.
                        /// </summary>
                        public long StkInsurPrem { get; set; }

                        public long EmpHealthInsurPrem { get; set; }

                        public long EmpBonusCommSum { get; set; }

                        public long IntOnBorrCap { get; set; }

                        public long ZeroCoupBondDisc { get; set; }

                        public long RecogPFContribAmt { get; set; }

                        public long AppSuperAnnFundAmt { get; set; }

                        public long PensionSchemeSec80CCD { get; set; }

                        /// <summary>
                        /// Last member of this declaration; like the others, it defaults to 0 when
                        /// its key is missing from incoming JSON.
                        /// </summary>
                        public long AppGratFundAmt { get; set; }
                    }


                }



            }
        }
    }
}
