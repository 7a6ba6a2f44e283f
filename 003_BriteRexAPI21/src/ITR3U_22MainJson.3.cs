/*
 * Defines the nested object shapes that Newtonsoft.Json maps to and from a return's JSON: a salary
 * schedule with breakdown lists, an exempt-allowance list, a house-property schedule with owners,
 * tenants and rent figures, a business-income schedule, and a plant-and-machinery depreciation
 * schedule. The classes hold only auto-properties and compute nothing, so every total, balance or
 * share field carries whatever the caller assigned. Output shape is controlled in two ways.
 * NullValueHandling.Ignore drops null references. Public ShouldSerializeX methods, which
 * Newtonsoft finds by name, drop a property when they return false. Nesting decides type identity:
 * same-named inner classes under different parents are separate types, and a type name resolves to
 * the nearest enclosing declaration.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3U_22MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleSJson
            {
                public partial class SalariesJson
                {
                    /// <summary>
                    /// A null Salarys is left out of the output entirely rather than written as
                    /// null. On reading, a JSON null is skipped, so the property keeps its current
                    /// value.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SalarysJson Salarys { get; set; }

                    /// <summary>
                    /// Each long amount is paired with an optional breakdown object. The amounts
                    /// are value types and are always written, including 0. The breakdowns are
                    /// dropped when null. Nothing here checks that a breakdown's OthAmount values
                    /// add up to its amount.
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
                        /// The ITRJSon qualifier binds this to the type nested directly in ITRJSon,
                        /// not to any same-named inner type. A null list is omitted, but an empty
                        /// list is still written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ITRJSon.IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }

                        public long IncomeNotifiedOther89A { get; set; }

                    }
                    /// <summary>
                    /// Its OthersIncDtlsJson is a different type from the identically shaped ones
                    /// under NatureOfPerquisitesJson and NatureOfProfitInLieuOfSalaryJson.
                    /// Instances cannot be moved between lists, and any field change must be
                    /// repeated in all three.
                    /// </summary>
                    public class NatureOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                        public class OthersIncDtlsJson
                        {
                            /// <summary>
                            /// NatureDesc has no guard, so under Newtonsoft's default settings a
                            /// null value is written as "NatureDesc": null.
                            /// </summary>
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// Newtonsoft calls this before writing OthNatOfInc and omits the key
                            /// when it returns false. For example, "" and null are both dropped
                            /// while "X" is written. Reading the output back gives null where ""
                            /// was set. If the property is renamed without renaming this method,
                            /// the link breaks silently and the key is always written.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc() { if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true; }
                            public long OthAmount { get; set; }


                        }
                    }
                    /// <summary>
                    /// Same shape and serialization rules as the salary breakdown, but declared as
                    /// a separate nested type.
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
                            /// Omits OthNatOfInc when it is null or empty, found by name in the
                            /// same way as the salary breakdown's guard.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc() { if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true; }
                            public long OthAmount { get; set; }


                        }
                    }
                    /// <summary>
                    /// A third copy of the breakdown shape. Its nested OthersIncDtlsJson resolves
                    /// here, not to the other two.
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
                            /// Drops an empty or null OthNatOfInc from the output. This keeps the
                            /// key away unless text was supplied.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc() { if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true; }
                            public long OthAmount { get; set; }


                        }
                    }
                }

                /// <summary>
                /// Nested in ScheduleSJson rather than SalariesJson, so it is a sibling of the
                /// salary classes. Its detail fields carry a Sal prefix, so their JSON keys differ
                /// from the OthersIncDtlsJson keys even though the roles match.
                /// </summary>
                public class AllwncExemptUs10Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }

                    public class AllwncExemptUs10DtlsJson
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so SalOthNatOfInc appears only when it
                        /// holds text. SalNatureDesc and SalOthAmount are always written.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc() { if (string.IsNullOrEmpty(SalOthNatOfInc)) return false; else return true; }
                        public long SalOthAmount { get; set; }


                    }
                }

            }
            /// <summary>
            /// PassThroghIncome and TotalIncomeChargeableUnHP are always emitted, even as 0.
            /// PropertyDetails is dropped when null.
            /// </summary>
            public class ScheduleHPJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJson> PropertyDetails { get; set; }

                public long PassThroghIncome { get; set; }
                public long TotalIncomeChargeableUnHP { get; set; }

                /// <summary>
                /// PropertyOwner, PropCoOwnedFlg and ifLetOut are plain strings with no guard, so
                /// their values are neither validated nor suppressed here. Each JSON key uses the
                /// property name exactly as spelled, including the lower-case ifLetOut.
                /// </summary>
                public class PropertyDetailsJson
                {
                    public long HPSNo { get; set; }
                    /// <summary>
                    /// Dropped when null. PropertyOwner on the next line has no such attribute and
                    /// is written even when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    public string PropertyOwner { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string PropertyOwnerOther { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// A double with no ShouldSerialize guard, so 0 is written as 0.0.
                    /// CoOwnersJson.PercentShareProperty, by contrast, is suppressed at zero.
                    /// </summary>
                    public double AsseseeShareProperty { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    public string ifLetOut { get; set; }
                    /// <summary>
                    /// TenantDetails and Rentdetails are dropped only when null. An empty tenant
                    /// list still appears as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RentdetailsJson Rentdetails { get; set; }


                    /// <summary>
                    /// Each co-owner writes its serial number and name unconditionally. The
                    /// identifier and share fields appear only when set.
                    /// </summary>
                    public class CoOwnersJson
                    {
                        public long CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// Omits PAN_CoOwner for null or "". The Aadhaar guard below follows the
                        /// same rule independently, so a co-owner can carry either, both or
                        /// neither.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner() { if (string.IsNullOrEmpty(PAN_CoOwner)) return false; else return true; }
                        public string Aadhaar_CoOwner { get; set; }
                        public bool ShouldSerializeAadhaar_CoOwner() { if (string.IsNullOrEmpty(Aadhaar_CoOwner)) return false; else return true; }
                        public double PercentShareProperty { get; set; }
                        /// <summary>
                        /// Compares the double to 0, so both 0.0 and -0.0 are omitted. Any non-zero
                        /// value, such as 0.5 or a negative share, is written.
                        /// </summary>
                        public bool ShouldSerializePercentShareProperty() { if (PercentShareProperty == 0) return false; else return true; }
                    }
                    /// <summary>
                    /// Of the three identifier strings, each is written only when non-empty, and
                    /// every check runs independently of the others.
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        /// <summary>
                        /// TenantSNo is an int, while the other serial numbers here are long, so a
                        /// JSON value outside the int range fails to deserialize.
                        /// </summary>
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        public bool ShouldSerializePANofTenant() { if (string.IsNullOrEmpty(PANofTenant)) return false; else return true; }
                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant() { if (string.IsNullOrEmpty(AadhaarofTenant)) return false; else return true; }
                        public string PANTANofTenant { get; set; }
                        public bool ShouldSerializePANTANofTenant() { if (string.IsNullOrEmpty(PANTANofTenant)) return false; else return true; }

                    }
                    /// <summary>
                    /// Only RentNotRealized, LocalTaxes and ArrearsUnrealizedRentRcvd have zero
                    /// guards. All the other amounts, including derived-looking ones such as
                    /// BalanceALV and IncomeOfHP, are written as set, 0 included.
                    /// </summary>
                    public class RentdetailsJson
                    {
                        public long AnnualLetableValue { get; set; }
                        public long RentNotRealized { get; set; }
                        /// <summary>
                        /// Tests for != 0, so a negative amount such as -500 is still written. Only
                        /// exactly 0 is dropped, and reading that output back yields 0 again.
                        /// </summary>
                        public bool ShouldSerializeRentNotRealized() { if (RentNotRealized != 0) return true; else return false; }
                        public long LocalTaxes { get; set; }
                        public bool ShouldSerializeLocalTaxes() { if (LocalTaxes != 0) return true; else return false; }
                        /// <summary>
                        /// Not computed from the surrounding fields. Whatever the caller assigns is
                        /// written.
                        /// </summary>
                        public long TotalUnrealizedAndTax { get; set; }
                        public long BalanceALV { get; set; }
                        public long AnnualOfPropOwned { get; set; }
                        public long ThirtyPercentOfBalance { get; set; }
                        public long IntOnBorwCap { get; set; }
                        public long TotalDeduct { get; set; }
                        public long ArrearsUnrealizedRentRcvd { get; set; }
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd() { if (ArrearsUnrealizedRentRcvd != 0) return true; else return false; }
                        public long IncomeOfHP { get; set; }


                    }


                }
            }
            /// <summary>
            /// None of these members carry NullValueHandling.Ignore, so under default settings an
            /// unset sub-object is written as null rather than left out.
            /// </summary>
            public class Itr3scheduleBPJSon
            {
                public BusinessincoththanspecJSon BusinessIncOthThanSpec { get; set; }
                public SpecBusinessIncJSon SpecBusinessInc { get; set; }
                public SpecifiedBusinessIncJSon SpecifiedBusinessInc { get; set; }
                public long IncChrgUnHdProftGain { get; set; }

                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }

                /// <summary>
                /// A long chain of adjustment amounts. About a dozen carry != 0 guards and are left
                /// out when zero; the rest, including the running totals, are always present. No
                /// property computes from another, so totals such as TotDeductionAmts must be
                /// filled by the caller.
                /// </summary>
                public class BusinessincoththanspecJSon
                {
                    public long ProfBfrTaxPL { get; set; }
                    public long NetPLFromSpecBus { get; set; }
                    public long NetPLFromSpecifiedBus { get; set; }
                    public IncreccredplothheaddtlsJSon IncRecCredPLOthHeadDtls { get; set; }
                    public long PLUs44sChapXIIG { get; set; }
                    public ProfitlossinclrefrdsecJSon ProfitLossInclRefrdSec { get; set; }
                    public long TotalProfitFrmActCvrd { get; set; }
                    public ProfitfrmactcvrdJSon ProfitFrmActCvrd { get; set; }
                    public IncCredPLJSon IncCredPL { get; set; }
                    public long BalancePLOthThanSpecBus { get; set; }
                    public ExpdebtoplothheaddtlsJSon ExpDebToPLOthHeadDtls { get; set; }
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
                    /// <summary>
                    /// DeemIncUs41 and DeemIncUs3380HHD80IA have no guard and appear even at 0,
                    /// unlike the DeemInc fields that follow.
                    /// </summary>
                    public long DeemIncUs41 { get; set; }
                    public long DeemIncUs3380HHD80IA { get; set; }

                    public long DeemIncUs32AD { get; set; }
                    /// <summary>
                    /// Writes the key only for a non-zero value. For example, 0 disappears while
                    /// -10 and 10 appear. A missing key reads back as 0.
                    /// </summary>
                    public bool ShouldSerializeDeemIncUs32AD() { if (DeemIncUs32AD != 0) return true; else return false; }

                    public long DeemIncUs33AB { get; set; }
                    public bool ShouldSerializeDeemIncUs33AB()
                    { if (DeemIncUs33AB != 0) return true; else return false; }

                    public long DeemIncUs33ABA { get; set; }
                    public bool ShouldSerializeDeemIncUs33ABA() { if (DeemIncUs33ABA != 0) return true; else { return false; } }

                    public long DeemIncUs35ABA { get; set; }
                    public bool ShouldSerializeDeemIncUs35ABA() { if (DeemIncUs35ABA != 0) return true; else { return false; } }

                    public long DeemIncUs35ABB { get; set; }
                    public bool ShouldSerializeDeemIncUs35ABB() { if (DeemIncUs35ABB != 0) return true; else { return false; } }

                    public long DeemIncUs40A3A { get; set; }
                    public bool ShouldSerializeDeemIncUs40A3A() { if (DeemIncUs40A3A != 0) return true; else { return false; } }

                    public long DeemIncUs72A { get; set; }
                    public bool ShouldSerializeDeemIncUs72A() { if (DeemIncUs72A != 0) return true; else { return false; } }

                    public long DeemIncUs80HHD { get; set; }
                    public bool ShouldSerializeDeemIncUs80HHD() { if (DeemIncUs80HHD != 0) return true; else { return false; } }
                    public long DeemIncUs80IA { get; set; }
                    public bool ShouldSerializeDeemIncUs80IA() { if (DeemIncUs80IA != 0) return true; else { return false; } }
                    /// <summary>
                    /// DeemIncUs43CA breaks the pattern of the neighbouring DeemInc fields: it has
                    /// no guard and is always written.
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
                    /// <summary>
                    /// The JSON key includes the underscores as written, because no JsonProperty
                    /// name overrides it.
                    /// </summary>
                    public long DeductUs32_1_iii { get; set; }

                    public long DeductUs32_AD { get; set; }
                    /// <summary>
                    /// Suppresses DeductUs32_AD at zero. DeductUs32_1_iii just above has no such
                    /// method.
                    /// </summary>
                    public bool ShouldSerializeDeductUs32_AD() { if (DeductUs32_AD != 0) return true; else return false; }

                    public long DebPLUs35ExcessAmt { get; set; }
                    public long AmtDisallUs40NowAllow { get; set; }
                    public long AmtDisallUs43BNowAllow { get; set; }
                    public long AnyOthAmtAllDeduct { get; set; }
                    public long DecProfIncLossAccICDSAdj { get; set; }
                    public long TotDeductionAmts { get; set; }
                    public long PLAftAdjDedBusOthThanSpec { get; set; }
                    /// <summary>
                    /// No null-handling attribute, so a missing DeemedProfitBusUs object is
                    /// serialized as null.
                    /// </summary>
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
                    /// All eight amounts are always written. The matching expense class below
                    /// suppresses some of its fields at zero, so the two look alike but serialize
                    /// differently.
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
                    }
                    /// <summary>
                    /// Plain amounts without guards. A profit-or-loss value is a signed long, so
                    /// losses can be stored as negatives.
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
                    public class ProfitfrmactcvrdJSon
                    {
                        public long ProfitFrmActCvrdUndrRule7 { get; set; }
                        public long ProfitFrmActCvrdUndrRule7A { get; set; }
                        public long ProfitFrmActCvrdUndrRule7B1 { get; set; }
                        public long ProfitFrmActCvrdUndrRule7B1A { get; set; }
                        public long ProfitFrmActCvrdUndrRule8 { get; set; }
                    }
                    /// <summary>
                    /// Exempt-income details. OtherExmptIncDtls is dropped when null, and the
                    /// scalar totals are always written.
                    /// </summary>
                    public class IncCredPLJSon
                    {
                        public long FirmShareInc { get; set; }
                        public long AOPBOISharInc { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }
                        public long OthExempInc { get; set; }
                        /// <summary>
                        /// Not derived from the other fields in this class; the caller supplies the
                        /// total.
                        /// </summary>
                        public long TotExempIncPL { get; set; }

                        /// <summary>
                        /// A name/amount pair. Both are always written, and a null name appears as
                        /// null under default settings.
                        /// </summary>
                        public class OtherExmptIncDtlsJSon
                        {
                            public string OperatingRevenueName { get; set; }
                            public long OperatingRevenueAmt { get; set; }
                        }
                    }
                    /// <summary>
                    /// Only Dividend and Inccredpl are conditional; Salary, HouseProperty,
                    /// CapitalGains, OtherSources and the two Us115 fields always appear.
                    /// </summary>
                    public class ExpdebtoplothheaddtlsJSon
                    {
                        public long Salary { get; set; }

                        public long HouseProperty { get; set; }

                        public long CapitalGains { get; set; }

                        public long OtherSources { get; set; }

                        public long Dividend { get; set; }
                        /// <summary>
                        /// Dividend is emitted only when non-zero. Its counterpart in
                        /// IncreccredplothheaddtlsJSon is always emitted.
                        /// </summary>
                        public bool ShouldSerializeDividend() { if (Dividend != 0) return true; else return false; }

                        public long Inccredpl { get; set; }
                        public bool ShouldSerializeInccredpl() { if (Inccredpl != 0) return true; else return false; }

                        public long Us115BBF { get; set; }

                        public long Us115BBG { get; set; }

                    }
                    /// <summary>
                    /// Every field, TotDeemedProfitBusUs included, is written unconditionally and
                    /// is not summed here.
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
                    /// Two amounts and a total, all always written. The total is not calculated
                    /// from the other two in this class.
                    /// </summary>
                    public class DepreciationAllowITAct32JSon
                    {
                        public long DepreciationAllowUs32_1_ii { get; set; }

                        public long DepreciationAllowUs32_1_i { get; set; }

                        public long TotDeprAllowITAct { get; set; }


                    }






                }
                /// <summary>
                /// Four plain amounts with no serialization conditions, so zeros appear in the
                /// output.
                /// </summary>
                public class SpecBusinessIncJSon
                {
                    public long NetPLFrmSpecBus { get; set; }
                    public long AdditionUs28to44DA { get; set; }
                    public long DeductUs28to44DA { get; set; }
                    public long AdjustedPLFrmSpecuBus { get; set; }

                }
                /// <summary>
                /// Only DeductionUs35AD is conditional, and the detail list is dropped only when
                /// null.
                /// </summary>
                public class SpecifiedBusinessIncJSon
                {
                    public long NetPLFrmSpecifiedBus { get; set; }
                    public long AddSec28to44DA { get; set; }
                    public long DedSec28to44DAOTDedSec35AD { get; set; }
                    public long ProfitLossSpecifiedBusiness { get; set; }
                    public long DeductionUs35AD { get; set; }
                    /// <summary>
                    /// Leaves DeductionUs35AD out when it is exactly 0. Any other value, sign
                    /// included, is written.
                    /// </summary>
                    public bool ShouldSerializeDeductionUs35AD() { if (DeductionUs35AD != 0) return true; else return false; }
                    public long PLFrmSpecifiedBus { get; set; }


                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DedUs35ADSubSec5DtlsJSon> DedUs35ADSubSec5Dtls { get; set; }

                    /// <summary>
                    /// Wraps one string per entry, so each list element serializes as an object
                    /// with a single key rather than as a bare string.
                    /// </summary>
                    public class DedUs35ADSubSec5DtlsJSon
                    {
                        public string DedUs35ADSubSec5 { get; set; }
                    }

                }
                /// <summary>
                /// The two nested income objects are dropped when null. The three long amounts are
                /// always written.
                /// </summary>
                public class BusSetoffCurrYrJSon
                {
                    public long LossSetOffOnBusLoss { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SpeculativeIncJSon SpeculativeInc { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SpecifiedIncJSon SpecifiedInc { get; set; }



                    /// <summary>
                    /// Not derived from LossSetOffOnBus or the nested objects; the caller sets it.
                    /// </summary>
                    public long TotLossSetOffOnBus { get; set; }
                    public long LossRemainSetOffOnBus { get; set; }


                }
            }
            /// <summary>
            /// PlantMachinery has no null handling, so an unset value is written as null.
            /// </summary>
            public class ScheduleDPMJSon
            {
                public PlantMachineryJSon PlantMachinery { get; set; }

                /// <summary>
                /// Rate15, Rate30 and Rate40 share one type, while Rate45 uses its own type with a
                /// smaller depreciation detail. Each rate property is written as null when unset.
                /// </summary>
                public class PlantMachineryJSon
                {
                    public RateDtlsJSon Rate15 { get; set; }
                    public RateDtlsJSon Rate30 { get; set; }
                    public RateDtlsJSon Rate40 { get; set; }
                    public Rate45DtlsJSon Rate45 { get; set; }

                    /// <summary>
                    /// Inside this class, DepreciationDetailDPMJson resolves to the full detail
                    /// class declared directly in PlantMachineryJSon, which has the half-rate and
                    /// additions fields.
                    /// </summary>
                    public class RateDtlsJSon
                    {
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }

                    }

                    /// <summary>
                    /// Declares its own DepreciationDetailDPMJson. C# lookup picks that nested one
                    /// first, so Rate45 uses the shorter shape, not the one under
                    /// PlantMachineryJSon.
                    /// </summary>
                    public class Rate45DtlsJSon
                    {
                        /// <summary>
                        /// Bound to the nested DepreciationDetailDPMJson just below. Setting an
                        /// instance of PlantMachineryJSon.DepreciationDetailDPMJson here does not
                        /// compile, because the two types are unrelated.
                        /// </summary>
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }

                        /// <summary>
                        /// Lacks the additions, half-rate and additional-depreciation fields of the
                        /// outer class of the same name. Rate45 JSON therefore never contains those
                        /// keys, and extra keys in input have no property to map to.
                        /// </summary>
                        public class DepreciationDetailDPMJson
                        {
                            public long WDVFirstDay { get; set; }

                            public long RealizationTotalPeriod { get; set; }

                            /// <summary>
                            /// FullRateDeprAmt and DepreciationAtFullRate are separate inputs;
                            /// neither is derived from the other here.
                            /// </summary>
                            public long FullRateDeprAmt { get; set; }
                            public long DepreciationAtFullRate { get; set; }

                            public long TotalDepreciation { get; set; }

                            public long DepDisAllowUs38_2 { get; set; }

                            public long NetAggregateDepreciation { get; set; }

                            public long ProportionateAggDepreciation { get; set; }

                            public long ExpdrOnTrforSaleAsset { get; set; }

                            public long CapGainUs50 { get; set; }

                            /// <summary>
                            /// Set by the caller like every other amount. The class does not
                            /// compute the closing value from the opening value and the movements.
                            /// </summary>
                            public long WDVLastDay { get; set; }


                        }
                    }

                    /// <summary>
                    /// The full detail type used by Rate15, Rate30 and Rate40. Every amount is a
                    /// long with no guard, so all 17 keys are always written, zeros included.
                    /// </summary>
                    public class DepreciationDetailDPMJson
                    {
                        public long WDVFirstDay { get; set; }
                        /// <summary>
                        /// The additions and realization amounts are split into two periods, with
                        /// separate full-rate and half-rate base amounts. The class does not
                        /// enforce any link between these fields.
                        /// </summary>
                        public long AdditionsGrThan180Days { get; set; }
                        public long RealizationTotalPeriod { get; set; }
                        public long FullRateDeprAmt { get; set; }
                        public long AdditionsLessThan180Days { get; set; }
                        public long RealizationPeriodLessThan180days { get; set; }
                        /// <summary>
                        /// HalfRateDeprAmt and DepreciationAtHalfRate sit beside their full-rate
                        /// counterparts. Both pairs are independent properties the caller fills.
                        /// </summary>
                        public long HalfRateDeprAmt { get; set; }
                        public long DepreciationAtFullRate { get; set; }
                        public long DepreciationAtHalfRate { get; set; }
                        public long AddlnDeprOnGT180DayAdditions { get; set; }
                        public long AddlnDeprOnLessThan180DayAdditions { get; set; }
                        public long AddlnDeprOnAssetLessThan180Days { get; set; }

                        /// <summary>
                        /// Not summed from the full-rate, half-rate and additional depreciation
                        /// fields above; the value written is the one assigned.
                        /// </summary>
                        public long TotalDepreciation { get; set; }

                        public long DepDisAllowUs38_2 { get; set; }

                        public long NetAggregateDepreciation { get; set; }

                        public long ProportionateAggDepreciation { get; set; }

                        public long ExpdrOnTrforSaleAsset { get; set; }

                        public long CapGainUs50 { get; set; }

                        /// <summary>
                        /// Caller-supplied, like WDVFirstDay. No step in this class carries one
                        /// into the other.
                        /// </summary>
                        public long WDVLastDay { get; set; }

                    }
                }
            }
        }
    }
}
