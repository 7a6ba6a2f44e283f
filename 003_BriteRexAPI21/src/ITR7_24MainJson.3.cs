/*
 * Declares nested data classes that Newtonsoft.Json writes to, and reads back from, a JSON
 * document: a ScheduleHPJson block of property details (address, co-owners, tenants and rent
 * amounts) and a ScheduleCGJson block of short-term and long-term sections, deduction claims and
 * current-year losses. The classes only hold values; no member computes a total, so every sum is
 * written exactly as a caller sets it. Two mechanisms trim the output:
 * [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] drops a member when it is null, and
 * public ShouldSerializeX methods, which Newtonsoft finds by name, drop X when it is zero or an
 * empty string. Both rules act only when writing; on reading, an omitted member comes back as null
 * or zero.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR7_24MainJson
    {
        #region ITR7Json

        public partial class ITR7Json
        {

            public partial class ScheduleHPJson
            {
                //TotalIncomeChargeableUnHP
                public long TotalIncomeChargeableUnHP { get; set; }

                /// <summary>
                /// Describes a single property: a serial number, an address, ownership and share,
                /// optional co-owner and tenant lists, and a RentdetailsJson of amounts. No
                /// cross-checks are made between members; for example, nothing ties PropCoOwnedFlg
                /// to whether CoOwners is filled, or ifLetOut to whether TenantDetails is filled.
                /// The JSON key for the serial number is the property name HPSNo as written, under
                /// the default contract resolver.
                /// </summary>
                public class PropertyDetailsJson
                {
                    //HP7Sno
                    public int HPSNo { get; set; }

                    //AddressDetailWithZipCode - Complex Type
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }

                    /// <summary>
                    /// Address nested in PropertyDetailsJson. PinCode and ZipCode each have their
                    /// own omission rule and are checked independently: with PinCode 0 and a
                    /// non-empty ZipCode only ZipCode is written, with both set both keys appear,
                    /// and with both empty neither key appears.
                    /// </summary>
                    public class AddressDetailWithZipCodeJson
                    {
                        //AddrDetail
                        public string AddrDetail { get; set; }

                        //CityOrTownOrDistrict
                        public string CityOrTownOrDistrict { get; set; }

                        //StateCode
                        public string StateCode { get; set; }

                        //CountryCode
                        public string CountryCode { get; set; }

                        //PinCode
                        public int PinCode { get; set; }

                        //ShouldSerializePinCode
                        public bool ShouldSerializePinCode()
                        {
                            // PinCode is an int, so an unset value and an explicit 0 look the same
                            // and both drop the key. A set value is written as a JSON number
                            // rather than a string, so a leading zero cannot be kept.
                            if (PinCode != 0)
                                return true;
                            return false;
                        }
                        //ZipCode
                        public string ZipCode { get; set; }

                        //ShouldSerializeZipCode
                        public bool ShouldSerializeZipCode()
                        {
                            // Null and "" are treated alike and both drop the key; a string of
                            // spaces is not empty by this test, so " " is still written.
                            if (string.IsNullOrEmpty(ZipCode))
                                return false;
                            return true;
                        }
                    }
                    /// <summary>
                    /// Has no omission rule, so the key is written even when null unless the
                    /// serializer's own NullValueHandling setting drops nulls.
                    /// </summary>
                    public string PropertyOwner { get; set; }

                    /// <summary>
                    /// Free string with no omission rule and no check against the CoOwners list.
                    /// </summary>
                    public string PropCoOwnedFlg { get; set; }

                    /// <summary>
                    /// Stored as a double, so a fractional share such as 33.33 is kept as is;
                    /// whether the key appears at all is decided by
                    /// ShouldSerializeAssessePercentShareProp below.
                    /// </summary>
                    public double AssessePercentShareProp { get; set; }

                    public bool ShouldSerializeAssessePercentShareProp()
                    {
                        // Exact comparison with 0: both 0.0 and -0.0 drop the key, while a tiny
                        // leftover such as 0.0000001 from earlier arithmetic is still written.
                        if (AssessePercentShareProp != 0)
                            return true;
                        return false;
                    }

                    //CoOwners - Complex Type
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }

                    /// <summary>
                    /// One co-owner in the CoOwners list. The list itself is dropped only when
                    /// null; an empty list is still written as []. Inside each item PAN_CoOwner,
                    /// Aadhaar_CoOwner and PercentShareProperty are each dropped on their own when
                    /// empty or zero, so an item may carry any mix of them, while CoOwnersSNo and
                    /// NameCoOwner have no rule and are always written.
                    /// </summary>
                    public class CoOwnersJson
                    {
                        //CoOwnersSNo
                        public int CoOwnersSNo { get; set; }

                        //NameCoOwner
                        public string NameCoOwner { get; set; }

                        //PAN_CoOwner
                        public string PAN_CoOwner { get; set; }

                        //ShouldSerializePAN_CoOwner
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            // Empty-string test rather than a null test, so a co-owner with
                            // PAN_CoOwner set to "" leaves no key at all, the same as null.
                            if (string.IsNullOrEmpty(PAN_CoOwner))
                                return false;
                            return true;
                        }

                        //Aadhaar_CoOwner
                        public string Aadhaar_CoOwner { get; set; }

                        //ShouldSerializeAadhaar_CoOwner
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            // Independent of the PAN check above: a co-owner with both identifiers
                            // empty still serializes with its serial number, name and share.
                            if (string.IsNullOrEmpty(Aadhaar_CoOwner))
                                return false;
                            return true;
                        }
                        //PercentShareProperty
                        public double PercentShareProperty { get; set; }

                        //ShouldSerializePercentShareProperty
                        public bool ShouldSerializePercentShareProperty()
                        {
                            // Exact double comparison: a share of 0 drops the key, and reading
                            // such an item back gives PercentShareProperty 0 again, so absent and
                            // zero cannot be told apart after a round trip.
                            if (PercentShareProperty != 0)
                                return true;
                            return false;
                        }
                    }

                    /// <summary>
                    /// The key keeps this exact lower-case spelling under the default contract
                    /// resolver; the value is a free string with no omission rule.
                    /// </summary>
                    public string ifLetOut { get; set; }

                    //TenantDetails - Complex Type
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }

                    /// <summary>
                    /// One tenant in TenantDetails, which like CoOwners is dropped only when null,
                    /// so an empty list still appears as []. Each of the three identifier strings
                    /// has its own empty-string rule, so a tenant can be written with none, one,
                    /// two or all three of them; TenantSNo and NameofTenant are always written.
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        //TenantSNo
                        public int TenantSNo { get; set; }

                        //NameofTenant
                        public string NameofTenant { get; set; }

                        //PANofTenant
                        public string PANofTenant { get; set; }

                        //ShouldSerializePANofTenant
                        public bool ShouldSerializePANofTenant()
                        {
                            // Null or "" drops PANofTenant; the test does not look at the other
                            // two identifiers.
                            if (string.IsNullOrEmpty(PANofTenant))
                                return false;
                            return true;
                        }
                        //AadhaarofTenant
                        public string AadhaarofTenant { get; set; }

                        //ShouldSerializeAadhaarofTenant
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            // Same rule for AadhaarofTenant, checked separately, so a tenant with
                            // only this identifier writes only this key.
                            if (string.IsNullOrEmpty(AadhaarofTenant))
                                return false;
                            return true;
                        }
                        //PANTANofTenant
                        public string PANTANofTenant { get; set; }

                        //ShouldSerializePANTANofTenant
                        public bool ShouldSerializePANTANofTenant()
                        {
                            // Same rule again for PANTANofTenant; a tenant with all three
                            // identifiers empty serializes with just TenantSNo and NameofTenant.
                            if (string.IsNullOrEmpty(PANTANofTenant))
                                return false;
                            return true;
                        }
                    }

                    //Rentdetails - Complex Type
                    public RentdetailsJson Rentdetails { get; set; }

                    /// <summary>
                    /// Amounts for one property, all long and all written even when 0, except
                    /// ArrearsUnrealizedRentRcvd. No member derives one amount from the others, so
                    /// TotalUnrealizedAndTax, BalanceALV, ThirtyPercentOfBalance, TotalDeduct and
                    /// IncomeOfHP are written exactly as set; a caller that changes an input has to
                    /// update these totals itself if they are to stay consistent. The reference
                    /// itself has no null rule in PropertyDetailsJson.
                    /// </summary>
                    public class RentdetailsJson
                    {
                        //AnnualLetableValue
                        public long AnnualLetableValue { get; set; }

                        //RentNotRealized
                        public long RentNotRealized { get; set; }

                        //LocalTaxes
                        public long LocalTaxes { get; set; }

                        //TotalUnrealizedAndTax
                        public long TotalUnrealizedAndTax { get; set; }

                        //BalanceALV
                        public long BalanceALV { get; set; }
                        //ThirtyPercentOfBalance
                        public long ThirtyPercentOfBalance { get; set; }
                        //IntOnBorwCap
                        public long IntOnBorwCap { get; set; }
                        //TotalDeduct
                        public long TotalDeduct { get; set; }
                        //ArrearsUnrealizedRentRcvd
                        public long ArrearsUnrealizedRentRcvd { get; set; }
                        //ShouldSerializeArrearsUnrealizedRentRcvd
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                        {
                            // The only amount in this class with an omission rule: at 0 the key is
                            // absent, and reading that back yields 0 again.
                            if (ArrearsUnrealizedRentRcvd != 0)
                                return true;
                            return false;
                        }
                        //IncomeOfHP
                        public long IncomeOfHP { get; set; }
                    }
                }

            }

            public partial class ScheduleCGJson
            {
                //ShortTermCapGain
                public ShortTermCapGainJson ShortTermCapGain { get; set; }

                /// <summary>
                /// Short-term section of ScheduleCGJson. SaleofLandBuild, UnutilizedCg and
                /// NRICgDTAA are dropped when null; every other reference member, such as
                /// SlumpSaleInStcg, EquityMFonSTT or SaleOnOtherAssets, is written as null when
                /// unset, subject to the serializer's own null setting, and each long amount is
                /// written even at 0.
                /// </summary>
                public class ShortTermCapGainJson
                {
                    //SaleofLandBuild
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }

                    //SlumpSaleInStcg
                    public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }

                    /// <summary>
                    /// Five amounts with no omission rules. CapgainonAssets is not computed from
                    /// FullConsideration and NetWorthOfDivision here, so it is written exactly as
                    /// set.
                    /// </summary>
                    public class SlumpSaleInStcgJson
                    {
                        //FMV11UAEii
                        public long FMV11UAEii { get; set; }
                        //FMV11UAEiii
                        public long FMV11UAEiii { get; set; }
                        //FullConsideration
                        public long FullConsideration { get; set; }
                        //NetWorthOfDivision
                        public long NetWorthOfDivision { get; set; }
                        //CapgainonAssets
                        public long CapgainonAssets { get; set; }
                    }

                    //EquityMFonSTT
                    public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }

                    /// <summary>
                    /// One item of the EquityMFonSTT list; that list has no null rule, so a null
                    /// list follows the serializer's default. Within an item a null
                    /// EquityMFonSTTDtls is dropped but MFSectionCode is always written, so an item
                    /// can reduce to just its section code.
                    /// </summary>
                    public class EquityMFonSTTJson
                    {
                        //EquityMFonSTTDtls
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }

                        //MFSectionCode
                        public string MFSectionCode { get; set; }
                    }

                    //NRITransacSec48Dtl
                    public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }

                    /// <summary>
                    /// Two amounts, both always written, even at 0.
                    /// </summary>
                    public class NRITransacSec48DtlJson
                    {
                        //NRItaxSTTPaid
                        public long NRItaxSTTPaid { get; set; }

                        //NRItaxSTTNotPaid
                        public long NRItaxSTTNotPaid { get; set; }
                    }

                    //NRISecur115AD
                    public EquityOrUnitSec94TypeNewJson NRISecur115AD { get; set; }

                    /// <summary>
                    /// Shape used for NRISecur115AD: four parts of the consideration,
                    /// FullConsideration, a DeductSec48 block, BalanceCG, LossSec94of7Or94of8 and
                    /// CapgainonAssets, all written even at 0. The DeductSec48Json classes nested
                    /// inside OtherAsset111AApplicableJson and OtherassetJson are not visible from
                    /// here, so this property uses neither of them.
                    /// </summary>
                    public class EquityOrUnitSec94TypeNewJson
                    {
                        //FullValueConsdRecvUnqshr
                        public long FullValueConsdRecvUnqshr { get; set; }
                        //FairMrktValueUnqshr
                        public long FairMrktValueUnqshr { get; set; }
                        //FullValueConsdSec50CA
                        public long FullValueConsdSec50CA { get; set; }
                        //FullValueConsdOthUnqshr
                        public long FullValueConsdOthUnqshr { get; set; }
                        //FullConsideration
                        public long FullConsideration { get; set; }

                        //DeductSec48
                        public DeductSec48Json DeductSec48 { get; set; }

                        //BalanceCG
                        public long BalanceCG { get; set; }
                        //LossSec94of7Or94of8
                        public long LossSec94of7Or94of8 { get; set; }

                        //CapgainonAssets
                        public long CapgainonAssets { get; set; }
                    }

                    //SaleOnOtherAssets
                    public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }

                    /// <summary>
                    /// Same consideration breakdown as EquityOrUnitSec94TypeNewJson plus
                    /// DeemedSTCGDeprAsset and an ExemptionOrDednUs54 block. All amounts are
                    /// written even at 0, and ExemptionOrDednUs54 has no null rule here, unlike the
                    /// same property in SaleofAssetNAJson, so an unset block is written as null
                    /// unless the serializer drops nulls.
                    /// </summary>
                    public class SaleOnOtherAssetsJson
                    {
                        //FullValueConsdRecvUnqshr
                        public long FullValueConsdRecvUnqshr { get; set; }
                        //FairMrktValueUnqshr
                        public long FairMrktValueUnqshr { get; set; }
                        //FullValueConsdSec50CA
                        public long FullValueConsdSec50CA { get; set; }
                        //FullValueConsdOthUnqshr
                        public long FullValueConsdOthUnqshr { get; set; }
                        //FullConsideration
                        public long FullConsideration { get; set; }

                        //DeductSec48
                        public DeductSec48Json DeductSec48 { get; set; }

                        //BalanceCG
                        public long BalanceCG { get; set; }
                        //LossSec94of7Or94of8
                        public long LossSec94of7Or94of8 { get; set; }
                        //DeemedSTCGDeprAsset
                        public long DeemedSTCGDeprAsset { get; set; }

                        //ExemptionOrDednUs54
                        public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }

                        //CapgainonAssets
                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Carries FullConsideration, a deduction block, BalanceCG, LossSec94of7Or94of8
                    /// and BalCG. Its DeductSec48 property binds to the DeductSec48Json nested
                    /// inside this class, because a nested type hides any same-named type from
                    /// outer scopes, so its JSON shape is the four amounts declared below.
                    /// </summary>
                    public class OtherAsset111AApplicableJson
                    {
                        //FullConsideration
                        public long FullConsideration { get; set; }

                        //DeductSec48
                        public DeductSec48Json DeductSec48 { get; set; }

                        //BalanceCG
                        public long BalanceCG { get; set; }
                        //LossSec94of7Or94of8
                        public long LossSec94of7Or94of8 { get; set; }
                        //BalCG
                        public long BalCG { get; set; }

                        /// <summary>
                        /// Four amounts, all written even at 0. TotalDedn is stored, not summed:
                        /// with AquisitCost 100, ImproveCost 20 and ExpOnTrans 5, TotalDedn stays
                        /// whatever the caller set rather than becoming 125.
                        /// </summary>
                        public class DeductSec48Json
                        {
                            //AquisitCost
                            public long AquisitCost { get; set; }
                            //ImproveCost
                            public long ImproveCost { get; set; }
                            //ExpOnTrans
                            public long ExpOnTrans { get; set; }
                            //TotalDedn
                            public long TotalDedn { get; set; }
                        }
                    }

                    /// <summary>
                    /// Same consideration breakdown as SaleOnOtherAssetsJson, but it ends in BalSCG
                    /// instead of the deemed, exemption and CapgainonAssets members. Like
                    /// OtherAsset111AApplicableJson it carries its own nested DeductSec48Json, and
                    /// its DeductSec48 property uses that one.
                    /// </summary>
                    public class OtherassetJson
                    {
                        //FullValueConsdRecvUnqshr
                        public long FullValueConsdRecvUnqshr { get; set; }
                        //FairMrktValueUnqshr
                        public long FairMrktValueUnqshr { get; set; }
                        //FullValueConsdSec50CA
                        public long FullValueConsdSec50CA { get; set; }
                        //FullValueConsdOthUnqshr
                        public long FullValueConsdOthUnqshr { get; set; }
                        //FullConsideration
                        public long FullConsideration { get; set; }

                        //DeductSec48
                        public DeductSec48Json DeductSec48 { get; set; }

                        //BalanceCG
                        public long BalanceCG { get; set; }
                        //LossSec94of7Or94of8
                        public long LossSec94of7Or94of8 { get; set; }
                        //BalSCG
                        public long BalSCG { get; set; }

                        /// <summary>
                        /// Field-for-field the same as the DeductSec48Json in
                        /// OtherAsset111AApplicableJson, yet a separate C# type: an instance of one
                        /// cannot be assigned to a property typed as the other, and a field added
                        /// to one does not appear in the other.
                        /// </summary>
                        public class DeductSec48Json
                        {
                            //AquisitCost
                            public long AquisitCost { get; set; }
                            //ImproveCost
                            public long ImproveCost { get; set; }
                            //ExpOnTrans
                            public long ExpOnTrans { get; set; }
                            //TotalDedn
                            public long TotalDedn { get; set; }
                        }
                    }

                    //UnutilizedStcgFlag
                    public string UnutilizedStcgFlag { get; set; }

                    //UnutilizedCg
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }

                    //AmtDeemedStcg
                    public long AmtDeemedStcg { get; set; }

                    //TotalAmtDeemedStcg
                    public long TotalAmtDeemedStcg { get; set; }

                    //PassThrIncNatureSTCG
                    public long PassThrIncNatureSTCG { get; set; }

                    //PassThrIncNatureSTCG15Per
                    public long PassThrIncNatureSTCG15Per { get; set; }

                    //PassThrIncNatureSTCG30Per
                    public long PassThrIncNatureSTCG30Per { get; set; }

                    //PassThrIncNatureSTCGAppRate
                    public long PassThrIncNatureSTCGAppRate { get; set; }

                    //NRICgDTAA
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }

                    //TotalAmtNotTaxUsDTAAStcg
                    public long TotalAmtNotTaxUsDTAAStcg { get; set; }

                    //TotalAmtTaxUsDTAAStcg
                    public long TotalAmtTaxUsDTAAStcg { get; set; }

                    //TotalSTCG
                    public long TotalSTCG { get; set; }
                }

                //LongTermCapGain
                public LongTermCapGainJson LongTermCapGain { get; set; }

                /// <summary>
                /// Long-term counterpart of ShortTermCapGainJson: per-category blocks, unutilized
                /// and deemed amounts, pass-through amounts, NRICgDTAA details and TotalLTCG.
                /// SaleofLandBuild, SaleofAssetNA, UnutilizedCg and NRICgDTAA are dropped when
                /// null; the other blocks and all long amounts are written as they stand, zeros
                /// included.
                /// </summary>
                public class LongTermCapGainJson
                {
                    //SaleofLandBuild
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }

                    /// <summary>
                    /// Wraps the list of land-and-building sale lines; inside LongTermCapGainJson
                    /// the SaleofLandBuild property binds to this nested class. The list has no
                    /// null rule of its own, but the whole wrapper is dropped when null.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        //SaleofLandBuildDtls
                        public List<SaleofLandBuildLtcgTypeJson> SaleofLandBuildDtls { get; set; }

                        /// <summary>
                        /// One sale line. Dates are plain strings with no format or order check, so
                        /// a DateofSale earlier than DateofPurchase is written unchanged, and an
                        /// empty date drops its key. TotalDedn, Balance and CapgainonAssets are
                        /// stored, not derived from FullConsideration or the cost fields, and
                        /// AquisitCostIndex is not computed from AquisitCost.
                        /// </summary>
                        public class SaleofLandBuildLtcgTypeJson
                        {
                            //DateofPurchase
                            public string DateofPurchase { get; set; }

                            //ShouldSerializeDateofPurchase
                            public bool ShouldSerializeDateofPurchase()
                            {

                                // Null and empty both drop the key; any other text, even one not
                                // shaped like a date, is written verbatim.
                                if (string.IsNullOrEmpty(DateofPurchase))
                                    return false;
                                return true;
                            }

                            //DateofSale
                            public string DateofSale { get; set; }

                            //ShouldSerializeDateofSale
                            public bool ShouldSerializeDateofSale()
                            {
                                // Same rule as for DateofPurchase, checked separately, so a line
                                // may carry either date without the other.
                                if (string.IsNullOrEmpty(DateofSale))
                                    return false;
                                return true;
                            }

                            //FullConsideration
                            public long FullConsideration { get; set; }

                            //PropertyValuation
                            public long PropertyValuation { get; set; }

                            //FullConsideration50C
                            public long FullConsideration50C { get; set; }

                            //AquisitCost
                            public long AquisitCost { get; set; }

                            //AquisitCostIndex
                            public long AquisitCostIndex { get; set; }

                            //ImproveCost
                            public long ImproveCost { get; set; }

                            //CostOfImprovements
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public CostOfImprovementsJson CostOfImprovements { get; set; }

                            /// <summary>
                            /// Optional wrapper: both the CostOfImprovements reference on the sale
                            /// line and its inner list are dropped when null, but an empty list is
                            /// still written as []. ImproveCost on the sale line is a separate
                            /// field and is not summed from these entries.
                            /// </summary>
                            public class CostOfImprovementsJson
                            {
                                //CostOfImprovementsDtls
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }

                                /// <summary>
                                /// One improvement entry. slno and the two amounts are always
                                /// written; ImproveDate is a free string with no omission rule, so
                                /// a null date follows the serializer's default null handling.
                                /// </summary>
                                public class CostOfImprovementsDtlsJson
                                {
                                    //slno
                                    public int slno { get; set; }

                                    //ImproveCost
                                    public long ImproveCost { get; set; }

                                    //ImproveDate
                                    public string ImproveDate { get; set; }

                                    //CostOfImpIndex
                                    public long CostOfImpIndex { get; set; }
                                }
                            }

                            //ExpOnTrans
                            public long ExpOnTrans { get; set; }

                            //TotalDedn
                            public long TotalDedn { get; set; }

                            //Balance
                            public long Balance { get; set; }

                            //ExemptionOrDednUs54
                            public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }

                            //CapgainonAssets
                            public long CapgainonAssets { get; set; }

                            //TrnsfImmblPrprty
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                    }

                    //SlumpSaleInLtcg
                    public SlumpSaleInLtcgJson SlumpSaleInLtcg { get; set; }

                    /// <summary>
                    /// Seven amounts with no omission rules; SlumpBalance, DeductionUnderSec54 and
                    /// CapgainonAssets are stored as given, not worked out from FullConsideration
                    /// and NetWorthOfDivision.
                    /// </summary>
                    public class SlumpSaleInLtcgJson
                    {
                        //FMV11UAEii
                        public long FMV11UAEii { get; set; }
                        //FMV11UAEiii
                        public long FMV11UAEiii { get; set; }
                        //FullConsideration
                        public long FullConsideration { get; set; }
                        //NetWorthOfDivision
                        public long NetWorthOfDivision { get; set; }
                        //SlumpBalance
                        public long SlumpBalance { get; set; }
                        //DeductionUnderSec54
                        public long DeductionUnderSec54 { get; set; }
                        //CapgainonAssets
                        public long CapgainonAssets { get; set; }
                    }

                    //SaleofBondsDebntr
                    public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }

                    /// <summary>
                    /// Three members with no omission rules: a null DeductSec48 is written as null
                    /// unless the serializer drops nulls, and BalanceCG is stored, not computed
                    /// from FullConsideration minus the deduction.
                    /// </summary>
                    public class SaleofBondsDebntrJson
                    {
                        //FullConsideration
                        public long FullConsideration { get; set; }

                        //DeductSec48
                        public DeductSec48Json DeductSec48 { get; set; }

                        //BalanceCG
                        public long BalanceCG { get; set; }
                    }

                    //Proviso112Applicable
                    public Proviso112ApplicableJson Proviso112Applicable { get; set; }

                    /// <summary>
                    /// Pairs a section-code string with one details block; neither member has a
                    /// null rule, so a fresh instance writes both keys.
                    /// </summary>
                    public class Proviso112ApplicableJson
                    {
                        //Proviso112SectionCode
                        public string Proviso112SectionCode { get; set; }

                        //Proviso112Applicabledtls
                        public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }

                        /// <summary>
                        /// Same three-member shape as SaleofBondsDebntrJson but a separate type, so
                        /// values cannot be assigned across the two.
                        /// </summary>
                        public class Proviso112ApplicabledtlsJson
                        {
                            //FullConsideration
                            public long FullConsideration { get; set; }

                            //DeductSec48
                            public DeductSec48Json DeductSec48 { get; set; }

                            //BalanceCG
                            public long BalanceCG { get; set; }
                        }
                    }

                    //SaleOfEquityShareUs112A
                    public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }

                    /// <summary>
                    /// Single-amount wrapper; the amount is written even at 0, so a non-null
                    /// instance always produces an object with one number.
                    /// </summary>
                    public class SaleOfEquityShareUs112AJson
                    {
                        //SaleOfEquityShareUs112AAmt
                        public long SaleOfEquityShareUs112AAmt { get; set; }
                    }

                    //NRIProvisoSec48
                    public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }

                    /// <summary>
                    /// Wraps a single BalanceCG amount, written even at 0.
                    /// </summary>
                    public class NRIProvisoSec48Json
                    {
                        //BalanceCG
                        public long BalanceCG { get; set; }
                    }

                    //NRIOnSec112and115
                    public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }

                    /// <summary>
                    /// Wraps a list of per-section lines; the list has no null rule.
                    /// </summary>
                    public class NRIOnSec112and115Json
                    {
                        //NRIOnSec112and115Dtls
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }

                        /// <summary>
                        /// One line keyed by SectionCode. Each line keeps its own DeductSec48
                        /// block, so several lines under different codes carry separate deductions;
                        /// all amounts are written even at 0.
                        /// </summary>
                        public class NRIOnSec112and115DtlsJson
                        {
                            //SectionCode
                            public string SectionCode { get; set; }

                            //FullValueConsdRecvUnqshr
                            public long FullValueConsdRecvUnqshr { get; set; }

                            //FairMrktValueUnqshr
                            public long FairMrktValueUnqshr { get; set; }

                            //FullValueConsdSec50CA
                            public long FullValueConsdSec50CA { get; set; }

                            //FullValueConsdOthUnqshr
                            public long FullValueConsdOthUnqshr { get; set; }

                            //FullConsideration
                            public long FullConsideration { get; set; }

                            //DeductSec48
                            public DeductSec48Json DeductSec48 { get; set; }

                            //BalanceCG
                            public long BalanceCG { get; set; }
                        }
                    }

                    //NRISaleOfEquityShareUs112A
                    public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }

                    /// <summary>
                    /// Single amount with the same shape as SaleOfEquityShareUs112AJson, but a
                    /// separate type.
                    /// </summary>
                    public class NRISaleOfEquityShareUs112AJson
                    {
                        //NRISaleOfEquityShareUs112AAmt
                        public long NRISaleOfEquityShareUs112AAmt { get; set; }
                    }

                    //SaleofAssetNA
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofAssetNAJson SaleofAssetNA { get; set; }

                    /// <summary>
                    /// Consideration breakdown with DeductSec48, BalanceCG, ExemptionOrDednUs54 and
                    /// CapgainonAssets. Unlike SaleOnOtherAssetsJson it has no loss or deemed
                    /// fields, and its ExemptionOrDednUs54 is dropped when null.
                    /// </summary>
                    public class SaleofAssetNAJson
                    {
                        //FullValueConsdRecvUnqshr
                        public long FullValueConsdRecvUnqshr { get; set; }
                        //FairMrktValueUnqshr
                        public long FairMrktValueUnqshr { get; set; }
                        //FullValueConsdSec50CA
                        public long FullValueConsdSec50CA { get; set; }
                        //FullValueConsdOthUnqshr
                        public long FullValueConsdOthUnqshr { get; set; }
                        //FullConsideration
                        public long FullConsideration { get; set; }

                        //DeductSec48
                        public DeductSec48Json DeductSec48 { get; set; }

                        //BalanceCG
                        public long BalanceCG { get; set; }

                        //ExemptionOrDednUs54
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }

                        //CapgainonAssets
                        public long CapgainonAssets { get; set; }
                    }

                    //UnutilizedLtcgFlag
                    public string UnutilizedLtcgFlag { get; set; }

                    //UnutilizedCg
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }

                    //AmtDeemedLtcg
                    public long AmtDeemedLtcg { get; set; }

                    //TotalAmtDeemedLtcg
                    public long TotalAmtDeemedLtcg { get; set; }

                    //PassThrIncNatureLTCG
                    public long PassThrIncNatureLTCG { get; set; }

                    //PassThrIncNatureLTCGUs112A
                    public long PassThrIncNatureLTCGUs112A { get; set; }

                    //PassThrIncNatureLTCG10Per
                    public long PassThrIncNatureLTCG10Per { get; set; }

                    //PassThrIncNatureLTCG20Per
                    public long PassThrIncNatureLTCG20Per { get; set; }

                    //NRICgDTAA
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }

                    //TotalAmtNotTaxUsDTAALtcg
                    public long TotalAmtNotTaxUsDTAALtcg { get; set; }

                    //TotalAmtTaxUsDTAALtcg
                    public long TotalAmtTaxUsDTAALtcg { get; set; }

                    //TotalLTCG
                    public long TotalLTCG { get; set; }
                }

                //SumOfCGIncm
                public long SumOfCGIncm { get; set; }

                //IncmFromVDATrnsf
                public long IncmFromVDATrnsf { get; set; }

                //IncChargeableHeadCapGain
                public long IncChargeableHeadCapGain { get; set; }

                //DeducClaimInfo
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }

                /// <summary>
                /// Holds four claim lists and a total; the whole block is dropped from
                /// ScheduleCGJson when null. DeducClaimDtlsUs54G and DeducClaimDtlsUs54GA share the
                /// item type DeducClaimDtls54GJson, so a change to that class alters both lists.
                /// None of the lists has a null rule, and TotDeductClaim is stored, not summed from
                /// the AmtDeducted values.
                /// </summary>
                public class DeducClaimInfoJson
                {
                    //DeducClaimDtlsUs54D
                    public List<DeducClaimDtls54DJson> DeducClaimDtlsUs54D { get; set; }

                    /// <summary>
                    /// One claim: dates as free strings, amounts always written, and the three
                    /// deposit fields DepositDate, AccountNo and IFSC each dropped on their own
                    /// when null or empty. A claim with no deposit is written without any deposit
                    /// keys, while one with an account number but no IFSC writes AccountNo alone.
                    /// </summary>
                    public class DeducClaimDtls54DJson
                    {
                        //DateofAcquisition
                        public string DateofAcquisition { get; set; }

                        //CostofNewLandBuilding
                        public long CostofNewLandBuilding { get; set; }

                        //DateofPurchase
                        public string DateofPurchase { get; set; }

                        //AmtDeposited
                        public long AmtDeposited { get; set; }

                        //DepositDate
                        public string DepositDate { get; set; }

                        //ShouldSerializeDepositDate
                        public bool ShouldSerializeDepositDate()
                        {
                            // Tests the non-empty case first, the reverse order of the
                            // ScheduleHPJson checks, with the same outcome: null or "" drops the
                            // key.
                            if (!string.IsNullOrEmpty(DepositDate))
                                return true;
                            return false;
                        }

                        //AccountNo
                        public string AccountNo { get; set; }

                        //ShouldSerializeAccountNo
                        public bool ShouldSerializeAccountNo()
                        {
                            // Same rule for AccountNo, independent of DepositDate, so a deposit
                            // date without an account number still writes the date.
                            if (!string.IsNullOrEmpty(AccountNo))
                                return true;
                            return false;
                        }

                        //IFSC
                        public string IFSC { get; set; }

                        /// <summary>
                        /// Newtonsoft finds this method by its name, which has to match the IFSC
                        /// property exactly; renaming one without the other makes IFSC be written
                        /// even when empty.
                        /// </summary>
                        public bool ShouldSerializeIFSC()
                        {
                            if (!string.IsNullOrEmpty(IFSC))
                                return true;
                            return false;
                        }

                        //AmtDeducted
                        public long AmtDeducted { get; set; }
                    }

                    //DeducClaimDtlsUs54EC
                    public List<DeducClaimDtls54ECn115FJson> DeducClaimDtlsUs54EC { get; set; }

                    /// <summary>
                    /// Four members, none with an omission rule: dates are written as given, null
                    /// included subject to serializer settings, and amounts even at 0.
                    /// </summary>
                    public class DeducClaimDtls54ECn115FJson
                    {
                        //DateofTransfer
                        public string DateofTransfer { get; set; }

                        //AmtInvested
                        public long AmtInvested { get; set; }

                        //DateofInvestment
                        public string DateofInvestment { get; set; }

                        //AmtDeducted
                        public long AmtDeducted { get; set; }
                    }

                    //DeducClaimDtlsUs54G
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54G { get; set; }

                    /// <summary>
                    /// Item type for both DeducClaimDtlsUs54G and DeducClaimDtlsUs54GA. Same
                    /// deposit rules as DeducClaimDtls54DJson, but it starts from DateofTransfer
                    /// and CostofNewAsset instead of the acquisition fields.
                    /// </summary>
                    public class DeducClaimDtls54GJson
                    {
                        //DateofTransfer
                        public string DateofTransfer { get; set; }

                        //CostofNewAsset
                        public long CostofNewAsset { get; set; }

                        //DateofPurchase
                        public string DateofPurchase { get; set; }

                        //AmtDeposited
                        public long AmtDeposited { get; set; }

                        //DepositDate
                        public string DepositDate { get; set; }

                        //ShouldSerializeDepositDate
                        public bool ShouldSerializeDepositDate()
                        {
                            // Null or "" drops DepositDate; the test ignores the amount in
                            // AmtDeposited, so a non-zero deposit with no date is written without
                            // a date key.
                            if (!string.IsNullOrEmpty(DepositDate))
                                return true;
                            return false;
                        }

                        //AccountNo
                        public string AccountNo { get; set; }

                        //ShouldSerializeAccountNo
                        public bool ShouldSerializeAccountNo()
                        {
                            // AccountNo is checked on its own, independent of IFSC and
                            // DepositDate.
                            if (!string.IsNullOrEmpty(AccountNo))
                                return true;
                            return false;
                        }

                        //IFSC
                        public string IFSC { get; set; }

                        /// <summary>
                        /// Same rule as in DeducClaimDtls54DJson, but the two copies are separate
                        /// methods, so changing one leaves the other alone.
                        /// </summary>
                        public bool ShouldSerializeIFSC()
                        {
                            if (!string.IsNullOrEmpty(IFSC))
                                return true;
                            return false;
                        }

                        //AmtDeducted
                        public long AmtDeducted { get; set; }
                    }

                    //DeducClaimDtlsUs54GA
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54GA { get; set; }

                    //TotDeductClaim
                    public long TotDeductClaim { get; set; }
                }

                //CurrYrLosses
                public CurrYrLossesJson CurrYrLosses { get; set; }

                public partial class CurrYrLossesJson
                {
                    //InLossSetOff
                    public InLossSetOffJson InLossSetOff { get; set; }

                    //InStcg15Per
                    public InStcg15PerJson InStcg15Per { get; set; }

                    //InStcg30Per
                    public InStcg30PerJson InStcg30Per { get; set; }

                    //InStcgAppRate
                    public InStcgAppRateJson InStcgAppRate { get; set; }

                    //InStcgDTAARate
                    public InStcgDTAARateJson InStcgDTAARate { get; set; }

                    //InLtcg10Per
                    public InLtcg10PerJson InLtcg10Per { get; set; }

                    //InLtcg20Per
                    public InLtcg20PerJson InLtcg20Per { get; set; }

                    //InLtcgDTAARate
                    public InLtcgDTAARateJson InLtcgDTAARate { get; set; }

                    //TotLossSetOff
                    public TotLossSetOffJson TotLossSetOff { get; set; }

                    //LossRemainSetOff
                    public LossRemainSetOffJson LossRemainSetOff { get; set; }
                }

                //AccruOrRecOfCG
                public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }
            }
        }
        #endregion
    }
}
