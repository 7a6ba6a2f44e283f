/*
 * Defines the nested data classes that Newtonsoft.Json turns into the house-property schedule, the
 * home-loan interest block and the short- and long-term capital-gain parts of the ITR7 JSON, and
 * reads them back. Nothing here computes or validates a figure: each class only carries values set
 * by its caller, and the serializer walks the object graph from ScheduleHPJson or ScheduleCGJson
 * down through the nested objects and lists. Output shape is controlled in two ways. JsonProperty
 * with NullValueHandling.Ignore drops a property whose value is null. ShouldSerialize<Name>
 * methods, which Json.NET finds by naming convention, drop zero numbers and null or empty strings.
 */
using System;
using System.Collections.Generic;
using System.Security.Cryptography;
using Newtonsoft.Json.Serialization;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
namespace BriteRex.API21
{
    public partial class ITR7_25MainJson
    {
        public partial class ITR7Json
        {
            /// <summary>
            /// Holds one entry per property in PropertyDetails, plus two schedule-level totals.
            /// With Json.NET's default contract resolver each property name becomes the JSON key,
            /// so renaming a property here changes the output.
            /// </summary>
            public class ScheduleHPJson
            {
                #region "property details"
                /// <summary>
                /// PropertyDetails has no NullValueHandling attribute, so a null list follows the
                /// serializer's settings, while an empty list is written as [].
                /// </summary>
                public List<PropertyDetailsJson> PropertyDetails { get; set; }
                /// <summary>
                /// Describes one property: its address, owner, co-ownership, tenants and rent
                /// figures.
                /// </summary>
                public class PropertyDetailsJson
                {
                    /// <summary>
                    /// HPSNo has no ShouldSerialize test, so 0 is still written.
                    /// </summary>
                    public int HPSNo { get; set; }
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    public string PropertyOwner { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// Percentage share held as a double; ShouldSerializeAssessePercentShareProp
                    /// below leaves it out when it is exactly zero.
                    /// </summary>
                    public double AssessePercentShareProp { get; set; }
                    /// <summary>
                    /// Json.NET calls this method by its name before writing
                    /// AssessePercentShareProp. 0 and -0.0 both compare equal to 0 and are omitted,
                    /// while 50 or 33.33 are written. NaN is not equal to 0, so it would be
                    /// written. Deserialization ignores this method.
                    /// </summary>
                    public bool ShouldSerializeAssessePercentShareProp()
                    {
                        if (AssessePercentShareProp != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// CoOwners is dropped only when null; an empty list is not null and is written
                    /// as []. Nothing here ties the list to PropCoOwnedFlg.
                    /// </summary>
                    [JsonProperty(NullValueHandling = (NullValueHandling.Ignore))]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    /// <summary>
                    /// The key is written as ifLetOut, with a lower-case first letter, exactly as
                    /// the property is named.
                    /// </summary>
                    public string ifLetOut { get; set; }
                    /// <summary>
                    /// Same rule as CoOwners: a null list drops the key, and an empty list still
                    /// appears.
                    /// </summary>
                    [JsonProperty(NullValueHandling = (NullValueHandling.Ignore))]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    /// <summary>
                    /// This property has no attribute, so a null Rentdetails follows serializer
                    /// settings rather than always being dropped.
                    /// </summary>
                    public RentdetailsJson Rentdetails { get; set; }

                    /// <summary>
                    /// The address carries both PinCode and ZipCode, and each has its own
                    /// ShouldSerialize test. Either, both or neither may appear in the output,
                    /// depending on which values are set.
                    /// </summary>
                    public class AddressDetailWithZipCodeJson
                    {
                        public string AddrDetail { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// PinCode is an int, so leading zeros cannot be kept, and an unset value
                        /// is 0.
                        /// </summary>
                        public int PinCode { get; set; }
                        /// <summary>
                        /// Returns false for 0, so an address with no pin code omits the key
                        /// instead of writing 0. Any other value, including a negative one, is
                        /// written.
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
                        /// Writes ZipCode only when it is neither null nor empty; a string of
                        /// spaces passes this test and is written.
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
                    /// One co-owner row. The two identity strings and the share are each omitted
                    /// when blank or zero, so a row may serialize with only CoOwnersSNo and
                    /// NameCoOwner.
                    /// </summary>
                    public class CoOwnersJson
                    {
                        public int CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// PAN_CoOwner is skipped when null or empty; any other text, including
                        /// whitespace, is written unchanged.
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
                        /// Same blank test, applied to Aadhaar_CoOwner independently of the PAN
                        /// test, so a row may carry either identifier, both or neither.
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
                        /// Uses the same zero test as AssessePercentShareProp. A share of exactly 0
                        /// drops the key, while 0.5 is written.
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
                    /// One tenant row. The three identifier strings are independently optional, and
                    /// each is written only when non-empty.
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        /// <summary>
                        /// PANofTenant is dropped when null or empty.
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
                        /// AadhaarofTenant is dropped when null or empty, regardless of whether the
                        /// PAN fields are present.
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
                        /// PANTANofTenant follows the same blank test as the other two identifiers.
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
                    /// Holds the rent and deduction figures as whole-number longs. Nothing in this
                    /// class derives one field from another, so the filling code must set totals
                    /// such as TotalUnrealizedAndTax, BalanceALV, TotalDeduct and IncomeOfHP
                    /// itself. Only ArrearsUnrealizedRentRcvd has a zero test.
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
                        /// The Section24BJSon type is the sibling class declared after
                        /// ScheduleHPJson inside ITR7Json, reached through the enclosing scope. A
                        /// null value drops the key.
                        /// </summary>
                        [JsonProperty(NullValueHandling = (NullValueHandling.Ignore))]
                        public Section24BJSon Section24B { get; set; }
                        public long TotalDeduct { get; set; }
                        public long ArrearsUnrealizedRentRcvd { get; set; }
                        /// <summary>
                        /// The arrears amount is left out when 0; any non-zero value, positive or
                        /// negative, is written.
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



                #endregion
                /// <summary>
                /// These schedule-level totals sit beside the PropertyDetails list rather than
                /// inside any entry, and nothing here sums them from the entries.
                /// </summary>
                public long PassThroghIncome { get; set; }
                public long TotalIncomeChargeableUnHP { get; set; }

            }
            /// <summary>
            /// Home-loan interest block: a list of loan rows and their total. TotalInterestUs24B is
            /// stored, not computed from InterestUs24B across the rows, so the two agree only if
            /// the caller keeps them in step.
            /// </summary>
            public class Section24BJSon
            {

                /// <summary>
                /// A null list drops Section24BDtls, while TotalInterestUs24B is still written.
                /// </summary>
                [JsonProperty(NullValueHandling = (NullValueHandling.Ignore))]
                public List<Section24BDtlsJson> Section24BDtls { get; set; }
                public class Section24BDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }


                    /// <summary>
                    /// DateofLoan is a string, so no date format is enforced here; the caller's
                    /// text is written as-is.
                    /// </summary>
                    public string DateofLoan { get; set; }
                    /// <summary>
                    /// Omits DateofLoan when null or empty, so a loan without a date produces no
                    /// key rather than an empty value.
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
                //short-term
                public ShortTermCapGainJson ShortTermCapGain { get; set; }
                /// <summary>
                /// Neither ShortTermCapGain nor LongTermCapGain has NullValueHandling.Ignore,
                /// unlike DeducClaimInfo below, so a null section follows the serializer's null
                /// setting.
                /// </summary>
                public LongTermCapGainJson LongTermCapGain { get; set; }

                /// <summary>
                /// SumOfCGIncm, IncmFromVDATrnsf and IncChargeableHeadCapGain are stored values;
                /// nothing here adds them up from the short- and long-term sections.
                /// </summary>
                public long SumOfCGIncm { get; set; }

                public long IncmFromVDATrnsf { get; set; }
                public long IncChargeableHeadCapGain { get; set; }

                /// <summary>
                /// DeducClaimInfo is dropped from the output when null.
                /// </summary>
                [JsonProperty(NullValueHandling = (NullValueHandling.Ignore))]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }
                public CurrYrLossesJson CurrYrLosses { get; set; }

                public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }

                /// <summary>
                /// Groups each short-term source as its own object or list, followed by deemed,
                /// pass-through and treaty amounts and the stored TotalSTCG. The classes nested
                /// inside it are reachable here by simple name, and several of them repeat the same
                /// field set as separate types.
                /// </summary>
                public class ShortTermCapGainJson
                {
                    /// <summary>
                    /// SaleofLandBuild is the only source object here marked to be dropped when
                    /// null; the other source members below carry no such attribute.
                    /// </summary>
                    [JsonProperty(NullValueHandling = (NullValueHandling.Ignore))]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }

                    public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }

                    /// <summary>
                    /// EquityMFonSTT is a list, so several equity or fund rows can be sent, each
                    /// with its own MFSectionCode.
                    /// </summary>
                    public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }


                    public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }


