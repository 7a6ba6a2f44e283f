/*
 * Defines nested classes that give the shape of part of a JSON document read and written with
 * Newtonsoft.Json: salary-schedule detail lists, house property rows with co-owners, tenants and
 * rent figures, and short- and long-term capital gain blocks. The classes hold data only. Json.NET
 * maps each public property to a JSON member of the same spelling, drops properties marked
 * NullValueHandling.Ignore when they are null, and calls a public method named ShouldSerialize
 * plus a property's name before writing that property, skipping it on false. Those checks act only
 * on writing; reading leaves absent members at their defaults, null for strings and 0 for numbers.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Linq;

namespace BriteRex.API21
{
    public partial class ITR2_22MainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleSJson
            {
                public partial class SalariesJson
                {
                    /// <summary>
                    /// Wraps one list of detail rows, so the JSON carries an object holding an
                    /// array rather than a bare array.
                    /// </summary>
                    public class NatureOfProfitInLieuOfSalaryJson
                    {
                        /// <summary>
                        /// A null list drops the OthersIncDtls member entirely, while an empty list
                        /// is still written as an empty array.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                        /// <summary>
                        /// In each row NatureDesc is always written (as null when unset under
                        /// default settings), OthNatOfInc only when it has text, and OthAmount
                        /// always, including 0.
                        /// </summary>
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// Json.NET links this method to OthNatOfInc by its name, so renaming
                            /// either one silently turns the check off; both null and an empty
                            /// string are left out, but a single space is non-empty and is written.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(this.OthNatOfInc))
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// Plain long with no ShouldSerialize check, so 0 appears in the output
                            /// as 0 rather than being omitted.
                            /// </summary>
                            public long OthAmount { get; set; }
                        }
                    }
                }

                /// <summary>
                /// Sits directly in ScheduleSJson beside SalariesJson, not inside it, so outside
                /// code reaches it as ScheduleSJson.AllwncExemptUs10Json; it follows the same
                /// list-of-rows pattern as the class above.
                /// </summary>
                public class AllwncExemptUs10Json
                {
                    /// <summary>
                    /// Null list drops the member; an empty list is written as an empty array.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }

                    public class AllwncExemptUs10DtlsJson
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// Leaves SalOthNatOfInc out when null or empty, the same rule as
                        /// OthNatOfInc; SalNatureDesc has no such check and is always written.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(this.SalOthNatOfInc))
                                return false;
                            else
                                return true;
                        }
                        public long SalOthAmount { get; set; }
                    }
                }
            }

            /// <summary>
            /// Holds the property rows plus two totals; nothing here derives the totals from the
            /// rows, so whatever values the caller sets are written as they are.
            /// </summary>
            public class ScheduleHPJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJson> PropertyDetails { get; set; }
                /// <summary>
                /// The JSON member name comes from the property spelling exactly as it stands, so
                /// renaming this property changes the output document.
                /// </summary>
                public long PassThroghIncome { get; set; }
                public long TotalIncomeChargeableUnHP { get; set; }
                /// <summary>
                /// Mixes three null rules: nested objects and lists marked Ignore vanish when null,
                /// PropertyOwnerOther vanishes when null, and the other strings are written even
                /// when null under default settings.
                /// </summary>
                public class PropertyDetailsJson
                {
                    /// <summary>
                    /// int, always written; a row left unnumbered goes out with 0.
                    /// </summary>
                    public int HPSNo { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    public string PropertyOwner { get; set; }
                    /// <summary>
                    /// Only null is dropped here; an empty string is still written, unlike the
                    /// ShouldSerialize checks in this file, which drop empty strings too.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string PropertyOwnerOther { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// double with no check, so 0 is written; Json.NET writes whole doubles with a
                    /// decimal point, for example 50 as 50.0.
                    /// </summary>
                    public double AsseseeShareProperty { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    /// <summary>
                    /// Written under this lowercase-first member name exactly as spelled, even when
                    /// the value is null.
                    /// </summary>
                    public string ifLetOut { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RentdetailsJson Rentdetails { get; set; }

                    /// <summary>
                    /// Each co-owner row carries optional identifiers and an optional share; the
                    /// class does not require any of them to be present.
                    /// </summary>
                    public class CoOwnersJson
                    {
                        public int CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// PAN_CoOwner is left out when null or empty, independently of the Aadhaar
                        /// check below, so a row may carry either, both or neither.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            if (string.IsNullOrEmpty(this.PAN_CoOwner))
                                return false;
                            else
                                return true;
                        }
                        public string Aadhaar_CoOwner { get; set; }
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            if (string.IsNullOrEmpty(this.Aadhaar_CoOwner))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// double share; the check below decides whether it appears at all.
                        /// </summary>
                        public double PercentShareProperty { get; set; }
                        /// <summary>
                        /// Exact comparison with zero: 0.0 is omitted, while 25.5 or even 0.001 is
                        /// written because neither equals zero.
                        /// </summary>
                        public bool ShouldSerializePercentShareProperty()
                        {
                            if (this.PercentShareProperty == 0)
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// Tenant rows have three identifier strings, each dropped on its own when null
                    /// or empty; NameofTenant and TenantSNo are always written.
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        public bool ShouldSerializePANofTenant()
                        {
                            if (string.IsNullOrEmpty(this.PANofTenant))
                                return false;
                            else
                                return true;
                        }
                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            if (string.IsNullOrEmpty(this.AadhaarofTenant))
                                return false;
                            else
                                return true;
                        }
                        public string PANTANofTenant { get; set; }
                        public bool ShouldSerializePANTANofTenant()
                        {
                            if (string.IsNullOrEmpty(this.PANTANofTenant))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// Four members, RentNotRealized, LocalTaxes, IntOnBorwCap and
                    /// ArrearsUnrealizedRentRcvd, are omitted when zero; every other amount is
                    /// always written. Totals and balances here are stored values, not computed
                    /// from the other fields.
                    /// </summary>
                    public class RentdetailsJson
                    {
                        public long AnnualLetableValue { get; set; }
                        public long RentNotRealized { get; set; }
                        /// <summary>
                        /// The test is inequality with zero, so negatives are kept: -500 is
                        /// written, 0 is left out.
                        /// </summary>
                        public bool ShouldSerializeRentNotRealized()
                        {
                            if (this.RentNotRealized != 0)
                                return true;
                            else
                                return false;
                        }
                        public long LocalTaxes { get; set; }
                        /// <summary>
                        /// Same zero rule as RentNotRealized: 0 omits LocalTaxes, any other value
                        /// writes it.
                        /// </summary>
                        public bool ShouldSerializeLocalTaxes()
                        {
                            if (this.LocalTaxes != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Written as set by the caller; no code here keeps it equal to any sum of
                        /// the fields above.
                        /// </summary>
                        public long TotalUnrealizedAndTax { get; set; }
                        public long BalanceALV { get; set; }
                        public long AnnualOfPropOwned { get; set; }
                        public long ThirtyPercentOfBalance { get; set; }
                        public long IntOnBorwCap { get; set; }
                        /// <summary>
                        /// Omitted only when exactly 0; negative amounts are still written.
                        /// </summary>
                        public bool ShouldSerializeIntOnBorwCap()
                        {
                            if (this.IntOnBorwCap != 0)
                                return true;
                            else
                                return false;
                        }
                        public long TotalDeduct { get; set; }
                        public long ArrearsUnrealizedRentRcvd { get; set; }
                        /// <summary>
                        /// Same zero rule; a value of 1200 is written, 0 drops the member.
                        /// </summary>
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                        {
                            if (this.ArrearsUnrealizedRentRcvd != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Always written, including 0 or a negative value.
                        /// </summary>
                        public long IncomeOfHP { get; set; }
                    }
                }
            }
            
            public partial class ScheduleCGFor23Json
            {
                /// <summary>
                /// Each sub-block of this class marked Ignore disappears from the output when left
                /// null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermCapGainFor23Json ShortTermCapGainFor23 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermCapGain23Json LongTermCapGain23 { get; set; }
                /// <summary>
                /// Always written; it is not recalculated from the short- and long-term blocks.
                /// </summary>
                public long TotScheduleCGFor23 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrYrLossesJson CurrYrLosses { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }
                
                /// <summary>
                /// Mostly optional sub-blocks plus long totals; every long total is written even
                /// when 0.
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
                    /// Shares its type with SaleOnOtherAssets below; the two are told apart in JSON
                    /// only by their member names.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec94TypeJson NRISecur115AD { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec94TypeJson SaleOnOtherAssets { get; set; }
                    /// <summary>
                    /// String flag with no null rule, so an unset flag is written as null under
                    /// default settings.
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
                    /// Stored total; nothing here adds up the figures above into it.
                    /// </summary>
                    public long TotalSTCG { get; set; }

                    /// <summary>
                    /// A different class with this same simple name is nested in
                    /// LongTermCapGain23Json; inside each outer class the name resolves to its own
                    /// nested type, so code outside must qualify which one it means.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                        
                        /// <summary>
                        /// Short-term sale row: three date strings are dropped when null or empty,
                        /// and every amount is always written. Dates are plain strings whose format
                        /// nothing here checks.
                        /// </summary>
                        public class SaleofLandBuildDtlsJson
                        {
                            public string DateofPurchase { get; set; }
                            /// <summary>
                            /// Keeps DateofPurchase only when it has text; null or empty omits it.
                            /// </summary>
                            public bool ShouldSerializeDateofPurchase()
                            {
                                if (!string.IsNullOrEmpty(this.DateofPurchase))
                                    return true;
                                else
                                    return false;
                            }
                            public string DateofSale { get; set; }
                            /// <summary>
                            /// Same rule for DateofSale.
                            /// </summary>
                            public bool ShouldSerializeDateofSale()
                            {
                                if (!string.IsNullOrEmpty(this.DateofSale))
                                    return true;
                                else
                                    return false;
                            }
                            public long FullConsideration { get; set; }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            /// <summary>
                            /// Holds a single improvement date, where the long-term row uses a list
                            /// of improvements instead.
                            /// </summary>
                            public string ImproveDate { get; set; }
                            /// <summary>
                            /// ImproveDate is written only when non-empty; ImproveCost beside it is
                            /// always written, even when 0.
                            /// </summary>
                            public bool ShouldSerializeImproveDate()
                            {
                                if (!string.IsNullOrEmpty(this.ImproveDate))
                                    return true;
                                else
                                    return false;
                            }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                            public long Balance { get; set; }
                            public long DeductionUs54B { get; set; }
                            public long STCGonImmvblPrprty { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                    }

                    /// <summary>
                    /// Each list entry pairs a details object, dropped when null, with
                    /// MFSectionCode, which is written even when null.
                    /// </summary>
                    public class EquityMFonSTTJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                        public string MFSectionCode { get; set; }
                    }

                    /// <summary>
                    /// Two longs, always written, including 0.
                    /// </summary>
                    public class NRITransacSec48DtlJson
                    {
                        public long NRItaxSTTPaid { get; set; }
                        public long NRItaxSTTNotPaid { get; set; }
                    }
                }

                public partial class LongTermCapGain23Json
                {
                    /// <summary>
                    /// Resolves to LongTermCapGain23Json.SaleofLandBuildJson, whose row shape
                    /// differs from the short-term one.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }

                    /// <summary>
                    /// SaleofBondsDebntr and each Proviso112Applicable entry share the
                    /// EquityOrUnitSec54TypeDebn112Json shape.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec54TypeDebn112Json SaleofBondsDebntr { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Proviso112ApplicableJson> Proviso112Applicable { get; set; }

                    /// <summary>
                    /// This member and NRISaleOfEquityShareUs112A use the same type, distinguished
                    /// only by member name.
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

                    public class SaleofLandBuildJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                        /// <summary>
                        /// Long-term sale row: adds AquisitCostIndex, a CostOfImprovements list,
                        /// and ExemptionOrDednUs54 and DeductSec48 objects, each dropped when null.
                        /// </summary>
                        public class SaleofLandBuildDtlsJson
                        {
                            public long FullConsideration { get; set; }
                            public string DateofPurchase { get; set; }
                            /// <summary>
                            /// Drops DateofPurchase when null or empty.
                            /// </summary>
                            public bool ShouldSerializeDateofPurchase()
                            {
                                if (string.IsNullOrEmpty(this.DateofPurchase))
                                    return false;
                                else
                                    return true;
                            }
                            public string DateofSale { get; set; }
                            public bool ShouldSerializeDateofDateofSale()
                            {
                                if (string.IsNullOrEmpty(this.DateofSale))
                                    return false;
                                else
                                    return true;
                            }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            public long AquisitCostIndex { get; set; }
                            public long ImproveCost { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public CostOfImprovementsJson CostOfImprovements { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                            public long Balance { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ExemptionOrDednUs54SaleLandTypeJson ExemptionOrDednUs54 { get; set; }
                            public long LTCGonImmvblPrprty { get; set; }
                            
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DeductSec48Json DeductSec48 { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }

                            /// <summary>
                            /// Its list has no NullValueHandling attribute, so a null list is
                            /// written as null under default settings rather than dropped; each
                            /// item's four members are always written.
                            /// </summary>
                            public class CostOfImprovementsJson
                            {
                                public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                                public class CostOfImprovementsDtlsJson
                                {
                                    /// <summary>
                                    /// int serial, written as 0 when unset.
                                    /// </summary>
                                    public int slno { get; set; }
                                    public long ImproveCost { get; set; }
                                    public string ImproveDate { get; set; }
                                    public long CostOfImpIndex { get; set; }
                                }
                            }
                        }
                    }

                    /// <summary>
                    /// DeductSec48 here has no Ignore attribute, so an unset value is written as
                    /// null under default settings, unlike the marked DeductSec48 members elsewhere
                    /// in this file.
                    /// </summary>
                    public class EquityOrUnitSec54TypeDebn112Json
                    {
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Both members are written even when null, since neither carries a null rule.
                    /// </summary>
                    public class Proviso112ApplicableJson
                    {
                        public string Proviso112SectionCode { get; set; }
                        public EquityOrUnitSec54TypeDebn112Json Proviso112Applicabledtls { get; set; }
                    }

                    /// <summary>
                    /// Three longs, all written even when 0.
                    /// </summary>
                    public class EquityShareUs112AJson
                    {
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Three longs, all written; BalanceCG is stored, not computed from the other
                    /// two.
                    /// </summary>
                    public class NRIProvisoSec48Json
                    {
                        public long LTCGWithoutBenefit { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long BalanceCG { get; set; }
                    }

                    /// <summary>
                    /// A null list drops the member; each row holds a SectionCode plus the same
                    /// amount members as EquityOrUnitSec54TypeJson.
                    /// </summary>
                    public class NRIOnSec112and115Json
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }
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
                    /// Six longs, always written; the balance members are set by the caller, not
                    /// derived from sale and deduction here.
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
                    /// Used for SaleofAssetNA; DeductSec48 is dropped when null, and every long is
                    /// written.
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
                    /// <summary>
                    /// Row rules: YrInWhichAssetAcq is dropped when empty, AmtUtilized when 0, and
                    /// AmtUnutilized is always written. For example, AmtUtilized 0 and
                    /// AmtUnutilized 10000 produce a row with AmtUnutilized but no AmtUtilized
                    /// member.
                    /// </summary>
                    public class UnutilizedCgPrvYrLtcgJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
                        public class UnutilizedCgPrvYrDtlsJson
                        {
                            public string PrvYrInWhichAsstTrnsfrd { get; set; }
                            public string SectionClmd { get; set; }
                            public string YrInWhichAssetAcq { get; set; }
                            public bool ShouldSerializeYrInWhichAssetAcq()
                            {
                                if (!string.IsNullOrEmpty(this.YrInWhichAssetAcq))
                                    return true;
                                else
                                    return false;
                            }
                            public long AmtUtilized { get; set; }
                            /// <summary>
                            /// Inequality with zero, so a negative amount is still written.
                            /// </summary>
                            public bool ShouldSerializeAmtUtilized()
                            {
                                if (this.AmtUtilized != 0)
                                    return true;
                                else
                                    return false;
                            }
                            public long AmtUnutilized { get; set; }
                        }
                    }

                    /// <summary>
                    /// A null list drops the member; each row holds an amount as long and three
                    /// rates as double.
                    /// </summary>
                    public class NRITaxUsDTAALtcgTypeJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                        public class NRIDTAADtlsJson
                        {
                            public long DTAAamt { get; set; }
                            public string ItemNoincl { get; set; }
                            public string CountryName { get; set; }
                            public string CountryCodeExcludingIndia { get; set; }
                            public string DTAAarticle { get; set; }
                            public double RateAsPerTreaty { get; set; }
                            public string TaxRescertifiedFlag { get; set; }
                            public string SecITAct { get; set; }
                            public double RateAsPerITAct { get; set; }
                            /// <summary>
                            /// Stored as set; nothing here chooses between RateAsPerTreaty and
                            /// RateAsPerITAct to fill it.
                            /// </summary>
                            public double ApplicableRate { get; set; }

                        }
                    }
                }
            }

        }

    }

}
