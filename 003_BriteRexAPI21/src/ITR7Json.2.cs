/*
 * Declares nested data-transfer classes that Json.NET writes to and reads from JSON for three
 * schedules: per-institution receipts (ScheduleIE_IVJson), house-property income with owners,
 * tenants, rent and loan interest (ScheduleHPJson with Section24BJSon), and short- and long-term
 * capital gains (ScheduleCGJson). The classes only hold values. Each total, such as
 * SumGrossAnnualReceipts or TotalIncomeChargeableUnHP, is a settable property the caller fills,
 * and none is derived from the rows beside it. Output shape is controlled two ways. Json.NET finds
 * ShouldSerializeX methods by name and drops property X when its string is null or empty or its
 * number is zero. NullValueHandling.Ignore attributes drop a null object or list. Neither affects
 * reading, so a key missing from input comes back as the type default, 0 or null.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR7_26MainJson
    {
        public partial class ITR7Json
        {
            /// <summary>
            /// Holds one row per institution plus a single total. SumGrossAnnualReceipts is not
            /// added up from the rows: with two rows of GrossAnnualReceipts 400 and 600, it stays 0
            /// until the caller sets it to 1000.
            /// </summary>
            public class ScheduleIE_IVJson
            {
                /// <summary>
                /// Has no NullValueHandling attribute, so under default serializer settings a null
                /// list is written as a JSON null. An empty list is written as [] in either case.
                /// </summary>
                public List<ScheduleIEIVDtlsJson> ScheduleIEIVDtls { get; set; }

                public long SumGrossAnnualReceipts { get; set; }
                public class ScheduleIEIVDtlsJson
                {

                    /// <summary>
                    /// Unlike PremisesBuildingName and RoadStreetPostOffice below, these strings
                    /// have no ShouldSerialize method, so an empty value is written as "" and a
                    /// null one as null.
                    /// </summary>
                    public string ObjectiveOfInstitution { get; set; }
                    public string FlatDoorBlockNumber { get; set; }
                    public string PremisesBuildingName { get; set; }

                    /// <summary>
                    /// Json.NET matches this method to PremisesBuildingName by its ShouldSerialize
                    /// prefix and skips the key when it returns false. Both null and "" return
                    /// false, while a single space returns true and is written.
                    /// </summary>
                    public bool ShouldSerializePremisesBuildingName()
                    {
                        if (string.IsNullOrEmpty(PremisesBuildingName))
                            return false;
                        return true;
                    }
                    public string RoadStreetPostOffice { get; set; }

                    /// <summary>
                    /// Same rule as for PremisesBuildingName: the RoadStreetPostOffice key appears
                    /// only when the value has at least one character.
                    /// </summary>
                    public bool ShouldSerializeRoadStreetPostOffice()
                    {
                        if (string.IsNullOrEmpty(RoadStreetPostOffice))
                            return false;
                        return true;
                    }
                    public string AreaLocality { get; set; }
                    public string TownCityDistrict { get; set; }
                    public string StateCode { get; set; }
                    /// <summary>
                    /// Has no ShouldSerialize method, so an unset PinCode here is written as 0. The
                    /// PinCode in AddressDetailWithZipCodeJson is left out when it is 0.
                    /// </summary>
                    public int PinCode { get; set; }
                    /// <summary>
                    /// Amounts in this file are whole-number longs, so a fractional amount has to
                    /// be rounded by the caller before it is assigned.
                    /// </summary>
                    public long GrossAnnualReceipts { get; set; }
                    public long AmountAppliedObj { get; set; }
                    public long BalanceAccumulated { get; set; }
                }
            }
            /// <summary>
            /// Groups the per-property rows with two scalar figures. Neither figure is computed
            /// from PropertyDetails here, so keeping them consistent falls to the code that fills
            /// them.
            /// </summary>
            public class ScheduleHPJson
            {
                public List<PropertyDetailsJson> PropertyDetails { get; set; }

                /// <summary>
                /// Json.NET uses the property name as the JSON key by default. Renaming this
                /// property, spelling included, changes the key unless a JsonProperty name is
                /// added.
                /// </summary>
                public long PassThroghIncome { get; set; }

                public long TotalIncomeChargeableUnHP { get; set; }
                public class PropertyDetailsJson
                {
                    /// <summary>
                    /// HPSNo is a plain int with no uniqueness check, so numbering the rows is left
                    /// to whoever builds the list.
                    /// </summary>
                    public int HPSNo { get; set; }
                    /// <summary>
                    /// This property has no NullValueHandling attribute, so a property row without
                    /// an address carries "AddressDetailWithZipCode": null.
                    /// </summary>
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    public class AddressDetailWithZipCodeJson
                    {
                        public string AddrDetail { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public int PinCode { get; set; }

                        /// <summary>
                        /// Drops the PinCode key when it is exactly 0: a value of 0 is omitted and
                        /// 123456 is written. Reading back an omitted PinCode yields 0 again, so
                        /// the round trip keeps the value.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode == 0)
                                return false;
                            return true;
                        }
                        public string ZipCode { get; set; }

                        /// <summary>
                        /// ZipCode and PinCode are tested separately, so an address can be written
                        /// with both, either or neither. Here both null and "" suppress the key.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode))
                                return false;
                            return true;
                        }

                    }
                    public string PropertyOwner { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// The share is a double percentage, and nothing here keeps it within 0 to 100.
                    /// </summary>
                    public double AssessePercentShareProp { get; set; }

                    /// <summary>
                    /// Compares with exact equality, so only 0.0 or -0.0 drops the key. A computed
                    /// leftover such as 0.0001 is still written.
                    /// </summary>
                    public bool ShouldSerializeAssessePercentShareProp()
                    {
                        if (AssessePercentShareProp == 0)
                            return false;
                        return true;
                    }

                    /// <summary>
                    /// NullValueHandling.Ignore leaves CoOwners out only when the list is null. An
                    /// empty list is still written as [], so a caller that wants no key must leave
                    /// the list null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    public class CoOwnersJson
                    {
                        public int CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }

                        /// <summary>
                        /// PAN_CoOwner and Aadhaar_CoOwner each vanish from the output when empty.
                        /// Nothing here requires that at least one of them is set.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            if (string.IsNullOrEmpty(PAN_CoOwner))
                                return false;
                            return true;
                        }
                        public string Aadhaar_CoOwner { get; set; }

                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            if (string.IsNullOrEmpty(Aadhaar_CoOwner))
                                return false;
                            return true;
                        }
                        public double PercentShareProperty { get; set; }

                        /// <summary>
                        /// Uses the same exact-zero test as AssessePercentShareProp. Nothing checks
                        /// that co-owner shares and the assessee share add up to 100.
                        /// </summary>
                        public bool ShouldSerializePercentShareProperty()
                        {
                            if (PercentShareProperty == 0)
                                return false;
                            return true;
                        }

                    }
                    /// <summary>
                    /// ifLetOut is a free string, and no code here links it to TenantDetails. A row
                    /// with tenants and any ifLetOut value serializes without complaint.
                    /// </summary>
                    public string ifLetOut { get; set; }
                    /// <summary>
                    /// As with CoOwners, a null list is omitted and an empty list is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        /// <summary>
                        /// Each tenant identifier below (PANofTenant, AadhaarofTenant,
                        /// PANTANofTenant) is tested on its own. A tenant row may be written with
                        /// any subset of them, or with NameofTenant alone.
                        /// </summary>
                        public string PANofTenant { get; set; }

                        public bool ShouldSerializePANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANofTenant))
                                return false;
                            return true;
                        }
                        public string AadhaarofTenant { get; set; }

                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            if (string.IsNullOrEmpty(AadhaarofTenant))
                                return false;
                            return true;
                        }
                        public string PANTANofTenant { get; set; }

                        public bool ShouldSerializePANTANofTenant()
                        {
                          if (string.IsNullOrEmpty(PANTANofTenant))
                                return false;
                            return true;
                        }
                    }
                    /// <summary>
                    /// Has no NullValueHandling attribute, so a property row without rent figures
                    /// is written with "Rentdetails": null.
                    /// </summary>
                    public RentdetailsJson Rentdetails { get; set; }
                    /// <summary>
                    /// None of the figures in this class is calculated from the others. Each must
                    /// be set by the caller, and nothing checks that they agree with one another.
                    /// </summary>
                    public class RentdetailsJson
                    {
                        public long AnnualLetableValue { get; set; }
                        public long RentNotRealized { get; set; }
                        public long LocalTaxes { get; set; }
                        public long TotalUnrealizedAndTax { get; set; }
                        public long BalanceALV { get; set; }
                        public long ThirtyPercentOfBalance { get; set; }
                        public long IntOnBorwCap { get; set; }
                        /// <summary>
                        /// Refers to the Section24BJSon class declared at ITR7Json level, and is
                        /// left out entirely when null. IntOnBorwCap stays a separate figure that
                        /// nothing here ties to Section24B.TotalInterestUs24B.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Section24BJSon Section24B { get; set; }
                        public long TotalDeduct { get; set; }
                        public long ArrearsUnrealizedRentRcvd { get; set; }

                        /// <summary>
                        /// Omitted when exactly 0. The other rent figures have no such method and
                        /// are written even when 0.
                        /// </summary>
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                        {
                            if (ArrearsUnrealizedRentRcvd == 0)
                                return false;
                            return true;
                        }
                        public long IncomeOfHP { get; set; }

                    }
                }
            }

            /// <summary>
            /// Declared directly under ITR7Json rather than inside ScheduleHPJson, so classes
            /// nested anywhere in ITR7Json can use its short name, as RentdetailsJson does.
            /// </summary>
            public class Section24BJSon
            {
                /// <summary>
                /// A null detail list is dropped, but TotalInterestUs24B has no ShouldSerialize
                /// method and is written even when 0. The output can therefore carry a total with
                /// no rows behind it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Section24BDtlsJson> Section24BDtls { get; set; }
                public long TotalInterestUs24B { get; set; }
                public class Section24BDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    /// <summary>
                    /// The date is kept as a string and is not parsed here, so whatever format the
                    /// caller supplies passes through unchanged. An empty date omits the key.
                    /// </summary>
                    public string DateofLoan { get; set; }

                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan))
                            return false;
                        return true;
                    }

                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long InterestUs24B { get; set; }
                }
            }

            public partial class ScheduleCGJson
            {
                /// <summary>
                /// ShortTermCapGain and LongTermCapGain carry no attribute and are written as null
                /// when unset. DeducClaimInfo, by contrast, is left out when null.
                /// </summary>
                public ShortTermCapGainJson ShortTermCapGain { get; set; }
                public LongTermCapGainJson LongTermCapGain { get; set; }
                /// <summary>
                /// These three totals are stored as given. They are not summed from
                /// ShortTermCapGain.TotalSTCG or LongTermCapGain.TotalLTCG in this class.
                /// </summary>
                public long SumOfCGIncm { get; set; }
                public long IncmFromVDATrnsf { get; set; }
                public long IncChargeableHeadCapGain { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }
                public CurrYrLossesJson CurrYrLosses { get; set; }
                public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }

                public string EditAutopoulatedDetail { get; set; }

                /// <summary>
                /// Omits the key unless the string is non-empty. The content itself is not checked.
                /// </summary>
                public bool ShouldSerializeEditAutopoulatedDetail()
                {
                    if (string.IsNullOrEmpty(EditAutopoulatedDetail))
                        return false;
                    return true;
                }

                /// <summary>
                /// Sale categories sit side by side as optional sub-objects. Only SaleofLandBuild,
                /// UnutilizedCg, NRICgDTAA and CapitalLossBuyBackShares are dropped when null; the
                /// others appear as null.
                /// </summary>
                public class ShortTermCapGainJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }
                    public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }
                    public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }
                    /// <summary>
                    /// NRISecur115AD reuses EquityOrUnitSec94TypeNewJson, declared below, so its
                    /// JSON has exactly that class's keys.
                    /// </summary>
                    public EquityOrUnitSec94TypeNewJson NRISecur115AD { get; set; }
                    public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }
                    /// <summary>
                    /// UnutilizedStcgFlag and UnutilizedCg are set independently. UnutilizedCg is
                    /// omitted only when it is null, whatever the flag holds.
                    /// </summary>
                    public string UnutilizedStcgFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }
                    public long AmtDeemedStcg { get; set; }
                    public long TotalAmtDeemedStcg { get; set; }
                    /// <summary>
                    /// These pass-through figures have no ShouldSerialize method, so under default
                    /// settings each is written even when 0.
                    /// </summary>
                    public long PassThrIncNatureSTCG { get; set; }
                    public long PassThrIncNatureSTCG20Per { get; set; }
                    public long PassThrIncNatureSTCG30Per { get; set; }
                    public long PassThrIncNatureSTCGAppRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                    public long TotalAmtTaxUsDTAAStcg { get; set; }
                    public long TotalSTCG { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }

                    /// <summary>
                    /// This CapitalLossBuyBackSharesJson is nested in ShortTermCapGainJson. It is a
                    /// different type from the class of the same name in LongTermCapGainJson, which
                    /// has no detail list, and the property above binds to this one by C# name
                    /// lookup.
                    /// </summary>
                    public class CapitalLossBuyBackSharesJson
                    {
                        public long TotalCapitalLossBuyBackShares { get; set; }
                        public List<CapitalLossBuyBackSharesDtlsJson> CapitalLossBuyBackSharesDtls { get; set; }
                    }

                    public class CapitalLossBuyBackSharesDtlsJson
                    {

                        /// <summary>
                        /// Rate is held as a string, so its text is passed through exactly as set.
                        /// Amount is the long figure paired with it.
                        /// </summary>
                        public string Rate { get; set; }
                        public long Amount { get; set; }

                    }
                    /// <summary>
                    /// Declares no DeductSec48Json of its own. Its DeductSec48 property therefore
                    /// does not use the classes nested in OtherAsset111AApplicableJson or
                    /// OtherassetJson, which are not in scope here.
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
                    public class NRITransacSec48DtlJson
                    {
                        public long NRItaxSTTPaid { get; set; }
                        public long NRItaxSTTNotPaid { get; set; }
                    }
                    /// <summary>
                    /// OtherAsset111AApplicableJson and OtherassetJson each declare their own
                    /// DeductSec48Json with the same four fields. These are distinct types, so a
                    /// value of one cannot be assigned to the other's property without copying.
                    /// </summary>
                    public class OtherAsset111AApplicableJson
                    {
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long BalCG { get; set; }

                        /// <summary>
                        /// TotalDedn is stored, not derived. For costs of 500, 100 and 20,
                        /// TotalDedn stays 0 until the caller assigns it.
                        /// </summary>
                        public class DeductSec48Json
                        {
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                        }

                    }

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

                        public class DeductSec48Json
                        {
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                        }

                    }

                    /// <summary>
                    /// Each list entry pairs a section code with an optional detail object. The
                    /// detail is dropped when null, so an entry can be written with MFSectionCode
                    /// alone.
                    /// </summary>
                    public class EquityMFonSTTJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                        public string MFSectionCode { get; set; }
                    }

                    /// <summary>
                    /// CapgainonAssets here is a stored value and is not computed from
                    /// FullConsideration or NetWorthOfDivision.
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
                    /// Has the same keys as SaleOnOtherAssetsJson except DeemedSTCGDeprAsset and
                    /// ExemptionOrDednUs54. The two are separate types and not interchangeable.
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

                public partial class LongTermCapGainJson
                {
                    /// <summary>
                    /// Follows the short-term layout with long-term categories. SaleofLandBuild,
                    /// SaleofAssetNA, UnutilizedCg, NRICgDTAA and CapitalLossBuyBackShares are
                    /// dropped when null, and the rest are written as null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    public SlumpSaleInLtcgDtlsJson SlumpSaleInLtcgDtls { get; set; }
                    public Proviso112ApplicableJson Proviso112Applicable { get; set; }
                    public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                    public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                    public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                    public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }
                    /// <summary>
                    /// SaleofAssetNADtls wraps a SaleofAssetNAJson, while SaleofAssetNA below holds
                    /// one directly. They are separate properties, so setting one does not fill the
                    /// other.
                    /// </summary>
                    public SaleofAssetNADtlsJson SaleofAssetNADtls { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofAssetNAJson SaleofAssetNA { get; set; }
                    public string UnutilizedLtcgFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }
                    public long AmtDeemedLtcg { get; set; }
                    public long TotalAmtDeemedLtcg { get; set; }
                    public long PassThrIncNatureLTCG { get; set; }
                    /// <summary>
                    /// The property name, underscore included, becomes the JSON key, so the key
                    /// text changes if the name is edited.
                    /// </summary>
                    public long PassThrIncNatureLTCGUs112A12_5Per { get; set; }
                    public long PassThrIncNatureLTCG12_5Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                    public long TotalAmtTaxUsDTAALtcg { get; set; }
                    public long TotalLTCG { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }

                    /// <summary>
                    /// Unlike the short-term class of the same name, this one carries only the
                    /// total, so long-term buy-back output has no per-rate rows.
                    /// </summary>
                    public class CapitalLossBuyBackSharesJson
                    {
                        public long TotalCapitalLossBuyBackShares { get; set; }
                    }
                    public class SaleofAssetNADtlsJson
                    {
                        public SaleofAssetNAJson SaleofAssetNA { get; set; }
                    }
                    /// <summary>
                    /// Holds exemption rows, which are dropped when the list is null, and a grand
                    /// total that is written even when 0. The total is not summed from the rows
                    /// here.
                    /// </summary>
                    public class ExemptionOrDednUs54JSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                        public long ExemptionGrandTotal { get; set; }


                        /// <summary>
                        /// Each row pairs a section code string with an amount. Rows with the same
                        /// code are neither merged nor rejected.
                        /// </summary>
                        public class ExemptionOrDednUs54DtlsJson
                        {
                            public string ExemptionSecCode { get; set; }

                            public long ExemptionAmount { get; set; }
                        }

                    }

                    /// <summary>
                    /// TotalLTCGImmblPrprty is independent of SaleofLandBuildDtls, so adding a row
                    /// does not change it. The list has no attribute and is written as null when
                    /// unset.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        public long TotalLTCGImmblPrprty { get; set; }
                        public List<SaleofLandBuildLtcgTypeJson> SaleofLandBuildDtls { get; set; }

                        public class SaleofLandBuildLtcgTypeJson
                        {
                            public string DateofPurchase { get; set; }

                            /// <summary>
                            /// DateofPurchase and DateofSale are each omitted when empty, so a row
                            /// can be written with one date and not the other.
                            /// </summary>
                            public bool ShouldSerializeDateofPurchase()
                            {
                                if (string.IsNullOrEmpty(DateofPurchase))
                                    return false;
                                return true;
                            }
                            public string DateofSale { get; set; }

                            public bool ShouldSerializeDateofSale()
                            {
                                if (string.IsNullOrEmpty(DateofSale))
                                    return false;
                                return true;
                            }
                            public long FullConsideration { get; set; }
                            /// <summary>
                            /// FullConsideration, PropertyValuation and FullConsideration50C are
                            /// three separate stored figures. None is chosen or computed from the
                            /// others here.
                            /// </summary>
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            /// <summary>
                            /// Wraps a single ImproveCost figure and is left out when null. When it
                            /// is present with ImproveCost 0, it is written as {"ImproveCost":0}.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public CostOfImprovementsJson CostOfImprovements { get; set; }

                            public class CostOfImprovementsJson
                            {
                                public long ImproveCost { get; set; }
                            }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                            public long Balance { get; set; }
                            public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }
                            public long CapgainonAssets { get; set; }
                            /// <summary>
                            /// Left out when null. CapgainonAssets and Balance above are written
                            /// regardless.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                    }
                    /// <summary>
                    /// Beyond the consideration and deduction fields, it carries CapgainonAssets
                    /// and an ExemptionOrDednUs54 object that is left out when null.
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
                    /// <summary>
                    /// A single-amount wrapper. Once an instance exists its amount is written even
                    /// if 0, but when the holding property is null the whole object is written as
                    /// null.
                    /// </summary>
                    public class NRISaleOfEquityShareUs112AJson
                    {
                        public long NRISaleOfEquityShareUs112AAmt { get; set; }

                    }
                    public partial class NRIOnSec112and115Json
                    {

                        /// <summary>
                        /// The two NRI lists are each left out when null, so either can appear
                        /// without the other.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NRIOnSec115ADDtlsJson> NRIOnSec115ADDtls { get; set; }


                        /// <summary>
                        /// SectionCode labels each row. Nothing here requires codes within the list
                        /// to be distinct.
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


                        /// <summary>
                        /// NRIOnSec112and115Dtls_AEJson and NRIOnSec112and115Dtls_BEJson have the
                        /// same members as NRIOnSec112and115DtlsJson minus SectionCode. As separate
                        /// types, a value of one has to be copied field by field to become another.
                        /// </summary>
                        public class NRIOnSec112and115Dtls_AEJson
                        {
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }

                            public long BalanceCG { get; set; }
                        }


                        public class NRIOnSec112and115Dtls_BEJson
                        {
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }

                            public long BalanceCG { get; set; }
                        }



                        public partial class NRIOnSec115ADDtlsJson
                        {
                            /// <summary>
                            /// Carries only a section code and two value figures, with no
                            /// DeductSec48 or BalanceCG, so its JSON rows are shorter than those of
                            /// NRIOnSec112and115DtlsJson.
                            /// </summary>
                            public string SectionCode { get; set; }
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                        }

                    }
                }

            }


        }
    }
}