                    /// <summary>
                    /// NRISecur115AD uses EquityOrUnitSec94TypeNewJson, declared further down in
                    /// this class. Its JSON key comes from the property name, not the type name.
                    /// </summary>
                    public EquityOrUnitSec94TypeNewJson NRISecur115AD { get; set; }

                    public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }



                    /// <summary>
                    /// UnutilizedStcgFlag has no blank test, so null or empty values follow
                    /// serializer settings. UnutilizedCg is dropped when null.
                    /// </summary>
                    public string UnutilizedStcgFlag { get; set; }
                    [JsonProperty(NullValueHandling = (NullValueHandling.Ignore))]
                    public UnutilizedCgJson UnutilizedCg { get; set; }

                    public long AmtDeemedStcg { get; set; }

                    public long TotalAmtDeemedStcg { get; set; }
                    /// <summary>
                    /// Pass-through amounts are split by rate into separate long fields, and none
                    /// of them has a zero test.
                    /// </summary>
                    public long PassThrIncNatureSTCG { get; set; }
                    public long PassThrIncNatureSTCG15Per { get; set; }
                    public long PassThrIncNatureSTCG20Per { get; set; }
                    public long PassThrIncNatureSTCG30Per { get; set; }
                    public long PassThrIncNatureSTCGAppRate { get; set; }

