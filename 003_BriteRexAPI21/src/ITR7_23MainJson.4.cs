/*
 * Declares plain data classes that Newtonsoft.Json maps to and from JSON, nested under
 * ITR7_23MainJson.ITR7Json: property details with co-owner, tenant and rent records, and a
 * ScheduleCGJson tree of short-term and long-term cap-gain sections, deduction claims and
 * current-year loss set-offs. The classes hold no logic beyond serialization hints, and every
 * total, balance or computed-looking amount is an auto-property stored exactly as a caller sets
 * it. Output is trimmed in two ways: JsonProperty(NullValueHandling.Ignore) skips a null property,
 * and a ShouldSerializeX method, which Json.NET finds by name and calls before writing property X,
 * drops a zero number or a null-or-empty string. ShouldSerialize methods act only on writing; on
 * reading, an absent key leaves the property at 0 or null, so a dropped zero reads back as zero.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace BriteRex.API21
{
    public partial class ITR7_23MainJson
    {
        public partial class ITR7Json
        {
            public partial class ScheduleHPJson
            {
                public partial class PropertyDetailsJson
                {
                    /// <summary>
                    /// With NullValueHandling.Ignore a null list is left out of the output
                    /// entirely, but an empty list is still written as []. The same setting makes
                    /// Json.NET skip an explicit JSON null when reading, so the property keeps
                    /// whatever value it already had.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    /// <summary>
                    /// This string has no attribute and no ShouldSerialize method, so whether a
                    /// null value is written as null or left out depends only on the serializer
                    /// settings in use.
                    /// </summary>
                    public string ifLetOut { get; set; }

                    /// <summary>
                    /// Follows the same null rule as CoOwners. Each element is a TenantDetailsJson,
                    /// which decides key by key which of its own identifiers get written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    /// <summary>
                    /// This property carries no NullValueHandling attribute, unlike the two lists,
                    /// so a null Rentdetails follows the serializer's global null handling.
                    /// </summary>
                    public RentdetailsJson Rentdetails { get; set; }


                    /// <summary>
                    /// Carries both an int PinCode and a string ZipCode, each guarded by its own
                    /// ShouldSerialize method. Nothing ties the two together: both are written when
                    /// both are set, and neither is written when PinCode is 0 and ZipCode is empty.
                    /// </summary>
                    public class AddressDetailWithZipCodeJson
                    {
                        public string AddrDetail { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public int PinCode { get; set; }
                        /// <summary>
                        /// Json.NET calls this before writing PinCode. A value of 0, which is also
                        /// the int default, makes the key disappear from the output. Any other
                        /// value is written, negative numbers included.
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
                        /// String.IsNullOrEmpty treats null and "" alike, so both drop the key. A
                        /// string made only of spaces is not empty and is written as is.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (String.IsNullOrEmpty(ZipCode))
                                return false;
                            else
                                return true;
                        }
                    }

                    /// <summary>
                    /// One element of the CoOwners list. The serial number and name are always
                    /// emitted, while the two identifier strings and the share are dropped when
                    /// they are unset.
                    /// </summary>
                    public class CoOwnersJson
                    {
                        /// <summary>
                        /// This property has no guard, so a serial of 0 is still written.
                        /// </summary>
                        public int CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// Json.NET matches this method only by the exact name ShouldSerialize
                        /// followed by the property name, underscore included. Renaming either one
                        /// without the other silently turns the guard off.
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
                        /// Applies the same null-or-empty rule as PAN_CoOwner, and is checked on
                        /// its own, so either identifier can appear without the other.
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
                        /// Uses an exact comparison with zero on a double. For example, 0.0 is
                        /// omitted while 0.01 or 50.5 is written, and a negative share also passes
                        /// and is written.
                        /// </summary>
                        public bool ShouldSerializePercentShareProperty()
                        {
                            if (PercentShareProperty != 0)
                                return true;
                            else
                                return false;
                        }

                    }
                    /// <summary>
                    /// One element of the TenantDetails list. The serial number and the name are
                    /// always written, and each of the three identifier strings is dropped on its
                    /// own whenever it is null or empty.
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        /// <summary>
                        /// A tenant with PANofTenant "" but AadhaarofTenant set produces JSON that
                        /// has only the Aadhaar key among the identifiers.
                        /// </summary>
                        public bool ShouldSerializePANofTenant()
                        {
                            if (String.IsNullOrEmpty(PANofTenant))
                                return false;
                            else
                                return true;
                        }
                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            if (String.IsNullOrEmpty(AadhaarofTenant))
                                return false;
                            else
                                return true;
                        }
                        public string PANTANofTenant { get; set; }
                        /// <summary>
                        /// The third identifier follows the same independent rule, so a tenant may
                        /// emit zero, one, two or all three identifier keys.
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
                    /// Every long here is written even when it is 0, except
                    /// ArrearsUnrealizedRentRcvd. The class does no arithmetic between its
                    /// properties.
                    /// </summary>
                    public class RentdetailsJson
                    {
                        public long AnnualLetableValue { get; set; }
                        public long RentNotRealized { get; set; }
                        public long LocalTaxes { get; set; }
                        /// <summary>
                        /// This and the other total or balance properties below, BalanceALV,
                        /// ThirtyPercentOfBalance, TotalDeduct and IncomeOfHP, hold whatever the
                        /// caller assigns. They are not derived from the other properties, nor
                        /// checked against them.
                        /// </summary>
                        public long TotalUnrealizedAndTax { get; set; }
                        public long BalanceALV { get; set; }
                        public long ThirtyPercentOfBalance { get; set; }
                        public long IntOnBorwCap { get; set; }
                        public long TotalDeduct { get; set; }
                        public long ArrearsUnrealizedRentRcvd { get; set; }
                        /// <summary>
                        /// Only this amount is dropped when it is 0. Any nonzero value is written,
                        /// negative ones included.
                        /// </summary>
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                        {
                            if (ArrearsUnrealizedRentRcvd != 0)
                                return true;
                            else
                                return false;
                        }
                        public long IncomeOfHP { get; set; }
                    }
                }
            }
            public partial class ScheduleCGJson
            {
                public ShortTermCapGainJson ShortTermCapGain { get; set; }
                public LongTermCapGainJson LongTermCapGain { get; set; }
                /// <summary>
                /// The class does not add up the ShortTermCapGain and LongTermCapGain totals into
                /// SumOfCGIncm or IncChargeableHeadCapGain. They are independent stored values.
                /// </summary>
                public long SumOfCGIncm { get; set; }
                public long IncmFromVDATrnsf { get; set; }
                public long IncChargeableHeadCapGain { get; set; }

                /// <summary>
                /// A null DeducClaimInfo is skipped, both on writing and when reading an explicit
                /// null. CurrYrLosses, on the next property, has no such attribute.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }
                public CurrYrLossesJson CurrYrLosses { get; set; }

                /// <summary>
                /// Groups the short-term sections. Most of its amounts are plain longs that are
                /// always written, and only the properties marked NullValueHandling.Ignore can be
                /// omitted, when they are null.
                /// </summary>
                public class ShortTermCapGainJson
                {
                    /// <summary>
                    /// Name lookup for SaleofLandBuildJson starts in ShortTermCapGainJson and moves
                    /// outward. It therefore does not bind to the class of that name nested in
                    /// LongTermCapGainJson, which is not in scope from here.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }
                    /// <summary>
                    /// A null list here has no attribute, so it follows the serializer settings.
                    /// Each element carries its own null-skipping details object.
                    /// </summary>
                    public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }
                    public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }
                    /// <summary>
                    /// The JSON key is NRISecur115AD, while its shape comes from
                    /// EquityOrUnitSec94TypeNewJson declared further down in this class.
                    /// </summary>
                    public EquityOrUnitSec94TypeNewJson NRISecur115AD { get; set; }
                    public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }
                    public string UnutilizedStcgFlag { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }
                    public long AmtDeemedStcg { get; set; }
                    public long TotalAmtDeemedStcg { get; set; }
                    public long PassThrIncNatureSTCG { get; set; }
                    /// <summary>
                    /// The pass-through amounts are separate always-written longs.
                    /// PassThrIncNatureSTCG is not computed from the 15Per, 30Per and AppRate
                    /// values.
                    /// </summary>
                    public long PassThrIncNatureSTCG15Per { get; set; }
                    public long PassThrIncNatureSTCG30Per { get; set; }
                    public long PassThrIncNatureSTCGAppRate { get; set; }
                    /// <summary>
                    /// A null NRICgDTAA is left out of the output. The two DTAA totals that follow
                    /// are always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                    public long TotalAmtTaxUsDTAAStcg { get; set; }
                    /// <summary>
                    /// TotalSTCG is stored as assigned. Nothing here sums the sections above into
                    /// it.
                    /// </summary>
                    public long TotalSTCG { get; set; }


                    /// <summary>
                    /// Every long here is always written. DeductSec48 and ExemptionOrDednUs54 have
                    /// no null attribute, so when null they follow the serializer's null handling.
                    /// </summary>
                    public class SaleOnOtherAssetsJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }
                        /// <summary>
                        /// DeductSec48Json is not nested in this class or in ShortTermCapGainJson
                        /// itself. So it does not bind to the DeductSec48Json classes nested inside
                        /// OtherAsset111AApplicableJson or OtherassetJson, which are out of scope
                        /// from here.
                        /// </summary>
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long DeemedSTCGDeprAsset { get; set; }
                        public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// Holds two amounts that are always written, one for the STT-paid case and one
                    /// for the not-paid case.
                    /// </summary>
                    public class NRITransacSec48DtlJson
                    {
                        public long NRItaxSTTPaid { get; set; }
                        public long NRItaxSTTNotPaid { get; set; }
                    }
                    public class OtherAsset111AApplicableJson
                    {
                        public long FullConsideration { get; set; }
                        /// <summary>
                        /// Inside this class, DeductSec48Json resolves to the nested class just
                        /// below. That is a separate type from any other DeductSec48Json, even one
                        /// with identical members, so instances cannot be assigned across without
                        /// copying.
                        /// </summary>
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long BalCG { get; set; }
                        public class DeductSec48Json
                        {
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public long ExpOnTrans { get; set; }
                            /// <summary>
                            /// TotalDedn is stored as given. Nothing adds AquisitCost, ImproveCost
                            /// and ExpOnTrans into it, nor checks that they match.
                            /// </summary>
                            public long TotalDedn { get; set; }
                        }
                    }
                    /// <summary>
                    /// Mirrors the unquoted-share amounts of SaleOnOtherAssetsJson but ends in
                    /// BalSCG. It also carries its own nested DeductSec48Json type, distinct from
                    /// the one in OtherAsset111AApplicableJson.
                    /// </summary>
                    public class OtherassetJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long BalSCG { get; set; }
                        /// <summary>
                        /// This is a third distinct type named DeductSec48Json. It is reachable
                        /// from outside only as OtherassetJson.DeductSec48Json.
                        /// </summary>
                        public class DeductSec48Json
                        {
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                        }
                    }
                    /// <summary>
                    /// One element of the EquityMFonSTT list. It pairs a details object, skipped
                    /// when null, with a section code string that has no guard.
                    /// </summary>
                    public class EquityMFonSTTJson
                    {

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                        public string MFSectionCode { get; set; }
                    }
                    /// <summary>
                    /// Holds slump-sale amounts that are always written, including 0.
                    /// CapgainonAssets is not derived from FullConsideration and
                    /// NetWorthOfDivision.
                    /// </summary>
                    public class SlumpSaleInStcgJson
                    {
                        public long FMV11UAEii { get; set; }
                        public long FMV11UAEiii { get; set; }
                        public long FullConsideration { get; set; }
                        public long NetWorthOfDivision { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// Uses the same property names as the start of SaleOnOtherAssetsJson but ends
                    /// in CapgainonAssets, with no depreciation or exemption members. It is used
                    /// here only as the type of NRISecur115AD.
                    /// </summary>
                    public class EquityOrUnitSec94TypeNewJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                }
                /// <summary>
                /// Groups the long-term sections. Only SaleofLandBuild, SaleofAssetNA, UnutilizedCg
                /// and NRICgDTAA are marked to be skipped when null.
                /// </summary>
                public class LongTermCapGainJson
                {
                    /// <summary>
                    /// Here SaleofLandBuildJson resolves to the class nested further down in
                    /// LongTermCapGainJson, because a member type of the enclosing class is found
                    /// before outer names.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    public SlumpSaleInLtcgJson SlumpSaleInLtcg { get; set; }
                    public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }
                    public Proviso112ApplicableJson Proviso112Applicable { get; set; }
                    public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                    public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                    public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }

                    public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofAssetNAJson SaleofAssetNA { get; set; }
                    /// <summary>
                    /// This flag string has no guard, so it is written whatever its value. The
                    /// UnutilizedCg object beside it is dropped when null.
                    /// </summary>
                    public string UnutilizedLtcgFlag { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }
                    public long AmtDeemedLtcg { get; set; }
                    public long TotalAmtDeemedLtcg { get; set; }
                    public long PassThrIncNatureLTCG { get; set; }
                    public long PassThrIncNatureLTCGUs112A { get; set; }
                    public long PassThrIncNatureLTCG10Per { get; set; }
                    public long PassThrIncNatureLTCG20Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                    public long TotalAmtTaxUsDTAALtcg { get; set; }
                    /// <summary>
                    /// TotalLTCG is an independent stored value and is not summed from the sections
                    /// above.
                    /// </summary>
                    public long TotalLTCG { get; set; }

                    /// <summary>
                    /// Wraps a list of sale records. The list itself has no null attribute,
                    /// although each record drops its date strings when they are empty.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        public List<SaleofLandBuildLtcgTypeJson> SaleofLandBuildDtls { get; set; }
                        /// <summary>
                        /// Keeps both dates as raw strings. Nothing parses them or checks their
                        /// format or their order.
                        /// </summary>
                        public class SaleofLandBuildLtcgTypeJson
                        {
                            public string DateofPurchase { get; set; }
                            /// <summary>
                            /// DateofPurchase is left out of the output when it is null or "".
                            /// DateofSale below follows the same rule on its own.
                            /// </summary>
                            public bool ShouldSerializeDateofPurchase()
                            {
                                if (String.IsNullOrEmpty(DateofPurchase))
                                    return false;
                                else
                                    return true;
                            }
                            public string DateofSale { get; set; }
                            public bool ShouldSerializeDateofSale()
                            {
                                if (String.IsNullOrEmpty(DateofSale))
                                    return false;
                                else
                                    return true;
                            }
                            public long FullConsideration { get; set; }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            public long AquisitCostIndex { get; set; }
                            public long ImproveCost { get; set; }

                            /// <summary>
                            /// A null CostOfImprovements is skipped. ImproveCost above is a
                            /// separate long that is always written, and the class does not compare
                            /// it with the itemised list.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public CostOfImprovementsJson CostOfImprovements { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                            public long Balance { get; set; }
                            public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }
                            public long CapgainonAssets { get; set; }

                            /// <summary>
                            /// The TrnsfImmblPrprty object is left out of the output when it is
                            /// null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                            /// <summary>
                            /// A wrapper whose only shown member is the list of improvement
                            /// records. That list is skipped when null, so a non-null wrapper
                            /// holding a null list serializes as an empty object.
                            /// </summary>
                            public class CostOfImprovementsJson
                            {
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                                /// <summary>
                                /// Holds one improvement line. slno is an int that is always
                                /// written, even when it is 0, and ImproveDate is an unparsed
                                /// string.
                                /// </summary>
                                public class CostOfImprovementsDtlsJson
                                {
                                    public int slno { get; set; }
                                    public long ImproveCost { get; set; }
                                    public string ImproveDate { get; set; }
                                    public long CostOfImpIndex { get; set; }
                                }
                            }
                        }
                    }
                    /// <summary>
                    /// Unlike SaleOnOtherAssetsJson, this class marks ExemptionOrDednUs54 to be
                    /// skipped when null. The two classes therefore serialize a missing exemption
                    /// differently.
                    /// </summary>
                    public class SaleofAssetNAJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    public class NRISaleOfEquityShareUs112AJson
                    {
                        public long NRISaleOfEquityShareUs112AAmt { get; set; }
                    }
                    public class NRIOnSec112and115Json
                    {
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }
                        /// <summary>
                        /// One element of the NRIOnSec112and115Dtls list. SectionCode is an
                        /// unguarded string, and the amounts are always written.
                        /// </summary>
                        public class NRIOnSec112and115DtlsJson
                        {
                            public string SectionCode { get; set; }
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                        }
                    }
                    public class NRIProvisoSec48Json
                    {
                        public long BalanceCG { get; set; }
                    }
                    public class Proviso112ApplicableJson
                    {
                        public string Proviso112SectionCode { get; set; }
                        public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }
                        /// <summary>
                        /// Holds a single object, not a list, paired with the section code string
                        /// in Proviso112SectionCode.
                        /// </summary>
                        public class Proviso112ApplicabledtlsJson
                        {
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                        }
                    }
                    public class SaleofBondsDebntrJson
                    {
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                    }
                    public class SaleOfEquityShareUs112AJson
                    {
                        public long SaleOfEquityShareUs112AAmt { get; set; }
                    }
                    /// <summary>
                    /// Adds SlumpBalance and DeductionUnderSec54 to the short-term slump-sale
                    /// shape. All of these amounts are always written.
                    /// </summary>
                    public class SlumpSaleInLtcgJson
                    {
                        public long FMV11UAEii { get; set; }
                        public long FMV11UAEiii { get; set; }
                        public long FullConsideration { get; set; }
                        public long NetWorthOfDivision { get; set; }
                        public long SlumpBalance { get; set; }
                        public long DeductionUnderSec54 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                }
                /// <summary>
                /// Holds four claim lists and a total. None of the lists are marked to be skipped,
                /// and TotDeductClaim is not summed from their AmtDeducted values.
                /// </summary>
                public class DeducClaimInfoJson
                {
                    public List<DeducClaimDtls54DJson> DeducClaimDtlsUs54D { get; set; }
                    public List<DeducClaimDtls54ECn115FJson> DeducClaimDtlsUs54EC { get; set; }
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54G { get; set; }
                    /// <summary>
                    /// The 54GA list reuses DeducClaimDtls54GJson, so elements of both lists share
                    /// one shape and can be moved between the two lists.
                    /// </summary>
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54GA { get; set; }
                    public long TotDeductClaim { get; set; }

                    public class DeducClaimDtls54DJson
                    {
                        public string DateofAcquisition { get; set; }
                        public long CostofNewLandBuilding { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Has no AmtDeposited member, unlike the 54D and 54G records. Its dates are
                    /// kept as unparsed strings.
                    /// </summary>
                    public class DeducClaimDtls54ECn115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }

                    public class DeducClaimDtls54GJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                }
                public partial class CurrYrLossesJson
                {
                    /// <summary>
                    /// Each property holds one bucket object, and none has a null attribute. The
                    /// bucket classes below name the other buckets they take set-offs from.
                    /// </summary>
                    public InLossSetOffJson InLossSetOff { get; set; }
                    public InStcg15PerJson InStcg15Per { get; set; }
                    public InStcg30PerJson InStcg30Per { get; set; }
                    public InStcgAppRateJson InStcgAppRate { get; set; }
                    public InStcgDTAARateJson InStcgDTAARate { get; set; }
                    public InLtcg10PerJson InLtcg10Per { get; set; }
                    public InLtcg20PerJson InLtcg20Per { get; set; }
                    public InLtcgDTAARateJson InLtcgDTAARate { get; set; }
                    public TotLossSetOffJson TotLossSetOff { get; set; }
                    public LossRemainSetOffJson LossRemainSetOff { get; set; }
                    /// <summary>
                    /// Holds seven set-off amounts, one per bucket. All of them are always written,
                    /// even when 0.
                    /// </summary>
                    public class InLossSetOffJson
                    {
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                    }
                    /// <summary>
                    /// Lists set-offs from the 30Per, AppRate and DTAARate buckets but none from
                    /// 15Per itself. CurrYrCapGain is stored as given, not computed from
                    /// CurrYearIncome minus the set-offs.
                    /// </summary>
                    public class InStcg15PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Has the same shape as InStcg15PerJson, with the 15Per set-off taking the
                    /// place of its own 30Per.
                    /// </summary>
                    public class InStcg30PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Has the same shape again, leaving out a set-off from the AppRate bucket
                    /// itself.
                    /// </summary>
                    public class InStcgAppRateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    public partial class InStcgDTAARateJson
                    {
                        /// <summary>
                        /// These two amounts are always written. Like the other buckets, the class
                        /// computes nothing from them.
                        /// </summary>
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                    }
                }
            }
        }
    }
}
