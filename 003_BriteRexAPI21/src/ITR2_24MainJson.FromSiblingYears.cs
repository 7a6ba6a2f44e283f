// Nested classes that ITR2_24MainJson's own classes use but only sibling years declare; each is
// copied from the nearest year of the same return that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR2_24MainJson
    {
        partial class ITRJson
        {
            // Taken from ITR2_25MainJson (ITR2_25MainJson.2.cs), the nearest year that declares it.
            public class ScheduleHPJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJson> PropertyDetails { get; set; }
                /// <summary>
                /// PassThroghIncome and TotalIncomeChargeableUnHP are always written, 0 included,
                /// even when PropertyDetails is null and left out.
                /// </summary>
                public long PassThroghIncome { get; set; }
                public long TotalIncomeChargeableUnHP { get; set; }

                /// <summary>
                /// Every PropertyDetailsJson entry always writes HPSNo, PropertyOwner,
                /// PropCoOwnedFlg, AsseseeShareProperty and ifLetOut. The null-ignored members are
                /// the address, PropertyOwnerOther, the co-owner and tenant lists, and Rentdetails.
                /// </summary>
                public class PropertyDetailsJson
                {
                    public int HPSNo { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    public string PropertyOwner { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string PropertyOwnerOther { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// AsseseeShareProperty has no zero check, so 0 is written, unlike a co-owner's
                    /// PercentShareProperty.
                    /// </summary>
                    public double AsseseeShareProperty { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    public class CoOwnersJson
                    {
                        public int CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// PAN_CoOwner and Aadhaar_CoOwner are each left out when null or empty, so
                        /// a co-owner can be written with neither one.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            if (string.IsNullOrEmpty(PAN_CoOwner)) return false; else return true;
                        }
                        public string Aadhaar_CoOwner { get; set; }
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            if (string.IsNullOrEmpty(Aadhaar_CoOwner)) return false; else return true;
                        }
                        public double PercentShareProperty { get; set; }
                        /// <summary>
                        /// PercentShareProperty is a double compared exactly with 0. Only a true
                        /// zero is left out; a tiny value such as 0.0001 is still written.
                        /// </summary>
                        public bool ShouldSerializePercentShareProperty()
                        {
                            // A co-owner with a 0 share is written without the
                            // PercentShareProperty key at all, not with a value of 0.
                            if (PercentShareProperty == 0) return false; else return true;
                        }
                    }
                    public string ifLetOut { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RentdetailsJson Rentdetails { get; set; }
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        /// <summary>
                        /// PANofTenant, AadhaarofTenant and PANTANofTenant are each dropped when
                        /// null or empty. NameofTenant and TenantSNo are always written.
                        /// </summary>
                        public bool ShouldSerializePANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANofTenant)) return false; else return true;
                        }
                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            if (string.IsNullOrEmpty(AadhaarofTenant)) return false; else return true;
                        }
                        public string PANTANofTenant { get; set; }
                        public bool ShouldSerializePANTANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANTANofTenant)) return false; else return true;
                        }
                    }
                    public class RentdetailsJson
                    {
                        public long AnnualLetableValue { get; set; }
                        public long RentNotRealized { get; set; }
                        /// <summary>
                        /// RentNotRealized, LocalTaxes, IntOnBorwCap and ArrearsUnrealizedRentRcvd
                        /// are left out when they are 0. The other long fields in RentdetailsJson
                        /// are always written, zero included.
                        /// </summary>
                        public bool ShouldSerializeRentNotRealized()
                        {
                            if (RentNotRealized != 0) return true; else return false;
                        }
                        public long LocalTaxes { get; set; }
                        public bool ShouldSerializeLocalTaxes()
                        {
                            if (LocalTaxes != 0) return true; else return false;
                        }
                        public long TotalUnrealizedAndTax { get; set; }
                        public long BalanceALV { get; set; }
                        public long AnnualOfPropOwned { get; set; }
                        public long ThirtyPercentOfBalance { get; set; }
                        public long IntOnBorwCap { get; set; }
                        /// <summary>
                        /// IntOnBorwCap is left out when it is 0, while Section24B is left out only
                        /// when it is null. A Section24B object can therefore appear even when this
                        /// key is absent.
                        /// </summary>
                        public bool ShouldSerializeIntOnBorwCap()
                        {
                            if (IntOnBorwCap != 0) return true; else return false;
                        }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Section24BJSon Section24B { get; set; }
                        public long TotalDeduct { get; set; }
                        public long ArrearsUnrealizedRentRcvd { get; set; }
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                        {
                            if (ArrearsUnrealizedRentRcvd != 0) return true; else return false;
                        }
                        public long IncomeOfHP { get; set; }
                    }
                }
            }
            // Taken from ITR2_25MainJson (ITR2_25MainJson.2.cs), the nearest year that declares it.
            /// <summary>
            /// Section24BJSon is declared at ITRJson level rather than inside ScheduleHPJson.
            /// RentdetailsJson.Section24B refers to this type.
            /// </summary>
            public class Section24BJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Section24BDtlsJson> Section24BDtls { get; set; }
                public long TotalInterestUs24B { get; set; }

                public class Section24BDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    /// <summary>
                    /// DateofLoan is a string and is dropped when null or empty. The other loan
                    /// fields are always written.
                    /// </summary>
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan)) return false; else return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long InterestUs24B { get; set; }
                }
            }
            partial class ScheduleSJson
            {
                // Taken from ITR2_25MainJson (ITR2_25MainJson.2.cs), the nearest year that declares it.
                public class AllwncExemptUs10Json
                {
                    /// <summary>
                    /// A null list is dropped, while an empty list is written as []. Each detail
                    /// entry omits SalOthNatOfInc when it is null or empty.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }

                    public class AllwncExemptUs10DtlsJson
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// SalOthNatOfInc is left out when it is null or empty. SalNatureDesc and
                        /// SalOthAmount are always written.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(SalOthNatOfInc)) return false; else return true;
                        }
                        public long SalOthAmount { get; set; }
                    }
                }
                partial class SalariesJson
                {
                    // Taken from ITR2_25MainJson (ITR2_25MainJson.2.cs), the nearest year that declares it.
                    public class NatureOfPerquisitesJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// This is the same omission rule as in NatureOfSalaryJson. Each parent
                            /// has its own OthersIncDtlsJson type, so a change to one copy does not
                            /// carry over to the others.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true;
                            }
                            public long OthAmount { get; set; }
                        }
                    }
                    // Taken from ITR2_25MainJson (ITR2_25MainJson.2.cs), the nearest year that declares it.
                    public class NatureOfProfitInLieuOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// This is the third copy of the same rule. Keep the three nested
                            /// OthersIncDtlsJson types in step when editing.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true;
                            }
                            public long OthAmount { get; set; }
                        }
                    }
                    // Taken from ITR2_25MainJson (ITR2_25MainJson.2.cs), the nearest year that declares it.
                    public class NatureOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// An empty or null OthNatOfInc is left out of the JSON rather than
                            /// written as "". NatureDesc and OthAmount have no such check and are
                            /// always written, even when null or zero.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true;
                            }
                            public long OthAmount { get; set; }
                        }
                    }
                }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR2_24MainJson
    {
        partial class ITRJson
        {
            partial class ScheduleCGFor23Json
            {
                // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                /// <summary>
                /// The short-term block is omitted entirely when null. Its totals are not
                /// recomputed here; whatever the caller set is written as is.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermCapGainFor23Json ShortTermCapGainFor23 { get; set; }
                // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermCapGain23Json LongTermCapGain23 { get; set; }
                // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                /// <summary>
                /// The totals in this class are plain stored values with no link to the child
                /// blocks. A caller that changes a child must update them itself.
                /// </summary>
                public long SumOfCGIncm { get; set; }
                // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                public long IncmFromVDATrnsf { get; set; }
                // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                public long TotScheduleCGFor23 { get; set; }
                // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }
                // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrYrLossesJson CurrYrLosses { get; set; }
                // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }
                // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                public class ShortTermCapGainFor23Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    public class SaleofLandBuildJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                        public class SaleofLandBuildDtlsJson
                        {
                            public string DateofPurchase { get; set; }
                            /// <summary>
                            /// The date is kept as a string and written verbatim. Its format is not
                            /// checked here, and null or "" leaves the key out.
                            /// </summary>
                            public bool ShouldSerializeDateofPurchase()
                            {
                                if (!(String.IsNullOrEmpty(DateofPurchase)))
                                    return true;
                                else
                                    return false;
                            }
                            public string DateofSale { get; set; }
                            public bool ShouldSerializeDateofSale()
                            {

                                if (!(String.IsNullOrEmpty(DateofSale)))
                                    return true;
                                else
                                    return false;
                            }
                            public long FullConsideration { get; set; }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public string ImproveDate { get; set; }
                            /// <summary>
                            /// Null or "" leaves the key out, even when ImproveCost is nonzero.
                            /// </summary>
                            public bool ShouldSerializeImproveDate()
                            {

                                if (!(String.IsNullOrEmpty(ImproveDate)))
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
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }
                    public class EquityMFonSTTJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                        public string MFSectionCode { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }
                    public class NRITransacSec48DtlJson
                    {
                        public long NRItaxSTTPaid { get; set; }

                        public long NRItaxSTTNotPaid { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec94TypeJson NRISecur115AD { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec94TypeJson SaleOnOtherAssets { get; set; }
                    /// <summary>
                    /// This is always written, including as null when unset, unless serializer
                    /// settings say otherwise. UnutilizedCg beside it is dropped when null.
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
                    public long TotalSTCG { get; set; }
                }
                partial class LongTermCapGain23Json
                {
                    // Taken from ITR2U_24MainJson (ITR2U_24MainJson.2.cs), the same year's other return, which declares it.
                    public partial class SaleofLandBuildJson
                    {
                        public partial class SaleofLandBuildDtlsJson
                        {
                            public partial class CostOfImprovementsJson
                            {
                                public class CostOfImprovementsDtlsJson
                                {
                                    public int slno { get; set; }
                                    /// <summary>
                                    /// ImproveCost and CostOfImpIndex are whole amounts held as
                                    /// Int64; ImproveDate is a string and is passed through
                                    /// unchanged.
                                    /// </summary>
                                    public Int64 ImproveCost { get; set; }
                                    public string ImproveDate { get; set; }
                                    public Int64 CostOfImpIndex { get; set; }
                                }
                            }
                        }
                    }
                    // Taken from ITR2U_24MainJson (ITR2U_24MainJson.2.cs), the same year's other return, which declares it.
                    public class EquityOrUnitSec54TypeDebn112Json
                    {
                        public Int64 FullConsideration { get; set; }

                        /// <summary>
                        /// This DeductSec48 has no NullValueHandling attribute, so an unset value
                        /// is written as "DeductSec48": null, unlike the same property in the other
                        /// equity types.
                        /// </summary>
                        public ITR2U_24MainJson.ITRJson.DeductSec48Json DeductSec48 { get; set; }//s48  
                        public Int64 BalanceCG { get; set; }
                        public Int64 DeductionUs54F { get; set; }

                        public Int64 CapgainonAssets { get; set; }
                    }
                    // Taken from ITR2U_24MainJson (ITR2U_24MainJson.2.cs), the same year's other return, which declares it.
                    public class Proviso112ApplicableJson
                    {
                        public string Proviso112SectionCode { get; set; }
                        /// <summary>
                        /// Reuses the EquityOrUnitSec54TypeDebn112Json shape, whose DeductSec48 is
                        /// written even when null.
                        /// </summary>
                        public ITR2U_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeDebn112Json Proviso112Applicabledtls { get; set; }
                    }
                    // Taken from ITR2U_24MainJson (ITR2U_24MainJson.2.cs), the same year's other return, which declares it.
                    public class EquityShareUs112AJson
                    {
                        public Int64 BalanceCG { get; set; }
                        public Int64 DeductionUs54F { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                    }
                    // Taken from ITR2U_24MainJson (ITR2U_24MainJson.2.cs), the same year's other return, which declares it.
                    public class NRIProvisoSec48Json
                    {
                        public Int64 LTCGWithoutBenefit { get; set; }
                        public Int64 DeductionUs54F { get; set; }
                        public Int64 BalanceCG { get; set; }
                    }
                    // Taken from ITR2U_24MainJson (ITR2U_24MainJson.2.cs), the same year's other return, which declares it.
                    public class NRIOnSec112and115Json
                    {
                        /// <summary>
                        /// The list is dropped when null; assign null rather than an empty list to
                        /// keep the key out of the JSON.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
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
                            /// DeductSec48 is omitted when null, while the Int64 amounts around it
                            /// are always written, even as 0.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ITR2U_24MainJson.ITRJson.DeductSec48Json DeductSec48 { get; set; }
                            public Int64 BalanceCG { get; set; }
                            public Int64 DeductionUs54F { get; set; }
                            public Int64 CapgainonAssets { get; set; }
                        }

                    }
                    // Taken from ITR2U_24MainJson (ITR2U_24MainJson.2.cs), the same year's other return, which declares it.
                    public class NRISaleofForeignAssetJson
                    {
                        /// <summary>
                        /// The specified-asset and other-asset amounts come in three-field groups:
                        /// sale, deduction under 115, and balance.
                        /// </summary>
                        public Int64 SaleonSpecAsset { get; set; }
                        public Int64 DednSpecAssetus115 { get; set; }
                        public Int64 BalonSpeciAsset { get; set; }
                        public Int64 SaleOtherSpecAsset { get; set; }
                        public Int64 DednOtherSpecAssetus115 { get; set; }
                        public Int64 BalOtherthanSpecAsset { get; set; }
                    }
                    // Taken from ITR2U_24MainJson (ITR2U_24MainJson.2.cs), the same year's other return, which declares it.
                    public class EquityOrUnitSec54TypeJson
                    {
                        /// <summary>
                        /// The four consideration components sit beside FullConsideration; all are
                        /// always written, so fields that do not apply go out as 0.
                        /// </summary>
                        public Int64 FullValueConsdRecvUnqshr { get; set; }
                        public Int64 FairMrktValueUnqshr { get; set; }
                        public Int64 FullValueConsdSec50CA { get; set; }
                        public Int64 FullValueConsdOthUnqshr { get; set; }
                        public Int64 FullConsideration { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITR2U_24MainJson.ITRJson.DeductSec48Json DeductSec48 { get; set; }
                        public Int64 BalanceCG { get; set; }
                        public Int64 DeductionUs54F { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                    }
                }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR2_24MainJson
    {
        partial class ITRJson
        {
            partial class ScheduleCGFor23Json
            {
                partial class LongTermCapGain23Json
                {
                    // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec54TypeDebn112Json SaleofBondsDebntr { get; set; }
                    // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Proviso112ApplicableJson> Proviso112Applicable { get; set; }
                    // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                    // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                    // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                    // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }
                    // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRISaleofForeignAssetJson NRISaleofForeignAsset { get; set; }
                    // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec54TypeJson SaleofAssetNA { get; set; }
                    // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                    /// <summary>
                    /// This is always written, including as null when unset, unless serializer
                    /// settings say otherwise. UnutilizedCg beside it is dropped when null.
                    /// </summary>
                    public string UnutilizedLtcgFlag { get; set; }
                    // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgPrvYrLtcgJson UnutilizedCg { get; set; }
                    // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                    public long AmtDeemedLtcg { get; set; }
                    // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                    public long TotalAmtDeemedLtcg { get; set; }
                    // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                    public long PassThrIncNatureLTCG { get; set; }
                    // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                    public long PassThrIncNatureLTCGUs112A { get; set; }
                    // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                    public long PassThrIncNatureLTCG10Per { get; set; }
                    // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                    public long PassThrIncNatureLTCG20Per { get; set; }
                    // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRITaxUsDTAALtcgTypeJson NRICgDTAA { get; set; }
                    // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                    public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                    // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                    public long TotalAmtTaxUsDTAALtcg { get; set; }
                    // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                    public long TotalLTCG { get; set; }
                    partial class SaleofLandBuildJson
                    {
                        partial class SaleofLandBuildDtlsJson
                        {
                            // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                            public long FullConsideration { get; set; }
                            // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                            public string DateofPurchase { get; set; }
                            // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                            public string DateofSale { get; set; }
                            // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                            public long PropertyValuation { get; set; }
                            // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                            public long FullConsideration50C { get; set; }
                            // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                            public long AquisitCost { get; set; }
                            // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                            public long AquisitCostIndex { get; set; }
                            // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                            public long ImproveCost { get; set; }
                            // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public CostOfImprovementsJson CostOfImprovements { get; set; }
                            // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                            public long ExpOnTrans { get; set; }
                            // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                            public long TotalDedn { get; set; }
                            // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                            public long Balance { get; set; }
                            // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ExemptionOrDednUs54SaleLandTypeJson ExemptionOrDednUs54 { get; set; }
                            // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                            public long LTCGonImmvblPrprty { get; set; }
                            // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DeductSec48Json DeductSec48 { get; set; }
                            // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                    }
                }
            }
            partial class ScheduleSJson
            {
                partial class SalariesJson
                {
                    partial class SalarysJson
                    {
                        // Taken from ITR2_25MainJson (ITR2_25MainJson.2.cs), the nearest year that declares it.
                        /// <summary>
                        /// A null list is left out, but an empty list is still written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }
                        // Taken from ITR2_25MainJson (ITR2_25MainJson.2.cs), the nearest year that declares it.
                        public long IncomeNotifiedOther89A { get; set; }
                    }
                }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR2_24MainJson
    {
        partial class ITRJson
        {
            partial class ScheduleCGFor23Json
            {
                partial class LongTermCapGain23Json
                {
                    partial class UnutilizedCgPrvYrLtcgJson
                    {
                        // Taken from ITR2U_24MainJson (ITR2U_24MainJson.2.cs), the same year's other return, which declares it.
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
                    }
                    partial class SaleofLandBuildJson
                    {
                        // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                        partial class SaleofLandBuildDtlsJson
                        {
                            partial class CostOfImprovementsJson
                            {
                                // Taken from ITR2_23MainJson (ITR2_23MainJson.cs), the nearest year that declares it.
                                /// <summary>
                                /// There is no Ignore attribute here, so a null list is emitted
                                /// according to the serializer's global NullValueHandling, not
                                /// dropped as the parent property is.
                                /// </summary>
                                public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                            }
                        }
                    }
                }
            }
        }
    }
}
