/*
 * Declares the salary, house-property, section 24B interest and capital-gains parts of a nested
 * data model that Newtonsoft.Json writes to and reads from JSON. The objects nest the way the JSON
 * does. ScheduleSJson holds a list of SalariesJson employers. ScheduleHPJson holds
 * PropertyDetailsJson entries whose RentdetailsJson points at Section24BJSon. ScheduleCGFor23Json
 * splits into short-term and long-term parts. No logic runs here beyond the serializer's hooks:
 * attributes with NullValueHandling.Ignore drop null members, and public ShouldSerialize methods,
 * which Json.NET finds by name, drop empty strings and selected zero amounts.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
public partial class ITR2_26MainJson
{
    public partial class ITRJson
    {
        public partial class PartA_GEN1Json
        {
            public partial class FilingStatusJson
            {
                public partial class HeldUnlistedEqShrPrYrJson
                {
                    public partial class HeldUnlistedEqShrPrYrDtlsJson
                    {
                    }
                }
            }
        }

        /// <summary>
        /// Salary schedule: a list of employers followed by summary amounts. The totals are plain
        /// settable fields, and nothing here derives them from Salaries, so whatever fills this
        /// object must keep them consistent.
        /// </summary>
        public class ScheduleSJson
        {
            /// <summary>
            /// A null list is left out of the output, while an empty list is written as [], so the
            /// two states reach the JSON differently.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<SalariesJson> Salaries { get; set; }

            /// <summary>
            /// Long amounts without a ShouldSerialize hook are written even when unset, so under
            /// default serializer settings an untouched field appears as 0 rather than being
            /// absent.
            /// </summary>
            public long TotalGrossSalary { get; set; }

            public long AllwncExtentExemptUs10 { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public AllwncExemptUs10Json AllwncExemptUs10 { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Section10_13AJSon Section10_13A { get; set; }

            /// <summary>
            /// When reading JSON, a key that is missing from the input leaves these longs at 0. The
            /// output hooks do not change that.
            /// </summary>
            public long Increliefus89A { get; set; }
            public long NetSalary { get; set; }
            public long DeductionUS16 { get; set; }
            public long DeductionUnderSection16ia { get; set; }
            public long EntertainmntalwncUs16ii { get; set; }
            public long ProfessionalTaxUs16iii { get; set; }
            public long TotIncUnderHeadSalaries { get; set; }

            public class SalariesJson
            {
                public string NameOfEmployer { get; set; }
                public string NatureOfEmployment { get; set; }
                public string TANofEmployer { get; set; }
                /// <summary>
                /// Json.NET calls this because its name is "ShouldSerialize" plus the property
                /// name. Renaming TANofEmployer without renaming the method silently turns the hook
                /// off. A null or "" value drops the key, but a value of spaces is still written.
                /// </summary>
                public bool ShouldSerializeTANofEmployer()
                {
                    if (String.IsNullOrEmpty(TANofEmployer))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Null nested objects are omitted from the output instead of being written as
                /// null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AddressDetailJson AddressDetail { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SalarysJson Salarys { get; set; }

                /// <summary>
                /// Amounts for one employer. Each money field is paired with an optional breakdown
                /// object or list that stays out of the output while it is null.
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
                /// This class and the two after it each declare their own nested OthersIncDtlsJson
                /// with the same members. They are still distinct C# types that cannot be assigned
                /// to one another, so a change to the shape must be made in all three.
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
                        /// Leaves out OthNatOfInc when it is null or empty. NatureDesc and
                        /// OthAmount have no hook and are always written.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (String.IsNullOrEmpty(OthNatOfInc))
                                return false;
                            else
                                return true;
                        }
                        public long OthAmount { get; set; }
                    }
                }

                public class NatureOfPerquisitesJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                    public class OthersIncDtlsJson
                    {
                        public string NatureDesc { get; set; }
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Same rule as the other OthNatOfInc hooks: the key is written only for a
                        /// non-empty string.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (String.IsNullOrEmpty(OthNatOfInc))
                                return false;
                            else
                                return true;
                        }
                        public long OthAmount { get; set; }
                    }
                }

                public class NatureOfProfitInLieuOfSalaryJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                    public class OthersIncDtlsJson
                    {
                        public string NatureDesc { get; set; }
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Same null-or-empty check, applied to the profit-in-lieu breakdown
                        /// entries.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (String.IsNullOrEmpty(OthNatOfInc))
                                return false;
                            else
                                return true;
                        }
                        public long OthAmount { get; set; }
                    }
                }
            }

            /// <summary>
            /// Breakdown of allowances listed under section 10. It only holds a list; the summed
            /// figure lives in ScheduleSJson.AllwncExtentExemptUs10.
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
                    /// Returns System.Boolean, which is the same type as bool, so Json.NET treats
                    /// it like the other hooks. SalOthNatOfInc is dropped when null or "".
                    /// </summary>
                    public Boolean ShouldSerializeSalOthNatOfInc()
                    {
                        if (String.IsNullOrEmpty(SalOthNatOfInc))
                            return false;
                        else
                            return true;
                    }
                    public long SalOthAmount { get; set; }
                }
            }

            /// <summary>
            /// Details for the section 10(13A) figures. All members are longs except the
            /// place-of-work string.
            /// </summary>
            public class Section10_13AJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string Placeofwork { get; set; }

                /// <summary>
                /// Placeofwork carries both the Ignore attribute and this hook. The attribute alone
                /// would drop only null, while the hook also drops "". For example, Placeofwork =
                /// "" produces no key at all.
                /// </summary>
                public bool ShouldSerializePlaceofwork()
                {
                    if (String.IsNullOrEmpty(Placeofwork))
                        return false;
                    else
                        return true;
                }

                public long ActlHRARecv { get; set; }
                public long ActlRentPaid { get; set; }
                public long DtlsSalUsSec171 { get; set; }
                public long ActlRentPaid10Per { get; set; }
                public long Sal40Or50Per { get; set; }
                public long EligbleExmpAllwncUs13A { get; set; }
            }
        }

        /// <summary>
        /// House-property schedule: one entry per property, plus pass-through income and the
        /// chargeable total as plain fields.
        /// </summary>
        public class ScheduleHPJson
        {
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<PropertyDetailsJson> PropertyDetails { get; set; }
            public long PassThroghIncome { get; set; }
            public long TotalIncomeChargeableUnHP { get; set; }

            public class PropertyDetailsJson
            {
                /// <summary>
                /// An int serial number with no hook, so it is written even when 0.
                /// </summary>
                public int HPSNo { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                /// <summary>
                /// PropertyOwner has no Ignore attribute, so a null owner is written as null.
                /// PropertyOwnerOther is omitted when null.
                /// </summary>
                public string PropertyOwner { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string PropertyOwnerOther { get; set; }
                public string PropCoOwnedFlg { get; set; }
                /// <summary>
                /// The assessee's share is written for every property, even at 0. This differs from
                /// the co-owner share below, whose hook hides a zero.
                /// </summary>
                public Double AsseseeShareProperty { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<CoOwnersJson> CoOwners { get; set; }
                /// <summary>
                /// Json.NET uses the property name as the key by default, so the lower-case
                /// "ifLetOut" spelling is what appears in the JSON. Renaming the property changes
                /// the key.
                /// </summary>
                public string ifLetOut { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TenantDetailsJson> TenantDetails { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RentdetailsJson Rentdetails { get; set; }

                /// <summary>
                /// One co-owner row. PAN and Aadhaar are dropped independently when null or empty,
                /// so a row may carry either one, both or neither.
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
                    public Double PercentShareProperty { get; set; }
                    /// <summary>
                    /// Compares the double exactly with 0. A share of 0.0 is left out, while 0.001
                    /// or 50.0 is written. A negative share is also written, because only equality
                    /// with zero hides it.
                    /// </summary>
                    public bool ShouldSerializePercentShareProperty()
                    {
                        if (PercentShareProperty == 0)
                            return false;
                        else
                            return true;
                    }
                }

                /// <summary>
                /// One tenant row. Each of the three identifier strings has its own null-or-empty
                /// hook, and the serial number and name are always written.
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
                /// Rent computation for a let-out property. Four amounts are written only when
                /// non-zero; the rest are always written. For example, AnnualLetableValue = 120000
                /// with LocalTaxes = 0 gives "AnnualLetableValue":120000 and no LocalTaxes key.
                /// </summary>
                public class RentdetailsJson
                {
                    public long AnnualLetableValue { get; set; }
                    public long RentNotRealized { get; set; }
                    /// <summary>
                    /// The test is written as "!= 0 then true", the reverse of the string hooks,
                    /// but the effect is the same: any non-zero value, negative included, is
                    /// serialized.
                    /// </summary>
                    public Boolean ShouldSerializeRentNotRealized()
                    {
                        if (RentNotRealized != 0)
                            return true;
                        else
                            return false;
                    }
                    public long LocalTaxes { get; set; }
                    public Boolean ShouldSerializeLocalTaxes()
                    {
                        if (LocalTaxes != 0)
                            return true;
                        else
                            return false;
                    }
                    public long TotalUnrealizedAndTax { get; set; }
                    public long BalanceALV { get; set; }
                    public long AnnualOfPropOwned { get; set; }
                    public long ThirtyPercentOfBalance { get; set; }
                    public long IntOnBorwCap { get; set; }
                    /// <summary>
                    /// Interest on borrowed capital is omitted at 0. Section24B below still appears
                    /// whenever it is non-null, even if this amount is left out.
                    /// </summary>
                    public Boolean ShouldSerializeIntOnBorwCap()
                    {
                        if (IntOnBorwCap != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Resolves to Section24BJSon declared directly in ITRJson, beside
                    /// ScheduleHPJson rather than inside it, so the same type can be referenced
                    /// from outside this schedule.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Section24BJSon Section24B { get; set; }
                    /// <summary>
                    /// TotalDeduct and IncomeOfHP are plain stored values, and nothing in this
                    /// class computes them from the fields above.
                    /// </summary>
                    public long TotalDeduct { get; set; }
                    public long ArrearsUnrealizedRentRcvd { get; set; }
                    public Boolean ShouldSerializeArrearsUnrealizedRentRcvd()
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

        /// <summary>
        /// Interest claimed under section 24B: a list of loans plus a total. The total is stored
        /// separately and not summed from the list here.
        /// </summary>
        public class Section24BJSon //section 24B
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
                /// DateofLoan is a free string with no format check here. It is omitted when null
                /// or "", and any other text, however formatted, is written as is.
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
        }

        public partial class ScheduleCGFor23Json
        {
            /// <summary>
            /// Capital-gains schedule split into short-term and long-term parts, each omitted while
            /// null.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ShortTermCapGainFor23Json ShortTermCapGainFor23 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public LongTermCapGain23Json LongTermCapGain23 { get; set; }
            /// <summary>
            /// SumOfCGIncm, IncmFromVDATrnsf and TotScheduleCGFor23 are independent stored figures,
            /// and nothing here checks that they add up.
            /// </summary>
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
            /// Short-term gains. NRISecur115AD and SaleOnOtherAssets share the type
            /// EquityOrUnitSec94TypeJson, so changing that type changes both keys' shape.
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
                /// <summary>
                /// Without an Ignore attribute, a null flag is written as
                /// "UnutilizedStcgFlag":null. The long-term flag, by contrast, carries the
                /// attribute and is dropped when null.
                /// </summary>
                public string UnutilizedStcgFlag { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UnutilizedCgPrvYrStcgJson UnutilizedCg { get; set; }
                public long AmtDeemedStcg { get; set; }
                public long TotalAmtDeemedStcg { get; set; }
                public long PassThrIncNatureSTCG { get; set; }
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
                /// The short-term version of this class has a details list of rate and amount
                /// pairs. Rate is kept as a string and passed through without parsing.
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
                /// Holds land and building sale rows. Within the short-term part, this nested class
                /// is the one SaleofLandBuild refers to.
                /// </summary>
                public class SaleofLandBuildJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                    public class SaleofLandBuildDtlsJson
                    {
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// Date hooks here test the negated condition, but they behave like the
                        /// others: a non-empty date string is written, and null or "" is left out.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (!String.IsNullOrEmpty(DateofPurchase))
                                return true;
                            else
                                return false;
                        }
                        public string DateofSale { get; set; }
                        public bool ShouldSerializeDateofSale()
                        {
                            if (!String.IsNullOrEmpty(DateofSale))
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
                        /// ImproveDate follows the same rule, so a row with no improvement date
                        /// simply has no key, while ImproveCost is still written, possibly as 0.
                        /// </summary>
                        public bool ShouldSerializeImproveDate()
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
                /// One entry per mutual-fund section code. The details object is omitted when null,
                /// but the code string is always written.
                /// </summary>
                public class EquityMFonSTTJson
                {
                    public string MFSectionCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                }

                /// <summary>
                /// STT-paid and STT-not-paid amounts for this transaction type, both always
                /// written.
                /// </summary>
                public class NRITransacSec48DtlJson
                {
                    public long NRItaxSTTPaid { get; set; }
                    public long NRItaxSTTNotPaid { get; set; }
                }
            }

            public partial class LongTermCapGain23Json
            {
                /// <summary>
                /// Inside LongTermCapGain23Json, the name SaleofLandBuildJson resolves to this
                /// class's own nested type, not to the short-term class of the same name. The two
                /// are unrelated types.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleofLandBuildJson SaleofLandBuild { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Proviso112ApplicableJson> Proviso112Applicable { get; set; }
                /// <summary>
                /// SaleOfEquityShareUs112A and NRISaleOfEquityShareUs112A share the type
                /// EquityShareUs112AJson.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public EquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public EquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRISaleofForeignAssetJson NRISaleofForeignAsset { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleofAssetNADtlsJson SaleofAssetNADtls { get; set; }
                /// <summary>
                /// Unlike the short-term flag, this one is dropped when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string UnutilizedLtcgFlag { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UnutilizedCgPrvYrLtcgJson UnutilizedCg { get; set; }
                public long AmtDeemedLtcg { get; set; }
                public long TotalAmtDeemedLtcg { get; set; }
                public long PassThrIncNatureLTCG { get; set; }
                public long PassThrIncNatureLTCGUs112A12_5Per { get; set; }
                public long PassThrIncNatureLTCG12_5Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRITaxUsDTAALtcgTypeJson NRICgDTAA { get; set; }
                public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                /// <summary>
                /// Resolves to the nested class further down, which holds only a total and no
                /// details list, unlike its short-term namesake.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }
                public long TotalAmtTaxUsDTAALtcg { get; set; }
                public long TotalLTCG { get; set; }

                /// <summary>
                /// SaleofAssetNA has no Ignore attribute, so a wrapper with a null value is written
                /// as "SaleofAssetNA":null. A null wrapper is omitted by the attribute on
                /// SaleofAssetNADtls.
                /// </summary>
                public class SaleofAssetNADtlsJson
                {
                    public EquityOrUnitSec54TypeJson SaleofAssetNA { get; set; }
                }

                /// <summary>
                /// The long-term buy-back loss carries only its total amount, always written.
                /// </summary>
                public class CapitalLossBuyBackSharesJson
                {
                    public long TotalCapitalLossBuyBackShares { get; set; }
                }
                public partial class SaleofLandBuildJson
                {
                    /// <summary>
                    /// The rows list is left out while null. Each row's FullConsideration is a long
                    /// with no hook, so it is written as 0 when unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                    public partial class SaleofLandBuildDtlsJson
                    {
                        public long FullConsideration { get; set; }
                    }

                    /// <summary>
                    /// Both totals are plain longs written even at 0, and they are not derived from
                    /// the rows here.
                    /// </summary>
                    public long TotalLTCGImmblPrprty { get; set; }
                    public long TotalExcessTax { get; set; }
                }
            }
        }
    }
}
}
