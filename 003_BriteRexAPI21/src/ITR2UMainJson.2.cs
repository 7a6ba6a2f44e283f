/*
 * Declares Newtonsoft.Json data classes, nested to match the nesting of the JSON they read and
 * write. They cover other-income and exempt-allowance items under salaries, house property with
 * co-owners, tenants and rent figures, and short- and long-term capital gain blocks. None of the
 * classes compute anything: totals and their components are stored side by side, and the caller
 * must keep them consistent. Output is shaped in two ways. Object and list properties marked with
 * NullValueHandling.Ignore are left out when null. ShouldSerialize{Property} methods, which
 * Json.NET finds by name, drop empty strings or zero amounts. Every other Int64 or long property
 * is always written, including 0.
 */
using System;
using System.Collections.Generic;

using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR2UMainJson
    {
        public partial class ITRJson
        {

            public partial class ScheduleSJson
            {
                public partial class SalariesJson
                {
                    public partial class SalarysJson
                    {
                        /// <summary>
                        /// Has no attribute and no ShouldSerialize method, so it is written even
                        /// when 0. A missing key on reading leaves it at 0.
                        /// </summary>
                        public Int64 ValueOfPerquisites { get; set; }

                        /// <summary>
                        /// A null value leaves the key out entirely instead of writing null. The
                        /// type resolves to the class nested in the enclosing SalariesJson.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfPerquisitesJson NatureOfPerquisites { get; set; }
                        /// <summary>
                        /// The key is spelled exactly as the property name, with the lowercase
                        /// "in". It is always written, as with ValueOfPerquisites.
                        /// </summary>
                        public Int64 ProfitsinLieuOfSalary { get; set; }
                        /// <summary>
                        /// Same null-omission as NatureOfPerquisites. On reading, a JSON null is
                        /// skipped and the property keeps its current value.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfProfitInLieuOfSalaryJson NatureOfProfitInLieuOfSalary { get; set; }

                    }

                    /// <summary>
                    /// Holds the same shape as the two classes below, but each declares its own
                    /// OthersIncDtlsJson. The three item types are distinct, so an item from one
                    /// list cannot be added to another; its fields must be copied.
                    /// </summary>
                    public class NatureOfSalaryJson
                    {
                        /// <summary>
                        /// Only null is tested, so an empty list is still written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                        /// <summary>
                        /// One other-income entry: a description, an optional free-text nature, and
                        /// an amount.
                        /// </summary>
                        public class OthersIncDtlsJson
                        {
                            /// <summary>
                            /// Has no null handling of its own, so a null description is written as
                            /// null under default serializer settings.
                            /// </summary>
                            public string NatureDesc { get; set; }

                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// Json.NET calls this before writing OthNatOfInc and omits the key
                            /// when it returns false. For example, null or "" is omitted and "X" is
                            /// written. The link exists only through the method name, so renaming
                            /// the property without renaming this method silently stops the check.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (String.IsNullOrEmpty(OthNatOfInc))
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// Always written, even when 0. The type accepts negative amounts and
                            /// nothing here rejects them.
                            /// </summary>
                            public long OthAmount { get; set; }
                        }
                    }

                    /// <summary>
                    /// Perquisite counterpart of NatureOfSalaryJson with identical keys.
                    /// </summary>
                    public class NatureOfPerquisitesJson
                    {
                        /// <summary>
                        /// Left out when null, as in NatureOfSalaryJson.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                        public class OthersIncDtlsJson
                        {
                            /// <summary>
                            /// Written even when null, because only OthNatOfInc below has an
                            /// omission rule.
                            /// </summary>
                            public string NatureDesc { get; set; }

                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// A whitespace-only value such as " " is not null or empty, so it is
                            /// still written.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (String.IsNullOrEmpty(OthNatOfInc))
                                    return false;
                                else
                                    return true;
                            }
                            public long OthAmount { get; set; }
                        }
                    }

                    /// <summary>
                    /// Third copy of the same item layout, used for profits in lieu of salary.
                    /// </summary>
                    public class NatureOfProfitInLieuOfSalaryJson
                    {
                        /// <summary>
                        /// Left out when null. An empty list is written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }

                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// Same name-based hook. It affects writing only and does not stop the
                            /// key being read when present.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (String.IsNullOrEmpty(OthNatOfInc))
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// Always written, so an entry with no amount appears with 0.
                            /// </summary>
                            public long OthAmount { get; set; }
                        }
                    }
                   
                }
                /// <summary>
                /// Nested directly in ScheduleSJson, not in SalariesJson, so from outside it is
                /// reached as ScheduleSJson.AllwncExemptUs10Json.
                /// </summary>
                public class AllwncExemptUs10Json
                {
                    /// <summary>
                    /// Left out when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }

                    /// <summary>
                    /// Uses Sal-prefixed property names, so its JSON keys differ from those of the
                    /// OthersIncDtlsJson items even though the layout matches.
                    /// </summary>
                    public class AllwncExemptUs10DtlsJson
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// Omits SalOthNatOfInc when it is null or "". SalNatureDesc has no such
                        /// rule.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (String.IsNullOrEmpty(SalOthNatOfInc))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Always written, zero included.
                        /// </summary>
                        public long SalOthAmount { get; set; }
                    }
                }

            }

            /// <summary>
            /// The two totals are plain settable values and are not summed from PropertyDetails
            /// here. The caller must set them to agree with the list.
            /// </summary>
            public class ScheduleHPJson
            {
                /// <summary>
                /// Left out when null. An empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJson> PropertyDetails { get; set; }
                /// <summary>
                /// The key uses the property's spelling exactly, so any change to this name changes
                /// the JSON key.
                /// </summary>
                public Int64 PassThroghIncome { get; set; }
                public Int64 TotalIncomeChargeableUnHP { get; set; }

                public class PropertyDetailsJson
                {
                    /// <summary>
                    /// Serial number of the entry. Defaults to 0 and is always written; nothing
                    /// here checks that it is unique or sequential.
                    /// </summary>
                    public int HPSNo { get; set; }

                    /// <summary>
                    /// The address object is left out when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    public string PropertyOwner { get; set; }

                    /// <summary>
                    /// Unlike the strings with ShouldSerialize methods, this is omitted only when
                    /// null, so an empty string is written as "".
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string PropertyOwnerOther { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// A double with no omission rule and no range check. Any value, including 0,
                    /// is written as given.
                    /// </summary>
                    public double AsseseeShareProperty { get; set; }

                    /// <summary>
                    /// Left out when null. Nothing here ties the presence or count of co-owners to
                    /// PropCoOwnedFlg.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    /// <summary>
                    /// The lowercase first letter becomes the key's first letter, so the key is
                    /// "ifLetOut".
                    /// </summary>
                    public string ifLetOut { get; set; }

                    /// <summary>
                    /// Left out when null. Tenant entries are kept whatever ifLetOut holds.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }

                    /// <summary>
                    /// Left out when null, independent of the let-out flag.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RentdetailsJson Rentdetails { get; set; }

                    /// <summary>
                    /// One co-owner entry. Each identifier is omitted on its own when empty, so an
                    /// entry may carry a PAN, an Aadhaar, both, or neither.
                    /// </summary>
                    public class CoOwnersJson
                    {
                        public int CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// Omits the key for null or "", so a co-owner without this value produces
                        /// no key rather than an empty one.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            if (String.IsNullOrEmpty(PAN_CoOwner))
                                return false;
                            else
                                return true;
                        }
                        public string Aadhaar_CoOwner { get; set; }
                        /// <summary>
                        /// Checked independently of PAN_CoOwner. No code here requires at least one
                        /// of the two.
                        /// </summary>
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            if (String.IsNullOrEmpty(Aadhaar_CoOwner))
                                return false;
                            else
                                return true;
                        }
                        public double PercentShareProperty { get; set; }
                        /// <summary>
                        /// Uses exact double equality. For example, 0.0 and -0.0 are both omitted,
                        /// while 0.0001 is written.
                        /// </summary>
                        public bool ShouldSerializePercentShareProperty()
                        {
                            if (PercentShareProperty == 0)
                                return false;
                            else
                                return true;
                        }
                    }

                    /// <summary>
                    /// One tenant entry. Its three identifiers follow the same omit-when-empty
                    /// rule.
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        /// <summary>
                        /// Omits PANofTenant when it is null or "".
                        /// </summary>
                        public bool ShouldSerializePANofTenant()
                        {
                            if (String.IsNullOrEmpty(PANofTenant))
                                return false;
                            else
                                return true;
                        }
                        public string AadhaarofTenant { get; set; }
                        /// <summary>
                        /// Omits AadhaarofTenant under the same test.
                        /// </summary>
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            if (String.IsNullOrEmpty(AadhaarofTenant))
                                return false;
                            else
                                return true;
                        }
                        public string PANTANofTenant { get; set; }
                        /// <summary>
                        /// Omits PANTANofTenant under the same test. The three checks are
                        /// independent of one another.
                        /// </summary>
                        public bool ShouldSerializePANTANofTenant()
                        {
                            if (String.IsNullOrEmpty(PANTANofTenant))
                                return false;
                            else
                                return true;
                        }
                    }

                    /// <summary>
                    /// Stores rent components and their derived totals as separate settable values,
                    /// with no arithmetic linking them. Updating one figure does not update any
                    /// other.
                    /// </summary>
                    public class RentdetailsJson
                    {
                        public Int64 AnnualLetableValue { get; set; }
                        public Int64 RentNotRealized { get; set; }
                        /// <summary>
                        /// Omitted only when exactly 0, so a negative value such as -500 is still
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeRentNotRealized()
                        {
                            if (RentNotRealized != 0)
                                return true;
                            else
                                return false;
                        }
                        public Int64 LocalTaxes { get; set; }
                        /// <summary>
                        /// Same zero test as RentNotRealized.
                        /// </summary>
                        public bool ShouldSerializeLocalTaxes()
                        {
                            if (LocalTaxes != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Always written, even when both of the preceding amounts are 0 and
                        /// therefore omitted.
                        /// </summary>
                        public Int64 TotalUnrealizedAndTax { get; set; }
                        public Int64 BalanceALV { get; set; }
                        public Int64 AnnualOfPropOwned { get; set; }
                        /// <summary>
                        /// Stored as given and not calculated from BalanceALV here.
                        /// </summary>
                        public Int64 ThirtyPercentOfBalance { get; set; }
                        public Int64 IntOnBorwCap { get; set; }
                        /// <summary>
                        /// Omitted when 0, so a property with no such interest has no IntOnBorwCap
                        /// key.
                        /// </summary>
                        public bool ShouldSerializeIntOnBorwCap()
                        {
                            if (IntOnBorwCap != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Always written, zero included.
                        /// </summary>
                        public Int64 TotalDeduct { get; set; }
                        public Int64 ArrearsUnrealizedRentRcvd { get; set; }
                        /// <summary>
                        /// Omitted when 0 and written for any other value.
                        /// </summary>
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                        {
                            if (ArrearsUnrealizedRentRcvd != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Always written, whether or not the figures above are consistent with it.
                        /// </summary>
                        public Int64 IncomeOfHP { get; set; }
                    }
                }

              
            }

            public partial class ScheduleCGFor23Json
            {
                /// <summary>
                /// Left out when null, so a return with no short-term block has no such key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermCapGainFor23Json ShortTermCapGainFor23 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermCapGain23Json LongTermCapGain23 { get; set; }

                /// <summary>
                /// A stored total, always written. It is not summed from the two gain blocks.
                /// </summary>
                public Int64 TotScheduleCGFor23 { get; set; }

                /// <summary>
                /// The deduction, loss and accrual blocks are each left out when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrYrLossesJson CurrYrLosses { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }

                /// <summary>
                /// Gathers short-term sale blocks, pass-through amounts and totals. Each object
                /// block is omitted when null, while every Int64 below is always written.
                /// </summary>
                public class ShortTermCapGainFor23Json
                {

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }

                    /// <summary>
                    /// A list of entries, each pairing a detail object with a section code.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }

                    /// <summary>
                    /// NRISecur115AD and SaleOnOtherAssets share one type, so their inner keys are
                    /// the same.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec94TypeJson NRISecur115AD { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec94TypeJson SaleOnOtherAssets { get; set; }
                    /// <summary>
                    /// Has no null handling, so a null flag is written as null. Nothing here links
                    /// it to whether UnutilizedCg is set.
                    /// </summary>
                    public string UnutilizedStcgFlag { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgPrvYrStcgJson UnutilizedCg { get; set; }
                    /// <summary>
                    /// These deemed and pass-through amounts have no omission rule and appear as 0
                    /// when unset.
                    /// </summary>
                    public Int64 AmtDeemedStcg { get; set; }
                    public Int64 TotalAmtDeemedStcg { get; set; }
                    public Int64 PassThrIncNatureSTCG { get; set; }
                    public Int64 PassThrIncNatureSTCG15Per { get; set; }
                    public Int64 PassThrIncNatureSTCG30Per { get; set; }
                    public Int64 PassThrIncNatureSTCGAppRate { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRITaxUsDTAAStcgTypeJson NRICgDTAA { get; set; }
                    public Int64 TotalAmtNotTaxUsDTAAStcg { get; set; }
                    public Int64 TotalAmtTaxUsDTAAStcg { get; set; }
                    /// <summary>
                    /// Stored, not computed from the blocks above.
                    /// </summary>
                    public Int64 TotalSTCG { get; set; }


                    /// <summary>
                    /// Not the same type as LongTermCapGain23Json.SaleofLandBuildJson. The simple
                    /// name resolves to whichever one is nested nearest.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                        public class SaleofLandBuildDtlsJson
                        {
                            public Int64 FullConsideration { get; set; }
                            public Int64 PropertyValuation { get; set; }

                            /// <summary>
                            /// Sits beside FullConsideration and PropertyValuation as a separate
                            /// stored figure. Nothing here chooses between them.
                            /// </summary>
                            public Int64 FullConsideration50C { get; set; }
                            public Int64 AquisitCost { get; set; }
                            public Int64 ImproveCost { get; set; }
                            /// <summary>
                            /// Held as a string with no format check.
                            /// </summary>
                            public string ImproveDate { get; set; }
                            /// <summary>
                            /// Omits ImproveDate when it is null or "", so a sale without
                            /// improvement has no date key.
                            /// </summary>
                            public bool ShouldSerializeImproveDate()
                            {
                                if (!String.IsNullOrEmpty(ImproveDate))
                                    return true;
                                else
                                    return false;
                            }
                            public Int64 ExpOnTrans { get; set; }
                            public Int64 TotalDedn { get; set; }
                            public Int64 Balance { get; set; }
                            public Int64 DeductionUs54B { get; set; }
                            /// <summary>
                            /// Always written, as are the other amounts in this entry.
                            /// </summary>
                            public Int64 STCGonImmvblPrprty { get; set; }

                            /// <summary>
                            /// Left out when null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                    }

                    /// <summary>
                    /// The detail object is omitted when null, but MFSectionCode is always written.
                    /// </summary>
                    public class EquityMFonSTTJson
                    {

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                        public string MFSectionCode { get; set; }
                    }

                    /// <summary>
                    /// Both amounts are always written, so this object appears with zeros whenever
                    /// it is non-null.
                    /// </summary>
                    public class NRITransacSec48DtlJson
                    {
                        public Int64 NRItaxSTTPaid { get; set; }
                        public Int64 NRItaxSTTNotPaid { get; set; }
                    }
                }

                public partial class LongTermCapGain23Json
                {

                    /// <summary>
                    /// Resolves to the nested long-term SaleofLandBuildJson. That type adds
                    /// AquisitCostIndex, an exemption object and DeductSec48, and has no
                    /// ImproveDate or DeductionUs54B.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec54TypeDebn112Json SaleofBondsDebntr { get; set; }

                    /// <summary>
                    /// Left out when null. Each entry pairs a section code with a detail object.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Proviso112ApplicableJson> Proviso112Applicable { get; set; }

                    /// <summary>
                    /// SaleOfEquityShareUs112A and NRISaleOfEquityShareUs112A share one type and
                    /// therefore the same three keys.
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
                    /// <summary>
                    /// Like the short-term flag, it is written as null when null.
                    /// </summary>
                    public string UnutilizedLtcgFlag { get; set; }

                    /// <summary>
                    /// Uses the long-term detail type, which is a different type from the one
                    /// behind the short-term UnutilizedCg.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgPrvYrLtcgJson UnutilizedCg { get; set; }
                    /// <summary>
                    /// Deemed and pass-through amounts are always written, zero included.
                    /// </summary>
                    public Int64 AmtDeemedLtcg { get; set; }
                    public Int64 TotalAmtDeemedLtcg { get; set; }
                    public Int64 PassThrIncNatureLTCG { get; set; }
                    public Int64 PassThrIncNatureLTCGUs112A { get; set; }
                    public Int64 PassThrIncNatureLTCG10Per { get; set; }
                    public Int64 PassThrIncNatureLTCG20Per { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRITaxUsDTAALtcgTypeJson NRICgDTAA { get; set; }
                    public Int64 TotalAmtNotTaxUsDTAALtcg { get; set; }
                    public Int64 TotalAmtTaxUsDTAALtcg { get; set; }
                    /// <summary>
                    /// A stored total, not derived here from the blocks above.
                    /// </summary>
                    public Int64 TotalLTCG { get; set; }

                    public class SaleofLandBuildJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                        /// <summary>
                        /// One land or building sale. AquisitCostIndex is stored next to
                        /// AquisitCost rather than derived from it.
                        /// </summary>
                        public class SaleofLandBuildDtlsJson
                        {
                            public Int64 FullConsideration { get; set; }
                            public Int64 PropertyValuation { get; set; }
                            public Int64 FullConsideration50C { get; set; }
                            public Int64 AquisitCost { get; set; }
                            /// <summary>
                            /// Always written, even when no indexed cost applies.
                            /// </summary>
                            public Int64 AquisitCostIndex { get; set; }
                            public Int64 ImproveCost { get; set; }
                            public Int64 ExpOnTrans { get; set; }
                            public Int64 TotalDedn { get; set; }
                            public Int64 Balance { get; set; }

                            /// <summary>
                            /// The exemption and deduction objects below are each left out when
                            /// null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ExemptionOrDednUs54SaleLandTypeJson ExemptionOrDednUs54 { get; set; }
                            public Int64 LTCGonImmvblPrprty { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DeductSec48Json DeductSec48 { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                    }

                    /// <summary>
                    /// Carries FullConsideration and a deduction object, unlike
                    /// EquityShareUs112AJson, which holds only the final three amounts.
                    /// </summary>
                    public class EquityOrUnitSec54TypeDebn112Json
                    {
                        public Int64 FullConsideration { get; set; }

                        /// <summary>
                        /// Has no NullValueHandling attribute, unlike the other DeductSec48
                        /// properties, so a null value is written as null under default settings.
                        /// </summary>
                        public DeductSec48Json DeductSec48 { get; set; }
                        public Int64 BalanceCG { get; set; }
                        public Int64 DeductionUs54F { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                    }

                    public class Proviso112ApplicableJson
                    {
                        public string Proviso112SectionCode { get; set; }
                        /// <summary>
                        /// Also has no null-omission attribute, so a null detail object is written
                        /// as null.
                        /// </summary>
                        public EquityOrUnitSec54TypeDebn112Json Proviso112Applicabledtls { get; set; }
                    }

                    /// <summary>
                    /// Three amounts, all always written.
                    /// </summary>
                    public class EquityShareUs112AJson
                    {
                        public Int64 BalanceCG { get; set; }
                        public Int64 DeductionUs54F { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                    }

                    public class NRIProvisoSec48Json
                    {
                        /// <summary>
                        /// All three amounts are stored independently, with no subtraction
                        /// performed here.
                        /// </summary>
                        public Int64 LTCGWithoutBenefit { get; set; }
                        public Int64 DeductionUs54F { get; set; }
                        public Int64 BalanceCG { get; set; }
                    }

                    public class NRIOnSec112and115Json
                    {
                        /// <summary>
                        /// Left out when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }
                        /// <summary>
                        /// Same fields as EquityOrUnitSec54TypeJson plus SectionCode. The two are
                        /// separate types.
                        /// </summary>
                        public class NRIOnSec112and115DtlsJson
                        {
                            public string SectionCode { get; set; }
                            public Int64 FullValueConsdRecvUnqshr { get; set; }
                            public Int64 FairMrktValueUnqshr { get; set; }
                            public Int64 FullValueConsdSec50CA { get; set; }
                            public Int64 FullValueConsdOthUnqshr { get; set; }
                            public Int64 FullConsideration { get; set; }

                            /// <summary>
                            /// Left out when null, unlike DeductSec48 in
                            /// EquityOrUnitSec54TypeDebn112Json.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DeductSec48Json DeductSec48 { get; set; }
                            public Int64 BalanceCG { get; set; }
                            public Int64 DeductionUs54F { get; set; }
                            public Int64 CapgainonAssets { get; set; }
                        }
                    }

                    /// <summary>
                    /// Two parallel groups of sale, deduction and balance amounts, all always
                    /// written.
                    /// </summary>
                    public class NRISaleofForeignAssetJson
                    {
                        public Int64 SaleonSpecAsset { get; set; }
                        public Int64 DednSpecAssetus115 { get; set; }
                        public Int64 BalonSpeciAsset { get; set; }
                        public Int64 SaleOtherSpecAsset { get; set; }
                        public Int64 DednOtherSpecAssetus115 { get; set; }
                        public Int64 BalOtherthanSpecAsset { get; set; }
                    }

                    /// <summary>
                    /// The unquoted-share and section amounts sit beside FullConsideration. Nothing
                    /// here checks how they relate.
                    /// </summary>
                    public class EquityOrUnitSec54TypeJson
                    {
                        public Int64 FullValueConsdRecvUnqshr { get; set; }
                        public Int64 FairMrktValueUnqshr { get; set; }
                        public Int64 FullValueConsdSec50CA { get; set; }
                        public Int64 FullValueConsdOthUnqshr { get; set; }
                        public Int64 FullConsideration { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DeductSec48Json DeductSec48 { get; set; }
                        public Int64 BalanceCG { get; set; }
                        public Int64 DeductionUs54F { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                    }

                    public class UnutilizedCgPrvYrLtcgJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
                        /// <summary>
                        /// One entry of unutilized gain from an earlier year.
                        /// </summary>
                        public class UnutilizedCgPrvYrDtlsJson
                        {
                            public string PrvYrInWhichAsstTrnsfrd { get; set; }
                            public string SectionClmd { get; set; }
                            public string YrInWhichAssetAcq { get; set; }
                            /// <summary>
                            /// Omits YrInWhichAssetAcq when it is null or "".
                            /// </summary>
                            public bool ShouldSerializeYrInWhichAssetAcq()
                            {
                                if (!String.IsNullOrEmpty(YrInWhichAssetAcq))
                                    return true;
                                else
                                    return false;
                            }
                            public Int64 AmtUtilized { get; set; }
                            /// <summary>
                            /// AmtUtilized is omitted when 0, but AmtUnutilized below has no such
                            /// rule and is always written.
                            /// </summary>
                            public bool ShouldSerializeAmtUtilized()
                            {
                                if (AmtUtilized != 0)
                                    return true;
                                else
                                    return false;
                            }
                            public Int64 AmtUnutilized { get; set; }
                        }
                    }

                    public partial class NRITaxUsDTAALtcgTypeJson
                    {
                        /// <summary>
                        /// Left out when null. An empty list is still written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                        public partial class NRIDTAADtlsJson
                        {
                            public Int64 DTAAamt { get; set; }
                            public string ItemNoincl { get; set; }
                            public string CountryName { get; set; }
                            public string CountryCode { get; set; }
                            public string DTAAarticle { get; set; }
                            /// <summary>
                            /// Both rates are doubles with no rounding or range check, and are
                            /// always written.
                            /// </summary>
                            public double RateAsPerTreaty { get; set; }
                            /// <summary>
                            /// This and the other strings in this entry have no omission rule, so
                            /// any that are null are written as null under default settings.
                            /// </summary>
                            public string TaxRescertifiedFlag { get; set; }
                            public string SecITAct { get; set; }
                            public double RateAsPerITAct { get; set; }
                        }
                    }
                }
            }
        }
    }
}