                    /// <summary>
                    /// NRICgDTAA is dropped when null, while the two treaty totals after it are
                    /// always present as numbers.
                    /// </summary>
                    [JsonProperty(NullValueHandling = (NullValueHandling.Ignore))]
                    public NRICgDTAAJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                    public long TotalAmtTaxUsDTAAStcg { get; set; }
                    /// <summary>
                    /// TotalSTCG is stored as given and is not summed from the sections above.
                    /// </summary>
                    public long TotalSTCG { get; set; }

                    /// <summary>
                    /// CapitalLossBuyBackShares is dropped when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = (NullValueHandling.Ignore))]
                    public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }
                    /// <summary>
                    /// A class with the same shape is declared again inside LongTermCapGainJson.
                    /// The two are distinct C# types, so an object built for one cannot be assigned
                    /// to the other's property.
                    /// </summary>
                    public class CapitalLossBuyBackSharesJson
                    {
                        public long TotalCapitalLossBuyBackShares { get; set; }
                        public List<CapitalLossBuyBackSharesDtlsJson> CapitalLossBuyBackSharesDtls { get; set; }
                    }
                    /// <summary>
                    /// Rate is kept as text and Amount as a long. Nothing checks that the amounts
                    /// add up to TotalCapitalLossBuyBackShares.
                    /// </summary>
                    public class CapitalLossBuyBackSharesDtlsJson
                    {
                        public string Rate { get; set; }
                        public long Amount { get; set; }
                    }
                    /// <summary>
                    /// Other-asset sale row: consideration inputs, a deduction block, and the
                    /// resulting stored balances, loss, deemed gain and exemption. The
                    /// DeductSec48Json named here is not either of the same-named classes nested in
                    /// OtherAsset111AApplicableJson or OtherassetJson, because those are in scope
                    /// only inside their own class.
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
                    /// Four STT-related amounts for a non-resident, each a long with no zero test.
                    /// </summary>
                    public class NRITransacSec48DtlJson
                    {
                        public long NRItaxSTTPaid { get; set; }
                        public long NRItaxSTTPaidTransferBE { get; set; }
                        public long NRItaxSTTPaidTransferAE { get; set; }
                        public long NRItaxSTTNotPaid { get; set; }
                    }
                    /// <summary>
                    /// Inside this class, DeductSec48Json resolves to the nested class declared
                    /// below, so its deduction block has exactly the four fields shown there.
                    /// </summary>
                    public class OtherAsset111AApplicableJson
                    {
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long BalCG { get; set; }
                        /// <summary>
                        /// Holds acquisition, improvement and transfer costs with a stored
                        /// TotalDedn; the total is not computed from the three parts here.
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
                    /// Has the same consideration fields as SaleOnOtherAssetsJson but ends with
                    /// BalSCG, and uses its own nested DeductSec48Json.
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
                        /// This is a distinct type from the same-named class inside
                        /// OtherAsset111AApplicableJson, even though the fields match.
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
                    /// EquityMFonSTTDtls_BE is dropped when null but EquityMFonSTTDtls is not, so a
                    /// row with no BE details serializes only the second details object.
                    /// </summary>
                    public class EquityMFonSTTJson
                    {
                        [JsonProperty(NullValueHandling = (NullValueHandling.Ignore))]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls_BE { get; set; }
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                        public string MFSectionCode { get; set; }
                        public long TotalCapGainonassets { get; set; }
                    }
                    /// <summary>
                    /// Slump-sale figures: two fair market values, the consideration, the net worth
                    /// of the division and a stored gain.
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
                    /// Shares the consideration and deduction fields of SaleOnOtherAssetsJson but
                    /// has no deemed-gain or exemption members.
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
                    /// Here SaleofLandBuildJson resolves to the class nested in LongTermCapGainJson
                    /// below. A null value drops the key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = (NullValueHandling.Ignore))]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    public SlumpSaleInLtcgDtlsJson SlumpSaleInLtcgDtls { get; set; }
                    public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }
                    public Proviso112ApplicableJson Proviso112Applicable { get; set; }
                    public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                    public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                    public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                    public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }

