/*
 * Describes, as plain JSON-serializable classes with no logic of their own, several schedules
 * named in the summaries: a salary allowance amount, house property (HP), business profit (BP),
 * and the depreciation schedules DPM, DOA and DEP. Everything nests under ITRJSon, and callers
 * fill the objects before Json.NET writes them out. The output shape is trimmed in two ways.
 * JsonProperty with NullValueHandling.Ignore drops unset objects and lists, and ShouldSerializeX
 * methods, which Json.NET finds by name, drop chosen numbers when zero and chosen strings when
 * null or empty. Every other long is written even when it is 0, because a value type is never
 * null.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21 {
    public partial class ITR3_22MainJson {
        public partial class ITRJSon {
            /// <summary>
            /// Schedule S (Salary from Employment)
            /// </summary>
            public partial class ScheduleSJson {
                public partial class AllwncExemptUs10Json {
                    /// <summary>
                    /// Allowances to the extent exempt under section 10
                    /// </summary>
                    public partial class AllwncExemptUs10DtlsJson {
                        /// <summary>
                        /// This property is a long with no ShouldSerialize method, so it is always
                        /// written, as 0 when the caller never sets it.
                        /// </summary>
                        public long SalOthAmount { get; set; }
                    }
                }
            }
            /// <summary>
            /// Schedule HP (Income from House Property)
            /// </summary>
            public class ScheduleHPJson {
                /// <summary>
                /// When PropertyDetails is null the key is left out entirely. An empty list is not
                /// null, so it is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJson> PropertyDetails { get; set; }
                /// <summary>
                /// With Json.NET's default naming, the JSON key is the property name exactly as
                /// spelled. Renaming or correcting the spelling here changes the emitted key.
                /// </summary>
                public long PassThroghIncome { get; set; }
                /// <summary>
                /// This total is stored, not computed from PropertyDetails. The caller must keep it
                /// consistent with the per-property IncomeOfHP values.
                /// </summary>
                public long TotalIncomeChargeableUnHP { get; set; }

                /// <summary>
                /// Holds one entry per property in the PropertyDetails list. Nothing here checks
                /// that HPSNo values are unique or sequential; the caller assigns them.
                /// </summary>
                public class PropertyDetailsJson {
                    public long HPSNo { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    /// <summary>
                    /// PropertyOwner has no null-ignore attribute or ShouldSerialize method, so an
                    /// unset value is written as JSON null rather than omitted.
                    /// </summary>
                    public string PropertyOwner { get; set; }
                    /// <summary>
                    /// PropertyOwnerOther is dropped only when it is null. An empty string is still
                    /// written as "".
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string PropertyOwnerOther { get; set; }
                    /// <summary>
                    /// Nothing here links this flag to CoOwners or AsseseeShareProperty. A co-owned
                    /// flag with a null CoOwners list still serializes, just without the list.
                    /// </summary>
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// This share is a double that is always written, including 0. The co-owner's
                    /// PercentShareProperty, by contrast, is dropped at zero.
                    /// </summary>
                    public double AsseseeShareProperty { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    /// <summary>
                    /// The lower-case first letter is kept in the output key, because the key
                    /// mirrors the property name.
                    /// </summary>
                    public string ifLetOut { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    /// <summary>
                    /// When Rentdetails is null the whole rent block disappears from the JSON. Set
                    /// it only when there are figures to report.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RentdetailsJson Rentdetails { get; set; }

                    /// <summary>
                    /// Holds one co-owner per list entry. The PAN and Aadhaar strings are optional
                    /// in the output, while the serial number and name are always written.
                    /// </summary>
                    public class CoOwnersJson {
                        public long CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// Json.NET calls ShouldSerializePAN_CoOwner before writing PAN_CoOwner and
                        /// skips the key when it returns false. null and "" are skipped, but a
                        /// whitespace-only string such as " " is still written.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner() { if (string.IsNullOrEmpty(PAN_CoOwner)) return false; else return true; }
                        public string Aadhaar_CoOwner { get; set; }
                        public bool ShouldSerializeAadhaar_CoOwner() { if (string.IsNullOrEmpty(Aadhaar_CoOwner)) return false; else return true; }
                        public double PercentShareProperty { get; set; }
                        /// <summary>
                        /// This uses exact floating-point equality, so 0.0 (and -0.0) is omitted
                        /// while a tiny value such as 0.001 is written. A negative share would also
                        /// be written.
                        /// </summary>
                        public bool ShouldSerializePercentShareProperty() { if (PercentShareProperty == 0) return false; else return true; }
                    }
                    /// <summary>
                    /// TenantSNo is an int, while the other serial numbers in this file are long.
                    /// Any value that does not fit in an int fails when deserializing into this
                    /// type.
                    /// </summary>
                    public class TenantDetailsJson {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        /// <summary>
                        /// All three tenant identifiers follow the same rule: each is written only
                        /// when it is non-null and non-empty. More than one can therefore appear
                        /// together.
                        /// </summary>
                        public string PANofTenant { get; set; }
                        public bool ShouldSerializePANofTenant() { if (string.IsNullOrEmpty(PANofTenant)) return false; else return true; }
                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant() { if (string.IsNullOrEmpty(AadhaarofTenant)) return false; else return true; }
                        public string PANTANofTenant { get; set; }
                        public bool ShouldSerializePANTANofTenant() { if (string.IsNullOrEmpty(PANTANofTenant)) return false; else return true; }
                    }
                    /// <summary>
                    /// Every amount here is a stored value; no property derives one field from
                    /// another. The caller is responsible for keeping TotalUnrealizedAndTax,
                    /// BalanceALV, ThirtyPercentOfBalance, TotalDeduct and IncomeOfHP in agreement
                    /// with the inputs.
                    /// </summary>
                    public class RentdetailsJson {
                        public long AnnualLetableValue { get; set; }
                        public long RentNotRealized { get; set; }
                        /// <summary>
                        /// The test is != 0, so negative amounts are written too. Only an exact
                        /// zero is left out. For example, RentNotRealized = -5 is emitted, while
                        /// RentNotRealized = 0 drops the key.
                        /// </summary>
                        public bool ShouldSerializeRentNotRealized() { if (RentNotRealized != 0) return true; else return false; }
                        public long LocalTaxes { get; set; }
                        public bool ShouldSerializeLocalTaxes() { if (LocalTaxes != 0) return true; else return false; }
                        public long TotalUnrealizedAndTax { get; set; }
                        public long BalanceALV { get; set; }
                        public long AnnualOfPropOwned { get; set; }
                        public long ThirtyPercentOfBalance { get; set; }
                        public long IntOnBorwCap { get; set; }
                        public long TotalDeduct { get; set; }
                        /// <summary>
                        /// Like RentNotRealized and LocalTaxes, this field is dropped when zero.
                        /// The other long amounts in this class are always written, as 0 if unset.
                        /// </summary>
                        public long ArrearsUnrealizedRentRcvd { get; set; }
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd() { if (ArrearsUnrealizedRentRcvd != 0) return true; else return false; }
                        public long IncomeOfHP { get; set; }
                    }
                }
            }
            /// <summary>
            /// None of this class's object properties carry the null-ignore attribute. A null
            /// BusinessIncOthThanSpec, SpecBusinessInc, SpecifiedBusinessInc or BusSetoffCurrYr is
            /// therefore written as JSON null rather than omitted.
            /// </summary>
            public class Itr3scheduleBPJSon {
                public BusinessincoththanspecJSon BusinessIncOthThanSpec { get; set; }
                public SpecBusinessIncJSon SpecBusinessInc { get; set; }
                public SpecifiedBusinessIncJSon SpecifiedBusinessInc { get; set; }
                public long IncChrgUnHdProftGain { get; set; }
                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }

                /// <summary>
                /// This class is a long run of stored line amounts. Totals such as TotExpDebPL,
                /// TotAfterAddToPLDeprOthSpecInc and TotDeductionAmts are not computed from the
                /// fields around them, so callers must fill them consistently.
                /// </summary>
                public class BusinessincoththanspecJSon {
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
                    /// DeemIncUs41 and DeemIncUs3380HHD80IA have no ShouldSerialize method and are
                    /// always written. The DeemInc fields from DeemIncUs32AD through DeemIncUs80IA
                    /// that follow are each dropped when exactly zero.
                    /// </summary>
                    public long DeemIncUs41 { get; set; }
                    public long DeemIncUs3380HHD80IA { get; set; }
                    public long DeemIncUs32AD { get; set; }
                    /// <summary>
                    /// Json.NET matches this method to the property by the name after
                    /// "ShouldSerialize". Renaming the property without renaming the method
                    /// silently turns the rule off, and the value is then always written.
                    /// </summary>
                    public bool ShouldSerializeDeemIncUs32AD() { if (DeemIncUs32AD != 0) return true; else return false; }
                    public long DeemIncUs33AB { get; set; }
                    public bool ShouldSerializeDeemIncUs33AB() { if (DeemIncUs33AB != 0) return true; else return false; }
                    public long DeemIncUs33ABA { get; set; }
                    public bool ShouldSerializeDeemIncUs33ABA() { if (DeemIncUs33ABA != 0) return true; else return false; }
                    public long DeemIncUs35ABA { get; set; }
                    public bool ShouldSerializeDeemIncUs35ABA() { if (DeemIncUs35ABA != 0) return true; else return false; }
                    public long DeemIncUs35ABB { get; set; }
                    public bool ShouldSerializeDeemIncUs35ABB() { if (DeemIncUs35ABB != 0) return true; else return false; }
                    public long DeemIncUs40A3A { get; set; }
                    public bool ShouldSerializeDeemIncUs40A3A() { if (DeemIncUs40A3A != 0) return true; else return false; }
                    public long DeemIncUs72A { get; set; }
                    public bool ShouldSerializeDeemIncUs72A() { if (DeemIncUs72A != 0) return true; else return false; }
                    public long DeemIncUs80HHD { get; set; }
                    public bool ShouldSerializeDeemIncUs80HHD() { if (DeemIncUs80HHD != 0) return true; else return false; }
                    public long DeemIncUs80IA { get; set; }
                    public bool ShouldSerializeDeemIncUs80IA() { if (DeemIncUs80IA != 0) return true; else return false; }
                    /// <summary>
                    /// DeemIncUs43CA breaks the zero-omission pattern of the fields just above it:
                    /// it has no ShouldSerialize method, so 0 is emitted.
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
                    /// DeductUs32_1_iii is always written. DeductUs32_AD below is written only when
                    /// non-zero.
                    /// </summary>
                    public long DeductUs32_1_iii { get; set; }
                    public long DeductUs32_AD { get; set; }
                    public bool ShouldSerializeDeductUs32_AD() { if (DeductUs32_AD != 0) return true; else return false; }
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
                    /// <summary>
                    /// The Rule 7, 7A, 7B1, 7B1A and 8 amounts here are separate fields from the
                    /// matching ProfitFrmActCvrd sub-object values. Nothing ties the two together.
                    /// </summary>
                    public long ChrgblIncUndrRule7 { get; set; }
                    public long DeemedChrgblIncUndrRule7A { get; set; }
                    public long DeemedChrgblIncUndrRule7B1 { get; set; }
                    public long DeemedChrgblIncUndrRule7B1A { get; set; }
                    public long DeemedChrgblIncUndrRule8 { get; set; }
                    public long IncomeOtherThanRule { get; set; }
                    public long BalIncDeemedFrmAgri { get; set; }

                    /// <summary>
                    /// This class has the same shape as ExpdebtoplothheaddtlsJSon except that it
                    /// has OtherThanDividend where that class has Inccredpl. Here every field is
                    /// always written; none of them has a zero-omission method.
                    /// </summary>
                    public class IncreccredplothheaddtlsJSon {
                        public long Salary { get; set; }
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                        public long Dividend { get; set; }
                        public long OtherThanDividend { get; set; }
                        public long Us115BBF { get; set; }
                        /// <summary>
                        /// Us115BBF and Us115BBG appear in both the income and the expense detail
                        /// classes, each as an always-written long.
                        /// </summary>
                        public long Us115BBG { get; set; }
                    }
                    public class ProfitlossinclrefrdsecJSon {
                        public long ProfitLossUs44AD { get; set; }
                        public long ProfitLossUs44ADA { get; set; }
                        public long ProfitLossUs44AE { get; set; }
                        public long ProfitLossUs44B { get; set; }
                        public long ProfitLossUs44BB { get; set; }
                        public long ProfitLossUs44BBA { get; set; }
                        public long ProfitLossUs44DA { get; set; }
                    }
                    public class ProfitfrmactcvrdJSon {
                        public long ProfitFrmActCvrdUndrRule7 { get; set; }
                        public long ProfitFrmActCvrdUndrRule7A { get; set; }
                        public long ProfitFrmActCvrdUndrRule7B1 { get; set; }
                        public long ProfitFrmActCvrdUndrRule7B1A { get; set; }
                        public long ProfitFrmActCvrdUndrRule8 { get; set; }
                    }
                    /// <summary>
                    /// FirmShareInc, AOPBOISharInc, OthExempInc and TotExempIncPL are always
                    /// written. Only the OtherExmptIncDtls list can vanish, and it does so when it
                    /// is null.
                    /// </summary>
                    public class IncCredPLJSon {
                        public long FirmShareInc { get; set; }
                        public long AOPBOISharInc { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }
                        public long OthExempInc { get; set; }
                        /// <summary>
                        /// TotExempIncPL is stored, not summed from the other fields or from
                        /// OtherExmptIncDtls.
                        /// </summary>
                        public long TotExempIncPL { get; set; }

                        /// <summary>
                        /// Each entry pairs a free-text revenue name with an amount. A null
                        /// OperatingRevenueName is written as JSON null.
                        /// </summary>
                        public class OtherExmptIncDtlsJSon {
                            public string OperatingRevenueName { get; set; }
                            public long OperatingRevenueAmt { get; set; }
                        }
                    }
                    /// <summary>
                    /// Unlike the matching income class, only Dividend and Inccredpl are
                    /// conditional here. Each is omitted when zero, while Salary, HouseProperty,
                    /// CapitalGains, OtherSources, Us115BBF and Us115BBG are always written.
                    /// </summary>
                    public class ExpdebtoplothheaddtlsJSon {
                        public long Salary { get; set; }
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                        public long Dividend { get; set; }
                        public bool ShouldSerializeDividend() { if (Dividend != 0) return true; else return false; }
                        public long Inccredpl { get; set; }
                        public bool ShouldSerializeInccredpl() { if (Inccredpl != 0) return true; else return false; }
                        public long Us115BBF { get; set; }
                        public long Us115BBG { get; set; }
                    }
                    /// <summary>
                    /// TotDeemedProfitBusUs is stored independently of the seven section amounts
                    /// above it. Setting the section amounts does not update it.
                    /// </summary>
                    public class DeemedprofitbususJSon {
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
                    /// TotDeprAllowITAct is not derived from the two clause amounts above it. The
                    /// caller sets all three.
                    /// </summary>
                    public class DepreciationAllowITAct32JSon {
                        public long DepreciationAllowUs32_1_ii { get; set; }
                        public long DepreciationAllowUs32_1_i { get; set; }
                        public long TotDeprAllowITAct { get; set; }
                    }
                }
                /// <summary>
                /// All four amounts are always written. The adjusted figure is stored rather than
                /// computed from the net, addition and deduction fields.
                /// </summary>
                public class SpecBusinessIncJSon {
                    public long NetPLFrmSpecBus { get; set; }
                    public long AdditionUs28to44DA { get; set; }
                    public long DeductUs28to44DA { get; set; }
                    public long AdjustedPLFrmSpecuBus { get; set; }
                }
                /// <summary>
                /// Only DeductionUs35AD is omitted when zero. The other amounts, including
                /// PLFrmSpecifiedBus, are emitted even when they are 0.
                /// </summary>
                public class SpecifiedBusinessIncJSon {
                    public long NetPLFrmSpecifiedBus { get; set; }
                    public long AddSec28to44DA { get; set; }
                    public long DedSec28to44DAOTDedSec35AD { get; set; }
                    public long ProfitLossSpecifiedBusiness { get; set; }
                    public long DeductionUs35AD { get; set; }
                    public bool ShouldSerializeDeductionUs35AD() { if (DeductionUs35AD != 0) return true; else return false; }
                    public long PLFrmSpecifiedBus { get; set; }
                    /// <summary>
                    /// A null list drops the key. An empty list is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DedUs35ADSubSec5DtlsJSon> DedUs35ADSubSec5Dtls { get; set; }

                    /// <summary>
                    /// Each list entry wraps a single string field. A null DedUs35ADSubSec5 is
                    /// written as JSON null inside the entry.
                    /// </summary>
                    public class DedUs35ADSubSec5DtlsJSon {
                        public string DedUs35ADSubSec5 { get; set; }
                    }
                }
                /// <summary>
                /// The two nested income objects are omitted when null. The three long totals are
                /// always written and are not computed from those objects.
                /// </summary>
                public class BusSetoffCurrYrJSon {
                    public long LossSetOffOnBusLoss { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SpeculativeIncJSon SpeculativeInc { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SpecifiedIncJSon SpecifiedInc { get; set; }
                    public long TotLossSetOffOnBus { get; set; }
                    public long LossRemainSetOffOnBus { get; set; }
                }
            }
            /// <summary>
            /// Schedule DPM (depreciation on Plant and Machinery)
            /// </summary>
            public class ScheduleDPMJSon {
                public PlantMachineryJSon PlantMachinery { get; set; }

                /// <summary>
                /// Rate15, Rate30 and Rate40 share RateDtlsJSon, whose DepreciationDetail binds to
                /// the fuller DepreciationDetailDPMJson declared later in this class. Rate45 uses
                /// its own wrapper with a shorter detail type. None of the four has the null-ignore
                /// attribute, so an unset rate block is written as null.
                /// </summary>
                public class PlantMachineryJSon {
                    public RateDtlsJSon Rate15 { get; set; }
                    public RateDtlsJSon Rate30 { get; set; }
                    public RateDtlsJSon Rate40 { get; set; }
                    public Rate45DtlsJSon Rate45 { get; set; }

                    public class RateDtlsJSon {
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                    }
                    public class Rate45DtlsJSon {
                        /// <summary>
                        /// Inside Rate45DtlsJSon, the simple name DepreciationDetailDPMJson binds
                        /// by C# name lookup to the class nested just below, not to the class
                        /// declared at PlantMachineryJSon level. Rate45 output therefore lacks the
                        /// addition, half-rate and additional-depreciation fields. Moving or
                        /// renaming either class changes which type binds here.
                        /// </summary>
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }

                        /// <summary>
                        /// This is the reduced detail set used only by Rate45. It has no addition,
                        /// half-rate or additional-depreciation fields, and all of its values are
                        /// always written.
                        /// </summary>
                        public class DepreciationDetailDPMJson {
                            public long WDVFirstDay { get; set; }
                            public long RealizationTotalPeriod { get; set; }
                            public long FullRateDeprAmt { get; set; }
                            public long DepreciationAtFullRate { get; set; }
                            public long TotalDepreciation { get; set; }
                            public long DepDisAllowUs38_2 { get; set; }
                            public long NetAggregateDepreciation { get; set; }
                            public long ProportionateAggDepreciation { get; set; }
                            public long ExpdrOnTrforSaleAsset { get; set; }
                            public long CapGainUs50 { get; set; }
                            public long WDVLastDay { get; set; }
                        }
                    }
                    /// <summary>
                    /// This is the full detail set used by the Rate15, Rate30 and Rate40 blocks.
                    /// Each amount is stored independently, so TotalDepreciation,
                    /// NetAggregateDepreciation and WDVLastDay must be filled consistently by the
                    /// caller.
                    /// </summary>
                    public class DepreciationDetailDPMJson {
                        public long WDVFirstDay { get; set; }
                        public long AdditionsGrThan180Days { get; set; }
                        public long RealizationTotalPeriod { get; set; }
                        public long FullRateDeprAmt { get; set; }
                        public long AdditionsLessThan180Days { get; set; }
                        public long RealizationPeriodLessThan180days { get; set; }
                        public long HalfRateDeprAmt { get; set; }
                        public long DepreciationAtFullRate { get; set; }
                        public long DepreciationAtHalfRate { get; set; }
                        /// <summary>
                        /// The three additional-depreciation fields exist only in this DPM detail
                        /// type. DepreciationDetailDOAJson has none of them.
                        /// </summary>
                        public long AddlnDeprOnGT180DayAdditions { get; set; }
                        public long AddlnDeprOnLessThan180DayAdditions { get; set; }
                        public long AddlnDeprOnAssetLessThan180Days { get; set; }
                        public long TotalDepreciation { get; set; }
                        public long DepDisAllowUs38_2 { get; set; }
                        public long NetAggregateDepreciation { get; set; }
                        public long ProportionateAggDepreciation { get; set; }
                        public long ExpdrOnTrforSaleAsset { get; set; }
                        public long CapGainUs50 { get; set; }
                        public long WDVLastDay { get; set; }
                    }
                }
            }
            /// <summary>
            /// Schedule DOA (depreciation on other Assets)
            /// </summary>
            public class ScheduleDOAJSon {
                /// <summary>
                /// Each asset-class property is a plain object reference without the null-ignore
                /// attribute. An unset class such as Ships is therefore written as null rather than
                /// omitted.
                /// </summary>
                public LandJSon Land { get; set; }
                public BuildingJSon Building { get; set; }
                public FurniturefittingsJSon FurnitureFittings { get; set; }
                public IntangibleassetsJSon IntangibleAssets { get; set; }
                public ShipsJSon Ships { get; set; }

                public class LandJSon {
                    public DepreciationDetailForLandJSon DepreciationDetail { get; set; }

                    /// <summary>
                    /// Land carries only the opening and closing written-down values, with no rate
                    /// or depreciation fields.
                    /// </summary>
                    public class DepreciationDetailForLandJSon {
                        public long WDVFirstDay { get; set; }
                        public long WDVLastDay { get; set; }
                    }
                }
                /// <summary>
                /// The three rate wrappers here have identical shapes, each pointing at the shared
                /// DepreciationDetailDOAJson.
                /// </summary>
                public class BuildingJSon {
                    public Rate5JSon Rate5 { get; set; }
                    public Rate10JSon Rate10 { get; set; }
                    public Rate40JSon Rate40 { get; set; }

                    public class Rate5JSon {
                        public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }
                    /// <summary>
                    /// This Rate10JSon is a different type from the Rate10JSon nested in
                    /// FurniturefittingsJSon. The two cannot be assigned to each other even though
                    /// their shapes match.
                    /// </summary>
                    public class Rate10JSon {
                        public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }
                    public class Rate40JSon {
                        public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }
                }
                public class FurniturefittingsJSon {
                    /// <summary>
                    /// This property binds to FurniturefittingsJSon's own nested Rate10JSon, not to
                    /// the one in BuildingJSon.
                    /// </summary>
                    public Rate10JSon Rate10 { get; set; }

                    public class Rate10JSon {
                        public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }
                }
                public class IntangibleassetsJSon {
                    public Rate25JSon Rate25 { get; set; }

                    public class Rate25JSon {
                        public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }
                }
                public class ShipsJSon {
                    public Rate20JSon Rate20 { get; set; }

                    public class Rate20JSon {
                        public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }
                }
                /// <summary>
                /// This detail type is shared by every DOA rate wrapper because they all resolve to
                /// the class at ScheduleDOAJSon level. A field added here appears in the building,
                /// furniture, intangible and ship blocks alike.
                /// </summary>
                public class DepreciationDetailDOAJson {
                    public long WDVFirstDay { get; set; }
                    public long AdditionsGrThan180Days { get; set; }
                    public long RealizationTotalPeriod { get; set; }
                    public long FullRateDeprAmt { get; set; }
                    public long AdditionsLessThan180Days { get; set; }
                    public long RealizationPeriodLessThan180days { get; set; }
                    public long HalfRateDeprAmt { get; set; }
                    public long DepreciationAtFullRate { get; set; }
                    public long DepreciationAtHalfRate { get; set; }
                    /// <summary>
                    /// TotalDepreciation and the values after it are stored, not computed from the
                    /// full-rate and half-rate amounts above.
                    /// </summary>
                    public long TotalDepreciation { get; set; }
                    public long DepDisAllowUs38_2 { get; set; }
                    public long NetAggregateDepreciation { get; set; }
                    public long ProportionateAggDepreciation { get; set; }
                    public long ExpdrOnTrforSaleAsset { get; set; }
                    public long CapGainUs50 { get; set; }
                    public long WDVLastDay { get; set; }
                }
            }
            /// <summary>
            /// Schedule DEP (depreciation in General)
            /// </summary>
            public class ScheduleDEPJSon {
                /// <summary>
                /// Only a summary is carried here. When SummaryFromDeprSch is null, it is written
                /// as JSON null.
                /// </summary>
                public SummaryfromdeprschJSon SummaryFromDeprSch { get; set; }
            }
            public partial class SummaryfromdeprschJSon {
                /// <summary>
                /// This partial declaration contributes the PlantMachinerySummary property. Like
                /// the other object references in this file, it has no null-ignore attribute.
                /// </summary>
                public PlantmachinerysummaryJSon PlantMachinerySummary { get; set; }
            }
        }
    }
}
