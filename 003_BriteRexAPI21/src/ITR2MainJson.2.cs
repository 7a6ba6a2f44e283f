/*
 * Describes part of a tax-return JSON document as nested Newtonsoft.Json data classes: a property
 * schedule with co-owners, tenants and rent figures, a capital-gains schedule split into
 * short-term and long-term sections, and lists of deduction claims. The classes only hold values
 * and compute nothing; serializing the outermost object walks down through the nested properties.
 * Two mechanisms decide what reaches the output. Reference-typed properties marked with
 * NullValueHandling.Ignore are left out when null. ShouldSerialize methods, which Newtonsoft finds
 * by the name ShouldSerialize plus the property name, drop a string that is null or empty and a
 * number that is zero. Both act only when writing JSON, not when reading it.
 */
#pragma warning disable CS0108 // Member hides inherited member; missing new keyword
using System.Collections.Generic;
using Newtonsoft.Json;
#pragma warning restore CS0108 // Member hides inherited member; missing new keyword

namespace BriteRex.API21
{
    public partial class ITR2MainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleHPJson
            {
                /// <summary>
                /// One property entry in the schedule. The optional parts (address, co-owners,
                /// tenants, rent) are left out of the JSON while they stay null, so a caller can
                /// fill only the parts that apply and only those are written.
                /// </summary>
                public class PropertyDetailsJson
                {
                    public int HPSNo { get; set; }