                    /// <summary>
                    /// SaleofAssetNADtls has no null attribute, while SaleofAssetNA is dropped when
                    /// null. SaleofAssetNADtlsJson also contains its own SaleofAssetNA object.
                    /// </summary>
                    public SaleofAssetNADtlsJson SaleofAssetNADtls { get; set; }
                    [JsonProperty(NullValueHandling = (NullValueHandling.Ignore))]
                    public SaleofAssetNAJson SaleofAssetNA { get; set; }

                    /// <summary>
                    /// UnutilizedLtcgFlag has no blank test, and UnutilizedCg is dropped when null,
                    /// mirroring the short-term section.
                    /// </summary>
                    public string UnutilizedLtcgFlag { get; set; }
                    [JsonProperty(NullValueHandling = (NullValueHandling.Ignore))]
                    public UnutilizedCgJson UnutilizedCg { get; set; }
                    public long AmtDeemedLtcg { get; set; }
                    /// <summary>
                    /// Deemed long-term amounts are carried as a base figure plus BE and AE splits,
                    /// and their totals likewise; nothing here checks that the splits add up.
                    /// </summary>
                    public long AmtDeemedLtcgTransferBE { get; set; }
                    public long AmtDeemedLtcgTransferAE { get; set; }
                    public long TotalAmtDeemedLtcg { get; set; }
                    public long TotalAmtDeemedLtcgTransferBE { get; set; }
                    public long TotalAmtDeemedLtcgTransferAE { get; set; }
                    public long PassThrIncNatureLTCG { get; set; }
                    public long PassThrIncNatureLTCGUs112A { get; set; }
                    /// <summary>
                    /// The underscore in 12_5Per stays in the JSON key, since the property name is
                    /// used unchanged.
                    /// </summary>
                    public long PassThrIncNatureLTCGUs112A12_5Per { get; set; }
                    public long PassThrIncNatureLTCG10Per { get; set; }
                    public long PassThrIncNatureLTCG12_5Per { get; set; }
                    public long PassThrIncNatureLTCG20Per { get; set; }

                    /// <summary>
                    /// NRICgDTAA is dropped when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = (NullValueHandling.Ignore))]
                    public NRICgDTAAJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                    public long TotalAmtTaxUsDTAALtcg { get; set; }
                    /// <summary>
                    /// TotalLTCG is stored as given and is not summed from the sections above.
                    /// </summary>
                    public long TotalLTCG { get; set; }
                    /// <summary>
                    /// CapitalLossBuyBackShares is dropped when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = (NullValueHandling.Ignore))]
                    public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }
                    /// <summary>
                    /// This is a separate type from the short-term class of the same name and
                    /// shape.
                    /// </summary>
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
                    /// Pairs a SaleofAssetNA_BE object with a SaleofAssetNA object plus a stored
                    /// total. Neither child has a null attribute here, so nulls follow serializer
                    /// settings.
                    /// </summary>
                    public class SaleofAssetNADtlsJson
                    {
                        public SaleofAssetNA_BEJson SaleofAssetNA_BE { get; set; }

