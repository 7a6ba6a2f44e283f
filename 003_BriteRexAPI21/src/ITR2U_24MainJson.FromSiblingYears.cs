// Nested classes that ITR2U_24MainJson's own classes use but only sibling years declare; each is
// copied from the nearest year of the same return that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR2U_24MainJson
    {
        partial class ITRJson
        {
            // Taken from ITR2U_25MainJson (ITR2U_25MainJson.2.cs), the nearest year that declares it.
            public class ScheduleHPJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJson> PropertyDetails { get; set; }
                public long PassThroghIncome { get; set; }
                public long TotalIncomeChargeableUnHP { get; set; }

                public class PropertyDetailsJson
                {
                    /// <summary>
                    /// HPSNo is an int with no check, so an unset number goes out as 0.
                    /// </summary>
                    public int HPSNo { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    public string PropertyOwner { get; set; }
                    /// <summary>
                    /// PropertyOwnerOther is left out only when null. An empty string is written as
                    /// "".
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string PropertyOwnerOther { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// Always written, even when 0. Unlike PercentShareProperty for a co-owner, no
                    /// check drops it.
                    /// </summary>
                    public Double AsseseeShareProperty { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    public string ifLetOut { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RentdetailsJson Rentdetails { get; set; }
                    public class CoOwnersJson
                    {
                        public int CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        public Boolean ShouldSerializePAN_CoOwner()
                        {
                            if (string.IsNullOrEmpty(PAN_CoOwner))
                                return false;
                            else
                                return true;
                        }
                        public string Aadhaar_CoOwner { get; set; }
                        public Boolean ShouldSerializeAadhaar_CoOwner()
                        {
                            if (string.IsNullOrEmpty(Aadhaar_CoOwner))
                                return false;
                            else
                                return true;
                        }
                        public double PercentShareProperty { get; set; }
                        /// <summary>
                        /// An exact comparison with 0. A share of 0.0 leaves the key out, and any
                        /// other value, however small, is written. For example, 0.0 is dropped and
                        /// 0.01 is sent.
                        /// </summary>
                        public Boolean ShouldSerializePercentShareProperty()
                        {
                            // A default-constructed co-owner therefore has no PercentShareProperty
                            // key at all, rather than a value of 0.
                            if (PercentShareProperty == 0)
                                return false;
                            else
                                return true;
                        }
                    }
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        /// <summary>
                        /// The three tenant identifiers are checked one by one. Any mix of them can
                        /// appear, including none, while TenantSNo and NameofTenant are always
                        /// written.
                        /// </summary>
                        public Boolean ShouldSerializePANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANofTenant))
                                return false;
                            else
                                return true;
                        }
                        public string AadhaarofTenant { get; set; }
                        public Boolean ShouldSerializeAadhaarofTenant()
                        {
                            if (string.IsNullOrEmpty(AadhaarofTenant))
                                return false;
                            else
                                return true;
                        }
                        public string PANTANofTenant { get; set; }
                        public Boolean ShouldSerializePANTANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANTANofTenant))
                                return false;
                            else
                                return true;
                        }

                    }
                    public class RentdetailsJson
                    {
                        public long AnnualLetableValue { get; set; }
                        public long RentNotRealized { get; set; }
                        /// <summary>
                        /// Unlike the other amounts in RentdetailsJson, RentNotRealized,
                        /// LocalTaxes, IntOnBorwCap and ArrearsUnrealizedRentRcvd are dropped when
                        /// 0. Totals such as TotalUnrealizedAndTax and BalanceALV are still written
                        /// as 0.
                        /// </summary>
                        public Boolean ShouldSerializeRentNotRealized()
                        {
                            // A zero here means the key is left out, so a reader of the JSON
                            // cannot tell an entered 0 from a value never set.
                            if (RentNotRealized == 0)
                                return false;
                            else
                                return true;
                        }
                        public long LocalTaxes { get; set; }
                        public Boolean ShouldSerializeLocalTaxes()
                        {
                            if (LocalTaxes == 0)
                                return false;
                            else
                                return true;
                        }
                        public long TotalUnrealizedAndTax { get; set; }
                        public long BalanceALV { get; set; }
                        public long AnnualOfPropOwned { get; set; }
                        public long ThirtyPercentOfBalance { get; set; }
                        public long IntOnBorwCap { get; set; }
                        /// <summary>
                        /// Zero interest leaves the key out, but Section24B, when not null, is
                        /// still written with its own TotalInterestUs24B, even when that is 0.
                        /// </summary>
                        public Boolean ShouldSerializeIntOnBorwCap()
                        {
                            if (IntOnBorwCap == 0)
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Section24BJSon is declared at the ITRJson level rather than inside
                        /// RentdetailsJson, so other schedules in ITRJson can use the same type.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Section24BJSon Section24B { get; set; }
                        public long TotalDeduct { get; set; }
                        public long ArrearsUnrealizedRentRcvd { get; set; }
                        public Boolean ShouldSerializeArrearsUnrealizedRentRcvd()
                        {
                            if (ArrearsUnrealizedRentRcvd == 0)
                                return false;
                            else
                                return true;
                        }
                        public long IncomeOfHP { get; set; }
                    }
                }
            }
            // Taken from ITR2_24MainJson (ITR2_24MainJson.cs), the nearest year that declares it.
            public partial class ScheduleSJson
            {
                /// <summary>
                /// When Salaries is null the key is left out while the totals are still written, so
                /// a schedule with totals and no employer rows is possible.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SalariesJson> Salaries { get; set; }

                /// <summary>
                /// The totals in this schedule are all long with no omission rule, so zero totals
                /// are written as 0 and any fractional amounts must be rounded before they are
                /// stored here.
                /// </summary>
                public long TotalGrossSalary { get; set; }

                public long AllwncExtentExemptUs10 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AllwncExemptUs10Json AllwncExemptUs10 { get; set; }

                public long Increliefus89A { get; set; }

                public long NetSalary { get; set; }

                public long DeductionUS16 { get; set; }

                public long DeductionUnderSection16ia { get; set; }

                public long EntertainmntalwncUs16ii { get; set; }

                public long ProfessionalTaxUs16iii { get; set; }

                public long TotIncUnderHeadSalaries { get; set; }

                public partial class SalariesJson
                {
                    public string NameOfEmployer { get; set; }

                    public string NatureOfEmployment { get; set; }

                    public string TANofEmployer { get; set; }

                    /// <summary>
                    /// A missing TAN drops the key, while NameOfEmployer and NatureOfEmployment are
                    /// always written.
                    /// </summary>
                    public bool ShouldSerializeTANofEmployer()
                    {
                        return !string.IsNullOrEmpty(TANofEmployer);
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailJson AddressDetail { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SalarysJson Salarys { get; set; }

                    public partial class SalarysJson
                    {
                        /// <summary>
                        /// GrossSalary is stored separately from its parts (Salary,
                        /// ValueOfPerquisites, ProfitsinLieuOfSalary); nothing here sums them, so
                        /// the caller must keep it consistent, for example 500000 + 20000 + 0 =
                        /// 520000.
                        /// </summary>
                        public long GrossSalary { get; set; }

                        public long Salary { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfSalaryJson NatureOfSalary { get; set; }

                        public long ValueOfPerquisites { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfPerquisitesJson NatureOfPerquisites { get; set; }

                        public long ProfitsinLieuOfSalary { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfProfitInLieuOfSalaryJson NatureOfProfitInLieuOfSalary { get; set; }

                        public long IncomeNotified89A { get; set; }
                    }
                }
            }
            // Taken from ITR2U_25MainJson (ITR2U_25MainJson.2.cs), the nearest year that declares it.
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
                    /// DateofLoan is dropped when empty. The loan amounts and names around it are
                    /// always written.
                    /// </summary>
                    public Boolean ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan))
                            return false;
                        else
                            return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long InterestUs24B { get; set; }

                }
            }
            partial class PartA_139_8AJson
            {
                // Taken from ITR2U_25MainJson (ITR2U_25MainJson.2.cs), the nearest year that declares it.
                public class Applicable_139_8AJson
                {
                    public string ITRForm { get; set; }
                    /// <summary>
                    /// ITRForm is dropped when empty, but AcknowledgementNo and OrigRetFiledDate
                    /// below are always written, even when null.
                    /// </summary>
                    public Boolean ShouldSerializeITRForm()
                    {
                        if (string.IsNullOrEmpty(ITRForm))
                            return false;
                        else
                            return true;
                    }
                    public string AcknowledgementNo { get; set; }
                    public string OrigRetFiledDate { get; set; }
                }
                // Taken from ITR2U_25MainJson (ITR2U_25MainJson.2.cs), the nearest year that declares it.
                public class RetrntoRedCarriedFLJson
                {
                    /// <summary>
                    /// UnabsorbedDepreciation is always written, even when null or empty, because
                    /// it has neither an attribute nor a ShouldSerialize method.
                    /// </summary>
                    public string UnabsorbedDepreciation { get; set; }
                    /// <summary>
                    /// When UDYear is null the key is left out. A non-null UDYear with a null list
                    /// still writes the list as null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UDYearJson UDYear { get; set; }
                    public class UDYearJson
                    {
                        public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
                        public class UnabsorbedDepreciationYearDtlsJson
                        {
                            public string UnabsorbedDepreciationYear { get; set; }
                            public string ReturnFiledEffectFlg { get; set; }
                            /// <summary>
                            /// A year entry with an empty flag is still written, but without this
                            /// key. Only the flag and ReturnType are dropped when empty.
                            /// </summary>
                            public Boolean ShouldSerializeReturnFiledEffectFlg()
                            {
                                if (string.IsNullOrEmpty(ReturnFiledEffectFlg))
                                    return false;
                                else
                                    return true;
                            }
                            public string ReturnType { get; set; }
                            public Boolean ShouldSerializeReturnType()
                            {
                                if (string.IsNullOrEmpty(ReturnType))
                                    return false;
                                else
                                    return true;
                            }
                        }
                    }
                }
            }
            partial class ScheduleSJson
            {
                // Taken from ITR2U_25MainJson (ITR2U_25MainJson.2.cs), the nearest year that declares it.
                public class AllwncExemptUs10Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }
                    public class AllwncExemptUs10DtlsJson
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// Same empty-string rule as OthNatOfInc: the key is dropped only for null
                        /// or "".
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(SalOthNatOfInc))
                                return false;
                            else
                                return true;
                        }
                        public long SalOthAmount { get; set; }
                    }
                }
                partial class SalariesJson
                {
                    // Taken from ITR2U_25MainJson (ITR2U_25MainJson.2.cs), the nearest year that declares it.
                    public class NatureOfPerquisitesJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        /// <summary>
                        /// A separate type from the OthersIncDtlsJson under NatureOfSalaryJson,
                        /// though it has the same members. Keep the three in step by hand if the
                        /// shape changes.
                        /// </summary>
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc))
                                    return false;
                                else
                                    return true;
                            }
                            public long OthAmount { get; set; }

                        }
                    }
                    // Taken from ITR2U_25MainJson (ITR2U_25MainJson.2.cs), the nearest year that declares it.
                    public class NatureOfProfitInLieuOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }


                        /// <summary>
                        /// A third copy with the same shape. Code that fills these lists must build
                        /// the type nested in this class, because the other two cannot be assigned
                        /// here.
                        /// </summary>
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc))
                                    return false;
                                else
                                    return true;
                            }
                            public long OthAmount { get; set; }

                        }
                    }
                    // Taken from ITR2U_25MainJson (ITR2U_25MainJson.2.cs), the nearest year that declares it.
                    public class NatureOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        /// <summary>
                        /// This OthersIncDtlsJson is its own nested type. The two classes below
                        /// hold their own copies with the same shape, so a change here does not
                        /// carry over to perquisites or profits in lieu of salary.
                        /// </summary>
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// OthNatOfInc is written only when it holds text, while NatureDesc and
                            /// OthAmount are always written.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc))
                                    return false;
                                else
                                    return true;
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
    public partial class ITR2U_24MainJson
    {
        partial class ITRJson
        {
            partial class ScheduleCGFor23Json
            {
                // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermCapGainFor23Json ShortTermCapGainFor23 { get; set; }
                // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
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
                            /// Dates are held as plain strings and are not parsed or checked here.
                            /// The text is written exactly as given, and an empty string drops the
                            /// property.
                            /// </summary>
                            public bool ShouldSerializeDateofPurchase()
                            {
                                if (!string.IsNullOrEmpty(DateofPurchase)) return true;
                                else return false;
                            }
                            public string DateofSale { get; set; }
                            public bool ShouldSerializeDateofSale()
                            {
                                if (!string.IsNullOrEmpty(DateofSale)) return true;
                                else return false;
                            }
                            public long FullConsideration { get; set; }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            /// <summary>
                            /// ImproveDate is dropped when empty, while ImproveCost is always
                            /// written. A zero cost with no date therefore appears as ImproveCost 0
                            /// and no date at all.
                            /// </summary>
                            public string ImproveDate { get; set; }
                            public bool ShouldSerializeImproveDate()
                            {
                                if (!string.IsNullOrEmpty(ImproveDate)) return true;
                                else return false;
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
                        /// <summary>
                        /// MFSectionCode is written as null when it is unset, even if
                        /// EquityMFonSTTDtls is left out because it is null.
                        /// </summary>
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
                    /// UnutilizedStcgFlag is written whether or not UnutilizedCg is present,
                    /// because nothing here links the two.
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
                // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermCapGain23Json LongTermCapGain23 { get; set; }
                // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                public long SumOfCGIncm { get; set; }
                // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                /// <summary>
                /// IncmFromVDATrnsf is always written at the schedule level, apart from the
                /// short-term and long-term blocks, and is 0 when it is unset.
                /// </summary>
                public long IncmFromVDATrnsf { get; set; }
                // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                public long TotScheduleCGFor23 { get; set; }
                // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }
                // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrYrLossesJson CurrYrLosses { get; set; }
                // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }
                partial class LongTermCapGain23Json
                {
                    partial class SaleofLandBuildJson
                    {
                        partial class SaleofLandBuildDtlsJson
                        {
                            // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                            public long FullConsideration { get; set; }
                            // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                            public string DateofPurchase { get; set; }
                            // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                            public string DateofSale { get; set; }
                            // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                            public long PropertyValuation { get; set; }
                            // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                            public long FullConsideration50C { get; set; }
                            // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                            public long AquisitCost { get; set; }
                            // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                            public long AquisitCostIndex { get; set; }
                            // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                            public long ImproveCost { get; set; }
                            // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public CostOfImprovementsJson CostOfImprovements { get; set; }
                            // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                            public long ExpOnTrans { get; set; }
                            // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                            public long TotalDedn { get; set; }
                            // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                            public long Balance { get; set; }
                            // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ExemptionOrDednUs54SaleLandTypeJson ExemptionOrDednUs54 { get; set; }
                            // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                            public long LTCGonImmvblPrprty { get; set; }
                            // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DeductSec48Json DeductSec48 { get; set; }
                            // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                    }
                }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR2U_24MainJson
    {
        partial class ITRJson
        {
            partial class ScheduleSJson
            {
                partial class SalariesJson
                {
                    partial class SalarysJson
                    {
                        // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }
                        // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                        public long IncomeNotifiedOther89A { get; set; }
                    }
                }
            }
            partial class ScheduleCGFor23Json
            {
                partial class LongTermCapGain23Json
                {
                    // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                    /// <summary>
                    /// Bonds and debentures use the same shape as each Proviso112Applicable entry,
                    /// so a change to EquityOrUnitSec54TypeDebn112Json affects both outputs.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec54TypeDebn112Json SaleofBondsDebntr { get; set; }
                    // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Proviso112ApplicableJson> Proviso112Applicable { get; set; }
                    // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                    /// <summary>
                    /// The resident and NRI sales under 112A share EquityShareUs112AJson, so any
                    /// field added to that class appears in both.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                    // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                    // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                    // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }
                    // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRISaleofForeignAssetJson NRISaleofForeignAsset { get; set; }
                    // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec54TypeJson SaleofAssetNA { get; set; }
                    // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                    /// <summary>
                    /// UnutilizedLtcgFlag is written whether or not UnutilizedCg is present,
                    /// because nothing here links the two.
                    /// </summary>
                    public string UnutilizedLtcgFlag { get; set; }
                    // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgPrvYrLtcgJson UnutilizedCg { get; set; }
                    // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                    public long AmtDeemedLtcg { get; set; }
                    // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                    public long TotalAmtDeemedLtcg { get; set; }
                    // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                    public long PassThrIncNatureLTCG { get; set; }
                    // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                    public long PassThrIncNatureLTCGUs112A { get; set; }
                    // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                    public long PassThrIncNatureLTCG10Per { get; set; }
                    // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                    public long PassThrIncNatureLTCG20Per { get; set; }
                    // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRITaxUsDTAALtcgTypeJson NRICgDTAA { get; set; }
                    // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                    public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                    // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                    public long TotalAmtTaxUsDTAALtcg { get; set; }
                    // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                    public long TotalLTCG { get; set; }
                    partial class SaleofLandBuildJson
                    {
                        partial class SaleofLandBuildDtlsJson
                        {
                            partial class CostOfImprovementsJson
                            {
                                // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                                /// <summary>
                                /// This list has no NullValueHandling.Ignore, unlike the other
                                /// lists in this model. A CostOfImprovementsJson whose list is null
                                /// is written with "CostOfImprovementsDtls": null. The enclosing
                                /// CostOfImprovements itself is still dropped when it is null.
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

namespace BriteRex.API21
{
    public partial class ITR2U_24MainJson
    {
        partial class ITRJson
        {
            partial class ScheduleCGFor23Json
            {
                partial class LongTermCapGain23Json
                {
                    partial class SaleofLandBuildJson
                    {
                        // Taken from ITR2U_23MainJson (ITR2U_23MainJson.2.cs), the nearest year that declares it.
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                    }
                }
            }
        }
    }
}