                    /// <summary>
                    /// Null means the key is absent rather than written as null. An object that is
                    /// set is written in full, even if all its values are defaults.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    /// <summary>
                    /// PropertyOwner, PropCoOwnedFlg and ifLetOut carry no attribute and no
                    /// ShouldSerialize method. Under default serializer settings, a null value in
                    /// any of them is written as an explicit null rather than omitted.
                    /// </summary>
                    public string PropertyOwner { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string PropertyOwnerOther { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// A double with no ShouldSerialize check, so it is written even at 0. This
                    /// differs from PercentShareProperty on each co-owner, which is dropped at 0.
                    /// </summary>
                    public double AsseseeShareProperty { get; set; }

                    /// <summary>
                    /// An empty list is not null, so it is still written as an empty array. Only a
                    /// null list is dropped.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    /// <summary>
                    /// No explicit name is given, so under Newtonsoft's default naming the key
                    /// follows the property name as written, lowercase start included.
                    /// </summary>
                    public string ifLetOut { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RentdetailsJson Rentdetails { get; set; }

                    /// <summary>
                    /// One co-owner row. CoOwnersSNo and NameCoOwner are always written, while the
                    /// two identity strings and the share each appear only when present.
                    /// </summary>
                    public class CoOwnersJson
                    {
                        public int CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// Newtonsoft calls this before writing PAN_CoOwner, and returning false
                        /// leaves the key out. Null and empty both give false, but a
                        /// whitespace-only value passes and is written. The method is matched to
                        /// the property by name, so renaming one without the other silently stops
                        /// the check.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            if (string.IsNullOrEmpty(PAN_CoOwner)) { return false; } else { return true; }
                        }
                        public string Aadhaar_CoOwner { get; set; }
                        /// <summary>
                        /// Same rule as the PAN check, applied on its own: a row may write one
                        /// identity string, both, or neither.
                        /// </summary>
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            if (string.IsNullOrEmpty(Aadhaar_CoOwner)) { return false; } else { return true; }
                        }
                        public double PercentShareProperty { get; set; }
                        /// <summary>
                        /// Exact comparison with zero. A share of 0.0 is omitted, while 50.5,
                        /// 0.0001 or a negative share is written as given.
                        /// </summary>
                        public bool ShouldSerializePercentShareProperty()
                        {
                            if (PercentShareProperty == 0) { return false; } else { return true; }
                        }

                    }
                    /// <summary>
                    /// One tenant row. The three identifier strings are each written only when
                    /// non-empty. TenantSNo and NameofTenant have no check, so they are always
                    /// written, a null name as null under default settings.
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        /// <summary>
                        /// Returns false for null or empty, which removes the PANofTenant key from
                        /// the output. The name must stay in step with the property for Newtonsoft
                        /// to find it.
                        /// </summary>
                        public bool ShouldSerializePANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANofTenant)) { return false; } else { return true; }
                        }
                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            if (string.IsNullOrEmpty(AadhaarofTenant)) { return false; } else { return true; }
                        }
                        public string PANTANofTenant { get; set; }
                        /// <summary>
                        /// Tested independently of PANofTenant and AadhaarofTenant. Setting all
                        /// three writes all three keys; nothing here makes them exclusive.
                        /// </summary>
                        public bool ShouldSerializePANTANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANTANofTenant)) { return false; } else { return true; }
                        }
                    }

                    /// <summary>
                    /// Holds rent figures as whole-number longs. No totals are derived here, so
                    /// TotalUnrealizedAndTax, BalanceALV, ThirtyPercentOfBalance, TotalDeduct and
                    /// IncomeOfHP are written exactly as the caller set them, even when zero.
                    /// </summary>
                    public class RentdetailsJson
                    {
                        public long AnnualLetableValue { get; set; }
                        public long RentNotRealized { get; set; }
                        /// <summary>
                        /// Zero drops the key. RentNotRealized = 0 returns false and nothing is
                        /// written, while 1500, or a negative value such as -200, returns true and
                        /// is written.
                        /// </summary>
                        public bool ShouldSerializeRentNotRealized()
                        {
                            if (RentNotRealized != 0) { return true; } else { return false; }
                        }
                        public long LocalTaxes { get; set; }
                        /// <summary>
                        /// LocalTaxes, IntOnBorwCap and ArrearsUnrealizedRentRcvd use the same
                        /// nonzero test. The other longs in this class have none, so they always
                        /// appear, zero included.
                        /// </summary>
                        public bool ShouldSerializeLocalTaxes()
                        {
                            if (LocalTaxes != 0) { return true; } else { return false; }
                        }
                        public long TotalUnrealizedAndTax { get; set; }
                        public long BalanceALV { get; set; }
                        public long AnnualOfPropOwned { get; set; }
                        /// <summary>
                        /// Stored as given. Nothing in this class computes it from BalanceALV, so
                        /// changing one figure does not update the other.
                        /// </summary>
                        public long ThirtyPercentOfBalance { get; set; }
                        public long IntOnBorwCap { get; set; }
                        public bool ShouldSerializeIntOnBorwCap()
                        {
                            if (IntOnBorwCap != 0) { return true; } else { return false; }
                        }
                        public long TotalDeduct { get; set; }
                        public long ArrearsUnrealizedRentRcvd { get; set; }
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                        {
                            if (ArrearsUnrealizedRentRcvd != 0) { return true; } else { return false; }
                        }
                        public long IncomeOfHP { get; set; }
                    }
                }
            }

            public partial class ScheduleCGFor23Json
            {
                /// <summary>
                /// The short-term and long-term sections, the deduction info, the current-year
                /// losses and the accrual details are each dropped while null. TotScheduleCGFor23
                /// is a long and is always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermCapGainFor23Json ShortTermCapGainFor23 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermCapGain23Json LongTermCapGain23 { get; set; }
                public long TotScheduleCGFor23 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrYrLossesJson CurrYrLosses { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }

                /// <summary>
                /// Short-term section. It holds optional nested blocks, each dropped when null,
                /// followed by a run of long totals. None of those totals has a ShouldSerialize
                /// check, so they are all written, zero included.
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
                    /// NRISecur115AD and SaleOnOtherAssets share one type, so a change to that type
                    /// alters the contents under both keys.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec94TypeJson NRISecur115AD { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec94TypeJson SaleOnOtherAssets { get; set; }
                    /// <summary>
                    /// A plain string with no check. A null flag is written as null under default
                    /// settings, while a null UnutilizedCg beside it is dropped entirely.
                    /// </summary>
                    public string UnutilizedStcgFlag { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgPrvYrStcgJson UnutilizedCg { get; set; }
                    public long AmtDeemedStcg { get; set; }
                    public long TotalAmtDeemedStcg { get; set; }
                    public long PassThrIncNatureSTCG { get; set; }
                    public long PassThrIncNatureSTCG15Per { get; set; }
                    public long PassThrIncNatureSTCG30Per { get; set; }
                    public long PassThrIncNatureSTCGAppRate { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRITaxUsDTAAStcgTypeJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                    public long TotalAmtTaxUsDTAAStcg { get; set; }
                    /// <summary>
                    /// Written as set; nothing here sums the short-term figures above into it.
                    /// </summary>
                    public long TotalSTCG { get; set; }

                    /// <summary>
                    /// Distinct from the class of the same name nested in LongTermCapGain23Json.
                    /// The SaleofLandBuild property in each section binds to the class nested in
                    /// that section, so the two carry different fields, and edits to one do not
                    /// reach the other.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                        public class SaleofLandBuildDtlsJson
                        {
                            public long FullConsideration { get; set; }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            /// <summary>
                            /// Kept as a string; no date format is checked here.
                            /// </summary>
                            public string ImproveDate { get; set; }
                            /// <summary>
                            /// Returns true only for a non-empty string, so a null or empty
                            /// ImproveDate leaves the key out while every long in this row is still
                            /// written.
                            /// </summary>
                            public bool ShouldSerializeImproveDate()
                            {
                                if (!string.IsNullOrEmpty(ImproveDate)) { return true; } else { return false; }
                            }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                            public long Balance { get; set; }
                            public long DeductionUs54B { get; set; }
                            public long STCGonImmvblPrprty { get; set; }
                            /// <summary>
                            /// Null leaves the transfer details out of this row.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                    }

                    /// <summary>
                    /// One entry of the EquityMFonSTT list. It pairs a detail object, dropped when
                    /// null, with MFSectionCode, which is always written.
                    /// </summary>
                    public class EquityMFonSTTJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                        public string MFSectionCode { get; set; }

                    }

                    /// <summary>
                    /// Two long amounts with no checks, so both are always written once this block
                    /// is present.
                    /// </summary>
                    public class NRITransacSec48DtlJson
                    {
                        public long NRItaxSTTPaid { get; set; }
                        public long NRItaxSTTNotPaid { get; set; }
                    }

                }

                /// <summary>
                /// Long-term section. It follows the short-term layout with more optional blocks,
                /// each dropped while null, and ends with totals that are always written.
                /// </summary>
                public class LongTermCapGain23Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec54TypeDebn112Json SaleofBondsDebntr { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Proviso112ApplicableJson> Proviso112Applicable { get; set; }
                    /// <summary>
                    /// SaleOfEquityShareUs112A and NRISaleOfEquityShareUs112A use the same class
                    /// and differ only by their JSON key.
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
                    public EquityOrUnitSec54TypeJson SaleofAssetNA { get; set; }
                    public string UnutilizedLtcgFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgPrvYrLtcgJson UnutilizedCg { get; set; }
                    /// <summary>
                    /// These deemed and pass-through amounts and the DTAA totals below have no
                    /// checks, so each is written even at zero.
                    /// </summary>
                    public long AmtDeemedLtcg { get; set; }
                    public long TotalAmtDeemedLtcg { get; set; }
                    public long PassThrIncNatureLTCG { get; set; }
                    public long PassThrIncNatureLTCGUs112A { get; set; }
                    public long PassThrIncNatureLTCG10Per { get; set; }
                    public long PassThrIncNatureLTCG20Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRITaxUsDTAALtcgTypeJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                    public long TotalAmtTaxUsDTAALtcg { get; set; }
                    public long TotalLTCG { get; set; }

                    /// <summary>
                    /// Long-term counterpart of the short-term sale class. It has AquisitCostIndex,
                    /// ExemptionOrDednUs54 and DeductSec48 in place of ImproveDate and
                    /// DeductionUs54B. It has no ShouldSerialize methods, so every long in a row is
                    /// written.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                        public class SaleofLandBuildDtlsJson
                        {
                            public long FullConsideration { get; set; }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            public long AquisitCostIndex { get; set; }
                            public long ImproveCost { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                            public long Balance { get; set; }
                            /// <summary>
                            /// Dropped when null. When set, its list and grand total are written as
                            /// the nested class decides.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ExemptionOrDednUs54SaleLandTypeJson ExemptionOrDednUs54 { get; set; }
                            public long LTCGonImmvblPrprty { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DeductSec48Json DeductSec48 { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }

                    }

                    /// <summary>
                    /// Shape shared by SaleofBondsDebntr and by each Proviso112Applicable entry, so
                    /// a change here affects both.
                    /// </summary>
                    public class EquityOrUnitSec54TypeDebn112Json
                    {
                        public long FullConsideration { get; set; }
                        /// <summary>
                        /// Unlike the other DeductSec48 properties here, this one has no
                        /// null-ignore attribute, so a null value is written as an explicit null
                        /// under default settings.
                        /// </summary>
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// List entry pairing a section code with amounts in the
                    /// EquityOrUnitSec54TypeDebn112Json shape. Neither property ignores nulls, so
                    /// both keys always appear.
                    /// </summary>
                    public class Proviso112ApplicableJson
                    {
                        public string Proviso112SectionCode { get; set; }
                        public EquityOrUnitSec54TypeDebn112Json Proviso112Applicabledtls { get; set; }
                    }

                    /// <summary>
                    /// Three longs with no checks, all written whenever the enclosing property is
                    /// non-null.
                    /// </summary>
                    public class EquityShareUs112AJson
                    {
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                    public class NRIProvisoSec48Json
                    {
                        public long LTCGWithoutBenefit { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long BalanceCG { get; set; }
                    }

                    /// <summary>
                    /// Wraps a list of per-section rows. If this wrapper is set but its list is
                    /// null, the list key is dropped and the wrapper is written as an empty object.
                    /// </summary>
                    public class NRIOnSec112and115Json
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }

                        /// <summary>
                        /// Each row has the same amounts as EquityOrUnitSec54TypeJson plus
                        /// SectionCode, but it is a separate class, so the two must be edited
                        /// apart.
                        /// </summary>
                        public class NRIOnSec112and115DtlsJson
                        {
                            public string SectionCode { get; set; }
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                            public long DeductionUs54F { get; set; }
                            public long CapgainonAssets { get; set; }
                        }

                    }

                    /// <summary>
                    /// Six longs giving a sale amount, a deduction and a balance for each of two
                    /// asset groups. Nothing here checks that a balance equals its sale amount
                    /// minus its deduction.
                    /// </summary>
                    public class NRISaleofForeignAssetJson
                    {
                        public long SaleonSpecAsset { get; set; }
                        public long DednSpecAssetus115 { get; set; }
                        public long BalonSpeciAsset { get; set; }
                        public long SaleOtherSpecAsset { get; set; }
                        public long DednOtherSpecAssetus115 { get; set; }
                        public long BalOtherthanSpecAsset { get; set; }
                    }

                    /// <summary>
                    /// Used by SaleofAssetNA. Its DeductSec48 is dropped when null, while all of
                    /// its longs are always written.
                    /// </summary>
                    public class EquityOrUnitSec54TypeJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                    public class UnutilizedCgPrvYrLtcgJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }

                        /// <summary>
                        /// One row of the unutilized-gain list. PrvYrInWhichAsstTrnsfrd and
                        /// SectionClmd have no checks and are always written.
                        /// </summary>
                        public class UnutilizedCgPrvYrDtlsJson
                        {
                            public string PrvYrInWhichAsstTrnsfrd { get; set; }
                            public string SectionClmd { get; set; }
                            public string YrInWhichAssetAcq { get; set; }
                            /// <summary>
                            /// A null or empty year drops the YrInWhichAssetAcq key, and the rest
                            /// of the row is still written.
                            /// </summary>
                            public bool ShouldSerializeYrInWhichAssetAcq()
                            {
                                if (!string.IsNullOrEmpty(YrInWhichAssetAcq)) { return true; } else { return false; }
                            }
                            public long AmtUtilized { get; set; }
                            /// <summary>
                            /// AmtUtilized is dropped at zero, while AmtUnutilized has no check. A
                            /// row with 0 utilized and 5000 unutilized writes only the
                            /// AmtUnutilized amount.
                            /// </summary>
                            public bool ShouldSerializeAmtUtilized()
                            {
                                if (AmtUtilized != 0) { return true; } else { return false; }
                            }
                            public long AmtUnutilized { get; set; }
                        }
                    }

                    public class NRITaxUsDTAALtcgTypeJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }

                        /// <summary>
                        /// One treaty row. Every field is written, and strings that are null appear
                        /// as null under default settings.
                        /// </summary>
                        public class NRIDTAADtlsJson
                        {
                            public long DTAAamt { get; set; }
                            public string ItemNoincl { get; set; }
                            public string CountryName { get; set; }
                            public string CountryCode { get; set; }
                            public string DTAAarticle { get; set; }
                            /// <summary>
                            /// Rates are doubles and are written even at 0. RateAsPerTreaty,
                            /// RateAsPerITAct and ApplicableRate are independent here; nothing
                            /// chooses one from the others.
                            /// </summary>
                            public double RateAsPerTreaty { get; set; }
                            public string TaxRescertifiedFlag { get; set; }
                            public string SecITAct { get; set; }
                            public double RateAsPerITAct { get; set; }
                            public double ApplicableRate { get; set; }
                        }
                    }

                    /// <summary>
                    /// ExemptionGrandTotal is set by the caller. Nothing sums ExemptionAmount
                    /// values into it, and it is written even when the list is null.
                    /// </summary>
                    public class ExemptionOrDednUs54SaleLandTypeJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                        public long ExemptionGrandTotal { get; set; }

                        public class ExemptionOrDednUs54DtlsJson
                        {
                            public string ExemptionSecCode { get; set; }
                            public long ExemptionAmount { get; set; }
                        }
                    }

                }

                public partial class DeducClaimInfoJson
                {
                    /// <summary>
                    /// Each claim list is dropped while null. DeducClaimDtlsUs54 and
                    /// DeducClaimDtlsUs54F share the row class DeducClaimDtls54n54FJson, so one row
                    /// shape serves both keys.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54BJson> DeducClaimDtlsUs54B { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54ECn115FJson> DeducClaimDtlsUs54EC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54F { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54GBJson> DeducClaimDtlsUs54GB { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls115FJson> DeducClaimDtlsUs115F { get; set; }
                    /// <summary>
                    /// Written as set, even at zero; no sum over the lists is taken here.
                    /// </summary>
                    public long TotDeductClaim { get; set; }

                    /// <summary>
                    /// DateofTransfer and AmtDeducted are always written. CostofNewResHouse,
                    /// DateofPurchase and AmtDeposited are each dropped when zero or empty. For
                    /// example, a row with only a deposit of 200000 writes DateofTransfer,
                    /// AmtDeposited and AmtDeducted.
                    /// </summary>
                    public class DeducClaimDtls54n54FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewResHouse { get; set; }
                        public bool ShouldSerializeCostofNewResHouse()
                        {
                            if (CostofNewResHouse != 0) { return true; } else { return false; }
                        }
                        public string DateofPurchase { get; set; }
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (!string.IsNullOrEmpty(DateofPurchase)) { return true; } else { return false; }
                        }
                        public long AmtDeposited { get; set; }
                        public bool ShouldSerializeAmtDeposited()
                        {
                            if (AmtDeposited != 0) { return true; } else { return false; }
                        }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Same pattern as DeducClaimDtls54n54FJson, with CostofNewAgriLand in place of
                    /// CostofNewResHouse. The classes are separate, so a change to one rule must be
                    /// made in both.
                    /// </summary>
                    public class DeducClaimDtls54BJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAgriLand { get; set; }
                        public bool ShouldSerializeCostofNewAgriLand()
                        {
                            if (CostofNewAgriLand != 0) { return true; } else { return false; }
                        }
                        public string DateofPurchase { get; set; }
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (!string.IsNullOrEmpty(DateofPurchase)) { return true; } else { return false; }
                        }
                        public long AmtDeposited { get; set; }
                        public bool ShouldSerializeAmtDeposited()
                        {
                            if (AmtDeposited != 0) { return true; } else { return false; }
                        }
                        public long AmtDeducted { get; set; }
                    }
                    public partial class DeducClaimDtls54ECn115FJson
                    {
                        /// <summary>
                        /// No ShouldSerialize check applies to DateofTransfer, so it is written
                        /// even when null or empty.
                        /// </summary>
                        public string DateofTransfer { get; set; }
                    }
                    
                }
            }
        }
    }
}