                        public SaleofAssetNAJson SaleofAssetNA { get; set; }
                        public long TotalCapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// Uses ExemptionOrDednUs54JSon, the class declared right after it. C# names
                    /// are case-sensitive, so this is a different type from the
                    /// ExemptionOrDednUs54Json used by SaleofAssetNAJson and the land rows.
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
                    public class ExemptionOrDednUs54JSon
                    {
                        /// <summary>
                        /// A null detail list is dropped, leaving only ExemptionGrandTotal, which
                        /// is stored rather than summed from the rows.
                        /// </summary>
                        [JsonProperty(NullValueHandling = (NullValueHandling.Ignore))]
                        public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                        public long ExemptionGrandTotal { get; set; }
                        public class ExemptionOrDednUs54DtlsJson
                        {
                            /// <summary>
                            /// The section code is free text with no validation here.
                            /// </summary>
                            public string ExemptionSecCode { get; set; }
                            public long ExemptionAmount { get; set; }
                        }
                    }
                    /// <summary>
                    /// Land and building totals across all rows, with BE and AE splits, each stored
                    /// by the caller.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        public long TotalLTCGImmblPrprty { get; set; }
                        public long TotalLTCGImmblPrprtyBE { get; set; }
                        public long TotalLTCGImmblPrprtyAE { get; set; }

                        /// <summary>
                        /// SaleofLandBuildDtls has no null attribute, so a null list follows
                        /// serializer settings.
                        /// </summary>
                        public List<SaleofLandBuildLtcgTypeJson> SaleofLandBuildDtls { get; set; }
                        public class SaleofLandBuildLtcgTypeJson
                        {

                            public string DateofPurchase { get; set; }
                            /// <summary>
                            /// Purchase and sale dates are strings, and each is dropped from the
                            /// output when null or empty.
                            /// </summary>
                            public bool ShouldSerializeDateofPurchase()
                            {
                                if (String.IsNullOrEmpty(DateofPurchase))
                                    return false;
                                else
                                    return true;
                            }
                            public string DateofSale { get; set; }
                            /// <summary>
                            /// DateofSale is tested independently of DateofPurchase, so a row can
                            /// carry one date without the other.
                            /// </summary>
                            public bool ShouldSerializeDateofSale()
                            {
                                if (String.IsNullOrEmpty(DateofSale))
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// The consideration, valuation, cost and indexed-cost figures are
                            /// stored values; TotalDedn and Balance are not derived from them here.
                            /// </summary>
                            public long FullConsideration { get; set; }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            public long AquisitCostIndex { get; set; }
                            /// <summary>
                            /// CostOfImprovements is dropped when null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = (NullValueHandling.Ignore))]
                            public CostOfImprovementsJson CostOfImprovements { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                            public long Balance { get; set; }
                            public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }
                            public long CapgainonAssets { get; set; }
                            /// <summary>
                            /// TrnsfImmblPrprty is dropped when null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = (NullValueHandling.Ignore))]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                            /// <summary>
                            /// Improvement costs: an optional detail list plus stored plain and
                            /// indexed totals.
                            /// </summary>
                            public class CostOfImprovementsJson
                            {
                                [JsonProperty(NullValueHandling = (NullValueHandling.Ignore))]
                                public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                                public long TotalImprovecost { get; set; }
                                public long TotalindexImprovecost { get; set; }
                                public class CostOfImprovementsDtlsJson
                                {
                                    /// <summary>
                                    /// slno is an int with no zero test, so it is always written.
                                    /// </summary>
                                    public int slno { get; set; }

                                    public long ImproveCost { get; set; }

                                    /// <summary>
                                    /// Unlike DateofPurchase, ImproveDate has no blank test, so
                                    /// null or empty values follow serializer settings.
                                    /// </summary>
                                    public string ImproveDate { get; set; }
                                    public long CostOfImpIndex { get; set; }
                                }
                            }

                        }

                    }
                    /// <summary>
                    /// Has the same consideration fields as SaleofAssetNA_BEJson, but its exemption
                    /// uses ExemptionOrDednUs54Json and is dropped when null.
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
                        [JsonProperty(NullValueHandling = (NullValueHandling.Ignore))]
                        public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// A non-resident equity gain amount with separate BE and AE parts, all three
                    /// written even at 0.
                    /// </summary>
                    public class NRISaleOfEquityShareUs112AJson
                    {
                        public long NRISaleOfEquityShareUs112AAmt { get; set; }
                        public long CapgainonAssetsTransferBE { get; set; }
                        public long CapgainonAssetsTransferAE { get; set; }
                    }
                    public partial class NRIOnSec112and115Json
                    {
                        /// <summary>
                        /// The NRIOnSec112and115Dtls list is dropped when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = (NullValueHandling.Ignore))]
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }
                    }

                }


            }
        }
    }
}
