/*
 * Nested data classes that Newtonsoft.Json writes to, and reads from, a tree of JSON objects. Each
 * class is one object, each property one key, and child objects and arrays are nested class
 * instances and List<T> values. Nothing here computes a value: totals and derived amounts are
 * stored as given, so the caller must set them consistently before serializing. A JsonProperty
 * attribute with NullValueHandling.Ignore drops a null property, and a public bool
 * ShouldSerializeX method, found by Json.NET through its name, drops property X when it returns
 * false. Both rules act only when writing, and reading leaves absent keys at their defaults.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR2_25MainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleSJson
            {
                public partial class SalariesJson
                {
                    /// <summary>
                    /// One salary entry: long amounts sit beside optional breakdown objects. Each
                    /// long is a value type and carries no omission rule, so it is written on every
                    /// serialization, as 0 when unset.
                    /// </summary>
                    public class SalarysJson
                    {
                        /// <summary>
                        /// Gross and net figures are stored independently; no code here checks that
                        /// Salary relates to GrossSalary, so the caller keeps them consistent.
                        /// </summary>
                        public long GrossSalary { get; set; }
                        public long Salary { get; set; }
                        /// <summary>
                        /// With NullValueHandling.Ignore, leaving this null removes the
                        /// NatureOfSalary key from the output entirely instead of writing
                        /// "NatureOfSalary": null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfSalaryJson NatureOfSalary { get; set; }
                        public long ValueOfPerquisites { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfPerquisitesJson NatureOfPerquisites { get; set; }
                        public long ProfitsinLieuOfSalary { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfProfitInLieuOfSalaryJson NatureOfProfitInLieuOfSalary { get; set; }
                        public long IncomeNotified89A { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }
                        public long IncomeNotifiedOther89A { get; set; }
                        public long IncomeNotifiedPrYr89A { get; set; }
                    }
                    /// <summary>
                    /// Wraps a list of detail rows; a null list is omitted, which makes this object
                    /// serialize as {} when it is present but has no rows.
                    /// </summary>
                    public class NatureOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        /// <summary>
                        /// This nested class is distinct from the same-named classes under
                        /// NatureOfPerquisitesJson and NatureOfProfitInLieuOfSalaryJson, so rows
                        /// cannot be moved between those lists without copying them into the other
                        /// type.
                        /// </summary>
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// Json.NET finds this method because its name is ShouldSerialize plus
                            /// the exact property name; renaming OthNatOfInc without renaming this
                            /// method silently removes the rule. Null and "" both give false, so
                            /// for example OthNatOfInc = "" leaves no OthNatOfInc key, while "abc"
                            /// is written.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true;
                            }
                            /// <summary>
                            /// Written as 0 when unset, since no condition guards it, unlike
                            /// OthNatOfInc above.
                            /// </summary>
                            public long OthAmount { get; set; }
                        }
                    }
                    /// <summary>
                    /// Same JSON shape as NatureOfSalaryJson, with its own nested row type.
                    /// </summary>
                    public class NatureOfPerquisitesJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// Same rule as the other OthNatOfInc methods: a null or empty value
                            /// leaves the key out of the written JSON.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true;
                            }
                            public long OthAmount { get; set; }
                        }
                    }
                    /// <summary>
                    /// Same JSON shape as the two breakdown classes above, again with its own row
                    /// type.
                    /// </summary>
                    public class NatureOfProfitInLieuOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// A null or empty OthNatOfInc is not written; any other string is.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true;
                            }
                            public long OthAmount { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Holds a list of detail rows; a null list is omitted from the output.
                /// </summary>
                public class AllwncExemptUs10Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }

                    /// <summary>
                    /// Mirrors the OthersIncDtlsJson row shape, but its keys carry a Sal prefix, so
                    /// the JSON key names differ from those rows.
                    /// </summary>
                    public class AllwncExemptUs10DtlsJson
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so SalOthNatOfInc appears only when it
                        /// holds text; SalOthAmount is still written as 0 if unset.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(SalOthNatOfInc)) return false; else return true;
                        }
                        public long SalOthAmount { get; set; }
                    }
                }
                public class Section10_13AJSon
                {
                    /// <summary>
                    /// Two rules overlap here: the attribute drops null, and
                    /// ShouldSerializePlaceofwork drops both null and "". Removing the attribute
                    /// still keeps null out; removing the method lets "" through as "Placeofwork":
                    /// "".
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Placeofwork { get; set; }
                    public bool ShouldSerializePlaceofwork()
                    {
                        if (string.IsNullOrEmpty(Placeofwork)) return false; else return true;
                    }
                    /// <summary>
                    /// These six amounts have no omission rule and are written even when 0. Any
                    /// relation between them, such as a figure derived from rent paid, is not
                    /// computed here.
                    /// </summary>
                    public long ActlHRARecv { get; set; }
                    public long ActlRentPaid { get; set; }
                    public long DtlsSalUsSec171 { get; set; }
                    public long ActlRentPaid10Per { get; set; }
                    public long Sal40Or50Per { get; set; }
                    public long EligbleExmpAllwncUs13A { get; set; }
                }
            }
            /// <summary>
            /// Holds the property rows and two summary amounts; the summaries are plain stored
            /// values, not sums computed from PropertyDetails.
            /// </summary>
            public class ScheduleHPJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJson> PropertyDetails { get; set; }
                public long PassThroghIncome { get; set; }
                public long TotalIncomeChargeableUnHP { get; set; }

                /// <summary>
                /// One property row: owner and co-owner data, tenants, and an optional rent
                /// breakdown. Each optional child is dropped from the output when null.
                /// </summary>
                public class PropertyDetailsJson
                {
                    /// <summary>
                    /// An int serial number with no omission rule, so a row created without setting
                    /// it is written as 0.
                    /// </summary>
                    public int HPSNo { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    public string PropertyOwner { get; set; }
                    /// <summary>
                    /// Null omits this key, but "" is still written as an empty string because no
                    /// ShouldSerialize method guards it.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string PropertyOwnerOther { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// Stored as a double, so it is written in JSON number form, for example 50 as
                    /// 50.0. Nothing here limits its range.
                    /// </summary>
                    public double AsseseeShareProperty { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    /// <summary>
                    /// Each co-owner row writes CoOwnersSNo and NameCoOwner unconditionally; its
                    /// other three keys are conditional.
                    /// </summary>
                    public class CoOwnersJson
                    {
                        public int CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// A null or empty PAN_CoOwner is left out; Aadhaar_CoOwner follows the
                        /// same rule in the next method.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            if (string.IsNullOrEmpty(PAN_CoOwner)) return false; else return true;
                        }
                        public string Aadhaar_CoOwner { get; set; }
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            if (string.IsNullOrEmpty(Aadhaar_CoOwner)) return false; else return true;
                        }
                        public double PercentShareProperty { get; set; }
                        /// <summary>
                        /// The test is exact equality with 0, so 0.0 drops the key while 0.5 or 100
                        /// is written. NaN is not equal to 0, so it would be written.
                        /// </summary>
                        public bool ShouldSerializePercentShareProperty()
                        {
                            if (PercentShareProperty == 0) return false; else return true;
                        }
                    }
                    /// <summary>
                    /// A plain string with no omission rule: null is written as null, unless the
                    /// serializer's own settings say otherwise.
                    /// </summary>
                    public string ifLetOut { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RentdetailsJson Rentdetails { get; set; }
                    /// <summary>
                    /// Each identifier field is written only when non-empty. NameofTenant is the
                    /// only string here always written, even when null.
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        public bool ShouldSerializePANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANofTenant)) return false; else return true;
                        }
                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            if (string.IsNullOrEmpty(AadhaarofTenant)) return false; else return true;
                        }
                        public string PANTANofTenant { get; set; }
                        public bool ShouldSerializePANTANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANTANofTenant)) return false; else return true;
                        }
                    }
                    /// <summary>
                    /// A null Rentdetails drops this whole object from the property row. Once it is
                    /// present, its unguarded longs are always written.
                    /// </summary>
                    public class RentdetailsJson
                    {
                        public long AnnualLetableValue { get; set; }
                        public long RentNotRealized { get; set; }
                        /// <summary>
                        /// Only nonzero amounts are written: 0 drops the key, while any other
                        /// value, including a negative one such as -500, is kept. The same != 0
                        /// test guards LocalTaxes, IntOnBorwCap and ArrearsUnrealizedRentRcvd.
                        /// </summary>
                        public bool ShouldSerializeRentNotRealized()
                        {
                            if (RentNotRealized != 0) return true; else return false;
                        }
                        public long LocalTaxes { get; set; }
                        public bool ShouldSerializeLocalTaxes()
                        {
                            if (LocalTaxes != 0) return true; else return false;
                        }
                        /// <summary>
                        /// TotalUnrealizedAndTax, BalanceALV and ThirtyPercentOfBalance are stored
                        /// values; nothing here derives them from the other amounts.
                        /// </summary>
                        public long TotalUnrealizedAndTax { get; set; }
                        public long BalanceALV { get; set; }
                        public long AnnualOfPropOwned { get; set; }
                        public long ThirtyPercentOfBalance { get; set; }
                        public long IntOnBorwCap { get; set; }
                        public bool ShouldSerializeIntOnBorwCap()
                        {
                            if (IntOnBorwCap != 0) return true; else return false;
                        }
                        /// <summary>
                        /// This type is the Section24BJSon declared inside ITRJson. Here it is
                        /// reached through the enclosing scope rather than being nested in
                        /// RentdetailsJson.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Section24BJSon Section24B { get; set; }
                        public long TotalDeduct { get; set; }
                        public long ArrearsUnrealizedRentRcvd { get; set; }
                        /// <summary>
                        /// Written only when nonzero, under the same rule as RentNotRealized.
                        /// </summary>
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                        {
                            if (ArrearsUnrealizedRentRcvd != 0) return true; else return false;
                        }
                        public long IncomeOfHP { get; set; }
                    }
                }
            }
            /// <summary>
            /// A loan list plus a stored total; TotalInterestUs24B is not summed from the
            /// InterestUs24B values of the rows.
            /// </summary>
            public class Section24BJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Section24BDtlsJson> Section24BDtls { get; set; }
                public long TotalInterestUs24B { get; set; }

                /// <summary>
                /// One loan row: three strings always written, a conditional date, and three
                /// amounts always written.
                /// </summary>
                public class Section24BDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    /// <summary>
                    /// The date is kept as a string with no parsing or format check; null or ""
                    /// leaves the key out.
                    /// </summary>
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan)) return false; else return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long InterestUs24B { get; set; }
                }
            }
            public partial class ScheduleCGFor23Json
            {
                /// <summary>
                /// Both gain sections are optional and are omitted when null. The long totals after
                /// them are always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermCapGainFor23Json ShortTermCapGainFor23 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermCapGain23Json LongTermCapGain23 { get; set; }
                /// <summary>
                /// SumOfCGIncm and TotScheduleCGFor23 are stored as given and not added up from the
                /// nested sections.
                /// </summary>
                public long SumOfCGIncm { get; set; }
                public long IncmFromVDATrnsf { get; set; }
                public long TotScheduleCGFor23 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrYrLossesJson CurrYrLosses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }

                /// <summary>
                /// Holds the short-term gain sections; its nested SaleofLandBuildJson and
                /// CapitalLossBuyBackSharesJson are separate types from the same-named ones under
                /// LongTermCapGain23Json.
                /// </summary>
                public class ShortTermCapGainFor23Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }
                    /// <summary>
                    /// NRISecur115AD and SaleOnOtherAssets share the type
                    /// EquityOrUnitSec94TypeJson, so the same object shape appears under two
                    /// different keys.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec94TypeJson NRISecur115AD { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec94TypeJson SaleOnOtherAssets { get; set; }
                    /// <summary>
                    /// Has no null rule, unlike UnutilizedLtcgFlag, so a null here is written as
                    /// null unless serializer settings drop it.
                    /// </summary>
                    public string UnutilizedStcgFlag { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgPrvYrStcgJson UnutilizedCg { get; set; }
                    
                    /// <summary>
                    /// From here down the amounts are unguarded longs written even when 0.
                    /// TotalSTCG is not computed from them.
                    /// </summary>
                    public long AmtDeemedStcg { get; set; }
                    public long TotalAmtDeemedStcg { get; set; }
                    public long PassThrIncNatureSTCG { get; set; }
                    public long PassThrIncNatureSTCG15Per { get; set; }
                    public long PassThrIncNatureSTCG20Per { get; set; }
                    public long PassThrIncNatureSTCG30Per { get; set; }
                    public long PassThrIncNatureSTCGAppRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRITaxUsDTAAStcgTypeJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                    public long TotalAmtTaxUsDTAAStcg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }
                    public long TotalSTCG { get; set; }
                    /// <summary>
                    /// A total plus rate-tagged rows; the total is stored as given, and the list is
                    /// dropped when null.
                    /// </summary>
                    public class CapitalLossBuyBackSharesJson
                    {
                        public long TotalCapitalLossBuyBackShares { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<CapitalLossBuyBackSharesDtlsDtlsJson> CapitalLossBuyBackSharesDtls { get; set; }
                        public class CapitalLossBuyBackSharesDtlsDtlsJson
                        {
                            /// <summary>
                            /// The rate is kept as a string, so its text is written exactly as set,
                            /// with no numeric form imposed.
                            /// </summary>
                            public string Rate { get; set; }
                            public long Amount { get; set; }
                        }
                    }
                    /// <summary>
                    /// Wraps the land-and-building rows under the short-term section; a null list
                    /// is omitted.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                        public class SaleofLandBuildDtlsJson
                        {
                            public string DateofPurchase { get; set; }
                            /// <summary>
                            /// Uses the negated form, but the result matches the other methods:
                            /// null or "" gives false and drops DateofPurchase. DateofSale and
                            /// ImproveDate follow the same test.
                            /// </summary>
                            public bool ShouldSerializeDateofPurchase()
                            {
                                if (!string.IsNullOrEmpty(DateofPurchase)) return true; else return false;
                            }
                            public string DateofSale { get; set; }
                            public bool ShouldSerializeDateofSale()
                            {
                                if (!string.IsNullOrEmpty(DateofSale)) return true; else return false;
                            }
                            /// <summary>
                            /// These amounts have no omission rule and are written as 0 when unset;
                            /// fields such as TotalDedn and Balance are not derived from the
                            /// others.
                            /// </summary>
                            public long FullConsideration { get; set; }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public string ImproveDate { get; set; }
                            public bool ShouldSerializeImproveDate()
                            {
                                if (!string.IsNullOrEmpty(ImproveDate)) return true; else return false;
                            }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                            public long Balance { get; set; }
                            public long DeductionUs54B { get; set; }
                            public long STCGonImmvblPrprty { get; set; }
                            /// <summary>
                            /// An optional nested object that is omitted when null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                    }
                    /// <summary>
                    /// One row per section code, carrying two optional detail objects of the same
                    /// type under different keys, and a stored total.
                    /// </summary>
                    public class EquityMFonSTTJson
                    {
                        public string MFSectionCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls_BE { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                        public long TotalCapGainonassets { get; set; }
                    }
                    /// <summary>
                    /// Four unguarded amounts, each written even when 0.
                    /// </summary>
                    public class NRITransacSec48DtlJson
                    {
                        public long NRItaxSTTPaid { get; set; }
                        public long NRItaxSTTPaidTransferBE { get; set; }
                        public long NRItaxSTTPaidTransferAE { get; set; }
                        public long NRItaxSTTNotPaid { get; set; }
                    }
                }
                public partial class LongTermCapGain23Json
                {
                    /// <summary>
                    /// The SaleofLandBuildJson named here resolves to the nested class inside
                    /// LongTermCapGain23Json, not the short-term one, because the innermost
                    /// enclosing scope wins.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec54TypeDebn112Json SaleofBondsDebntr { get; set; }
                    /// <summary>
                    /// A list of rows, not a single object, unlike the Proviso112Applicable_115ACA
                    /// entry on the next property.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Proviso112ApplicableJson> Proviso112Applicable { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Proviso112Applicable_115ACAJson Proviso112Applicable_115ACA { get; set; }
                    /// <summary>
                    /// SaleOfEquityShareUs112A and NRISaleOfEquityShareUs112A share one type, so
                    /// the same shape is written under two keys.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRISaleofForeignAssetJson NRISaleofForeignAsset { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofAssetNADtlsJson SaleofAssetNADtls { get; set; }
                    /// <summary>
                    /// Both the attribute and the string type allow null, so a null flag drops the
                    /// key, but "" is still written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string UnutilizedLtcgFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgPrvYrLtcgJson UnutilizedCg { get; set; }
                    /// <summary>
                    /// These amounts are unguarded and written even when 0. The BE and AE pairs are
                    /// separate stored values, and TotalLTCG is not computed from them.
                    /// </summary>
                    public long AmtDeemedLtcg { get; set; }
                    public long AmtDeemedLtcgTransferBE { get; set; }
                    public long AmtDeemedLtcgTransferAE { get; set; }
                    public long TotalAmtDeemedLtcg { get; set; }
                    public long TotalAmtDeemedLtcgTransferBE { get; set; }
                    public long TotalAmtDeemedLtcgTransferAE { get; set; }
                    public long PassThrIncNatureLTCG { get; set; }
                    public long PassThrIncNatureLTCGUs112A { get; set; }
                    public long PassThrIncNatureLTCGUs112A12_5Per { get; set; }
                    public long PassThrIncNatureLTCG10Per { get; set; }
                    public long PassThrIncNatureLTCG12_5Per { get; set; }
                    public long PassThrIncNatureLTCG20Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRITaxUsDTAALtcgTypeJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }
                    public long TotalAmtTaxUsDTAALtcg { get; set; }
                    public long TotalLTCG { get; set; }
                    /// <summary>
                    /// Unlike most nested objects here, these two properties carry no
                    /// NullValueHandling attribute, so whether a null is written depends on the
                    /// serializer's own settings.
                    /// </summary>
                    public class SaleofAssetNADtlsJson
                    {
                        public EquityOrUnitSec54TypeJson SaleofAssetNA_BE { get; set; }
                        public EquityOrUnitSec54TypeJson SaleofAssetNA { get; set; }
                        public long TotalCapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// Same shape as the short-term CapitalLossBuyBackSharesJson, but a distinct
                    /// type, so objects of one cannot be assigned to properties of the other.
                    /// </summary>
                    public class CapitalLossBuyBackSharesJson
                    {
                        public long TotalCapitalLossBuyBackShares { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<CapitalLossBuyBackSharesDtlsDtlsJson> CapitalLossBuyBackSharesDtls { get; set; }
                        public class CapitalLossBuyBackSharesDtlsDtlsJson
                        {
                            public string Rate { get; set; }
                            public long Amount { get; set; }
                        }
                    }
                    public partial class SaleofLandBuildJson
                    {
                        /// <summary>
                        /// A null row list drops the key, while TotalLTCGImmblPrprty below is
                        /// written even when 0.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                        /// <summary>
                        /// A stored total, not summed from the rows in SaleofLandBuildDtls.
                        /// </summary>
                        public long TotalLTCGImmblPrprty { get; set; }
                    }
                }
            }
        }
    }
}
