/*
 * Nested classes describe the shape of a JSON document that Newtonsoft.Json writes from these
 * objects and reads back into them. None of the methods computes a value; each one only decides
 * whether a property is emitted. Three rules control the output. A ShouldSerializeX method, which
 * the serializer finds by its name and calls before writing property X, drops an empty string or a
 * zero number. A JsonProperty attribute with NullValueHandling.Ignore drops a null object or list.
 * Every other property is always written, so an unset long appears as 0 and an unset string as
 * null under default settings.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{

    public partial class ITR7U_24MainJson
    {
        public partial class ITR7Json
        {
            public partial class ScheduleIE_IIJson
            {
                /// <summary>
                /// The serializer matches this method to CGIncome only by the name ShouldSerialize
                /// plus the property name. If either name is changed without the other, the key is
                /// written unconditionally. When the method returns false, the key is left out
                /// entirely rather than written empty.
                /// </summary>
                public bool ShouldSerializeCGIncome()
                {
                    // string.IsNullOrEmpty treats only null and "" as absent. A whitespace-only
                    // value such as " " passes this check and is written as given.
                    if (string.IsNullOrEmpty(CGIncome))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// As a string, this can be left null or empty, and the method below turns that
                /// into an absent key. The numeric properties in this file that lack such a method
                /// are written even when they hold 0.
                /// </summary>
                public string OSIncome { get; set; }
                /// <summary>
                /// Applies the same null-or-empty rule to OSIncome, independently of CGIncome, so
                /// either key can appear without the other.
                /// </summary>
                public bool ShouldSerializeOSIncome()
                {
                    if (string.IsNullOrEmpty(OSIncome))
                        return false;
                    else
                        return true;
                }

            }
            /// <summary>
            /// Holds nothing but a list of detail rows. With no attribute on the list, a null
            /// ScheduleIEIIIDtls is written as null under default settings, and an empty list is
            /// written as [].
            /// </summary>
            public class ScheduleIE_IIIJson
            {
                public List<ScheduleIEIIIDtlsJson> ScheduleIEIIIDtls { get; set; }
                /// <summary>
                /// In each row only PremisesBuildingName and RoadStreetPostOffice can disappear
                /// from the output. The other address strings are written even when null, and the
                /// five long amounts are always written, as 0 when unset.
                /// </summary>
                public class ScheduleIEIIIDtlsJson
                {
                    public string ObjectiveOfInstitution { get; set; }
                    public string FlatDoorBlockNumber { get; set; }
                    public string PremisesBuildingName { get; set; }
                    /// <summary>
                    /// Returns false for null or empty, so a row without a building name sends no
                    /// key for it rather than an empty value.
                    /// </summary>
                    public bool ShouldSerializePremisesBuildingName()
                    {
                        if (string.IsNullOrEmpty(PremisesBuildingName))
                            return false;
                        else
                            return true;
                    }
                    public string RoadStreetPostOffice { get; set; }
                    /// <summary>
                    /// Runs separately from the building-name check, so a row can drop one of these
                    /// two keys while keeping the other.
                    /// </summary>
                    public bool ShouldSerializeRoadStreetPostOffice()
                    {
                        if (string.IsNullOrEmpty(RoadStreetPostOffice))
                            return false;
                        else
                            return true;
                    }
                    public string AreaLocality { get; set; }
                    public string TownCityDistrict { get; set; }
                    public string StateCode { get; set; }
                    /// <summary>
                    /// Declared long here but int in the ScheduleIE_IV row and in the property
                    /// address. On reading, this one accepts numbers above 2,147,483,647, while the
                    /// int versions cannot hold them.
                    /// </summary>
                    public long PinCode { get; set; }
                    public long TotRcptVoluntaryContr { get; set; }
                    public long GovtGrants { get; set; }
                    public long AmountAppliedObj { get; set; }
                    public long BalanceAccumulated { get; set; }

                }
            }
            /// <summary>
            /// Uses the same row layout as ScheduleIE_IIIJson, except that a single
            /// GrossAnnualReceipts amount replaces the TotRcptVoluntaryContr and GovtGrants pair.
            /// The schedule also adds its own SumGrossAnnualReceipts amount beside the list.
            /// </summary>
            public class ScheduleIE_IVJson
            {
                public List<ScheduleIEIVDtlsJson> ScheduleIEIVDtls { get; set; }
                public class ScheduleIEIVDtlsJson
                {
                    public string ObjectiveOfInstitution { get; set; }
                    public string FlatDoorBlockNumber { get; set; }
                    public string PremisesBuildingName { get; set; }
                    /// <summary>
                    /// The serializer looks for a ShouldSerialize method on the type that declares
                    /// the property. The identical method in ScheduleIEIIIDtlsJson therefore has no
                    /// effect here, and this class needs its own copy.
                    /// </summary>
                    public bool ShouldSerializePremisesBuildingName()
                    {
                        if (string.IsNullOrEmpty(PremisesBuildingName))
                            return false;
                        else
                            return true;
                    }
                    public string RoadStreetPostOffice { get; set; }
                    public bool ShouldSerializeRoadStreetPostOffice()
                    {
                        if (string.IsNullOrEmpty(RoadStreetPostOffice))
                            return false;
                        else
                            return true;
                    }
                    public string AreaLocality { get; set; }
                    public string TownCityDistrict { get; set; }
                    public string StateCode { get; set; }
                    /// <summary>
                    /// Unlike the PinCode in AddressDetailWithZipCodeJson, this one has no
                    /// ShouldSerialize method, so an unset value of 0 is written as 0.
                    /// </summary>
                    public int PinCode { get; set; }
                    public long GrossAnnualReceipts { get; set; }
                    public long AmountAppliedObj { get; set; }
                    public long BalanceAccumulated { get; set; }
                }
                /// <summary>
                /// Nothing in this class derives this value from the rows. The serializer writes
                /// whatever was stored, or 0 if it was never set, even when the list holds amounts.
                /// </summary>
                public long SumGrossAnnualReceipts { get; set; }
            }
            /// <summary>
            /// Holds a list of property entries plus two schedule-level amounts. Each entry nests
            /// an address, optional co-owner and tenant lists, and a rent block.
            /// </summary>
            public class ScheduleHPJson
            {
                public List<PropertyDetailsJson> PropertyDetails { get; set; }
                public class PropertyDetailsJson
                {
                    /// <summary>
                    /// A plain int with no check, so two entries can carry the same number or 0.
                    /// Nothing here enforces uniqueness or order across the list.
                    /// </summary>
                    public int HPSNo { get; set; }
                    /// <summary>
                    /// Has no attribute, so an entry without an address is written with a null
                    /// value for this key rather than leaving it out.
                    /// </summary>
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    /// <summary>
                    /// Both postal fields in this address are optional in the output. A PinCode of
                    /// 0 and a null or empty ZipCode are each dropped, so an address with both
                    /// unset carries neither key.
                    /// </summary>
                    public class AddressDetailWithZipCodeJson
                    {
                        public string AddrDetail { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public int PinCode { get; set; }
                        /// <summary>
                        /// An int cannot be null, so 0 stands for "not set" here. A PinCode of 0 is
                        /// omitted, and any other value, including a negative one, is written.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0)
                                return true;
                            else
                                return false;
                        }
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode))
                                return false;
                            else
                                return true;
                        }

                    }
                    public string PropertyOwner { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// The comparison with 0 is exact. 0.0 and -0.0 both compare equal to 0 and are
                    /// omitted, while a tiny share such as 0.0001 is written, and so is NaN,
                    /// because NaN != 0 is true.
                    /// </summary>
                    public double AssessePercentShareProp { get; set; }
                    public bool ShouldSerializeAssessePercentShareProp()
                    {
                        if (AssessePercentShareProp != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// NullValueHandling.Ignore drops the key only when the list reference is null.
                    /// An empty list is still written as []. The same holds for TenantDetails
                    /// below.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    /// <summary>
                    /// A co-owner row may carry a PAN_CoOwner, an Aadhaar_CoOwner, both or neither.
                    /// Each is dropped on its own when null or empty, and nothing here requires at
                    /// least one of them to be present.
                    /// </summary>
                    public class CoOwnersJson
                    {
                        public int CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            if (string.IsNullOrEmpty(PAN_CoOwner))
                                return false;
                            else
                                return true;
                        }
                        public string Aadhaar_CoOwner { get; set; }
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            if (string.IsNullOrEmpty(Aadhaar_CoOwner))
                                return false;
                            else
                                return true;
                        }
                        public double PercentShareProperty { get; set; }
                        /// <summary>
                        /// Applies the same exact-zero test as AssessePercentShareProp, so a share
                        /// of exactly 0 leaves the key out.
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
                    /// The default contract resolver uses the property name as the JSON key, so the
                    /// key keeps its leading lowercase letter. With no ShouldSerialize method, a
                    /// null value is written as null.
                    /// </summary>
                    public string ifLetOut { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    /// <summary>
                    /// Holds three optional identifier strings. Each is omitted separately when
                    /// null or empty, and no check requires any of them.
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        public bool ShouldSerializePANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANofTenant))
                                return false;
                            else
                                return true;
                        }
                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            if (string.IsNullOrEmpty(AadhaarofTenant))
                                return false;
                            else
                                return true;
                        }
                        public string PANTANofTenant { get; set; }
                        public bool ShouldSerializePANTANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANTANofTenant))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// Has no attribute, so an entry with no rent block is written with a null
                    /// value for this key rather than dropping it.
                    /// </summary>
                    public RentdetailsJson Rentdetails { get; set; }
                    public class RentdetailsJson
                    {
                        /// <summary>
                        /// Every amount here is a long that the serializer writes exactly as
                        /// stored. This class checks no relation between the amounts, so a total
                        /// can disagree with its parts and still be written.
                        /// </summary>
                        public long AnnualLetableValue { get; set; }
                        public long RentNotRealized { get; set; }
                        public long LocalTaxes { get; set; }
                        public long TotalUnrealizedAndTax { get; set; }
                        public long BalanceALV { get; set; }
                        public long ThirtyPercentOfBalance { get; set; }
                        public long IntOnBorwCap { get; set; }
                        public long TotalDeduct { get; set; }
                        public long ArrearsUnrealizedRentRcvd { get; set; }
                        /// <summary>
                        /// This is the only amount in the rent block that disappears at 0. Every
                        /// other long here is written even when it is 0.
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
                /// <summary>
                /// These two schedule-level amounts are always written, as 0 when unset, and are
                /// not derived from PropertyDetails here.
                /// </summary>
                public long PassThroghIncome { get; set; }
                public long TotalIncomeChargeableUnHP { get; set; }

            }
            public partial class ScheduleCGJson
            {
                /// <summary>
                /// Has no attribute, so an unset ShortTermCapGain is written as null.
                /// </summary>
                public ShortTermCapGainJson ShortTermCapGain { get; set; }
                /// <summary>
                /// Groups several kinds of short-term transaction, each as its own nested object or
                /// list, followed by a flag, pass-through amounts and totals. The totals are stored
                /// values, not sums worked out from the blocks.
                /// </summary>
                public class ShortTermCapGainJson
                {
                    /// <summary>
                    /// A null value drops the key. A nested type is visible unqualified only inside
                    /// its enclosing class, so this property's type is not
                    /// LongTermCapGainJson.SaleofLandBuildJson. Editing that class does not change
                    /// this property's shape.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }
                    /// <summary>
                    /// Holds five amounts, all written even when 0. The type is separate from
                    /// SlumpSaleInLtcgJson, so the two can change independently.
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
                    /// A null list is written as null and an empty one as []. Inside each item, a
                    /// null EquityMFonSTTDtls is left out, but MFSectionCode is written even when
                    /// it is null.
                    /// </summary>
                    public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }
                    public class EquityMFonSTTJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                        public string MFSectionCode { get; set; }
                    }
                    public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }
                    public class NRITransacSec48DtlJson
                    {
                        public long NRItaxSTTPaid { get; set; }
                        public long NRItaxSTTNotPaid { get; set; }
                    }
                    public class OtherAsset111AApplicableJson
                    {
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        /// <summary>
                        /// Declared inside this class, so here the name DeductSec48Json means this
                        /// nested type and hides any outer type of that name. It is a different
                        /// type from the DeductSec48Json in OtherassetJson even though the members
                        /// match, and instances cannot be assigned across.
                        /// </summary>
                        public class DeductSec48Json
                        {
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                        }
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long BalCG { get; set; }
                    }
                    public class OtherassetJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        /// <summary>
                        /// A second, separate declaration with the same four members. A change to
                        /// one copy does not reach the other copy.
                        /// </summary>
                        public class DeductSec48Json
                        {
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                        }
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long BalSCG { get; set; }
                    }
                    /// <summary>
                    /// The property name NRISecur115AD becomes the JSON key. The type name
                    /// EquityOrUnitSec94TypeNewJson plays no part in the output.
                    /// </summary>
                    public EquityOrUnitSec94TypeNewJson NRISecur115AD { get; set; }
                    public class EquityOrUnitSec94TypeNewJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }
                        /// <summary>
                        /// This DeductSec48Json is neither of the nested ones above, because those
                        /// are visible unqualified only inside their own classes. A null value is
                        /// written as null.
                        /// </summary>
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }
                    /// <summary>
                    /// Has the same fields as EquityOrUnitSec94TypeNewJson, plus
                    /// DeemedSTCGDeprAsset and an ExemptionOrDednUs54 block. There are no
                    /// attributes, so a null DeductSec48 or ExemptionOrDednUs54 is written as null.
                    /// </summary>
                    public class SaleOnOtherAssetsJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long DeemedSTCGDeprAsset { get; set; }
                        public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// A free-form string that nothing ties to UnutilizedCg. The flag can be
                    /// written while a null UnutilizedCg is dropped, or the reverse.
                    /// </summary>
                    public string UnutilizedStcgFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }
                    /// <summary>
                    /// This amount and the pass-through amounts below are plain longs. They are
                    /// always written, and none is derived from another here.
                    /// </summary>
                    public long AmtDeemedStcg { get; set; }
                    public long TotalAmtDeemedStcg { get; set; }
                    public long PassThrIncNatureSTCG { get; set; }
                    public long PassThrIncNatureSTCG15Per { get; set; }
                    public long PassThrIncNatureSTCG30Per { get; set; }
                    public long PassThrIncNatureSTCGAppRate { get; set; }
                    /// <summary>
                    /// A null value drops the key, while the two DTAA totals that follow are
                    /// written regardless of whether this block is present.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                    public long TotalAmtTaxUsDTAAStcg { get; set; }
                    /// <summary>
                    /// Stored as given, not summed from the blocks above, so it can differ from
                    /// them in the output.
                    /// </summary>
                    public long TotalSTCG { get; set; }
                }
                public LongTermCapGainJson LongTermCapGain { get; set; }
                /// <summary>
                /// Follows the short-term pattern with long-term blocks. Here SaleofLandBuildJson
                /// is declared inline, so the property above it binds to that nested class.
                /// </summary>
                public class LongTermCapGainJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    public class SaleofLandBuildJson
                    {
                        /// <summary>
                        /// Has no attribute, so when a SaleofLandBuild object is present, a null
                        /// detail list inside it is written as null.
                        /// </summary>
                        public List<SaleofLandBuildLtcgTypeJson> SaleofLandBuildDtls { get; set; }
                        /// <summary>
                        /// The two dates are strings that are omitted when null or empty. The class
                        /// neither parses nor checks their format, so any text is written exactly
                        /// as given.
                        /// </summary>
                        public class SaleofLandBuildLtcgTypeJson
                        {
                            public string DateofPurchase { get; set; }
                            public bool ShouldSerializeDateofPurchase()
                            {
                                if (string.IsNullOrEmpty(DateofPurchase))
                                    return false;
                                else
                                    return true;
                            }
                            public string DateofSale { get; set; }
                            public bool ShouldSerializeDateofSale()
                            {
                                if (string.IsNullOrEmpty(DateofSale))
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
                            /// Null handling works at two levels. A null CostOfImprovements drops
                            /// its key, and inside a present one a null CostOfImprovementsDtls
                            /// drops the list, leaving {} in the output.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public CostOfImprovementsJson CostOfImprovements { get; set; }
                            public class CostOfImprovementsJson
                            {
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                                public class CostOfImprovementsDtlsJson
                                {
                                    /// <summary>
                                    /// The name is lowercase, so the JSON key is lowercase too.
                                    /// ImproveDate has no ShouldSerialize method, unlike the row's
                                    /// own dates, and is written even when null.
                                    /// </summary>
                                    public int slno { get; set; }
                                    public long ImproveCost { get; set; }
                                    public string ImproveDate { get; set; }
                                    public long CostOfImpIndex { get; set; }
                                }
                            }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                            public long Balance { get; set; }
                            /// <summary>
                            /// Has no attribute here, so a null value is written as null. The
                            /// ExemptionOrDednUs54 in SaleofAssetNAJson is dropped when null
                            /// instead.
                            /// </summary>
                            public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }
                            public long CapgainonAssets { get; set; }
                            /// <summary>
                            /// Dropped from the output when null, so rows without this transfer
                            /// block carry no key for it.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                    }
                    public SlumpSaleInLtcgJson SlumpSaleInLtcg { get; set; }
                    /// <summary>
                    /// Has the same amounts as SlumpSaleInStcgJson, plus SlumpBalance and
                    /// DeductionUnderSec54. All seven are written even when 0.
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
                    public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }
                    public class SaleofBondsDebntrJson
                    {
                        public long FullConsideration { get; set; }
                        /// <summary>
                        /// Has no attribute, so a bonds block without deductions writes null for
                        /// this key.
                        /// </summary>
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                    }
                    public Proviso112ApplicableJson Proviso112Applicable { get; set; }
                    public class Proviso112ApplicableJson
                    {
                        /// <summary>
                        /// A plain string written even when null. Nothing here restricts it to any
                        /// set of codes.
                        /// </summary>
                        public string Proviso112SectionCode { get; set; }
                        public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }
                        public class Proviso112ApplicabledtlsJson
                        {
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                        }
                    }
                    public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                    /// <summary>
                    /// Wraps one amount in its own object, so the output holds a nested object with
                    /// one key rather than a flat number. A null wrapper is written as null.
                    /// </summary>
                    public class SaleOfEquityShareUs112AJson
                    {
                        public long SaleOfEquityShareUs112AAmt { get; set; }
                    }
                    public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                    public class NRIProvisoSec48Json
                    {
                        public long BalanceCG { get; set; }
                    }
                    public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                    public class NRIOnSec112and115Json
                    {
                        /// <summary>
                        /// Each row carries its own SectionCode string, so one list can mix rows
                        /// under different codes. A null list is written as null.
                        /// </summary>
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }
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
                    public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }
                    /// <summary>
                    /// Has the same one-amount wrapper shape as SaleOfEquityShareUs112AJson, but is
                    /// a separate type with a different key name.
                    /// </summary>
                    public class NRISaleOfEquityShareUs112AJson
                    {
                        public long NRISaleOfEquityShareUs112AAmt { get; set; }
                    }
                    /// <summary>
                    /// Dropped when null. Inside a present block, a null ExemptionOrDednUs54 is
                    /// dropped too, while a null DeductSec48 is still written as null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofAssetNAJson SaleofAssetNA { get; set; }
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
                    /// <summary>
                    /// Works like UnutilizedStcgFlag: the string and the UnutilizedCg object below
                    /// are written or omitted independently of each other.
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
                    /// Stored as given, not summed from the long-term blocks above.
                    /// </summary>
                    public long TotalLTCG { get; set; }
                }
                /// <summary>
                /// These three amounts at the schedule level are always written, as 0 when unset,
                /// and are independent of ShortTermCapGain and LongTermCapGain here.
                /// </summary>
                public long SumOfCGIncm { get; set; }
                public long IncmFromVDATrnsf { get; set; }
                public long IncChargeableHeadCapGain { get; set; }
                /// <summary>
                /// A null value drops the whole key. Inside a present object, the lists have no
                /// attribute, so a null list is written as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }
                public partial class DeducClaimInfoJson
                {
                    public List<DeducClaimDtls54DJson> DeducClaimDtlsUs54D { get; set; }
                    public partial class DeducClaimDtls54DJson
                    {
                        /// <summary>
                        /// The dates here are plain strings with no omission rule, so null dates
                        /// are written as null. This differs from SaleofLandBuildLtcgTypeJson,
                        /// whose dates are dropped when null or empty.
                        /// </summary>
                        public string DateofAcquisition { get; set; }
                        public long CostofNewLandBuilding { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                    }
                    public List<DeducClaimDtls54ECn115FJson> DeducClaimDtlsUs54EC { get; set; }
                    /// <summary>
                    /// DeducClaimDtlsUs54G and DeducClaimDtlsUs54GA share the row type
                    /// DeducClaimDtls54GJson, so any change to that type alters the shape of both
                    /// lists.
                    /// </summary>
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54G { get; set; }
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54GA { get; set; }
                    /// <summary>
                    /// Stored as given, not summed from the lists above it.
                    /// </summary>
                    public long TotDeductClaim { get; set; }
                }
                /// <summary>
                /// Neither of these two properties has an attribute, so each is written as null
                /// when unset.
                /// </summary>
                public CurrYrLossesJson CurrYrLosses { get; set; }
                public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }
            }
        }
    }
}
