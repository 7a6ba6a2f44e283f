/*
 * Plain data classes that Newtonsoft.Json maps to and from nested JSON objects. They cover a
 * salary section with per-employer entries, a house-property section with per-property owner,
 * tenant and rent details, a business-income section, and a plant-and-machinery holder. No member
 * computes anything: the serializer walks the nesting from each outer object down to the list
 * items and copies values as they are. Output is trimmed in two ways. Reference members marked
 * NullValueHandling.Ignore are dropped when null, and ShouldSerialize methods, which Newtonsoft
 * finds by naming convention, drop empty strings or zero amounts; other numbers are written by
 * default even when zero.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3_24MainJson
    {
        public partial class ITRJSon
        {
            /// <summary>
            /// Salary section: a list of per-employer entries plus summary amounts held as whole
            /// numbers in long. Nothing here derives TotalGrossSalary, NetSalary or
            /// TotIncUnderHeadSalaries from the entries, so whoever fills the object must keep the
            /// totals consistent with Salaries.
            /// </summary>
            public class ScheduleSJson
            {
                /// <summary>
                /// A null list drops the key from the output entirely, while an empty list is still
                /// written as []; on reading, a missing key leaves the property null, so consumers
                /// must null-check before iterating.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SalariesJson> Salaries { get; set; }

                public long TotalGrossSalary { get; set; }

                public long AllwncExtentExemptUs10 { get; set; }

                /// <summary>
                /// Dropped from output when null; when a JSON input lacks the key the property
                /// stays null rather than holding an empty object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AllwncExemptUs10Json AllwncExemptUs10 { get; set; }

                public long NetSalary { get; set; }

                public long Increliefus89A { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long DeductionUS16 { get; set; }

                public long DeductionUnderSection16ia { get; set; }

                public long EntertainmntalwncUs16ii { get; set; }

                public long ProfessionalTaxUs16iii { get; set; }

                public long TotIncUnderHeadSalaries { get; set; }

                /// <summary>
                /// One entry per employer. Strings are written as given except TANofEmployer, and
                /// the two nested objects vanish from the output when null.
                /// </summary>
                public class SalariesJson
                {
                    public string NameOfEmployer { get; set; }

                    public string NatureOfEmployment { get; set; }

                    public string TANofEmployer { get; set; }
                    /// <summary>
                    /// Newtonsoft calls this before writing TANofEmployer: for null or "" it
                    /// returns false and the key is left out, for "ABC" it returns true and the key
                    /// is written. It plays no part in reading, where a missing key leaves the
                    /// property null.
                    /// </summary>
                    public bool ShouldSerializeTANofEmployer() { if (string.IsNullOrEmpty(this.TANofEmployer)) { return false; } else { return true; } }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailJson AddressDetail { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SalarysJson Salarys { get; set; }

                    /// <summary>
                    /// Amounts for one employer, each paired with an optional breakdown object:
                    /// Salary with NatureOfSalary, ValueOfPerquisites with NatureOfPerquisites,
                    /// ProfitsinLieuOfSalary with NatureOfProfitInLieuOfSalary. Nothing here checks
                    /// that an amount equals the sum of its breakdown rows, nor that GrossSalary
                    /// equals the parts.
                    /// </summary>
                    public class SalarysJson
                    {
                        public long GrossSalary { get; set; }

                        public long Salary { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfSalaryJson NatureOfSalary { get; set; }

                        public long ValueOfPerquisites { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfPerquisitesJson NatureOfPerquisites { get; set; }

                        public long ProfitsinLieuOfSalary { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfProfitInLieuOfSalaryJson NatureOfProfitInLieuOfSalary { get; set; }

                        public long IncomeNotified89A { get; set; }

                        /// <summary>
                        /// Null omits the key; list items are written in list order.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }

                        public long IncomeNotifiedOther89A { get; set; }

                        public long IncomeNotifiedPrYr89A { get; set; }
                    }

                    /// <summary>
                    /// Holds only an optional list of breakdown rows; when the list is null the
                    /// object is written as {}.
                    /// </summary>
                    public class NatureOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NatureOfSalaryDtlsTypeJson> OthersIncDtls { get; set; }

                        /// <summary>
                        /// A row pairs a description with an amount; OthNatOfInc is written only
                        /// when it holds text.
                        /// </summary>
                        public class NatureOfSalaryDtlsTypeJson
                        {
                            public string NatureDesc { get; set; }

                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// Same rule as the other ShouldSerialize string checks: null or ""
                            /// omits the key, any other text keeps it.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc() { if (string.IsNullOrEmpty(this.OthNatOfInc)) { return false; } else { return true; } }

                            public long OthAmount { get; set; }
                        }
                    }

                    /// <summary>
                    /// Same JSON shape as NatureOfSalaryJson and NatureOfProfitInLieuOfSalaryJson,
                    /// but a separate C# type, so a row object cannot be moved between the three
                    /// lists and a change to one class does not reach the others.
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
                            /// Returns false for null or "", so the key is skipped; OthAmount
                            /// beside it is always written, even as 0.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc() { if (string.IsNullOrEmpty(this.OthNatOfInc)) { return false; } else { return true; } }

                            public long OthAmount { get; set; }
                        }
                    }

                    public class NatureOfProfitInLieuOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NatureOfProfitInLieuOfSalaryTypeJson> OthersIncDtls { get; set; }

                        public class NatureOfProfitInLieuOfSalaryTypeJson
                        {
                            public string NatureDesc { get; set; }

                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// Null or "" omits OthNatOfInc from the row.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc() { if (string.IsNullOrEmpty(this.OthNatOfInc)) { return false; } else { return true; } }

                            public long OthAmount { get; set; }
                        }
                    }
                }

                /// <summary>
                /// Wrapper whose only member is the row list; a null list gives {}, while a null
                /// wrapper is dropped by the attribute on AllwncExemptUs10.
                /// </summary>
                public class AllwncExemptUs10Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsTypeJson> AllwncExemptUs10Dtls { get; set; }

                    public class AllwncExemptUs10DtlsTypeJson
                    {
                        public string SalNatureDesc { get; set; }

                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// Null or "" omits SalOthNatOfInc; SalNatureDesc and SalOthAmount are
                        /// written regardless.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc() { if (string.IsNullOrEmpty(this.SalOthNatOfInc)) { return false; } else { return true; } }

                        public long SalOthAmount { get; set; }
                    }
                }
            }

            /// <summary>
            /// House-property section: an optional list of properties plus two amounts that are
            /// stored as set, not summed from the list.
            /// </summary>
            public class ScheduleHPJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJson> PropertyDetails { get; set; }

                public long PassThroghIncome { get; set; }

                public long TotalIncomeChargeableUnHP { get; set; }

                public class PropertyDetailsJson
                {
                    /// <summary>
                    /// Serial number of the property, written even when 0; nothing here keeps
                    /// serials unique or in order.
                    /// </summary>
                    public long HPSNo { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }

                    public string PropertyOwner { get; set; }
                    /// <summary>
                    /// Only null is dropped here; "" is still written as "", unlike the string
                    /// fields guarded by ShouldSerialize methods.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string PropertyOwnerOther { get; set; }

                    /// <summary>
                    /// Stored as a string; nothing here ties its value to whether CoOwners is
                    /// filled.
                    /// </summary>
                    public string PropCoOwnedFlg { get; set; }

                    /// <summary>
                    /// A double, so it is written with its fractional part, unlike the long amounts
                    /// elsewhere.
                    /// </summary>
                    public double AsseseeShareProperty { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }

                    /// <summary>
                    /// Written under the key "ifLetOut", lower-case first letter and all, since the
                    /// default resolver uses the property name as it stands.
                    /// </summary>
                    public string ifLetOut { get; set; }

                    /// <summary>
                    /// Null omits the key; nothing here links the presence of tenants to ifLetOut.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }


                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RentdetailsJson Rentdetails { get; set; }


                    /// <summary>
                    /// One co-owner row; serial, name and share are paired with optional
                    /// identifiers that are left out when blank.
                    /// </summary>
                    public class CoOwnersJson
                    {
                        public long CoOwnersSNo { get; set; }

                        public string NameCoOwner { get; set; }

                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// Null or "" leaves PAN_CoOwner out of the row.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner() { if (string.IsNullOrEmpty(this.PAN_CoOwner)) { return false; } else { return true; } }

                        public string Aadhaar_CoOwner { get; set; }
                        public bool ShouldSerializeAadhaar_CoOwner() { if (string.IsNullOrEmpty(this.Aadhaar_CoOwner)) { return false; } else { return true; } }

                        public double PercentShareProperty { get; set; }
                        /// <summary>
                        /// The comparison is exact: 0.0 is dropped, 50.5 is written, and a tiny
                        /// value such as 1e-9 is also written. On reading, a missing key leaves 0.
                        /// </summary>
                        public bool ShouldSerializePercentShareProperty() { if (PercentShareProperty==0) { return false; } else { return true; } }

                    }

                    /// <summary>
                    /// TenantSNo is an int, unlike the long serials in the other rows, so values
                    /// above int range fail on reading.
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }

                        public string NameofTenant { get; set; }

                        public string PANofTenant { get; set; }
                        /// <summary>
                        /// Each of the three tenant identifiers has its own check, so a row may
                        /// carry any mix of them or none.
                        /// </summary>
                        public bool ShouldSerializePANofTenant() { if (string.IsNullOrEmpty(this.PANofTenant)) { return false; } else { return true; } }

                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant() { if (string.IsNullOrEmpty(this.AadhaarofTenant)) { return false; } else { return true; } }

                        public string PANTANofTenant { get; set; }
                        public bool ShouldSerializePANTANofTenant() { if (string.IsNullOrEmpty(this.PANTANofTenant)) { return false; } else { return true; } }
                    }

                    /// <summary>
                    /// Rent figures for one property. The subtotals TotalUnrealizedAndTax,
                    /// BalanceALV, TotalDeduct and IncomeOfHP are stored, not computed from the
                    /// other fields.
                    /// </summary>
                    public class RentdetailsJson
                    {
                        public long AnnualLetableValue { get; set; }

                        public long RentNotRealized { get; set; }
                        /// <summary>
                        /// Zero omits the key and any nonzero value, negative ones included, is
                        /// written; e.g. -5 stays. A reader that finds the key missing gets 0.
                        /// </summary>
                        public bool ShouldSerializeRentNotRealized() { if (RentNotRealized!=0) { return true; } else { return false; } }

                        public long LocalTaxes { get; set; }
                        /// <summary>
                        /// Same zero rule as RentNotRealized: 0 is left out, anything else written.
                        /// </summary>
                        public bool ShouldSerializeLocalTaxes() { if (LocalTaxes!=0) { return true; } else { return false; } }

                        /// <summary>
                        /// Always written, even when RentNotRealized and LocalTaxes are both
                        /// omitted for being 0, so the total can appear without its parts.
                        /// </summary>
                        public long TotalUnrealizedAndTax { get; set; }

                        public long BalanceALV { get; set; }

                        public long AnnualOfPropOwned { get; set; }

                        public long ThirtyPercentOfBalance { get; set; }

                        public long IntOnBorwCap { get; set; }

                        public long TotalDeduct { get; set; }

                        public long ArrearsUnrealizedRentRcvd { get; set; }
                        /// <summary>
                        /// Left out when 0, written for any other value.
                        /// </summary>
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd() { if (ArrearsUnrealizedRentRcvd != 0) { return true; } else { return false; } }

                        public long IncomeOfHP { get; set; }
                    }
                }
            }

            /// <summary>
            /// Business-income section. Only BusinessIncOthThanSpec is dropped when null;
            /// SpecBusinessInc, SpecifiedBusinessInc and BusSetoffCurrYr carry no attribute, so
            /// under default settings a null one is written as JSON null.
            /// </summary>
            public class Itr3scheduleBPJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusinessincoththanspecJSon BusinessIncOthThanSpec { get; set; }

                public SpecBusinessIncJSon SpecBusinessInc { get; set; }

                public SpecifiedBusinessIncJSon SpecifiedBusinessInc { get; set; }

                public long IncChrgUnHdProftGain { get; set; }

                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }
                /// <summary>
                /// A long run of line amounts with sub-objects. Subtotals such as TotExpDebPL,
                /// AdjustedPLOthThanSpecBus and TotDeductionAmts are stored, not derived, so they
                /// stay as the caller set them.
                /// </summary>
                public class BusinessincoththanspecJSon
                {
                    public long ProfBfrTaxPL { get; set; }

                    public long NetPLFromSpecBus { get; set; }

                    public long NetPLFromSpecifiedBus { get; set; }

                    /// <summary>
                    /// No NullValueHandling attribute, so a null value here is written as null
                    /// under default settings rather than omitted.
                    /// </summary>
                    public IncreccredplothheaddtlsJSon IncRecCredPLOthHeadDtls { get; set; }

                    public long PLUs44sChapXIIG { get; set; }

                    public ProfitlossinclrefrdsecJSon ProfitLossInclRefrdSec { get; set; }

                    public long TotalProfitFrmActCvrd { get; set; }

                    public ProfitfrmactcvrdJSon ProfitFrmActCvrd { get; set; }

                    public IncCredPLJSon IncCredPL { get; set; }

                    public long BalancePLOthThanSpecBus { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchBpHeadsIncTypeExpenseJSon ExpDebToPLOthHeadDtls { get; set; }

                    public long ExpDebToPLExemptInc { get; set; }

                    public long ExpDebToPLExemptIncDisAllwUs14A { get; set; }

                    public long TotExpDebPL { get; set; }

                    public long AdjustedPLOthThanSpecBus { get; set; }

                    public long DepreciationDebPLCosAct { get; set; }

                    public DepreciationAllowITAct32JSon DepreciationAllowITAct32 { get; set; }

                    public long AdjustPLAfterDeprOthSpecInc { get; set; }

                    public long AmtDebPLDisallowUs36 { get; set; }

                    public long AmtDebPLDisallowUs37 { get; set; }

                    public long AmtDebPLDisallowUs40 { get; set; }

                    public long AmtDebPLDisallowUs40A { get; set; }

                    public long AmtDebPLDisallowUs43B { get; set; }

                    public long InterestDisAllowUs23SMEAct { get; set; }

                    public long DeemIncUs41 { get; set; }

                    public long DeemIncUs3380HHD80IA { get; set; }

                    /// <summary>
                    /// This and the following DeemInc amounts up to DeemIncUs80IA are left out when
                    /// 0; DeemIncUs41, DeemIncUs3380HHD80IA and DeemIncUs43CA have no such method
                    /// and are written even as 0.
                    /// </summary>
                    public long DeemIncUs32AD { get; set; }
                    public bool ShouldSerializeDeemIncUs32AD() { if (DeemIncUs32AD!=0) { return true; } else { return false; } }

                    public long DeemIncUs33AB { get; set; }
                    public bool ShouldSerializeDeemIncUs33AB() { if (DeemIncUs33AB != 0) { return true; } else { return false; } }

                    public long DeemIncUs33ABA { get; set; }
                    public bool ShouldSerializeDeemIncUs33ABA() { if (DeemIncUs33ABA != 0) { return true; } else { return false; } }

                    public long DeemIncUs35ABA { get; set; }
                    public bool ShouldSerializeDeemIncUs35ABA() { if (DeemIncUs35ABA != 0) { return true; } else { return false; } }

                    public long DeemIncUs35ABB { get; set; }
                    public bool ShouldSerializeDeemIncUs35ABB() { if (DeemIncUs35ABB != 0) { return true; } else { return false; } }

                    public long DeemIncUs40A3A { get; set; }
                    public bool ShouldSerializeDeemIncUs40A3A() { if (DeemIncUs40A3A != 0) { return true; } else { return false; } }

                    public long DeemIncUs72A { get; set; }
                    public bool ShouldSerializeDeemIncUs72A() { if (DeemIncUs72A != 0) { return true; } else { return false; } }

                    public long DeemIncUs80HHD { get; set; }
                    public bool ShouldSerializeDeemIncUs80HHD() { if (DeemIncUs80HHD != 0) { return true; } else { return false; } }

                    public long DeemIncUs80IA { get; set; }
                    public bool ShouldSerializeDeemIncUs80IA() { if (DeemIncUs80IA != 0) { return true; } else { return false; } }

                    /// <summary>
                    /// Has no ShouldSerialize method, so unlike its neighbours it appears in the
                    /// output as 0.
                    /// </summary>
                    public long DeemIncUs43CA { get; set; }

                    public long OthItemDisallowUs28To44DA { get; set; }

                    public long AnyOthIncNotInclInExpDisallowPL { get; set; }

                    public long AnyOthIncNotInclInSalary { get; set; }

                    public long AnyOthIncNotInclInBonus { get; set; }

                    public long AnyOthIncNotInclInCommission { get; set; }

                    public long AnyOthIncNotInclInInterest { get; set; }

                    public long AnyOthIncNotInclInOthers { get; set; }

                    public long IncProfDecLossAccICDSAdj { get; set; }

                    public long TotAfterAddToPLDeprOthSpecInc { get; set; }

                    public long DeductUs32_1_iii { get; set; }

                    public long DebPLUs35ExcessAmt { get; set; }

                    public long AmtDisallUs40NowAllow { get; set; }

                    public long AmtDisallUs43BNowAllow { get; set; }

                    public long AnyOthAmtAllDeduct { get; set; }

                    public long DecProfIncLossAccICDSAdj { get; set; }

                    public long TotDeductionAmts { get; set; }

                    public long PLAftAdjDedBusOthThanSpec { get; set; }

                    public DeemedprofitbususJSon DeemedProfitBusUs { get; set; }

                    public long NetPLAftAdjBusOthThanSpec { get; set; }

                    public long NetPLBusOthThanSpec7A7B7C { get; set; }

                    public long ChrgblIncUndrRule7 { get; set; }

                    public long DeemedChrgblIncUndrRule7A { get; set; }

                    public long DeemedChrgblIncUndrRule7B1 { get; set; }

                    public long DeemedChrgblIncUndrRule7B1A { get; set; }

                    public long DeemedChrgblIncUndrRule8 { get; set; }

                    public long IncomeOtherThanRule { get; set; }

                    public long BalIncDeemedFrmAgri { get; set; }

                    /// <summary>
                    /// Amounts split by category. Only Us115BBH is renamed; Us115BBF and Us115BBG
                    /// keep their C# names as JSON keys.
                    /// </summary>
                    public class IncreccredplothheaddtlsJSon
                    {
                        public long Salary { get; set; }

                        public long HouseProperty { get; set; }

                        public long CapitalGains { get; set; }

                        public long OtherSources { get; set; }

                        public long Dividend { get; set; }

                        public long OtherThanDividend { get; set; }

                        public long Us115BBF { get; set; }

                        public long Us115BBG { get; set; }

                        /// <summary>
                        /// A C# identifier cannot start with a digit, so the attribute maps the
                        /// JSON key "115BBH" to this property for both writing and reading.
                        /// </summary>
                        [JsonProperty("115BBH")]
                        public long Us115BBH { get; set; }
                    }

                    /// <summary>
                    /// Seven amounts, one per Us section named in the properties, each written even
                    /// when 0.
                    /// </summary>
                    public class ProfitlossinclrefrdsecJSon
                    {
                        public long ProfitLossUs44AD { get; set; }

                        public long ProfitLossUs44ADA { get; set; }

                        public long ProfitLossUs44AE { get; set; }

                        public long ProfitLossUs44B { get; set; }

                        public long ProfitLossUs44BB { get; set; }

                        public long ProfitLossUs44BBA { get; set; }

                        public long ProfitLossUs44DA { get; set; }
                    }

                    /// <summary>
                    /// Five amounts matching the rule-numbered fields on the parent; nothing here
                    /// checks they agree with ChrgblIncUndrRule7 and the rest.
                    /// </summary>
                    public class ProfitfrmactcvrdJSon
                    {
                        public long ProfitFrmActCvrdUndrRule7 { get; set; }

                        public long ProfitFrmActCvrdUndrRule7A { get; set; }

                        public long ProfitFrmActCvrdUndrRule7B1 { get; set; }

                        public long ProfitFrmActCvrdUndrRule7B1A { get; set; }

                        public long ProfitFrmActCvrdUndrRule8 { get; set; }
                    }

                    /// <summary>
                    /// FirmShareInc and AOPBOISharInc are always written; OtherExmptIncDtl is
                    /// dropped when null. OthExempInc and TotExempIncPL are stored values, not sums
                    /// of the detail rows.
                    /// </summary>
                    public class IncCredPLJSon
                    {
                        public long FirmShareInc { get; set; }

                        public long AOPBOISharInc { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OtherExmptIncDtlJson OtherExmptIncDtl { get; set; }
                        
                        /// <summary>
                        /// A single named amount followed by an optional list of named amounts; a
                        /// null list drops its key.
                        /// </summary>
                        public class OtherExmptIncDtlJson
                        {
                            public string OperatingDividendName { get; set; }

                            public long OperatingDividendAmt { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }

                            /// <summary>
                            /// Name and amount pair; both are written even when the name is null or
                            /// the amount 0.
                            /// </summary>
                            public class OtherExmptIncDtlsJSon
                            {
                                public string OperatingRevenueName { get; set; }

                                public long OperatingRevenueAmt { get; set; }
                            }
                        }
                        public long OthExempInc { get; set; }

                        public long TotExempIncPL { get; set; }
                    }

                    /// <summary>
                    /// Same keys as IncreccredplothheaddtlsJSon without Dividend and
                    /// OtherThanDividend, with the same "115BBH" renaming.
                    /// </summary>
                    public class SchBpHeadsIncTypeExpenseJSon
                    {
                        public long Salary { get; set; }

                        public long HouseProperty { get; set; }

                        public long CapitalGains { get; set; }

                        public long OtherSources { get; set; }

                        public long Us115BBF { get; set; }

                        public long Us115BBG { get; set; }

                        [JsonProperty("115BBH")]
                        public long Us115BBH { get; set; }
                    }

                    /// <summary>
                    /// Per-section amounts with a stored total; TotDeemedProfitBusUs is not summed
                    /// from the seven fields here.
                    /// </summary>
                    public class DeemedprofitbususJSon
                    {
                        public long Section44AD { get; set; }

                        public long Section44ADA { get; set; }

                        public long Section44AE { get; set; }

                        public long Section44B { get; set; }

                        public long Section44BB { get; set; }

                        public long Section44BBA { get; set; }

                        public long Section44DA { get; set; }

                        public long TotDeemedProfitBusUs { get; set; }
                    }

                    /// <summary>
                    /// Two amounts and a stored total; the total is not summed from them here.
                    /// </summary>
                    public class DepreciationAllowITAct32JSon
                    {
                        public long DepreciationAllowUs32_1_ii { get; set; }

                        public long DepreciationAllowUs32_1_i { get; set; }

                        public long TotDeprAllowITAct { get; set; }
                    }
                }
                /// <summary>
                /// Four amounts for this block; AdjustedPLFrmSpecuBus is stored as given rather
                /// than computed from the other three.
                /// </summary>
                public class SpecBusinessIncJSon
                {
                    public long NetPLFrmSpecBus { get; set; }

                    public long AdditionUs28to44DA { get; set; }

                    public long DeductUs28to44DA { get; set; }

                    public long AdjustedPLFrmSpecuBus { get; set; }
                }

                /// <summary>
                /// Amounts plus an optional row list. DeductionUs35AD is the only member here with
                /// a ShouldSerialize method.
                /// </summary>
                public class SpecifiedBusinessIncJSon
                {
                    public long NetPLFrmSpecifiedBus { get; set; }

                    public long AddSec28to44DA { get; set; }

                    public long DedSec28to44DAOTDedSec35AD { get; set; }

                    public long ProfitLossSpecifiedBusiness { get; set; }

                    public long DeductionUs35AD { get; set; }
                    /// <summary>
                    /// DeductionUs35AD is left out when 0 and written otherwise; PLFrmSpecifiedBus
                    /// beside it is always written.
                    /// </summary>
                    public bool ShouldSerializeDeductionUs35AD() { if (DeductionUs35AD != 0) { return true; } else { return false; } }

                    public long PLFrmSpecifiedBus { get; set; }

                    /// <summary>
                    /// Null omits the key; each row carries a single string.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DedUs35ADSubSec5DtlsJSon> DedUs35ADSubSec5Dtls { get; set; }

                    public class DedUs35ADSubSec5DtlsJSon
                    {
                        public string DedUs35ADSubSec5 { get; set; }
                    }
                }

                /// <summary>
                /// LossSetOffOnBusLoss, TotLossSetOffOnBus and LossRemainSetOffOnBus are always
                /// written; the two nested members share one type and are each dropped when null.
                /// </summary>
                public class BusSetoffCurrYrJSon
                {

                    public long LossSetOffOnBusLoss { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BusLossCurrYearSetoffTypeJSon SpeculativeInc { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BusLossCurrYearSetoffTypeJSon SpecifiedInc { get; set; }

                    public long TotLossSetOffOnBus { get; set; }

                    public long LossRemainSetOffOnBus { get; set; }
                }
            }

            public partial class ScheduleDPMJSon
            {
                /// <summary>
                /// No NullValueHandling attribute, so a null PlantMachinery is written as null
                /// under default settings.
                /// </summary>
                public PlantMachineryJSon PlantMachinery { get; set; }

                public partial class PlantMachineryJSon
                {
                    /// <summary>
                    /// The four rate members have no attribute, so a null one is written as null
                    /// rather than omitted.
                    /// </summary>
                    public Rate15JSon Rate15 { get; set; }

                    public Rate30JSon Rate30 { get; set; }

                    public Rate40JSon Rate40 { get; set; }

                    public Rate45JSon Rate45 { get; set; }

                    /// <summary>
                    /// Wraps one DepreciationDetail object under that key, with no other members.
                    /// </summary>
                    public class Rate15JSon
                    {
                        public DepreciationDetailJson DepreciationDetail { get; set; }
                    }
                }
            }
        }
    }
}
