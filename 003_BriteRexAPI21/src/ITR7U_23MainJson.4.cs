/*
 * Declares nested data classes that Newtonsoft.Json writes to and reads from nested JSON objects,
 * with each property name used as a JSON key by default. The classes hold no logic beyond
 * conditional serialization. ShouldSerializeX methods, which Json.NET finds by name, drop a
 * property when its string is null or empty or its number is zero. JsonProperty attributes with
 * NullValueHandling.Ignore drop a property whose object or list is null. Every other property is
 * always written, so under default settings an unassigned Int64 appears as 0 and an unassigned
 * string or object as null. Nothing here computes, validates or cross-checks amounts, so totals
 * and balances carry whatever the caller assigned.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR7U_23MainJson
    {
        public partial class ITR7Json
        {
            #region Schedule IE-III-ExpndtreAgnstGrantReceivdDelyCompltdProjct
            public partial class ScheduleIE_IIIJson
            {
                public partial class ScheduleIEIIIDtlsJson
                {
                    /// <summary>
                    /// Json.NET calls this before writing RoadStreetPostOffice and skips the key
                    /// when it returns false, so both null and "" leave the key out entirely, while
                    /// a string of spaces is still written.
                    /// </summary>
                    public bool ShouldSerializeRoadStreetPostOffice()
                    {
                        if (string.IsNullOrEmpty(RoadStreetPostOffice))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// These address strings have no ShouldSerialize rule, so under default
                    /// settings a null value is written as a JSON null instead of being omitted.
                    /// </summary>
                    public string AreaLocality { get; set; }
                    public string TownCityDistrict { get; set; }
                    public string StateCode { get; set; }
                    /// <summary>
                    /// PinCode is Int64 here but int in ScheduleIEIVDtlsJson and Int32 in
                    /// AddressDetailWithZipCodeJson; with no omission rule it is written as 0 when
                    /// never assigned.
                    /// </summary>
                    public Int64 PinCode { get; set; }
                    
                    /// <summary>
                    /// The four amounts below are plain Int64 values with no omission rule, so each
                    /// is always emitted; nothing relates AmountAppliedObj or BalanceAccumulated to
                    /// the receipts and grants.
                    /// </summary>
                    public Int64 TotRcptVoluntaryContr { get; set; }
                    
                    public Int64 GovtGrants { get; set; }
                    
                    public Int64 AmountAppliedObj { get; set; }
                    
                    public Int64 BalanceAccumulated{ get; set; }
                }
            }
            #endregion

            #region Schedule IE-IV-ImmovablePrprtyAgnstGrantReceivdGrantComCmpltdNotObjctvs
            /// <summary>
            /// List wrapper; ScheduleIEIVDtls has no NullValueHandling attribute, so a null list is
            /// written as null and an empty list as [].
            /// </summary>
            public class ScheduleIE_IVJson
            {
                public List<ScheduleIEIVDtlsJson> ScheduleIEIVDtls { get; set; }
                /// <summary>
                /// Row shape that repeats the address fields of the IE-III row, with
                /// PremisesBuildingName and RoadStreetPostOffice made optional.
                /// </summary>
                public class ScheduleIEIVDtlsJson
                {
                    public string ObjectiveOfInstitution { get; set; }
                    public string FlatDoorBlockNumber { get; set; }
                    public string PremisesBuildingName { get; set; }
                    /// <summary>
                    /// Returns true only for a non-empty value: PremisesBuildingName = null or ""
                    /// drops the key, while "A" keeps it.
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
                    /// Same rule as PremisesBuildingName: the key disappears for null or "", and is
                    /// written otherwise.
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
                    /// Declared as int and always written, so an absent code shows as 0 rather than
                    /// being left out.
                    /// </summary>
                    public int PinCode { get; set; }
                    /// <summary>
                    /// Amounts are stored as assigned; BalanceAccumulated is not derived from
                    /// GrossAnnualReceipts minus AmountAppliedObj here.
                    /// </summary>
                    public Int64 GrossAnnualReceipts { get; set; }
                    public Int64 AmountAppliedObj { get; set; }
                    public Int64 BalanceAccumulated { get; set; }
                }
            }
            #endregion

            #region Schedule HP
            /// <summary>
            /// Holds a list of property rows plus two totals; neither total is summed from the
            /// rows, and both are always serialized.
            /// </summary>
            public class ScheduleHPJson
            {
                /// <summary>
                /// No NullValueHandling attribute, so a null list is written as null rather than
                /// omitted.
                /// </summary>
                public List<PropertyDetailsJson> PropertyDetails { get; set; }

                public Int64 PassThroghIncome { get; set; }

                public Int64 TotalIncomeChargeableUnHP { get; set; }

                /// <summary>
                /// One property row; its nested types describe the address, co-owners, tenants and
                /// rent figures that become child objects or arrays of the row.
                /// </summary>
                public class PropertyDetailsJson
                {
                    /// <summary>
                    /// Plain Int32 with no omission rule; nothing here keeps it unique or in
                    /// sequence across rows.
                    /// </summary>
                    public Int32 HPSNo { get; set; }

                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    
                    public string PropertyOwner { get; set; }

                    /// <summary>
                    /// Free string with no allowed values enforced, and not tied to whether
                    /// CoOwners is null or filled.
                    /// </summary>
                    public string PropCoOwnedFlg { get; set; }

                    public Double AssessePercentShareProp { get; set; }
                    /// <summary>
                    /// Omits the share when it is exactly zero. The Double comparison treats 0.0
                    /// and -0.0 alike, so both drop the key, while 0.01 or 100.0 is written.
                    /// </summary>
                    public bool ShouldSerializeAssessePercentShareProp()
                    {
                        if (AssessePercentShareProp != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// A null CoOwners list is left out of the JSON, but an empty list is still
                    /// written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    
                    /// <summary>
                    /// Free string; nothing links its value to whether TenantDetails or Rentdetails
                    /// are filled.
                    /// </summary>
                    public string ifLetOut { get; set; }

                    /// <summary>
                    /// Same null rule as CoOwners: null omits the key, an empty list serializes as
                    /// [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    
                    /// <summary>
                    /// No attribute here, so a null Rentdetails is written as a JSON null.
                    /// </summary>
                    public RentdetailsJson Rentdetails { get; set; }


                    /// <summary>
                    /// Carries both PinCode and ZipCode, each dropped when zero or empty, so a
                    /// caller can fill one and have the other vanish from output.
                    /// </summary>
                    public class AddressDetailWithZipCodeJson
                    {
                        
                        public string AddrDetail { get; set; }

                        public string CityOrTownOrDistrict { get; set; } 

                        public string StateCode { get; set; }
                        
                        public string CountryCode { get; set; } 

                        public Int32 PinCode { get; set; }
                        /// <summary>
                        /// PinCode 0, the default for an unassigned Int32, is left out; any
                        /// non-zero value, including a negative one, is written.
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
                        /// Null or "" omits ZipCode; nothing stops both PinCode and ZipCode from
                        /// being written together.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode))
                                return false;
                            else
                                return true;
                        }
                    }

                    /// <summary>
                    /// One co-owner entry inside the CoOwners array.
                    /// </summary>
                    public class CoOwnersJson
                    {
                        
                        public Int32 CoOwnersSNo { get; set; }
                        
                        public string NameCoOwner { get; set; }

                        
                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// PAN_CoOwner and Aadhaar_CoOwner each vanish when null or empty, so an
                        /// entry can carry either, both or neither; nothing here requires at least
                        /// one.
                        /// </summary>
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

                        public Double PercentShareProperty { get; set; }
                        /// <summary>
                        /// A zero share is omitted. Shares across co-owners and
                        /// AssessePercentShareProp are not checked to add up, e.g. 60 and 60 are
                        /// both written.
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
                    /// One tenant entry; its three identifier strings follow the same null-or-empty
                    /// omission rule, each independently.
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        
                        public Int32 TenantSNo { get; set; }
                        
                        public string NameofTenant { get; set; }

                        
                        public string PANofTenant { get; set; }
                        /// <summary>
                        /// Omits PANofTenant for null or "", keeping whitespace-only values.
                        /// </summary>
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
                        /// <summary>
                        /// Like the other identifiers, an empty PANTANofTenant is left out of the
                        /// output.
                        /// </summary>
                        public bool ShouldSerializePANTANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANTANofTenant))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// Rent figures stored exactly as assigned; none is derived from the others
                    /// here, so BalanceALV, ThirtyPercentOfBalance, TotalDeduct and IncomeOfHP keep
                    /// whatever the caller set, even if they disagree with the inputs.
                    /// </summary>
                    public class RentdetailsJson
                    {
                        
                        public Int64 AnnualLetableValue { get; set; }
                        
                        public Int64 RentNotRealized { get; set; }
                        
                        public Int64 LocalTaxes { get; set; }
                        
                        public Int64 TotalUnrealizedAndTax { get; set; }

                        
                        public Int64 BalanceALV { get; set; }

                        
                        public Int64 ThirtyPercentOfBalance { get; set; }

                        
                        public Int64 IntOnBorwCap { get; set; }

                        
                        public Int64 TotalDeduct { get; set; }

                        
                        public Int64 ArrearsUnrealizedRentRcvd { get; set; }
                        /// <summary>
                        /// The only optional number in this block: 0 drops the key, while every
                        /// other field here is written even when 0.
                        /// </summary>
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                        {
                            if (ArrearsUnrealizedRentRcvd != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Always written, so an unassigned value still appears as 0.
                        /// </summary>
                        public Int64 IncomeOfHP { get; set; }
                    }
                }
            }
            #endregion

            #region Schedule CG

            public partial class ScheduleCGJson
            {
                /// <summary>
                /// ShortTermCapGain, LongTermCapGain and CurrYrLosses carry no NullValueHandling
                /// attribute, so when null they are written as JSON null, unlike DeducClaimInfo,
                /// which is dropped.
                /// </summary>
                public ShortTermCapGainJson ShortTermCapGain { get; set; }

                public LongTermCapGainJson LongTermCapGain { get; set; }
                
                /// <summary>
                /// Totals are not summed from ShortTermCapGain or LongTermCapGain; they hold the
                /// assigned values.
                /// </summary>
                public Int64 SumOfCGIncm { get; set; }

                
                public Int64 IncmFromVDATrnsf { get; set; }

                
                public Int64 IncChargeableHeadCapGain { get; set; }

                /// <summary>
                /// Omitted from the JSON when null; an object with empty lists is still written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }

                
                public CurrYrLossesJson CurrYrLosses { get; set; }

                /// <summary>
                /// Groups the short-term sections; each section property is a single object except
                /// EquityMFonSTT, which is a list of entries.
                /// </summary>
                public class ShortTermCapGainJson
                {
                    /// <summary>
                    /// Dropped when null, while the other section objects here are written as null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }

                    
                    public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }

                    
                    public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }

                    
                    public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }

                    
                    /// <summary>
                    /// The JSON key is NRISecur115AD, while its shape comes from
                    /// EquityOrUnitSec94TypeNewJson declared below.
                    /// </summary>
                    public EquityOrUnitSec94TypeNewJson NRISecur115AD { get; set; }

                    
                    public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }

                    
                    /// <summary>
                    /// Free string; its value is not tied to whether UnutilizedCg is null, which
                    /// alone controls that key.
                    /// </summary>
                    public string UnutilizedStcgFlag { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }

                    public Int64 AmtDeemedStcg { get; set; }
                    
                   
                    public Int64 TotalAmtDeemedStcg { get; set; }

                    
                    public Int64 PassThrIncNatureSTCG { get; set; }

                   
                    public Int64 PassThrIncNatureSTCG15Per { get; set; }

                    
                    public Int64 PassThrIncNatureSTCG30Per { get; set; }

                    
                    public Int64 PassThrIncNatureSTCGAppRate { get; set; }

                    /// <summary>
                    /// Null omits the key; the two DTAA totals below are always written regardless.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }
                    
                    public Int64 TotalAmtNotTaxUsDTAAStcg { get; set; }

                    
                    public Int64 TotalAmtTaxUsDTAAStcg { get; set; }

                    
                    /// <summary>
                    /// Stored as assigned, not summed from the section objects above.
                    /// </summary>
                    public Int64 TotalSTCG { get; set; }

                    /// <summary>
                    /// Shares the consideration and deduction fields of OtherassetJson, with
                    /// depreciation and exemption members added; FullConsideration is held
                    /// separately and not summed from the four consideration fields.
                    /// </summary>
                    public class SaleOnOtherAssetsJson
                    {
                        public Int64 FullValueConsdRecvUnqshr { get; set; }

                        public Int64 FairMrktValueUnqshr { get; set; }
                        
                        public Int64 FullValueConsdSec50CA { get; set; }
                        
                        public Int64 FullValueConsdOthUnqshr { get; set; }
                        public Int64 FullConsideration { get; set; }
                        
                        /// <summary>
                        /// DeductSec48Json is not declared inside this class, so C# resolves it
                        /// through the enclosing types, and it is a different type from the
                        /// DeductSec48Json nested in OtherAsset111AApplicableJson and
                        /// OtherassetJson.
                        /// </summary>
                        public DeductSec48Json DeductSec48 { get; set; }

                        public Int64 BalanceCG { get; set; }
                        
                        public Int64 LossSec94of7Or94of8 { get; set; }
                        
                        public Int64 DeemedSTCGDeprAsset { get; set; }

                        
                        /// <summary>
                        /// No attribute, so a null exemption object is written as JSON null here.
                        /// </summary>
                        public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }
                        
                        public Int64 CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Two amounts, both always serialized, 0 when unassigned.
                    /// </summary>
                    public class NRITransacSec48DtlJson
                    {
                        public Int64 NRItaxSTTPaid { get; set; }
                        
                        public Int64 NRItaxSTTNotPaid { get; set; }

                    }
                    
                    /// <summary>
                    /// Declares its own DeductSec48Json, so the DeductSec48 property on the next
                    /// line binds to that nested type, since C# name lookup takes a member type of
                    /// the class before any same-named type further out.
                    /// </summary>
                    public class OtherAsset111AApplicableJson
                    {
                        public Int64 FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        /// <summary>
                        /// Being a separate type, its instances cannot be assigned to a DeductSec48
                        /// property typed with another DeductSec48Json, even though the members
                        /// match.
                        /// </summary>
                        public class DeductSec48Json
                        {

                            public Int64 AquisitCost { get; set; }
                            public Int64 ImproveCost { get; set; }
                            public Int64 ExpOnTrans { get; set; }
                            public Int64 TotalDedn { get; set; }
                        }
                        public Int64 BalanceCG { get; set; }

                        public Int64 LossSec94of7Or94of8 { get; set; }

                        /// <summary>
                        /// BalCG and BalanceCG are independent fields; neither is computed from the
                        /// other or from LossSec94of7Or94of8.
                        /// </summary>
                        public Int64 BalCG { get; set; }
                    }
                    /// <summary>
                    /// Like OtherAsset111AApplicableJson, its DeductSec48 property binds to the
                    /// DeductSec48Json nested inside it.
                    /// </summary>
                    public class OtherassetJson
                    {
                        public Int64 FullValueConsdRecvUnqshr { get; set; }

                        public Int64 FairMrktValueUnqshr { get; set; }
                        
                        public Int64 FullValueConsdSec50CA { get; set; }
                        
                        public Int64 FullValueConsdOthUnqshr { get; set; }
                        public Int64 FullConsideration { get; set; }
                        
                        public DeductSec48Json DeductSec48 { get; set; }

                        public Int64 BalanceCG { get; set; }
                        
                        public Int64 LossSec94of7Or94of8 { get; set; }

                        /// <summary>
                        /// Separate from BalanceCG; both keys are always written.
                        /// </summary>
                        public Int64 BalSCG { get; set; }
                        public class DeductSec48Json
                        {

                            public Int64 AquisitCost { get; set; }
                            public Int64 ImproveCost { get; set; }
                            public Int64 ExpOnTrans { get; set; }
                            public Int64 TotalDedn { get; set; }
                        }
                    }

                    /// <summary>
                    /// One list entry; EquityMFonSTTDtls is dropped when null, while MFSectionCode
                    /// is always written, as null if unset.
                    /// </summary>
                    public class EquityMFonSTTJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                        
                        public string MFSectionCode { get; set; }
                    }

                    /// <summary>
                    /// Slump-sale figures stored as given; CapgainonAssets is not computed from
                    /// FullConsideration and NetWorthOfDivision here.
                    /// </summary>
                    public class SlumpSaleInStcgJson
                    {
                        public Int64 FMV11UAEii { get; set; }

                        public Int64 FMV11UAEiii { get; set; }

                        public Int64 FullConsideration { get; set; }

                        public Int64 NetWorthOfDivision { get; set; }

                        public Int64 CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// Shape used by NRISecur115AD; unlike SaleOnOtherAssetsJson it has no
                    /// exemption member.
                    /// </summary>
                    public class EquityOrUnitSec94TypeNewJson
                    {
                        public Int64 FullValueConsdRecvUnqshr { get; set; }

                        public Int64 FairMrktValueUnqshr { get; set; }
                        
                        public Int64 FullValueConsdSec50CA { get; set; }
                        
                        public Int64 FullValueConsdOthUnqshr { get; set; }
                        public Int64 FullConsideration { get; set; }

                        public DeductSec48Json DeductSec48 { get; set; }

                        public Int64 BalanceCG { get; set; }

                        public Int64 LossSec94of7Or94of8 { get; set; }
                        
                        public Int64 CapgainonAssets { get; set; }
                    }
                }

                /// <summary>
                /// Long-term counterpart of ShortTermCapGainJson; section objects without an
                /// attribute are written as null when unset.
                /// </summary>
                public class LongTermCapGainJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    /// <summary>
                    /// Wraps the land and building rows in a single object, giving the JSON a
                    /// nested array under SaleofLandBuildDtls.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        /// <summary>
                        /// No attribute, so a null list is written as null inside the wrapper.
                        /// </summary>
                        public List<SaleofLandBuildLtcgTypeJson> SaleofLandBuildDtls { get; set; }
                        /// <summary>
                        /// One land or building sale row.
                        /// </summary>
                        public class SaleofLandBuildLtcgTypeJson
                        {

                            public string DateofPurchase { get; set; }
                            /// <summary>
                            /// Dates are plain strings with no format check, and an empty or null
                            /// date is left out rather than written as "".
                            /// </summary>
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
                            
                            public Int64 FullConsideration { get; set; }
                            
                            public Int64 PropertyValuation { get; set; }
                            
                            public Int64 FullConsideration50C { get; set; }
                            
                            /// <summary>
                            /// AquisitCost and AquisitCostIndex are independent inputs; the indexed
                            /// figure is not computed from the plain cost here.
                            /// </summary>
                            public Int64 AquisitCost { get; set; }
                            
                            public Int64 AquisitCostIndex { get; set; }
                            
                            public Int64 ImproveCost { get; set; }
                            /// <summary>
                            /// Dropped when null; ImproveCost above is a separate total and is not
                            /// summed from these entries.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public CostOfImprovementsJson CostOfImprovements { get; set; }

                            
                            public Int64 ExpOnTrans { get; set; }
                            
                            public Int64 TotalDedn { get; set; }
                            
                            public Int64 Balance { get; set; }
                            
                            public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }
                            
                            public Int64 CapgainonAssets { get; set; }
                            /// <summary>
                            /// Omitted when null, so rows without this object produce no key for
                            /// it.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                            public class CostOfImprovementsJson
                            {
                                /// <summary>
                                /// Null list omitted; an empty CostOfImprovementsJson is still
                                /// written as an object without this key.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                                public class CostOfImprovementsDtlsJson
                                {
                                    /// <summary>
                                    /// Plain Int32 entry number; nothing enforces ordering or
                                    /// uniqueness.
                                    /// </summary>
                                    public Int32 slno { get; set; }

                                    
                                    public Int64 ImproveCost { get; set; }

                                    
                                    /// <summary>
                                    /// Stored as a string with no date parsing or format rule.
                                    /// </summary>
                                    public string ImproveDate { get; set; }

                                    
                                    public Int64 CostOfImpIndex { get; set; }
                                }
                            }
                        }
                    }
                    /// <summary>
                    /// These section objects have no NullValueHandling attribute, so each appears
                    /// as JSON null when unset.
                    /// </summary>
                    public SlumpSaleInLtcgJson SlumpSaleInLtcg { get; set; }

                    public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }

                    public Proviso112ApplicableJson Proviso112Applicable { get; set; }

                    /// <summary>
                    /// Single-amount wrapper, serialized as a nested object holding
                    /// SaleOfEquityShareUs112AAmt rather than as a bare number.
                    /// </summary>
                    public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }

                    public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                    
                    public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                  
                    public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofAssetNAJson SaleofAssetNA { get; set; }

                    
                    /// <summary>
                    /// Free string independent of the UnutilizedCg object, which is dropped when
                    /// null.
                    /// </summary>
                    public string UnutilizedLtcgFlag { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }

                    public Int64 AmtDeemedLtcg { get; set; }
                    
                   
                    public Int64 TotalAmtDeemedLtcg { get; set; }

                    
                    public Int64 PassThrIncNatureLTCG { get; set; }

                    public Int64 PassThrIncNatureLTCGUs112A { get; set; }

                    
                    public Int64 PassThrIncNatureLTCG10Per { get; set; }

                    
                    public Int64 PassThrIncNatureLTCG20Per { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }
                    
                    public Int64 TotalAmtNotTaxUsDTAALtcg { get; set; }

                    
                    public Int64 TotalAmtTaxUsDTAALtcg { get; set; }

                    
                    /// <summary>
                    /// Stored as assigned, not derived from the section objects above.
                    /// </summary>
                    public Int64 TotalLTCG { get; set; }

                    /// <summary>
                    /// Single-amount wrapper, written as an object holding
                    /// NRISaleOfEquityShareUs112AAmt.
                    /// </summary>
                    public class NRISaleOfEquityShareUs112AJson
                    {
                        
                        public Int64 NRISaleOfEquityShareUs112AAmt { get; set; }

                    }
                    /// <summary>
                    /// List wrapper where each row carries its own SectionCode string, not checked
                    /// against any set of values.
                    /// </summary>
                    public class NRIOnSec112and115Json
                    {
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }
                        public class NRIOnSec112and115DtlsJson
                        {
                            public string SectionCode { get; set; }
                            public Int64 FullValueConsdRecvUnqshr { get; set; }
                            public Int64 FairMrktValueUnqshr { get; set; }
                            public Int64 FullValueConsdSec50CA { get; set; }
                            public Int64 FullValueConsdOthUnqshr { get; set; }
                            public Int64 FullConsideration { get; set; }
                            /// <summary>
                            /// DeductSec48Json here has no nested declaration in this class, so it
                            /// resolves through the enclosing types.
                            /// </summary>
                            public DeductSec48Json DeductSec48 { get; set; }
                            public Int64 BalanceCG { get; set; }
                        }

                    }
                    public class NRIProvisoSec48Json
                    {
                        
                        public Int64 BalanceCG { get; set; }

                    }
                    /// <summary>
                    /// Holds one section code and one detail object, not a list, so only a single
                    /// entry can be represented.
                    /// </summary>
                    public class Proviso112ApplicableJson
                    {
                        
                        public string Proviso112SectionCode { get; set; }
                        
                        public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }
                        public class Proviso112ApplicabledtlsJson
                        {
                            public Int64 FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public Int64 BalanceCG { get; set; }
                        }

                    }
                    /// <summary>
                    /// Consideration, deduction object and balance, all written; BalanceCG is not
                    /// computed from the other two.
                    /// </summary>
                    public class SaleofBondsDebntrJson
                    {
                        public Int64 FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public Int64 BalanceCG { get; set; }

                    }
                    public class SaleOfEquityShareUs112AJson
                    {
                        
                        public Int64 SaleOfEquityShareUs112AAmt { get; set; }

                    }
                    /// <summary>
                    /// Adds SlumpBalance and DeductionUnderSec54 to the short-term slump-sale
                    /// fields; all are stored as given.
                    /// </summary>
                    public class SlumpSaleInLtcgJson
                    {
                        public Int64 FMV11UAEii { get; set; }

                        public Int64 FMV11UAEiii { get; set; }

                        public Int64 FullConsideration { get; set; }

                        public Int64 NetWorthOfDivision { get; set; }

                        public Int64 SlumpBalance { get; set; }

                        public Int64 DeductionUnderSec54 { get; set; }

                        public Int64 CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// Unlike SaleOnOtherAssetsJson, a null ExemptionOrDednUs54 here is dropped
                    /// from the output.
                    /// </summary>
                    public class SaleofAssetNAJson
                    {
                        public Int64 FullValueConsdRecvUnqshr { get; set; }

                        public Int64 FairMrktValueUnqshr { get; set; }
                        
                        public Int64 FullValueConsdSec50CA { get; set; }
                        
                        public Int64 FullValueConsdOthUnqshr { get; set; }
                        public Int64 FullConsideration { get; set; }
                        
                        public DeductSec48Json DeductSec48 { get; set; }

                        public Int64 BalanceCG { get; set; }
                        
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }
                        
                        public Int64 CapgainonAssets { get; set; }
                    }
                }

                /// <summary>
                /// Four claim lists plus a total, with TotDeductClaim stored as assigned rather
                /// than summed from the lists.
                /// </summary>
                public class DeducClaimInfoJson
                {
                    /// <summary>
                    /// None of these lists has a NullValueHandling attribute, so each writes null
                    /// when unset.
                    /// </summary>
                    public List<DeducClaimDtls54DJson> DeducClaimDtlsUs54D { get; set; }
                    public List<DeducClaimDtls54ECn115FJson> DeducClaimDtlsUs54EC { get; set; }
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54G { get; set; }
                    /// <summary>
                    /// The 54G and 54GA lists share DeducClaimDtls54GJson, so both produce the same
                    /// row shape.
                    /// </summary>
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54GA { get; set; }

                    
                    public Int64 TotDeductClaim { get; set; }
                    /// <summary>
                    /// Claim row whose dates are plain strings with no format check and no omission
                    /// rule.
                    /// </summary>
                    public class DeducClaimDtls54DJson
                    {
                       
                        public string DateofAcquisition { get; set; }

                        
                        public Int64 CostofNewLandBuilding { get; set; }

                        
                        public string DateofPurchase { get; set; }

                        
                        public Int64 AmtDeposited { get; set; }

                        
                        public Int64 AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Claim row for the 54EC list; AmtDeducted is not derived from AmtInvested
                    /// here.
                    /// </summary>
                    public class DeducClaimDtls54ECn115FJson
                    {
                        
                        public string DateofTransfer { get; set; }

                        
                        public Int64 AmtInvested { get; set; }

                        
                        public string DateofInvestment { get; set; }

                        
                        public Int64 AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Row shape used by both DeducClaimDtlsUs54G and DeducClaimDtlsUs54GA.
                    /// </summary>
                    public class DeducClaimDtls54GJson
                    {
                        
                        public string DateofTransfer { get; set; }

                        
                        public Int64 CostofNewAsset { get; set; }

                        
                        public string DateofPurchase { get; set; }

                        
                        public Int64 AmtDeposited { get; set; }

                        
                        public Int64 AmtDeducted { get; set; }
                    }
                }
                
                public partial class CurrYrLossesJson
                {
                    
                    /// <summary>
                    /// The three loss objects carry no attribute, so each is written as JSON null
                    /// when unset.
                    /// </summary>
                    public InLossSetOffJson InLossSetOff { get; set; }

                     public InStcg15PerJson InStcg15Per { get; set; }
                    
                    public InStcg30PerJson InStcg30Per { get; set; }

                }
            }
            #endregion
        }





    }
}
