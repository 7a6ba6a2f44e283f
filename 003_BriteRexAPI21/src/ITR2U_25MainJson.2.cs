/*
 * Holds plain data classes that Newtonsoft.Json turns into and out of a return's JSON. They cover
 * Part A details, salaries, house property, loan interest and capital gains. A caller builds the
 * tree from the top down: each schedule object holds child objects or lists of nested detail
 * classes, and the serializer walks that tree. Two mechanisms trim the output.
 * NullValueHandling.Ignore drops null references, and ShouldSerialize{Name} methods, which
 * Json.NET finds by name, drop strings that are null or empty and a few numbers that are zero. Any
 * other number is always written, even zero, and no class shares state with another.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR2U_25MainJson
    {
        public partial class ITRJson
        {
            

            public partial class PartA_139_8AJson
            {
                /// <summary>
                /// Set by the initializer, so a new PartA_139_8AJson emits "2021" unless a caller
                /// overwrites it. It has no attribute and no ShouldSerialize method, so setting it
                /// to null writes a JSON null rather than dropping the key.
                /// </summary>
                public string AssessmentYear { get; set; } = "2021";
                /// <summary>
                /// Groups the list of reasons with two optional notice fields. DateofNotice and DIN
                /// disappear from the output when null or empty. The list has no attribute, so it
                /// is written as null if never assigned.
                /// </summary>
                public class UpdatingIncJson
                {
                    /// <summary>
                    /// Without NullValueHandling.Ignore an unassigned list serializes as null, not
                    /// as a missing key. Assign an empty list if the output should show [] instead.
                    /// </summary>
                    public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
                    public class ReasonsForUpdatingIncDtlsJson
                    {
                        public string ReasonsForUpdatingIncome { get; set; }
                    }
                    public string DateofNotice { get; set; }
                    /// <summary>
                    /// Json.NET pairs this method with DateofNotice only through the name pattern
                    /// ShouldSerialize plus the property name. Returning false for "" as well as
                    /// null matters because NullValueHandling.Ignore alone would still write an
                    /// empty string. Example: DateofNotice = "" leaves the key out, while
                    /// "01/04/2021" writes it.
                    /// </summary>
                    public Boolean ShouldSerializeDateofNotice()
                    {
                        if (string.IsNullOrEmpty(DateofNotice))
                            return false;
                        else
                            return true;
                    }
                    public string DIN { get; set; }
                    /// <summary>
                    /// Same rule for DIN. Renaming the property without renaming this method
                    /// silently turns the check off, because the two are linked only by name.
                    /// </summary>
                    public Boolean ShouldSerializeDIN()
                    {
                        if (string.IsNullOrEmpty(DIN))
                            return false;
                        else
                            return true;
                    }
                }

                /// <summary>
                /// UnabsorbedDepreciation is always written, null included. UDYear is left out
                /// entirely when null.
                /// </summary>
                public class RetrntoRedCarriedFLJson
                {
                    public string UnabsorbedDepreciation { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UDYearJson UDYear { get; set; }
                    /// <summary>
                    /// UDYearJson only wraps the list. If UDYear is present but its list was never
                    /// assigned, the output is "UnabsorbedDepreciationYearDtls": null inside the
                    /// object.
                    /// </summary>
                    public class UDYearJson
                    {
                        public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
                        public class UnabsorbedDepreciationYearDtlsJson
                        {
                            public string UnabsorbedDepreciationYear { get; set; }
                            public string ReturnFiledEffectFlg { get; set; }
                            /// <summary>
                            /// ReturnFiledEffectFlg and ReturnType are dropped independently of
                            /// each other, while UnabsorbedDepreciationYear is always written. An
                            /// entry with only a year serializes as a single key.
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

                /// <summary>
                /// Only ITRForm is conditional, dropped when null or empty. AcknowledgementNo and
                /// OrigRetFiledDate have no check and are written as null when unset.
                /// </summary>
                public class Applicable_139_8AJson
                {
                    public string ITRForm { get; set; }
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

            }


            /// <summary>
            /// The nested objects and the list are dropped when null. Every long in this class is
            /// written even when zero, because none has a ShouldSerialize method. This differs from
            /// RentdetailsJson, where several zero amounts are left out.
            /// </summary>
            public class ScheduleSJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SalariesJson> Salaries { get; set; }
                /// <summary>
                /// Stored as long, so this and the other amounts here hold whole numbers only. Any
                /// fractional value has to be rounded before it is assigned.
                /// </summary>
                public long TotalGrossSalary { get; set; }
                public long AllwncExtentExemptUs10 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AllwncExemptUs10Json AllwncExemptUs10 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section10_13AJSon Section10_13A { get; set; }

                public long Increliefus89A { get; set; }

                public long NetSalary { get; set; }
                public long DeductionUS16 { get; set; }
                public long DeductionUnderSection16ia { get; set; }
                public long EntertainmntalwncUs16ii { get; set; }
                public long ProfessionalTaxUs16iii { get; set; }
                public long TotIncUnderHeadSalaries { get; set; }

                /// <summary>
                /// One entry per employer. NameOfEmployer and NatureOfEmployment are always
                /// written. TANofEmployer is dropped when null or empty, and AddressDetail and
                /// Salarys are dropped when null.
                /// </summary>
                public class SalariesJson
                {
                    public string NameOfEmployer { get; set; }
                    public string NatureOfEmployment { get; set; }
                    public string TANofEmployer { get; set; }
                    public Boolean ShouldSerializeTANofEmployer()
                    {
                        if (string.IsNullOrEmpty(TANofEmployer))
                            return false;
                        else
                            return true;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailJson AddressDetail { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SalarysJson Salarys { get; set; }

                    /// <summary>
                    /// Each amount sits beside an optional breakdown object. The amount is always
                    /// written, and the breakdown is left out when null. Nothing here checks that a
                    /// breakdown adds up to its amount.
                    /// </summary>
                    public class SalarysJson
                    {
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
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }
                        public long IncomeNotifiedOther89A { get; set; }
                        public long IncomeNotifiedPrYr89A { get; set; }
                    }
                    /// <summary>
                    /// This class and the two after it each declare their own OthersIncDtlsJson
                    /// with the same members, but they are separate C# types. A list built for
                    /// NatureOfSalaryJson cannot be assigned to
                    /// NatureOfPerquisitesJson.OthersIncDtls without copying each item into the
                    /// other type.
                    /// </summary>
                    public class NatureOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// Only OthNatOfInc is conditional. An entry with just NatureDesc and
                            /// OthAmount set serializes as those two keys, with OthAmount written
                            /// even when it is 0.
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

                    /// <summary>
                    /// Same shape and rules as NatureOfSalaryJson, with its own nested detail type.
                    /// </summary>
                    public class NatureOfPerquisitesJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// Drops OthNatOfInc when it is null or empty. NatureDesc is still
                            /// written, as null if unset.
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

                    /// <summary>
                    /// Third copy of the same pattern: the list is dropped when null, and its
                    /// entries follow the rules below.
                    /// </summary>
                    public class NatureOfProfitInLieuOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }


                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// Same null-or-empty test as the other two OthersIncDtlsJson classes,
                            /// kept separately because each is its own type.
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

                /// <summary>
                /// The property holding this object is dropped when null, and so is the list inside
                /// it. So new AllwncExemptUs10Json() with no list assigned serializes as {}.
                /// </summary>
                public class AllwncExemptUs10Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }
                    public class AllwncExemptUs10DtlsJson
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// SalOthNatOfInc is left out when null or empty. SalNatureDesc and
                        /// SalOthAmount are always written.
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

                /// <summary>
                /// Placeofwork has both the attribute and a ShouldSerialize method. The method
                /// already returns false for null, and it also drops "", which the attribute alone
                /// would write.
                /// </summary>
                public class Section10_13AJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Placeofwork { get; set; }
                    public Boolean ShouldSerializePlaceofwork()
                    {
                        if (string.IsNullOrEmpty(Placeofwork))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// These six amounts have no conditions, so a zero in any of them is written as
                    /// 0.
                    /// </summary>
                    public long ActlHRARecv { get; set; }
                    public long ActlRentPaid { get; set; }
                    public long DtlsSalUsSec171 { get; set; }
                    public long ActlRentPaid10Per { get; set; }
                    public long Sal40Or50Per { get; set; }
                    public long EligbleExmpAllwncUs13A { get; set; }
                }
            }

            /// <summary>
            /// The list of properties is dropped when null. PassThroghIncome and
            /// TotalIncomeChargeableUnHP are always written, zero included.
            /// </summary>
            public class ScheduleHPJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJson> PropertyDetails { get; set; }
                public long PassThroghIncome { get; set; }
                public long TotalIncomeChargeableUnHP { get; set; }

                /// <summary>
                /// HPSNo is an int and is always written, so an unset entry emits 0.
                /// PropertyOwnerOther is dropped only when null: with no ShouldSerialize method, an
                /// empty string is still written as "".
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
                    /// A double with no condition, so 0 is written here.
                    /// CoOwnersJson.PercentShareProperty, by contrast, drops 0.
                    /// </summary>
                    public Double AsseseeShareProperty { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    public string ifLetOut { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RentdetailsJson Rentdetails { get; set; }
                    /// <summary>
                    /// Each co-owner's PAN_CoOwner and Aadhaar_CoOwner are dropped independently
                    /// when null or empty. CoOwnersSNo and NameCoOwner are always written.
                    /// </summary>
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
                        /// Compares the double exactly with 0. A share of 0 leaves the key out,
                        /// while 50 or 0.5 is written. Reading JSON that lacks the key leaves the
                        /// property at its default 0, so a zero share survives a round trip.
                        /// </summary>
                        public Boolean ShouldSerializePercentShareProperty()
                        {
                            if (PercentShareProperty == 0)
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// The three identifier strings are each dropped on their own when null or
                    /// empty, so a tenant can emit any subset of them. These methods do not require
                    /// any one of them to be present.
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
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
                        /// <summary>
                        /// Same test as PANofTenant and AadhaarofTenant. All three checks run per
                        /// object on every serialization.
                        /// </summary>
                        public string PANTANofTenant { get; set; }
                        public Boolean ShouldSerializePANTANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANTANofTenant))
                                return false;
                            else
                                return true;
                        }

                    }
                    /// <summary>
                    /// Four amounts here are left out when zero: RentNotRealized, LocalTaxes,
                    /// IntOnBorwCap and ArrearsUnrealizedRentRcvd. The other longs are always
                    /// written. Example: LocalTaxes = 0 drops the key, and LocalTaxes = 1200 writes
                    /// "LocalTaxes": 1200.
                    /// </summary>
                    public class RentdetailsJson
                    {
                        public long AnnualLetableValue { get; set; }
                        public long RentNotRealized { get; set; }
                        public Boolean ShouldSerializeRentNotRealized()
                        {
                            // A missing key deserializes back to the long default of 0. So
                            // omitting zero loses no information on a round trip through this
                            // class.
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
                        public Boolean ShouldSerializeIntOnBorwCap()
                        {
                            if (IntOnBorwCap == 0)
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// The type named here is ITRJson.Section24BJSon, declared outside
                        /// ScheduleHPJson and found through the enclosing scope. The whole object
                        /// is dropped when null.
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
            /// <summary>
            /// Holds a list of loans plus a total. TotalInterestUs24B is always written, and it is
            /// not computed from the list anywhere in this class. The caller keeps the two
            /// consistent.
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
                    /// DateofLoan is the only conditional field in a loan entry. The three strings
                    /// and three amounts are written even when empty or zero.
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
            public partial class ScheduleCGFor23Json
            {
                /// <summary>
                /// Each child object of the capital-gains schedule is dropped when null.
                /// SumOfCGIncm, IncmFromVDATrnsf and TotScheduleCGFor23 are always written, zero
                /// included.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermCapGainFor23Json ShortTermCapGainFor23 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermCapGain23Json LongTermCapGain23 { get; set; }
                public long SumOfCGIncm { get; set; }
                public long IncmFromVDATrnsf { get; set; }
                public long TotScheduleCGFor23 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrYrLossesJson CurrYrLosses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }
                /// <summary>
                /// NRISecur115AD and SaleOnOtherAssets share the type EquityOrUnitSec94TypeJson,
                /// and each is dropped on its own when null. UnutilizedStcgFlag has no check and is
                /// written as null if unset. Every long in this class is always written.
                /// </summary>
                public class ShortTermCapGainFor23Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec94TypeJson NRISecur115AD { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec94TypeJson SaleOnOtherAssets { get; set; }
                    public string UnutilizedStcgFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgPrvYrStcgJson UnutilizedCg { get; set; }
                    public long AmtDeemedStcg { get; set; }
                    public long TotalAmtDeemedStcg { get; set; }
                    public long PassThrIncNatureSTCG { get; set; }
                    public long PassThrIncNatureSTCG15Per { get; set; }
                    public long PassThrIncNatureSTCG20Per { get; set; }
                    public long PassThrIncNatureSTCG30Per { get; set; }
                    public long PassThrIncNatureSTCGAppRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRITaxUsDTAAStcgTypeJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                    public long TotalAmtTaxUsDTAAStcg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }
                    public long TotalSTCG { get; set; }
                    /// <summary>
                    /// TotalCapitalLossBuyBackShares is always written, and the list is dropped
                    /// when null. Rate is a string, so its text is written exactly as assigned.
                    /// </summary>
                    public class CapitalLossBuyBackSharesJson
                    {
                        public long TotalCapitalLossBuyBackShares { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<CapitalLossBuyBackSharesDtlsDtlsJson> CapitalLossBuyBackSharesDtls { get; set; }
                        public class CapitalLossBuyBackSharesDtlsDtlsJson
                        {
                            public string Rate { get; set; }
                            public long Amount { get; set; }
                        }
                    }
                    /// <summary>
                    /// Holds only the list of sale entries, which is dropped when null. An instance
                    /// with no list therefore serializes as {}.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                        public class SaleofLandBuildDtlsJson
                        {
                            public string DateofPurchase { get; set; }
                            /// <summary>
                            /// Uses the negated test, but the outcome matches the other checks in
                            /// this file: the date is written only when it is non-empty.
                            /// </summary>
                            public Boolean ShouldSerializeDateofPurchase()
                            {
                                if (!String.IsNullOrEmpty(DateofPurchase))
                                    return true;
                                else
                                    return false;
                            }
                            public string DateofSale { get; set; }
                            public Boolean ShouldSerializeDateofSale()
                            {
                                if (!String.IsNullOrEmpty(DateofSale))
                                    return true;
                                else
                                    return false;
                            }
                            /// <summary>
                            /// These amounts carry no condition and are written even when 0. Only
                            /// the three dates and TrnsfImmblPrprty can disappear from a sale
                            /// entry.
                            /// </summary>
                            public long FullConsideration { get; set; }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public string ImproveDate { get; set; }
                            public Boolean ShouldSerializeImproveDate()
                            {
                                if (!String.IsNullOrEmpty(ImproveDate))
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
                    /// The two detail objects have the same type and are each dropped when null.
                    /// MFSectionCode and TotalCapGainonassets are always written.
                    /// </summary>
                    public class EquityMFonSTTJson
                    {
                        public string MFSectionCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls_BE { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                        public long TotalCapGainonassets { get; set; }
                    }
                    /// <summary>
                    /// All four amounts are written unconditionally, so an untouched instance emits
                    /// four zeros.
                    /// </summary>
                    public class NRITransacSec48DtlJson
                    {
                        public long NRItaxSTTPaid { get; set; }
                        public long NRItaxSTTPaidTransferBE { get; set; }
                        public long NRItaxSTTPaidTransferAE { get; set; }
                        public long NRItaxSTTNotPaid { get; set; }
                    }
                }
                public partial class LongTermCapGain23Json
                {
                    /// <summary>
                    /// Each of the seven properties that follow has NullValueHandling.Ignore, so a
                    /// property left unassigned is left out of the output rather than written as
                    /// null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec54TypeDebn112Json SaleofBondsDebntr { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Proviso112ApplicableJson> Proviso112Applicable { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Proviso112Applicable_115ACAJson Proviso112Applicable_115ACA { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                }
            }
        }
    }
}
