/*
 * Declares the nested data classes that Newtonsoft.Json maps to and from the JSON of a return
 * document. They cover foreign-asset detail rows, shareholding lists, three income computation
 * blocks, and the tax-liability, tax-paid and refund block. Each class is a bag of auto-properties
 * with no logic, so each JSON key is the property name and the JSON nesting follows the object
 * graph. Amounts are long and dates are plain strings, so nothing here checks a format or adds
 * parts up to a total. Output is shaped only by the ShouldSerialize methods, which Newtonsoft
 * calls before writing a property, and by the NullValueHandling.Ignore attributes on some lists.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR7_25MainJson
    {
        public partial class ITR7Json
        {
            public partial class DtlsForeignCashValueInsuranceJson
            {
                /// <summary>
                /// Dates in every class here are plain strings, so the serializer writes whatever
                /// text is stored; no parsing, format check or range check happens in these
                /// classes.
                /// </summary>
                public string ContractDate { get; set; }
                /// <summary>
                /// Amounts are long, so they hold whole numbers only, and an amount absent from
                /// incoming JSON stays at the default 0. That 0 is written back out because, unlike
                /// the few guarded properties below, no ShouldSerialize method hides it.
                /// </summary>
                public long CashValOrSurrenderVal { get; set; }
                public long TotGrossAmtPaidCredited { get; set; }
            }

            /// <summary>
            /// One row of foreign financial-interest data. Its location fields CountryName,
            /// CountryCode and ZipCode are declared separately in each detail row class here, so
            /// keeping the JSON of these rows alike means changing every class.
            /// </summary>
            public class DetailsFinancialInterestJson
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string ZipCode { get; set; }
                public string NatureOfEntity { get; set; }
                public string NameOfEntity { get; set; }
                public string AddressOfEntity { get; set; }
                public string NatureOfInt { get; set; }
                public string DateHeld { get; set; }
                /// <summary>
                /// TotalInvestment and IncFromInt are separate amounts the caller fills in; nothing
                /// here derives one from the other.
                /// </summary>
                public long TotalInvestment { get; set; }
                public long IncFromInt { get; set; }
                public string NatureOfInc { get; set; }
                public long IncTaxAmt { get; set; }
                /// <summary>
                /// IncTaxSch and IncTaxSchNo are a pair of free strings next to IncTaxAmt; no rule
                /// here ties them to that amount or checks them.
                /// </summary>
                public string IncTaxSch { get; set; }
                public string IncTaxSchNo { get; set; }
            }

            /// <summary>
            /// Row for one foreign immovable property. It has the same location, investment and
            /// tax-schedule fields as the financial-interest row, but it names the property's
            /// address and ownership instead of an entity.
            /// </summary>
            public class DetailsImmovablePropertyJson
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string ZipCode { get; set; }
                public string AddressOfProperty { get; set; }
                public string Ownership { get; set; }
                public string DateOfAcq { get; set; }
                /// <summary>
                /// A long with no ShouldSerialize guard, so an unset investment is written as 0
                /// rather than left out.
                /// </summary>
                public long TotalInvestment { get; set; }
                public long IncDrvProperty { get; set; }
                public string NatureOfInc { get; set; }
                public long IncTaxAmt { get; set; }
                public string IncTaxSch { get; set; }
                public string IncTaxSchNo { get; set; }
            }

            /// <summary>
            /// Row for one other foreign asset. It mirrors the immovable-property row except for
            /// NatureOfAsset and IncDrvAsset, so JSON built for one is not a drop-in for the other.
            /// </summary>
            public class DetailsOthAssetsJson
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string ZipCode { get; set; }
                public string NatureOfAsset { get; set; }
                public string Ownership { get; set; }
                public string DateOfAcq { get; set; }
                public long TotalInvestment { get; set; }
                public long IncDrvAsset { get; set; }
                public string NatureOfInc { get; set; }
                public long IncTaxAmt { get; set; }
                public string IncTaxSch { get; set; }
                public string IncTaxSchNo { get; set; }
            }

            /// <summary>
            /// Row for one account held at an institution, keyed by name, address and account
            /// number. Unlike the asset rows, it carries a peak balance and a separate
            /// offered-income group.
            /// </summary>
            public class DetailsOfAccntsHvngSigningAuthJson
            {
                public string NameOfInstitution { get; set; }
                public string AddressOfInstitution { get; set; }
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string ZipCode { get; set; }
                public string NameMentionedInAccnt { get; set; }
                public string InstitutionAccountNumber { get; set; }
                public long PeakBalanceOrInvestment { get; set; }
                /// <summary>
                /// A string flag, not a bool, so the JSON gets whatever text is stored. The key is
                /// the property name exactly as spelled, and renaming the property changes the key
                /// the other side receives.
                /// </summary>
                public string IncAccuredTaxFlag { get; set; }
                public long IncAccuredInAcc { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                /// <summary>
                /// IncOfferedSch and IncOfferedSchNo follow the same pattern as the Sch and SchNo
                /// pairs in the asset rows, but under different key names.
                /// </summary>
                public string IncOfferedSchNo { get; set; }
            }

            /// <summary>
            /// Row for one trust, with name and address pairs for the trust, the other trustees,
            /// the settlor and the beneficiaries. Each of these pairs is a single string, so a list
            /// of names must be packed into that one text value by the caller.
            /// </summary>
            public class DetailsOfTrustOutIndiaTrusteeJson
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string ZipCode { get; set; }
                public string NameOfTrust { get; set; }
                public string AddressOfTrust { get; set; }
                public string NameOfOtherTrustees { get; set; }
                public string AddressOfOtherTrustees { get; set; }
                public string NameOfSettlor { get; set; }
                public string AddressOfSettlor { get; set; }
                public string NameOfBeneficiaries { get; set; }
                public string AddressOfBeneficiaries { get; set; }
                public string DateHeld { get; set; }
                /// <summary>
                /// The flag is text beside the amount IncDrvFromTrust; nothing in this class makes
                /// the amount depend on the flag's value.
                /// </summary>
                public string IncDrvTaxFlag { get; set; }
                public long IncDrvFromTrust { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }

            /// <summary>
            /// Row for one item of income from a person or source outside the country. Unlike the
            /// other rows, it records a derived amount and an offered amount side by side, each as
            /// its own long.
            /// </summary>
            public class DetailsOfOthSourcesIncOutsideIndiaJson
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string ZipCode { get; set; }
                public string NameOfPerson { get; set; }
                public string AddressOfPerson { get; set; }
                public long IncDerived { get; set; }
                public string NatureOfInc { get; set; }
                public string IncDrvTaxFlag { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }

            /// <summary>
            /// Wraps one ShrhldngUnlistedCompany object. That property has no NullValueHandling
            /// attribute, so whether a null is written as null or left out depends on the
            /// serializer settings the caller passes.
            /// </summary>
            public class ScheduleSHJson
            {
                public ShrhldngUnlistedCompanyJson ShrhldngUnlistedCompany { get; set; }

                public class ShrhldngUnlistedCompanyJson
                {
                    /// <summary>
                    /// With NullValueHandling.Ignore, a null list is left out of the output
                    /// entirely, while an empty list is still written as []. On reading, a JSON
                    /// null is skipped, so the property keeps its current value.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsSHEndPreviousYearUCJson> DtlsSHEndPreviousYearUC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsEquityShareEndPrvYrJson> DtlsEquityShareEndPrvYr { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SHDtlsAnyTimePrevYearUCJson> SHDtlsAnyTimePrevYearUC { get; set; }

                    /// <summary>
                    /// One shareholder at the end of the year. Share count, face value, issue price
                    /// and amount received are stored as given, with no check that they agree with
                    /// each other.
                    /// </summary>
                    public class DtlsSHEndPreviousYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        public string AcquisitionDate { get; set; }
                        public long NumberOfSharesHeld { get; set; }
                        public long FaceValuePerShare { get; set; }
                        public long IssuePricePerShare { get; set; }
                        public long AmountReceived { get; set; }
                    }

                    /// <summary>
                    /// One share application at the end of the year. It uses applicant and
                    /// application names in place of the shareholder and acquisition names used by
                    /// the sibling row classes.
                    /// </summary>
                    public class DtlsEquityShareEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string ShareTypeOthers { get; set; }
                        /// <summary>
                        /// Newtonsoft finds this method by its name, ShouldSerialize plus the
                        /// property name, and writes ShareTypeOthers only when it returns true. For
                        /// example, null or "" leaves the key out, and "Preference" writes it.
                        /// Renaming the property without renaming this method silently stops the
                        /// omission.
                        /// </summary>
                        public bool ShouldSerializeShareTypeOthers() { if (string.IsNullOrEmpty(ShareTypeOthers)) return false; else return true; }
                        public string PAN { get; set; }
                        public string ApplicationDate { get; set; }
                        public long NumberOfSharesApplied { get; set; }
                        public long ApplicationMoneyReceived { get; set; }
                        public long FaceValuePerShare { get; set; }
                        public long ProposedIssuePrice { get; set; }
                    }

                    /// <summary>
                    /// One shareholder who held shares at any time during the year, including one
                    /// who stopped. It adds the cessation date, the cessation mode and the PAN of
                    /// the new shareholder to the end-of-year fields.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearUCJson
                    {

                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        public long NumberOfSharesHeld { get; set; }
                        public long FaceValuePerShare { get; set; }
                        public long IssuePricePerShare { get; set; }
                        public long AmountReceived { get; set; }
                        public string AcquisitionDate { get; set; }
                        /// <summary>
                        /// CeaseShareholderDate, CessationMode and NewShareholderPAN are unguarded
                        /// strings, so for a holder who has not ceased, they are written according
                        /// to the serializer's null handling rather than omitted by this class.
                        /// </summary>
                        public string CeaseShareholderDate { get; set; }
                        public string CessationMode { get; set; }
                        public string NewShareholderPAN { get; set; }
                    }
                }
            }

            /// <summary>
            /// First income computation block. Its nested types belong to it alone, so the
            /// same-named ProfBusGainJson, CapGainJson and the rest under PartB_TI2Json and
            /// PartB_TI3Json are distinct C# types. An instance of one cannot be assigned to
            /// another, even though the JSON looks the same.
            /// </summary>
            public class PartB_TIJson
            {
                public long VcCorpusSec11 { get; set; }
                /// <summary>
                /// Here VoluntaryContributions is an object with three amounts, whereas
                /// PartB_TI2Json declares a property of the same name as a long. The same key
                /// therefore holds an object in one block and a number in the other.
                /// </summary>
                public VoluntaryContributionsJson VoluntaryContributions { get; set; }
                public long AggregateIncomeUs1112 { get; set; }
                public long AmtForCharitableUs111 { get; set; }
                public long AmtForCharitableUs111Number { get; set; }
                /// <summary>
                /// Writes AmtForCharitableUs111Number only when it is non-zero. A long defaults to
                /// 0, so an unset value is left out: 0 gives no key, 250 gives 250, and a negative
                /// number is also written because it is not 0.
                /// </summary>
                public bool ShouldSerializeAmtForCharitableUs111Number() { if (AmtForCharitableUs111Number != 0) return true; else return false; }
                public string AmtForCharitableUs111Date { get; set; }
                /// <summary>
                /// Leaves the date out when it is null or empty, so a number written by the method
                /// above can still go out without any date.
                /// </summary>
                public bool ShouldSerializeAmtForCharitableUs111Date() { if (string.IsNullOrEmpty(AmtForCharitableUs111Date)) return false; else return true; }
                public long IncToBeApplied { get; set; }
                public TIDeductionsJson TIDeductions { get; set; }
                public TIAdditionsJson TIAdditions { get; set; }
                public long IncChargeableUs11_4 { get; set; }
                /// <summary>
                /// TotalTI and the other totals are stored fields, not computed ones; the caller
                /// must set them consistently with their parts.
                /// </summary>
                public long TotalTI { get; set; }
                public long IncomeFromHP { get; set; }
                public ProfBusGainJson ProfBusGain { get; set; }
                public CapGainJson CapGain { get; set; }
                public IncFromOSJson IncFromOS { get; set; }
                public long TotIncNotPart7And11Abv { get; set; }
                public long GrossIncome { get; set; }
                public long CurrentYearLoss { get; set; }
                public long TotalIncome { get; set; }
                public long IncChargeableTaxSplRates { get; set; }
                public long DonationsUs115BBC { get; set; }
                public long IncChargUs115BBIIncld13 { get; set; }
                public long AggIncothSpecInc115BBI { get; set; }

                /// <summary>
                /// Breakdown of the voluntary-contribution income; TotIncFromVC is stored beside
                /// the two corpus amounts rather than summed from them.
                /// </summary>
                public class VoluntaryContributionsJson
                {
                    public long TotIncFromVC { get; set; }
                    public long CorpusDonationUS80G { get; set; }
                    public long CorpusOtherThan80G { get; set; }
                }

                /// <summary>
                /// Deduction amounts with their date and flag fields. The two dates each have a
                /// ShouldSerialize guard, while the two string flags are written unguarded.
                /// </summary>
                public class TIDeductionsJson
                {
                    public long AmtAppliedtForCharitablePurpose { get; set; }
                    public long AmtAppForCharitablePurposeRepayment { get; set; }
                    public long AmtAppliedSpecifiedMode { get; set; }
                    public long AmtDeemedForCharitable { get; set; }
                    public string ExercisedBfDueDateFlag { get; set; }
                    public string DateOfFurnishing { get; set; }
                    /// <summary>
                    /// Omits DateOfFurnishing when it is null or "", so the JSON carries that date
                    /// only when one was set.
                    /// </summary>
                    public bool ShouldSerializeDateOfFurnishing() { if (string.IsNullOrEmpty(DateOfFurnishing)) return false; else return true; }
                    public long AmtAccumulatedForCharitable { get; set; }
                    public long AmtFulfilledUs11_2 { get; set; }
                    /// <summary>
                    /// IsForm10Furnished is a text flag with no guard, so it is written even when
                    /// the date that follows it is omitted.
                    /// </summary>
                    public string IsForm10Furnished { get; set; }
                    public string DateOfFurnishingForm10 { get; set; }
                    /// <summary>
                    /// Same empty check as the other date guards; for example, "" leaves
                    /// DateOfFurnishingForm10 out of the output.
                    /// </summary>
                    public bool ShouldSerializeDateOfFurnishingForm10() { if (string.IsNullOrEmpty(DateOfFurnishingForm10)) return false; else return true; }
                    public long TotalDeductions { get; set; }
                }

                /// <summary>
                /// Amounts added back to income, plus one nested object, ExemptionUs11_13Dtl, that
                /// holds a single amount.
                /// </summary>
                public class TIAdditionsJson
                {
                    public long IncChargeableUs115BBI { get; set; }
                    public ExemptionUs11_13DtlJson ExemptionUs11_13Dtl { get; set; }
                    public long IncChargeableUs12_2 { get; set; }
                    public long AmtDsllwblUs111RWS40AIA { get; set; }
                    public long AmtDsllwblUs111RWS40A3 { get; set; }
                    public long IncExp3BUS80G { get; set; }
                    public long IncExp1BUS80G { get; set; }
                    public long AnyOthrIncome { get; set; }
                    public long TotalAdditions { get; set; }

                    public class ExemptionUs11_13DtlJson
                    {
                        public long AnonymousDonationVC { get; set; }
                    }
                }

                /// <summary>
                /// Single-amount wrapper; it still yields a nested JSON object rather than a bare
                /// number under ProfBusGain.
                /// </summary>
                public class ProfBusGainJson
                {
                    public long ProfGainNoSpecBus { get; set; }
                }

                /// <summary>
                /// Capital gains split into short-term and long-term objects plus three stored
                /// totals. Here the two part types are declared inside CapGainJson itself.
                /// </summary>
                public class CapGainJson
                {
                    public ShortTermJson ShortTerm { get; set; }
                    public LongTermJson LongTerm { get; set; }
                    public long ShortTermLongTermTotal { get; set; }
                    public long CapGains30Per115BBH { get; set; }
                    public long TotalCapGains { get; set; }

                    /// <summary>
                    /// Short-term amounts by rate bucket, plus a TotalShortTerm value that the
                    /// caller sets rather than one summed here.
                    /// </summary>
                    public class ShortTermJson
                    {
                        public long ShortTerm15Per { get; set; }
                        public long ShortTerm20Per { get; set; }
                        public long ShortTerm30Per { get; set; }
                        public long ShortTermAppRate { get; set; }
                        public long ShortTermSplRateDTAA { get; set; }
                        public long TotalShortTerm { get; set; }
                    }

                    /// <summary>
                    /// Long-term amounts by rate bucket, laid out like the short-term class with
                    /// its own stored total.
                    /// </summary>
                    public class LongTermJson
                    {
                        public long LongTerm10Per { get; set; }
                        public long LongTerm12_5Per { get; set; }
                        public long LongTerm20Per { get; set; }
                        public long LongTermSplRateDTAA { get; set; }
                        public long TotalLongTerm { get; set; }
                    }
                }

                /// <summary>
                /// Wraps one total so that IncFromOS serializes as an object holding TotIncFromOS.
                /// </summary>
                public class IncFromOSJson
                {
                    public long TotIncFromOS { get; set; }
                }
            }

            /// <summary>
            /// Second income computation block, built mostly from exemption amounts. Its
            /// ShortTermJson and LongTermJson are declared beside CapGainJson rather than inside
            /// it, and CapGainJson's properties reach them through the enclosing class. Where a
            /// type is declared does not change the JSON keys, so the capital-gain output matches
            /// the first block's.
            /// </summary>
            public class PartB_TI2Json
            {
                public long TotExemptionUs10_21to29 { get; set; }
                public long ExemptionUs1021 { get; set; }
                public long ExemptionUs10_23A { get; set; }
                public long ExemptionUs10_23AAA { get; set; }
                public long ExemptionUs10_23B { get; set; }
                public long ExemptionUs10_23EC { get; set; }
                public long ExemptionUs10_23ED { get; set; }
                public long ExemptionUs10_23EE { get; set; }
                public long ExemptionUs10_29A { get; set; }
                /// <summary>
                /// TotExemptionUs10_23Cto10_47 is a stored total placed before the amounts it
                /// groups; no code here adds them up.
                /// </summary>
                public long TotExemptionUs10_23Cto10_47 { get; set; }
                public long ExemptionUs10_23Ciiiab { get; set; }
                public long ExemptionUs10_23Ciiiac { get; set; }
                public long ExemptionUs10_23Ciiiad { get; set; }
                public long ExemptionUs10_23Ciiiae { get; set; }
                public long ExemptionUs10_23D { get; set; }
                public long ExemptionUs10_23DA { get; set; }
                public long ExemptionUs10_23FB { get; set; }
                public long ExemptionUs10_24 { get; set; }
                public long ExemptionUs10_46 { get; set; }
                public long ExemptionUs10_46A { get; set; }
                public long ExemptionUs10_46B { get; set; }
                public long ExemptionUs10_47 { get; set; }
                public long IncomeChargeable11_3 { get; set; }
                public long ExemptionUs13_A { get; set; }
                public long ExemptionUs13_B { get; set; }
                /// <summary>
                /// A plain long here, so JSON written from PartB_TI's object-valued
                /// VoluntaryContributions cannot be read into this class under the same key.
                /// </summary>
                public long VoluntaryContributions { get; set; }
                public long IncomeFromHP { get; set; }
                public ProfBusGainJson ProfBusGain { get; set; }
                public CapGainJson CapGain { get; set; }
                public IncFromOSJson IncFromOS { get; set; }
                public long TotIncNotPart7And11Abv { get; set; }
                public long GrossIncome { get; set; }
                public long CurrentYearLoss { get; set; }
                /// <summary>
                /// GrossTotalIncome appears in this block where the first block has TotalIncome;
                /// they are different keys.
                /// </summary>
                public long GrossTotalIncome { get; set; }
                public long IncChargeableTaxSplRates { get; set; }
                public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                public long AggregateIncome { get; set; }
                public long IncChrgbleMaxMarginalRates { get; set; }

                public class ProfBusGainJson
                {
                    public long ProfGainNoSpecBus { get; set; }
                }

                /// <summary>
                /// Same members as the first block's CapGainJson, but it is a separate type that
                /// refers to the ShortTermJson and LongTermJson declared just below.
                /// </summary>
                public class CapGainJson
                {
                    public ShortTermJson ShortTerm { get; set; }
                    public LongTermJson LongTerm { get; set; }
                    public long ShortTermLongTermTotal { get; set; }
                    public long CapGains30Per115BBH { get; set; }
                    public long TotalCapGains { get; set; }
                }

                public class ShortTermJson
                {
                    public long ShortTerm15Per { get; set; }
                    public long ShortTerm20Per { get; set; }
                    public long ShortTerm30Per { get; set; }
                    public long ShortTermAppRate { get; set; }
                    public long ShortTermSplRateDTAA { get; set; }
                    public long TotalShortTerm { get; set; }
                }

                public class LongTermJson
                {
                    public long LongTerm10Per { get; set; }
                    public long LongTerm12_5Per { get; set; }
                    public long LongTerm20Per { get; set; }
                    public long LongTermSplRateDTAA { get; set; }
                    public long TotalLongTerm { get; set; }
                }

                public class IncFromOSJson
                {
                    public long TotIncFromOS { get; set; }
                }
            }

            /// <summary>
            /// Third income computation block. It holds one ComputationIncChargeable object, and
            /// that object reaches the sibling classes declared below it.
            /// </summary>
            public class PartB_TI3Json
            {
                public ComputationIncChargeableJson ComputationIncChargeable { get; set; }
                /// <summary>
                /// Carries the stored running figures of the computation. Expense disallowances,
                /// additions and income not forming part are each kept in their own nested object.
                /// </summary>
                public class ComputationIncChargeableJson
                {
                    public long TotIncPrevYr { get; set; }
                    public long TotExpIncur { get; set; }
                    public ExpDisallowedJson ExpDisallowed { get; set; }
                    public AdditionsJson Additions { get; set; }
                    public long IncChargSec114 { get; set; }
                    public long SumTotal { get; set; }
                    public IncNotFormingJson IncNotForming { get; set; }
                    public long LossCurYrToBeSetOff { get; set; }
                    public long TotalInc { get; set; }
                    public long IncIncludedChargRateSpec { get; set; }
                    public long AnonymousDonation { get; set; }
                    public long IncChargSec115BBI { get; set; }
                    /// <summary>
                    /// IncChagrgSec13 is spelled as shown, and that spelling is the JSON key, so
                    /// renaming it changes the key written and read.
                    /// </summary>
                    public long IncChagrgSec13 { get; set; }
                }

                /// <summary>
                /// Disallowed expense amounts with a stored TotExpDisall that the caller must keep
                /// consistent.
                /// </summary>
                public class ExpDisallowedJson
                {
                    public long ExpCorpusStandingCredit { get; set; }
                    public long ExpLoanBorrow { get; set; }
                    public long DeprRespAsset { get; set; }
                    public long ExpFormContri { get; set; }
                    public long CapExp { get; set; }
                    public long AmtDisallSubClauseiaSec40 { get; set; }
                    public long AmtDisallSubSec3Sec40A { get; set; }
                    public long AmtDisallSubSec3ASec40A { get; set; }
                    public long AnyOthDisall { get; set; }
                    public long TotExpDisall { get; set; }
                }

                /// <summary>
                /// Additions for this block. It has its own IncChargSec115BBI, separate from the
                /// one on ComputationIncChargeableJson, so the two keys sit at different depths.
                /// </summary>
                public class AdditionsJson
                {
                    public long IncChargSec115BBI { get; set; }
                    public long IncExemptNotAvail { get; set; }
                    public long IncChargSec122 { get; set; }
                    public long IncExpl3B { get; set; }
                    public long IncExpl1B { get; set; }
                    public long AnyOthrIncome { get; set; }
                    public long TotAdditions { get; set; }
                }
                /// <summary>
                /// Income not forming part of the computation. Most entries are plain longs, but
                /// CapGain is an object, so its JSON nests one level deeper than its siblings.
                /// </summary>
                public class IncNotFormingJson
                {
                    public long IncFromHP { get; set; }
                    public long ProfitGainsBP { get; set; }
                    public CapGainJson CapGain { get; set; }
                    public long IncOS { get; set; }
                    public long Total { get; set; }
                }
                /// <summary>
                /// Same shape as the other CapGainJson classes, declared again for this block.
                /// </summary>
                public class CapGainJson
                {
                    public ShortTermJson ShortTerm { get; set; }
                    public LongTermJson LongTerm { get; set; }
                    public long ShortTermLongTermTotal { get; set; }
                    public long CapGains30Per115BBH { get; set; }
                    public long TotalCapGains { get; set; }
                }

                /// <summary>
                /// Declared at block level and used by CapGainJson above, as in PartB_TI2Json.
                /// </summary>
                public class ShortTermJson
                {
                    public long ShortTerm15Per { get; set; }
                    public long ShortTerm20Per { get; set; }
                    public long ShortTerm30Per { get; set; }
                    public long ShortTermAppRate { get; set; }
                    public long ShortTermSplRateDTAA { get; set; }
                    public long TotalShortTerm { get; set; }
                }

                /// <summary>
                /// Long-term rate buckets for this block, mirroring the other two blocks.
                /// </summary>
                public class LongTermJson
                {
                    public long LongTerm10Per { get; set; }
                    public long LongTerm12_5Per { get; set; }
                    public long LongTerm20Per { get; set; }
                    public long LongTermSplRateDTAA { get; set; }
                    public long TotalLongTerm { get; set; }
                }
            }

            public partial class PartB_TTIJson
            {

                /// <summary>
                /// Tax computation, taxes paid and refund are each an object set by the caller;
                /// nothing in this class links their amounts.
                /// </summary>
                public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                public TaxPaidJson TaxPaid { get; set; }
                public RefundJson Refund { get; set; }
                /// <summary>
                /// A text flag on the tax block itself, written as stored, with no guard.
                /// </summary>
                public string AssetOutsideIndiaFlg { get; set; }

                /// <summary>
                /// Tax on income, surcharge, cess, relief and interest. Each total is a stored long
                /// next to its parts.
                /// </summary>
                public class ComputationOfTaxLiabilityJson
                {
                    public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                    public long Surcharge25ofSI { get; set; }
                    public long SurchargeOnTaxPayable { get; set; }
                    public long TotalSurcharge { get; set; }
                    public long EducationCess { get; set; }
                    public long GrossTaxLiability { get; set; }
                    public TaxReliefJson TaxRelief { get; set; }
                    public long NetTaxLiability { get; set; }
                    public IntrstPayJson IntrstPay { get; set; }
                    public long AggregateTaxInterestLiability { get; set; }

                    /// <summary>
                    /// Tax figures by rate kind, with a TaxPayableOnTotInc value stored rather than
                    /// computed.
                    /// </summary>
                    public class TaxPayableOnTIJson
                    {
                        public long TaxAtNormalRates { get; set; }
                        public long TaxAtSpecialRates { get; set; }
                        public long DonationUs115BC { get; set; }
                        public long TaxIncChargUs115BBI { get; set; }
                        public long TaxAtMarginalRate { get; set; }
                        public long RebateOnAgricultureInc { get; set; }
                        public long TaxPayableOnTotInc { get; set; }
                    }

                    /// <summary>
                    /// Relief under two sections plus a stored TotTaxRelief.
                    /// </summary>
                    public class TaxReliefJson
                    {
                        public long Section90 { get; set; }
                        public long Section91 { get; set; }
                        public long TotTaxRelief { get; set; }
                    }

                    /// <summary>
                    /// The three interest amounts and the late fee, with a stored TotalIntrstPay.
                    /// </summary>
                    public class IntrstPayJson
                    {
                        public long IntrstPayUs234A { get; set; }
                        public long IntrstPayUs234B { get; set; }
                        public long IntrstPayUs234C { get; set; }
                        public long LateFilingFee234F { get; set; }
                        public long TotalIntrstPay { get; set; }
                    }
                }

                /// <summary>
                /// Wraps the taxes-paid breakdown together with the balance still payable.
                /// </summary>
                public class TaxPaidJson
                {
                    public TaxesPaidJson TaxesPaid { get; set; }
                    public long BalTaxPayable { get; set; }

                    /// <summary>
                    /// Advance tax, TDS, TCS and self-assessment tax, with a stored total that is
                    /// not summed here.
                    /// </summary>
                    public class TaxesPaidJson
                    {
                        public long AdvanceTax { get; set; }
                        public long TDS { get; set; }
                        public long TCS { get; set; }
                        public long SelfAssessmentTax { get; set; }
                        public long TotalTaxesPaid { get; set; }
                    }
                }

                public partial class RefundJson
                {
                    /// <summary>
                    /// RefundDue and the amount payable are both stored longs, so a return with
                    /// nothing due still writes 0 for them.
                    /// </summary>
                    public long RefundDue { get; set; }
                    public long NetTaxPyblOn115TDInc { get; set; }
                    /// <summary>
                    /// Bank details sit under the refund; BankAccountDtlsJson is partial, so it may
                    /// have more members than the three declared here.
                    /// </summary>
                    public BankAccountDtlsJson BankAccountDtls { get; set; }

                    public partial class BankAccountDtlsJson
                    {
                        /// <summary>
                        /// BankDtlsFlag is a text flag that is not tied to whether either list
                        /// below is filled.
                        /// </summary>
                        public string BankDtlsFlag { get; set; }
                        /// <summary>
                        /// AddtnlBankDetails has no NullValueHandling attribute, unlike
                        /// ForeignBankDetails, so a null list follows the serializer settings,
                        /// while a null ForeignBankDetails is always left out.
                        /// </summary>
                        public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }

                        /// <summary>
                        /// Leaves ForeignBankDetails out when it is null, and on reading skips a
                        /// JSON null; an empty list is still written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }
                    }
                }
            }
        }


    }
}
