/*
 * Defines the data shapes that Json.NET reads and writes for one return. They cover
 * foreign-holding detail rows, unlisted-company shareholder lists, and the income and tax
 * computation blocks of several parts. No type holds logic beyond property storage and a few
 * ShouldSerialize checks. Amounts are long integers and dates, codes and flags are plain strings.
 * Each block is a nested class reached through a property on its parent, so the JSON nesting
 * follows the class nesting. No JsonProperty attribute sets a name, so every JSON key is the C#
 * property name exactly as spelled.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR7_23MainJson
    {
        public partial class ITR7Json
        {
            public partial class ScheduleFAJson
            {
            }

            /// <summary>
            /// One flat record per foreign account. It has no ShouldSerialize methods or
            /// attributes, so every property is emitted on serialization, subject only to the
            /// serializer's own settings.
            /// </summary>
            public class DetailsForiegnBankJson
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string Bankname { get; set; }
                public string AddressOfBank { get; set; }
                public string ZipCode { get; set; }
                public string ForeignAccountNumber { get; set; }
                public string OwnerStatus { get; set; }
                /// <summary>
                /// The opening date is a string, so whatever format the caller supplies is passed
                /// through; nothing here parses or checks it.
                /// </summary>
                public string AccOpenDate { get; set; }
                /// <summary>
                /// Balances are long, so an amount that was never set serializes as 0 rather than
                /// being left out, and fractions cannot be carried.
                /// </summary>
                public long PeakBalanceDuringYear { get; set; }
                public long ClosingBalance { get; set; }
                public long IntrstAccured { get; set; }
            }


            /// <summary>
            /// Uses the same country, zip and account layout as the bank record but with different
            /// property names (FinancialInstName, Status, PeakBalanceDuringPeriod). The two classes
            /// therefore produce different JSON keys and are not interchangeable.
            /// </summary>
            public class DtlsForeignCustodialAccJson
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string FinancialInstName { get; set; }
                public string FinancialInstAddress { get; set; }
                public string ZipCode { get; set; }
                public string AccountNumber { get; set; }
                public string Status { get; set; }
                public string AccOpenDate { get; set; }
                public long PeakBalanceDuringPeriod { get; set; }
                public long ClosingBalance { get; set; }
                public long GrossAmtPaidCredited { get; set; }
                /// <summary>
                /// A free-text description that goes with GrossAmtPaidCredited. No code here links
                /// the two or requires one when the other is set.
                /// </summary>
                public string NatureOfAmount { get; set; }
            }

            /// <summary>
            /// Keeps the gross amount paid or credited and the gross proceeds as two separate
            /// totals. Neither is derived from the other or from the balances.
            /// </summary>
            public class DtlsForeignEquityDebtInterestJson
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string NameOfEntity { get; set; }
                public string AddressOfEntity { get; set; }
                public string ZipCode { get; set; }
                public string NatureOfEntity { get; set; }
                public string InterestAcquiringDate { get; set; }
                public long InitialValOfInvstmnt { get; set; }
                public long PeakBalanceDuringPeriod { get; set; }
                public long ClosingBalance { get; set; }
                public long TotGrossAmtPaidCredited { get; set; }
                public long TotGrossProceeds { get; set; }
            }

            /// <summary>
            /// The smallest foreign record: it has no account number and no balance history, only a
            /// contract date, the cash or surrender value and a gross amount.
            /// </summary>
            public class DtlsForeignCashValueInsuranceJson
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string FinancialInstName { get; set; }
                public string FinancialInstAddress { get; set; }
                public string ZipCode { get; set; }
                public string ContractDate { get; set; }
                public long CashValOrSurrenderVal { get; set; }
                public long TotGrossAmtPaidCredited { get; set; }
            }

            /// <summary>
            /// The IncTaxAmt, IncTaxSch and IncTaxSchNo trio also appears on the property and
            /// other-asset records. Each class declares it separately with no shared base type, so
            /// a change to that shape must be repeated by hand on each class.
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
                /// <summary>
                /// DateHeld is a string like the other dates, so any format is written as given.
                /// </summary>
                public string DateHeld { get; set; }
                public long TotalInvestment { get; set; }
                public long IncFromInt { get; set; }
                public string NatureOfInc { get; set; }
                public long IncTaxAmt { get; set; }
                public string IncTaxSch { get; set; }
                public string IncTaxSchNo { get; set; }
            }
            /// <summary>
            /// Same pattern as the financial-interest record, with IncDrvProperty holding the
            /// income from the property and Ownership kept as free text.
            /// </summary>
            public class DetailsImmovablePropertyJson
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }

                public string ZipCode { get; set; }

                public string AddressOfProperty { get; set; }
                public string Ownership { get; set; }
                public string DateOfAcq { get; set; }
                public long TotalInvestment { get; set; }
                public long IncDrvProperty { get; set; }
                public string NatureOfInc { get; set; }
                public long IncTaxAmt { get; set; }
                public string IncTaxSch { get; set; }
                public string IncTaxSchNo { get; set; }
            }
            /// <summary>
            /// Same layout as the property record, but the income amount is named IncDrvAsset. A
            /// mapper that copies between these records by name must handle that difference.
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
            /// The yes/no style flag IncAccuredTaxFlag is a string kept beside the IncAccuredInAcc
            /// amount. Nothing here ties them together, so both are written whatever their values.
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

                public string IncAccuredTaxFlag { get; set; }
                public long IncAccuredInAcc { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }

            /// <summary>
            /// Other trustees, the settlor and the beneficiaries each get a single name string and
            /// a single address string, so several people must be joined into one string by whoever
            /// fills the record.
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
                /// A string flag paired with IncDrvFromTrust and the offered amount. None of them
                /// is checked against the others here.
                /// </summary>
                public string IncDrvTaxFlag { get; set; }
                public long IncDrvFromTrust { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }


            /// <summary>
            /// Income from a person outside the country. It uses the same offered-amount trio as
            /// the trust and signing-authority records but keeps its derived income in IncDerived.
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
            /// Holds one ShrhldngUnlistedCompanyJson. That property has no NullValueHandling
            /// attribute, so a null value follows the serializer's general null setting.
            /// </summary>
            public class ScheduleSHJson
            {
                /// <summary>
                /// The three shareholder lists inside this block are the only members in the file
                /// marked to be skipped when null.
                /// </summary>
                public ShrhldngUnlistedCompanyJson ShrhldngUnlistedCompany { get; set; }
                public class ShrhldngUnlistedCompanyJson
                {
                    /// <summary>
                    /// NullValueHandling.Ignore removes this key when the list is null, whatever
                    /// the serializer's general null setting. An empty list is not null and is
                    /// still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsSHEndPreviousYearUCJson> DtlsSHEndPreviousYearUC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsEquityShareEndPrvYrJson> DtlsEquityShareEndPrvYr { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SHDtlsAnyTimePrevYearUCJson> SHDtlsAnyTimePrevYearUC { get; set; }
                    /// <summary>
                    /// One row per shareholder at the end of the year. AcquisitionDate sits between
                    /// the identifiers and the share counts, and JSON keys come out in declaration
                    /// order.
                    /// </summary>
                    public class DtlsSHEndPreviousYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Json.NET looks for a method named ShouldSerialize followed by the
                        /// property name and skips Aadhaar when it returns false. Both null and ""
                        /// are dropped, but a value made only of spaces is still written.
                        /// </summary>
                        public bool ShouldSerializeAadhaar() { if (string.IsNullOrEmpty(Aadhaar)) return false; else return true; }
                        public string AcquisitionDate { get; set; }
                        /// <summary>
                        /// Counts and per-share values are long, so a share price with a fractional
                        /// part cannot be stored. Unset values are written as 0.
                        /// </summary>
                        public long NumberOfSharesHeld { get; set; }
                        public long FaceValuePerShare { get; set; }
                        public long IssuePricePerShare { get; set; }
                        public long AmountReceived { get; set; }
                    }

                    /// <summary>
                    /// One row per share application rather than per holding. It is keyed by
                    /// ApplicantName instead of ShareholderName, so rows do not line up with the
                    /// holding rows by property name.
                    /// </summary>
                    public class DtlsEquityShareEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string ShareTypeOthers { get; set; }
                        /// <summary>
                        /// ShareTypeOthers is left out only when it is null or empty. Nothing
                        /// checks that ShareType actually calls for it, so a stale value is still
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeShareTypeOthers() { if (string.IsNullOrEmpty(ShareTypeOthers)) return false; else return true; }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Follows the same null-or-empty rule as the Aadhaar property on the
                        /// holding row.
                        /// </summary>
                        public bool ShouldSerializeAadhaar() { if (string.IsNullOrEmpty(Aadhaar)) return false; else return true; }
                        public string ApplicationDate { get; set; }
                        public long NumberOfSharesApplied { get; set; }
                        public long ApplicationMoneyReceived { get; set; }
                        public long FaceValuePerShare { get; set; }
                        public long ProposedIssuePrice { get; set; }

                    }

                    /// <summary>
                    /// Records anyone who held shares at some point in the year. It adds the
                    /// cessation date and mode, and the PAN and Aadhaar of the new shareholder.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar() { if (string.IsNullOrEmpty(Aadhaar)) return false; else return true; }
                        public long NumberOfSharesHeld { get; set; }
                        public long FaceValuePerShare { get; set; }
                        public long IssuePricePerShare { get; set; }
                        public long AmountReceived { get; set; }
                        public string AcquisitionDate { get; set; }
                        /// <summary>
                        /// CeaseShareholderDate and CessationMode are plain strings with no
                        /// ShouldSerialize method, so they are written even when the holder never
                        /// ceased.
                        /// </summary>
                        public string CeaseShareholderDate { get; set; }
                        public string CessationMode { get; set; }
                        public string NewShareholderPAN { get; set; }
                        public string NewShareholderAadhaar { get; set; }
                        /// <summary>
                        /// Only NewShareholderAadhaar gets a ShouldSerialize check.
                        /// NewShareholderPAN has none, so it is written even when null or empty.
                        /// </summary>
                        public bool ShouldSerializeNewShareholderAadhaar() { if (string.IsNullOrEmpty(NewShareholderAadhaar)) return false; else return true; }
                    }

                }

            }

            /// <summary>
            /// A computation block that mixes flat long totals with nested sub-blocks. Totals such
            /// as TotalTI, GrossIncome and TotalIncome are stored values, not computed ones, so
            /// nothing here keeps them consistent with their parts.
            /// </summary>
            public class PartB_TIJson
            {
                public long VcCorpusSec11 { get; set; }
                /// <summary>
                /// In this block VoluntaryContributions is an object with three amounts.
                /// PartB_TI2Json uses the same key for a single long, so the JSON shape under that
                /// key depends on the block.
                /// </summary>
                public VoluntaryContributionsJson VoluntaryContributions { get; set; }
                public long AggregateIncomeUs1112 { get; set; }
                public long AmtForCharitableUs111 { get; set; }
                public long AmtForCharitableUs111Number { get; set; }
                /// <summary>
                /// A long cannot be null, so zero stands for "not given": a value of 0 drops the
                /// key, while any non-zero value, including a negative one, is written.
                /// </summary>
                public bool ShouldSerializeAmtForCharitableUs111Number() { if (AmtForCharitableUs111Number != 0) return true; else return false; }
                public string AmtForCharitableUs111Date { get; set; }
                /// <summary>
                /// The date that goes with the number above is dropped when null or empty. Each of
                /// the two checks is made on its own, so one can be written without the other.
                /// </summary>
                public bool ShouldSerializeAmtForCharitableUs111Date() { if (string.IsNullOrEmpty(AmtForCharitableUs111Date)) return false; else return true; }
                public long IncToBeApplied { get; set; }
                /// <summary>
                /// The deductions and additions sub-blocks each carry their own total. Neither
                /// total is computed or checked against TotalTI here.
                /// </summary>
                public TIDeductionsJson TIDeductions { get; set; }
                public TIAdditionsJson TIAdditions { get; set; }
                public long IncChargeableUs11_4 { get; set; }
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
                /// The three voluntary-contribution amounts are stored on their own. TotIncFromVC
                /// is not summed from the two corpus figures.
                /// </summary>
                public class VoluntaryContributionsJson
                {
                    public long TotIncFromVC { get; set; }
                    public long CorpusDonationUS80G { get; set; }
                    public long CorpusOtherThan80G { get; set; }
                }
                /// <summary>
                /// TotalDeductions is a stored field, not the sum of the lines above it. Whoever
                /// fills the block must set it.
                /// </summary>
                public class TIDeductionsJson
                {
                    public long AmtAppliedtForCharitablePurpose { get; set; }
                    public long AmtAppForCharitablePurposeRepayment { get; set; }
                    public long AmtAppliedSpecifiedMode { get; set; }
                    public long AmtDeemedForCharitable { get; set; }
                    /// <summary>
                    /// The flag and DateOfFurnishing are independent: the date is omitted when
                    /// empty whatever the flag says, and the flag is always written.
                    /// </summary>
                    public string ExercisedBfDueDateFlag { get; set; }
                    public string DateOfFurnishing { get; set; }
                    public bool ShouldSerializeDateOfFurnishing() { if (string.IsNullOrEmpty(DateOfFurnishing)) return false; else return true; }
                    public long AmtAccumulatedForCharitable { get; set; }
                    public long AmtFulfilledUs11_2 { get; set; }
                    public long TotalDeductions { get; set; }
                }

                /// <summary>
                /// ExemptionUs11_13DtlJson is declared inside this class, so from outside it must
                /// be named through TIAdditionsJson.
                /// </summary>
                public class TIAdditionsJson
                {
                    public long IncChargeableUs115BBI { get; set; }
                    public ExemptionUs11_13DtlJson ExemptionUs11_13Dtl { get; set; }
                    public class ExemptionUs11_13DtlJson
                    {
                        public long AnonymousDonationVC { get; set; }
                    }
                    public long IncChargeableUs12_2 { get; set; }
                    public long AmtDsllwblUs111RWS40AIA { get; set; }
                    public long AmtDsllwblUs111RWS40A3 { get; set; }
                    public long IncExp3BUS80G { get; set; }
                    public long IncExp1BUS80G { get; set; }
                    /// <summary>
                    /// TotalAdditions is stored, not summed from the additions above.
                    /// </summary>
                    public long TotalAdditions { get; set; }
                }

                public class ProfBusGainJson
                {
                    public long ProfGainNoSpecBus { get; set; }
                }

                /// <summary>
                /// Here ShortTermJson and LongTermJson are nested inside CapGainJson, whereas
                /// PartB_TI2Json and PartB_TI3Json declare them as siblings. The members match, but
                /// the classes are distinct types, so copying between blocks needs member-by-member
                /// assignment.
                /// </summary>
                public class CapGainJson
                {
                    public ShortTermJson ShortTerm { get; set; }
                    public class ShortTermJson
                    {
                        public long ShortTerm15Per { get; set; }
                        public long ShortTerm30Per { get; set; }
                        public long ShortTermAppRate { get; set; }
                        public long ShortTermSplRateDTAA { get; set; }
                        public long TotalShortTerm { get; set; }
                    }
                    public LongTermJson LongTerm { get; set; }
                    public class LongTermJson
                    {
                        public long LongTerm10Per { get; set; }
                        public long LongTerm20Per { get; set; }
                        public long LongTermSplRateDTAA { get; set; }
                        public long TotalLongTerm { get; set; }
                    }
                    /// <summary>
                    /// The combined short- and long-term total and TotalCapGains are separate
                    /// stored fields. The 115BBH amount sits between them, and no code relates the
                    /// three.
                    /// </summary>
                    public long ShortTermLongTermTotal { get; set; }
                    public long CapGains30Per115BBH { get; set; }
                    public long TotalCapGains { get; set; }
                }

                /// <summary>
                /// A wrapper with a single total. Keeping it an object gives the JSON a nested
                /// IncFromOS element instead of a bare number.
                /// </summary>
                public class IncFromOSJson
                {
                    public long TotIncFromOS { get; set; }
                }


            }
            /// <summary>
            /// A flat list of exemption amounts with two stored subtotals, TotExemptionUs10_21to29
            /// and TotExemptionUs10_23Cto10_47. Every long is written even when zero, and nothing
            /// sums the subtotals.
            /// </summary>
            public class PartB_TI2Json
            {
                public long TotExemptionUs10_21to29 { get; set; }
                public long ExemptionUs1021 { get; set; }
                public long ExemptionUs10_22B { get; set; }
                public long ExemptionUs10_23A { get; set; }
                public long ExemptionUs10_23AAA { get; set; }
                public long ExemptionUs10_23B { get; set; }
                public long ExemptionUs10_23EC { get; set; }
                public long ExemptionUs10_23ED { get; set; }
                public long ExemptionUs10_23EE { get; set; }
                public long ExemptionUs10_29A { get; set; }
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
                public long ExemptionUs10_47 { get; set; }
                public long IncomeChargeable11_3 { get; set; }
                public long ExemptionUs13_A { get; set; }
                public long ExemptionUs13_B { get; set; }
                /// <summary>
                /// This is a single long here, unlike the object with the same name in
                /// PartB_TIJson.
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
                /// GrossTotalIncome, AggregateIncome and the maximum-marginal-rate amount are
                /// stored independently. No code derives them from the income heads above.
                /// </summary>
                public long GrossTotalIncome { get; set; }
                public long IncChargeableTaxSplRates { get; set; }
                public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                public long AggregateIncome { get; set; }
                public long IncChrgbleMaxMarginalRates { get; set; }

                /// <summary>
                /// Has the same members as the ProfBusGainJson in PartB_TIJson but is a separate
                /// nested type, so instances cannot be assigned across the two blocks.
                /// </summary>
                public class ProfBusGainJson
                {
                    public long ProfGainNoSpecBus { get; set; }
                }
                /// <summary>
                /// Refers to the sibling ShortTermJson and LongTermJson declared just below inside
                /// PartB_TI2Json, not to the ones nested in PartB_TIJson.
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
                /// Its members match the short-term shape of the other blocks, which keeps the JSON
                /// the same while the C# types stay distinct.
                /// </summary>
                public class ShortTermJson
                {
                    public long ShortTerm15Per { get; set; }
                    public long ShortTerm30Per { get; set; }
                    public long ShortTermAppRate { get; set; }
                    public long ShortTermSplRateDTAA { get; set; }
                    public long TotalShortTerm { get; set; }
                }
                public class LongTermJson
                {
                    public long LongTerm10Per { get; set; }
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
            /// Holds two independent blocks: the reasons a clause applies, and the computation of
            /// chargeable income.
            /// </summary>
            public class PartB_TI3Json
            {
                public ReasonsOfClauseApplicabilityJson ReasonsOfClauseApplicability { get; set; }
                public ComputationIncChargeableJson ComputationIncChargeable { get; set; }

                /// <summary>
                /// Each of the four flags is written only when it is non-empty. An instance with
                /// all four null or "" serializes as an empty object {}.
                /// </summary>
                public class ReasonsOfClauseApplicabilityJson
                {
                    public string Clause15Sec2ProvisioFlag { get; set; }
                    public bool ShouldSerializeClause15Sec2ProvisioFlag() { if (string.IsNullOrEmpty(Clause15Sec2ProvisioFlag)) return false; else return true; }
                    public string SubClauseiSec12AViolateFlag { get; set; }
                    public bool ShouldSerializeSubClauseiSec12AViolateFlag() { if (string.IsNullOrEmpty(SubClauseiSec12AViolateFlag)) return false; else return true; }
                    public string SubClauseiiSec12AViolateFlag { get; set; }
                    public bool ShouldSerializeSubClauseiiSec12AViolateFlag() { if (string.IsNullOrEmpty(SubClauseiiSec12AViolateFlag)) return false; else return true; }
                    public string SubSec1Sec12AViolateFlag { get; set; }
                    public bool ShouldSerializeSubSec1Sec12AViolateFlag() { if (string.IsNullOrEmpty(SubSec1Sec12AViolateFlag)) return false; else return true; }
                }
                /// <summary>
                /// SumTotal and TotalInc are stored fields. Nothing here adds TotIncPrevYr, the
                /// disallowed expenses and the additions together, so callers must keep them
                /// consistent.
                /// </summary>
                public class ComputationIncChargeableJson
                {
                    public long TotIncPrevYr { get; set; }
                    public long TotExpIncur { get; set; }
                    public ExpDisallowedJson ExpDisallowed { get; set; }
                    public AdditionsJson Additions { get; set; }
                    public long IncChargSec114 { get; set; }
                    public long SumTotal { get; set; }

                    /// <summary>
                    /// Income not forming part of the computation is nested with its own Total, and
                    /// that total is again not computed here.
                    /// </summary>
                    public IncNotFormingJson IncNotForming { get; set; }
                    public long LossCurYrToBeSetOff { get; set; }
                    public long TotalInc { get; set; }
                    public long IncIncludedChargRateSpec { get; set; }
                    public long AnonymousDonation { get; set; }
                    public long IncChargSec115BBI { get; set; }
                    /// <summary>
                    /// The property name is used as spelled, so the JSON key is IncChagrgSec13.
                    /// </summary>
                    public long IncChagrgSec13 { get; set; }

                }
                /// <summary>
                /// TotExpDisall is stored alongside the individual disallowances and is not derived
                /// from them.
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
                /// IncChargSec115BBI appears both here and on ComputationIncChargeableJson as two
                /// separate properties. Nothing keeps them equal.
                /// </summary>
                public class AdditionsJson
                {
                    public long IncChargSec115BBI { get; set; }
                    public long IncExemptNotAvail { get; set; }
                    public long IncChargSec122 { get; set; }
                    public long IncExpl3B { get; set; }
                    public long IncExpl1B { get; set; }
                    public long TotAdditions { get; set; }
                }
                /// <summary>
                /// IncFromHP and ProfitGainsBP are flat amounts, while capital gains nest a further
                /// object two levels deep.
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
                /// This is the third copy of the capital-gains shape. A change to the capital-gains
                /// fields must be made in each of the three blocks.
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
                /// This is a sibling declaration inside PartB_TI3Json, with the same members as the
                /// other short-term types.
                /// </summary>
                public class ShortTermJson
                {
                    public long ShortTerm15Per { get; set; }
                    public long ShortTerm30Per { get; set; }
                    public long ShortTermAppRate { get; set; }
                    public long ShortTermSplRateDTAA { get; set; }
                    public long TotalShortTerm { get; set; }
                }
                public class LongTermJson
                {
                    public long LongTerm10Per { get; set; }
                    public long LongTerm20Per { get; set; }
                    public long LongTermSplRateDTAA { get; set; }
                    public long TotalLongTerm { get; set; }
                }

            }


            public partial class PartB_TTIJson
            {
                /// <summary>
                /// The property takes its type's name without the Json suffix, as every block in
                /// this file does, so the JSON key is ComputationOfTaxLiability.
                /// </summary>
                public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                public partial class ComputationOfTaxLiabilityJson
                {
                    /// <summary>
                    /// Only TaxPayableOnTI is declared on the nested liability class at this point.
                    /// </summary>
                    public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                }
                /// <summary>
                /// TaxPaid and Refund have no NullValueHandling attribute, so when unset they
                /// follow the serializer's general null handling.
                /// </summary>
                public TaxPaidJson TaxPaid { get; set; }
                public RefundJson Refund { get; set; }
                /// <summary>
                /// The flag is a string rather than a bool, so its allowed values are not limited
                /// here, and it is written even when null.
                /// </summary>
                public string AssetOutsideIndiaFlg { get; set; }
            }


        }
    }
}
