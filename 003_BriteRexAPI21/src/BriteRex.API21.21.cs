/*
 * Plain data classes describe nested sections of a return for JSON output with Newtonsoft.Json.
 * These sections are two income schedules, a house-property schedule with co-owners, tenants, rent
 * and loan interest, and a capital-gains schedule split into short-term and long-term parts. The
 * classes only hold values: no totals are computed, no values are validated and no fields are
 * cross-checked. Callers fill the properties first and then serialize. Output is shaped in two
 * ways while Json.NET writes: ShouldSerialize methods drop empty strings or zero numbers, and
 * NullValueHandling.Ignore drops null objects or lists. Properties without either mechanism are
 * always written, including 0 and null.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;
using System.Xml.Serialization;

namespace BriteRex.API21
{
    public partial class ITR7U_25MainJson
    {
        public partial class ITR7Json
        {
            /// <summary>
            /// The schedule holds only its entry list. That list has no null handling, so under
            /// default Json.NET settings a null list is written as null and an empty list is
            /// written as [].
            /// </summary>
            public class ScheduleIE_IIIJson
            {
                public List<ScheduleIEIIIDtlsJson> ScheduleIEIIIDtls { get; set; }
                /// <summary>
                /// In each entry, only the building name and road/post office are optional in the
                /// output. Every other property is written even when null or 0. For example, an
                /// unset GovtGrants appears as "GovtGrants": 0.
                /// </summary>
                public class ScheduleIEIIIDtlsJson
                {
                    public string ObjectiveOfInstitution { get; set; }
                    public string FlatDoorBlockNumber { get; set; }
                    public string PremisesBuildingName { get; set; }
                    /// <summary>
                    /// Json.NET pairs this method with PremisesBuildingName by the name pattern
                    /// "ShouldSerialize" plus the property name, and calls it while writing. A null
                    /// or "" value drops the key, but a value of " " is still written. If only the
                    /// property is renamed, the pairing is lost and the key is always written.
                    /// </summary>
                    public bool ShouldSerializePremisesBuildingName()
                    {
                        if (String.IsNullOrEmpty(PremisesBuildingName))
                            return false;
                        else
                            return true;
                    }
                    public string RoadStreetPostOffice { get; set; }
                    /// <summary>
                    /// This uses the same rule as the building name: a null or "" value omits
                    /// RoadStreetPostOffice, and any other text is written unchanged.
                    /// </summary>
                    public bool ShouldSerializeRoadStreetPostOffice()
                    {
                        if (String.IsNullOrEmpty(RoadStreetPostOffice))
                            return false;
                        else
                            return true;
                    }
                    public string AreaLocality { get; set; }
                    public string TownCityDistrict { get; set; }
                    public string StateCode { get; set; }
                    /// <summary>
                    /// PinCode has no ShouldSerialize method here, so an unset value is written as
                    /// "PinCode": 0. The house-property address below drops a zero pin code
                    /// instead.
                    /// </summary>
                    public long PinCode { get; set; }
                    /// <summary>
                    /// These four amounts are stored exactly as assigned. Nothing here derives
                    /// BalanceAccumulated from the receipts, grants or applied amount, so keeping
                    /// them consistent is up to the caller.
                    /// </summary>
                    public long TotRcptVoluntaryContr { get; set; }
                    public long GovtGrants { get; set; }
                    public long AmountAppliedObj { get; set; }
                    public long BalanceAccumulated { get; set; }


                }
            }
            /// <summary>
            /// SumGrossAnnualReceipts sits beside the entry list but is not computed from it. Two
            /// entries with receipts of 100 and 250 and a sum left at 0 are written exactly that
            /// way.
            /// </summary>
            public class ScheduleIE_IVJson
            {
                public List<ScheduleIEIVDtlsJson> ScheduleIEIVDtls { get; set; }
                public long SumGrossAnnualReceipts { get; set; }
                public class ScheduleIEIVDtlsJson
                {
                    public string ObjectiveOfInstitution { get; set; }
                    public string FlatDoorBlockNumber { get; set; }
                    public string PremisesBuildingName { get; set; }
                    /// <summary>
                    /// The IE-IV entries repeat the IE-III rule: a null or "" building name or
                    /// road/post office is left out of the output.
                    /// </summary>
                    public bool ShouldSerializePremisesBuildingName()
                    {
                        if (String.IsNullOrEmpty(PremisesBuildingName))
                            return false;
                        else
                            return true;
                    }
                    public string RoadStreetPostOffice { get; set; }
                    public bool ShouldSerializeRoadStreetPostOffice()
                    {
                        if (String.IsNullOrEmpty(RoadStreetPostOffice))
                            return false;
                        else
                            return true;
                    }
                    public string AreaLocality { get; set; }
                    public string TownCityDistrict { get; set; }
                    public string StateCode { get; set; }
                    /// <summary>
                    /// PinCode is an int here, while the IE-III entry uses long. The two entry
                    /// classes therefore cannot share code that assigns this property as a long
                    /// without a cast.
                    /// </summary>
                    public int PinCode { get; set; }
                    public long GrossAnnualReceipts { get; set; }
                    public long AmountAppliedObj { get; set; }
                    public long BalanceAccumulated { get; set; }
                }
            }
            /// <summary>
            /// The house-property schedule carries a list of properties plus two schedule-level
            /// amounts. Those amounts are stored, not summed from the list.
            /// </summary>
            public class ScheduleHPJson
            {
                public List<PropertyDetailsJson> PropertyDetails { get; set; }
                /// <summary>
                /// HPSNo is a plain int that is never assigned automatically. Each entry keeps
                /// whatever number the caller sets, including 0 or duplicates.
                /// </summary>
                public class PropertyDetailsJson
                {
                    public int HPSNo { get; set; }
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    /// <summary>
                    /// The address can carry a pin code, a zip code or both. Each one is omitted
                    /// when empty, so a filled address normally writes only the one that was set.
                    /// </summary>
                    public class AddressDetailWithZipCodeJson
                    {
                        public string AddrDetail { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public int PinCode { get; set; }
                        /// <summary>
                        /// Only a nonzero pin code is written. For example, 0 is dropped, 560001 is
                        /// kept, and a negative value would also be kept because the test is only
                        /// "not equal to 0".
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
                        /// ZipCode is a string, so it is dropped when null or "" rather than when
                        /// zero.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (String.IsNullOrEmpty(ZipCode))
                                return false;
                            else
                                return true;
                        }
                    }
                    public string PropertyOwner { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    public double AssessePercentShareProp { get; set; }
                    /// <summary>
                    /// The share is written only when nonzero. 0 and -0.0 both compare equal to 0
                    /// and are dropped, 50.5 is written, and NaN compares unequal to 0 and so
                    /// passes the test.
                    /// </summary>
                    public bool ShouldSerializeAssessePercentShareProp()
                    {
                        if (AssessePercentShareProp != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// A null co-owner list is omitted entirely. An empty list is not null, so it
                    /// is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    /// <summary>
                    /// PAN_CoOwner and Aadhaar_CoOwner are each dropped separately when empty, so
                    /// one co-owner entry may carry one, both or neither identifier.
                    /// </summary>
                    public class CoOwnersJson
                    {
                        public int CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            if (String.IsNullOrEmpty(PAN_CoOwner))
                                return false;
                            else
                                return true;
                        }
                        public string Aadhaar_CoOwner { get; set; }
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            if (String.IsNullOrEmpty(Aadhaar_CoOwner))
                                return false;
                            else
                                return true;
                        }
                        public double PercentShareProperty { get; set; }
                        /// <summary>
                        /// The co-owner share follows the same zero test as the assessee's share: 0
                        /// is omitted and 25.0 is written.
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
                    /// ifLetOut is a string with no output rule, so null is written as null.
                    /// TenantDetails is not tied to it by any code here: the tenant list is dropped
                    /// only when the list itself is null.
                    /// </summary>
                    public string ifLetOut { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    /// <summary>
                    /// The three tenant identifiers are tested independently. A tenant with only
                    /// PANTANofTenant set writes only that identifier, along with the serial number
                    /// and name.
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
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
                        public bool ShouldSerializePANTANofTenant()
                        {
                            if (String.IsNullOrEmpty(PANTANofTenant))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// Rentdetails has no null handling, so a property without rent figures is
                    /// written with "Rentdetails": null.
                    /// </summary>
                    public RentdetailsJson Rentdetails { get; set; }
                    /// <summary>
                    /// Each stage of the rent working is stored as assigned; none is calculated
                    /// from the others. For example, BalanceALV is not derived here from
                    /// AnnualLetableValue and TotalUnrealizedAndTax.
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
                        /// This refers to Section24BJSon, which is declared at the ITR7Json level
                        /// further down. It is omitted when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Section24BJSon Section24B { get; set; }
                        public long TotalDeduct { get; set; }
                        public long ArrearsUnrealizedRentRcvd { get; set; }
                        /// <summary>
                        /// Arrears are the only rent amount with a zero test: 0 is omitted, 1 is
                        /// written. Every other amount in this class is written even when 0.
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
                /// These schedule-level amounts are stored alongside PropertyDetails and are not
                /// summed from the per-property IncomeOfHP values.
                /// </summary>
                public long PassThroghIncome { get; set; }
                public long TotalIncomeChargeableUnHP { get; set; }
            }
            /// <summary>
            /// The loan-interest block holds an optional list of loans and a total.
            /// TotalInterestUs24B is stored as given and not added up from the InterestUs24B values
            /// in the list.
            /// </summary>
            public class Section24BJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Section24BDtlsJson> Section24BDtls { get; set; }
                public class Section24BDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    /// <summary>
                    /// DateofLoan is free text with no format check. An empty value drops the key,
                    /// and any non-empty text is written unchanged.
                    /// </summary>
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (String.IsNullOrEmpty(DateofLoan))
                            return false;
                        else
                            return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long InterestUs24B { get; set; }
                }
                public long TotalInterestUs24B { get; set; }
            }
            public partial class ScheduleCGJson
            {
                public ShortTermCapGainJson ShortTermCapGain { get; set; }
                /// <summary>
                /// The short-term part groups several kinds of sale, each as its own nested object,
                /// and adds flags, deemed-gain and pass-through amounts, and totals. None of the
                /// totals is computed from the parts.
                /// </summary>
                public class ShortTermCapGainJson
                {
                    /// <summary>
                    /// SaleofLandBuild is dropped when null. The other sale objects in this class,
                    /// such as SlumpSaleInStcg, have no such attribute and are written as null when
                    /// unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }
                    public class SlumpSaleInStcgJson
                    {
                        public long FMV11UAEii { get; set; }
                        public long FMV11UAEiii { get; set; }
                        public long FullConsideration { get; set; }
                        public long NetWorthOfDivision { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }
                    public class EquityMFonSTTJson
                    {
                        /// <summary>
                        /// Both properties use the same type, but only the _BE variant is dropped
                        /// when null. A null EquityMFonSTTDtls is still written as null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls_BE { get; set; }
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                        public string MFSectionCode { get; set; }
                        public long TotalCapGainonassets { get; set; }
                    }
                    public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }
                    public class NRITransacSec48DtlJson
                    {
                        public long NRItaxSTTPaid { get; set; }
                        public long NRItaxSTTPaidTransferBE { get; set; }
                        public long NRItaxSTTPaidTransferAE { get; set; }
                        public long NRItaxSTTNotPaid { get; set; }
                    }
                    public EquityOrUnitSec94TypeNewJson NRISecur115AD { get; set; }
                    /// <summary>
                    /// This type is used by NRISecur115AD. FullConsideration is stored next to its
                    /// component consideration values, not computed from them, and likewise
                    /// CapgainonAssets is not derived from BalanceCG.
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
                    public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }
                    /// <summary>
                    /// This class starts with the same fields as EquityOrUnitSec94TypeNewJson and
                    /// adds DeemedSTCGDeprAsset and ExemptionOrDednUs54. It is a separate class, so
                    /// an instance of one cannot be assigned to the other.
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
                    /// The flag is a plain string with no check against UnutilizedCg. UnutilizedCg
                    /// is dropped whenever it is null, whatever the flag holds.
                    /// </summary>
                    public string UnutilizedStcgFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }
                    public long AmtDeemedStcg { get; set; }
                    public long TotalAmtDeemedStcg { get; set; }
                    public long PassThrIncNatureSTCG { get; set; }
                    public long PassThrIncNatureSTCG15Per { get; set; }
                    public long PassThrIncNatureSTCG20Per { get; set; }
                    public long PassThrIncNatureSTCG30Per { get; set; }
                    public long PassThrIncNatureSTCGAppRate { get; set; }
                    /// <summary>
                    /// The DTAA details are omitted when null, while the two DTAA totals after them
                    /// are always written, including as 0.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                    public long TotalAmtTaxUsDTAAStcg { get; set; }
                    public long TotalSTCG { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }
                    /// <summary>
                    /// The long-term class below declares its own class with this same name. C#
                    /// treats the two as distinct types, so values must be copied field by field
                    /// between them.
                    /// </summary>
                    public class CapitalLossBuyBackSharesJson
                    {
                        public long TotalCapitalLossBuyBackShares { get; set; }
                        public List<CapitalLossBuyBackSharesDtlsJson> CapitalLossBuyBackSharesDtls { get; set; }
                    }
                    public class CapitalLossBuyBackSharesDtlsJson
                    {
                        /// <summary>
                        /// Rate is stored as text, not as a number, so it is written as a JSON
                        /// string.
                        /// </summary>
                        public string Rate { get; set; }
                        public long Amount { get; set; }
                    }
                    /// <summary>
                    /// Both this class and OtherassetJson declare their own nested DeductSec48Json.
                    /// C# name lookup finds the nearest nested type first, so each DeductSec48
                    /// property uses its own class's version.
                    /// </summary>
                    public class OtherAsset111AApplicableJson
                    {
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long BalCG { get; set; }
                        /// <summary>
                        /// TotalDedn is stored next to the three cost figures and is not computed
                        /// from them.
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
                        /// <summary>
                        /// This nested class has the same members as the one in
                        /// OtherAsset111AApplicableJson, but it is a separate type.
                        /// </summary>
                        public class DeductSec48Json
                        {
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                        }
                    }
                }
                /// <summary>
                /// This property refers to the long-term class declared right below it. Like
                /// ShortTermCapGain, it has no null handling and is written as null when unset.
                /// </summary>
                public LongTermCapGainJson LongTermCapGain { get; set; }
                public partial class LongTermCapGainJson
                {
                    /// <summary>
                    /// SaleofLandBuild here resolves to the SaleofLandBuildJson nested directly
                    /// below, inside LongTermCapGainJson. It is omitted when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    public partial class SaleofLandBuildJson
                    {
                        /// <summary>
                        /// The three totals are stored independently of the detail list and of each
                        /// other. For example, TotalLTCGImmblPrprty is not computed here as the sum
                        /// of the BE and AE figures.
                        /// </summary>
                        public long TotalLTCGImmblPrprty { get; set; }
                        public long TotalLTCGImmblPrprtyBE { get; set; }
                        public long TotalLTCGImmblPrprtyAE { get; set; }
                        public List<SaleofLandBuildLtcgTypeJson> SaleofLandBuildDtls { get; set; }
                        public partial class SaleofLandBuildLtcgTypeJson
                        {
                            /// <summary>
                            /// The purchase and sale dates are unparsed strings. Each is dropped
                            /// when null or "", so a sale line may be written with neither date.
                            /// </summary>
                            public string DateofPurchase { get; set; }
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
                            /// <summary>
                            /// FullConsideration50C is held beside FullConsideration and
                            /// PropertyValuation. No code here chooses between them or compares
                            /// them.
                            /// </summary>
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            public long AquisitCostIndex { get; set; }
                            /// <summary>
                            /// The improvement-cost object and the transfer details further down
                            /// are each omitted when null. ExemptionOrDednUs54 has no such
                            /// attribute and is written as null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public CostOfImprovementsJson CostOfImprovements { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                            public long Balance { get; set; }
                            public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }
                            public long CapgainonAssets { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                    }
                    public SlumpSaleInLtcgDtlsJson SlumpSaleInLtcgDtls { get; set; }
                    public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }
                    public Proviso112ApplicableJson Proviso112Applicable { get; set; }
                    public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                    public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                    public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                    public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }
                    /// <summary>
                    /// This object sits beside the SaleofAssetNA property declared below.
                    /// SaleofAssetNADtls is written as null when unset, whereas SaleofAssetNA is
                    /// omitted when null.
                    /// </summary>
                    public SaleofAssetNADtlsJson SaleofAssetNADtls { get; set; }
                    public class SaleofAssetNADtlsJson
                    {
                        public SaleofAssetNA_BEJson SaleofAssetNA_BE { get; set; }
                        public SaleofAssetNAJson SaleofAssetNA { get; set; }
                        public long TotalCapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// This class's exemption property uses ExemptionOrDednUs54JSon, the class
                    /// nested further down in LongTermCapGainJson. That name differs in letter case
                    /// from ExemptionOrDednUs54Json, and C# treats the two as different types.
                    /// </summary>
                    public class SaleofAssetNA_BEJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofAssetNAJson SaleofAssetNA { get; set; }
                    /// <summary>
                    /// The flag and UnutilizedCg are independent, just as in the short-term part:
                    /// UnutilizedCg is dropped whenever it is null.
                    /// </summary>
                    public string UnutilizedLtcgFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }
                    /// <summary>
                    /// The deemed-gain amounts and their totals are all stored separately. Nothing
                    /// here adds the BE and AE parts into either the single or the total amount.
                    /// </summary>
                    public long AmtDeemedLtcg { get; set; }
                    public long AmtDeemedLtcgTransferBE { get; set; }
                    public long AmtDeemedLtcgTransferAE { get; set; }
                    public long TotalAmtDeemedLtcg { get; set; }
                    public long TotalAmtDeemedLtcgTransferBE { get; set; }
                    public long TotalAmtDeemedLtcgTransferAE { get; set; }
                    public long PassThrIncNatureLTCG { get; set; }
                    public long PassThrIncNatureLTCGUs112A { get; set; }
                    public long PassThrIncNatureLTCGUs112A12_5Per { get; set; }
                    public long PassThrIncNatureLTCG10Per { get; set; }
                    public long PassThrIncNatureLTCG12_5Per { get; set; }
                    public long PassThrIncNatureLTCG20Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                    public long TotalAmtTaxUsDTAALtcg { get; set; }
                    public long TotalLTCG { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }
                    public class CapitalLossBuyBackSharesJson
                    {
                        public long TotalCapitalLossBuyBackShares { get; set; }
                        public List<CapitalLossBuyBackSharesDtlsJson> CapitalLossBuyBackSharesDtls { get; set; }
                    }
                    public class CapitalLossBuyBackSharesDtlsJson
                    {
                        public string Rate { get; set; }
                        public long Amount { get; set; }
                    }
                    /// <summary>
                    /// The detail list is dropped when null, while ExemptionGrandTotal is always
                    /// written and is not summed from the list. For example, entries of 100 and 200
                    /// with a grand total left at 0 are written as is.
                    /// </summary>
                    public class ExemptionOrDednUs54JSon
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
                /// <summary>
                /// These schedule totals are stored as assigned and are not computed from
                /// ShortTermCapGain, LongTermCapGain or IncmFromVDATrnsf.
                /// </summary>
                public long SumOfCGIncm { get; set; }
                public long IncmFromVDATrnsf { get; set; }
                public long IncChargeableHeadCapGain { get; set; }
                /// <summary>
                /// DeducClaimInfo is omitted when null. CurrYrLosses and AccruOrRecOfCG have no
                /// such attribute and are written as null when unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }
                public CurrYrLossesJson CurrYrLosses { get; set; }
                public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }
            }
        }
    }
}
