/*
 * Defines nested data classes that Newtonsoft.Json maps to and from the JSON objects of several
 * return schedules: exempt and other income rows, pass-through income, additional-tax figures with
 * deposits, accreted-income figures, foreign-source income, tax relief and foreign holdings. The
 * classes hold no logic beyond rules that decide which keys appear when an object is written. Two
 * mechanisms do this: JsonProperty with NullValueHandling.Ignore drops a key whose object or list
 * is null, and Newtonsoft's ShouldSerialize-plus-property-name convention calls a bool method
 * before writing that property, here dropping strings that are null or empty and numbers that are
 * exactly 0. Members with neither rule are written as they stand under default settings, so a long
 * prints 0 and an unset string, object or list prints null. Reading JSON fills the same properties
 * by name; the ShouldSerialize methods play no part in it.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5U_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleEIJson
                {
                    /// <summary>
                    /// Wrapper whose only member is the list of detail rows; each row pairs an
                    /// amount with country, article and head-of-income text.
                    /// </summary>
                    public class IncNotChrgblAsPerDTAAJson
                    {
                        /// <summary>
                        /// This list has no NullValueHandling attribute, unlike most lists in this
                        /// file, so with default settings a null list is written as a JSON null
                        /// rather than left out.
                        /// </summary>
                        public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }

                        /// <summary>
                        /// One row; the amount and five descriptive strings are written every time,
                        /// and TRCFlag is the only optional key.
                        /// </summary>
                        public class IncNotChrgblAsPerDTAADtlsJson
                        {
                            /// <summary>
                            /// Whole-number amount with no guard, so a value of 0 still appears in
                            /// the output.
                            /// </summary>
                            public long AmountOfIncome { get; set; }
                            public string NatureOfIncome { get; set; }
                            public string CountryName { get; set; }
                            public string CountryCodeExcludingIndia { get; set; }
                            public string ArticleOfDTAA { get; set; }
                            public string HeadOfIncome { get; set; }

                            public string TRCFlag { get; set; }
                            /// <summary>
                            /// Newtonsoft finds this method by its name and calls it before writing
                            /// TRCFlag. Example: null or "" returns false and the key is left out;
                            /// any other value, even a single space, returns true because
                            /// IsNullOrEmpty does not trim.
                            /// </summary>
                            public bool ShouldSerializeTRCFlag()
                            {
                                if (string.IsNullOrEmpty(TRCFlag)) return false; else return true;
                            }
                        }
                    }
                    /// <summary>
                    /// Holds a dividend amount, a descriptive label and an optional list of
                    /// exempt-income rows.
                    /// </summary>
                    public class OthersIncJson
                    {
                        public long OthDividendAmt { get; set; }
                        /// <summary>
                        /// A null list drops the OthersIncDtls key entirely; an empty list is not
                        /// null, so it is still written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsEIJson> OthersIncDtls { get; set; }
                        /// <summary>
                        /// Initialized so a newly created object writes the label "Dividend"
                        /// without the caller setting it. When reading, a value in the JSON
                        /// replaces the default and an absent key leaves it in place.
                        /// </summary>
                        public string NatureofDescDivName { get; set; } = "Dividend";

                        /// <summary>
                        /// One exempt-income row. NatureExempt and OthAmount are written every
                        /// time; each of the other four members carries its own ShouldSerialize
                        /// guard.
                        /// </summary>
                        public class OthersIncDtlsEIJson
                        {
                            public string NatureExempt { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// OthNatOfInc is dropped when null or empty and written otherwise.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true;
                            }
                            public long OthAmount { get; set; }
                            public long AcknowledgementNum { get; set; }
                            /// <summary>
                            /// Numeric guard: the key is skipped only when the value is exactly 0.
                            /// Example: 0 omits AcknowledgementNum, while 1 or -5 is written, since
                            /// the test is != 0 rather than &gt; 0.
                            /// </summary>
                            public bool ShouldSerializeAcknowledgementNum()
                            {
                                if (AcknowledgementNum != 0) return true; else return false;
                            }

                            public string FormFiled { get; set; }
                            /// <summary>
                            /// FormFiled and DateofFormFiled use the same null-or-empty test but
                            /// are checked independently, so a row can emit one of the two keys
                            /// without the other.
                            /// </summary>
                            public bool ShouldSerializeFormFiled()
                            {
                                if (string.IsNullOrEmpty(FormFiled)) return false; else return true;
                            }

                            public string DateofFormFiled { get; set; }
                            public bool ShouldSerializeDateofFormFiled()
                            {
                                if (string.IsNullOrEmpty(DateofFormFiled)) return false; else return true;
                            }
                        }
                    }
                }
                /// <summary>
                /// Holds pass-through income rows, each naming a business and its PAN and carrying
                /// optional nested blocks of amounts by income category.
                /// </summary>
                public class SchedulePTIJson
                {
                    /// <summary>
                    /// Ignored when null, so an object with no list leaves out the SchedulePTIDtls
                    /// key instead of writing null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }

                    /// <summary>
                    /// One row. The three strings have no guard and appear even when null; every
                    /// nested object below is dropped when null, so only the categories that were
                    /// filled appear in the JSON.
                    /// </summary>
                    public class SchedulePTIDtlsJson
                    {
                        public string InvstmntCvrdUs115UA115UB { get; set; }
                        public string BusinessName { get; set; }
                        public string BusinessPAN { get; set; }
                        /// <summary>
                        /// IncFromHP and the capital-gains entries use the four-amount
                        /// SchedulePTITypeJson; the other-source blocks below use the three-amount
                        /// SchedulePTITypeOS23FBBJson, which has no CurrYrLossShareByInvstFund.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson IncFromHP { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public IncClmdPTIJson IncClmdPTI { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
                        /// <summary>
                        /// IncOthSrc, OS_Dividend and OS_Others share one class, so a member added
                        /// to SchedulePTITypeOS23FBBJson shows up in all three.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson OS_Others { get; set; }

                        /// <summary>
                        /// Four-amount block with no guards: once the block itself is non-null, all
                        /// four keys are written, zeros included.
                        /// </summary>
                        public class SchedulePTITypeJson
                        {
                            public long AmountOfInc { get; set; }
                            public long CurrYrLossShareByInvstFund { get; set; }
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }

                        }

                        /// <summary>
                        /// Six optional entries of the same four-amount shape. A null entry is
                        /// omitted, so for example setting only LongTermCG and LTCG_Sec112A yields
                        /// an object with just those two keys.
                        /// </summary>
                        public class CapitalGainsPTIJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson ShortTermCG { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson STCG_Sec111A { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson STCG_Others { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson LongTermCG { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson LTCG_Sec112A { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson LTCG_Others { get; set; }
                        }

                        /// <summary>
                        /// Two three-amount blocks and two exemption blocks, each omitted when
                        /// null; an instance with all four unset serializes as {}.
                        /// </summary>
                        public class IncClmdPTIJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }
                        }

                        /// <summary>
                        /// Three-amount block reused by IncOthSrc, OS_Dividend, OS_Others,
                        /// TotalSec23FBB, Sec23FBB and SecBCIncExmptDtl; changing it changes every
                        /// one of those JSON objects.
                        /// </summary>
                        public class SchedulePTITypeOS23FBBJson
                        {
                            public long AmountOfInc { get; set; }
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }
                        }

                        /// <summary>
                        /// Pairs a section code with an optional nested three-amount block.
                        /// </summary>
                        public class SchedulePTIIncExmtTypeJson
                        {
                            /// <summary>
                            /// SectionCode has no guard, so a null code is written as null even
                            /// when the nested amounts are present.
                            /// </summary>
                            public string SectionCode { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }
                        }
                    }
                }

                /// <summary>
                /// Flat set of additional-tax figures plus an optional list of deposit rows. With
                /// default settings all eight longs are written even when zero, and nothing here
                /// derives TotalAdditionalTax, NetTaxPayable or TotalAmountDeposited from the other
                /// members; each holds whatever value was assigned.
                /// </summary>
                public class ScheduleTPSAJson
                {
                    public long AmtPrimaryAdjUs92CE_2A { get; set; }
                    public long AdditionalIncTax18PercAbove { get; set; }
                    public long Surcharge12Perc { get; set; }
                    public long HealthEducationCess { get; set; }
                    public long TotalAdditionalTax { get; set; }
                    public long TaxesPaid { get; set; }
                    public long NetTaxPayable { get; set; }
                    /// <summary>
                    /// A null list is left out; an empty list is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }
                    public long TotalAmountDeposited { get; set; }

                    /// <summary>
                    /// One deposit row with no guards, so every key appears. DateDep is a plain
                    /// string, so no date format is applied or checked; the text set is written
                    /// verbatim.
                    /// </summary>
                    public class DtlsTaxesPaidJson
                    {
                        public string BSRCode { get; set; }
                        public string BankBranchName { get; set; }
                        public string DateDep { get; set; }
                        public long SrlNoOfChaln { get; set; }
                        public long Amount { get; set; }
                    }

                    /// <summary>
                    /// Pairs a year string with an amount; FinYr is free text with no format
                    /// enforced.
                    /// </summary>
                    public class ScheduleTPSADtlsJSon
                    {
                        public string FinYr { get; set; }
                        public long Amount { get; set; }
                    }
                }
                /// <summary>
                /// A flat set of long amounts, one optional date string and an optional deposits
                /// block. The amounts are stored as given: no member computes NetValAsst, FMVTotal
                /// or NetPaybleRefble from the others.
                /// </summary>
                public class Schedule115TDJson
                {
                    public long FMVTotTrustInst { get; set; }
                    public long LessTotLiaTrustInst { get; set; }
                    public long NetValAsst { get; set; }
                    public long FMVAsstAcqrdRfrdSec101 { get; set; }
                    public long FMVAsstAcqPeriodFromDateCrtn { get; set; }
                    public long FMVAsstTrnfsrdSec115TD2 { get; set; }
                    public long FMVTotal { get; set; }
                    public long LiabilityRespectofAsset4Above { get; set; }
                    public long AccretedIncomeSection115TD { get; set; }
                    public long AddIncPay115TDMarginalRate { get; set; }
                    public long InterestPayable115TE { get; set; }
                    public string SpecifiedDateUs115TD { get; set; }
                    /// <summary>
                    /// The date is the only optional scalar in this class; every long is written
                    /// even at 0, but SpecifiedDateUs115TD disappears when null or empty.
                    /// </summary>
                    public bool ShouldSerializeSpecifiedDateUs115TD()
                    {
                        if (string.IsNullOrEmpty(SpecifiedDateUs115TD)) return false; else return true;
                    }
                    public long AddIncIntstPayb { get; set; }
                    public long TaxIntstPaid { get; set; }
                    public long NetPaybleRefble { get; set; }
                    /// <summary>
                    /// Two levels of omission: a null DepositofTaxAccInc drops the whole object,
                    /// and inside it a null list drops DepositofTaxAccIncDtls, so an instance with
                    /// no list serializes as {}.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DepositofTaxAccIncJson DepositofTaxAccInc { get; set; }

                    public class DepositofTaxAccIncJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DepositofTaxAccIncDtlsJson> DepositofTaxAccIncDtls { get; set; }

                        /// <summary>
                        /// Carries the same five values as DtlsTaxesPaidJson but is a separate
                        /// class with a different bank key, NameBankBranch versus BankBranchName,
                        /// so the two produce different JSON and cannot be swapped without changing
                        /// the output.
                        /// </summary>
                        public class DepositofTaxAccIncDtlsJson
                        {
                            public string DateDep { get; set; }
                            public string NameBankBranch { get; set; }
                            public string BSRCode { get; set; }
                            public long SrlNoOfChaln { get; set; }
                            public long Amount { get; set; }
                        }
                    }
                }
                public class ScheduleFSIJson
                {
                    /// <summary>
                    /// No NullValueHandling attribute, so with default settings a null
                    /// ScheduleFSIDtls is written as null rather than omitted.
                    /// </summary>
                    public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }

                    /// <summary>
                    /// One country row: identity strings, four income-head blocks of the same type
                    /// and a country total. None of the nested objects is null-guarded, so any left
                    /// unset are written as null.
                    /// </summary>
                    public class ScheduleFSIDtlsJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string TaxIdentificationNo { get; set; }
                        public ScheduleFSIIncType IncFromHP { get; set; }
                        public ScheduleFSIIncType IncFromBusiness { get; set; }
                        public ScheduleFSIIncType IncCapGain { get; set; }
                        public ScheduleFSIIncType IncOthSrc { get; set; }

                        /// <summary>
                        /// Per-head amounts plus an optional relief string. The four longs always
                        /// appear; DTAAReliefUs90or90A is dropped when null or empty.
                        /// </summary>
                        public class ScheduleFSIIncType
                        {
                            public long IncFrmOutsideInd { get; set; }
                            public long TaxPaidOutsideInd { get; set; }
                            public long TaxPayableinInd { get; set; }
                            public long TaxReliefinInd { get; set; }
                            public string DTAAReliefUs90or90A { get; set; }
                            public bool ShouldSerializeDTAAReliefUs90or90A()
                            {
                                if (string.IsNullOrEmpty(DTAAReliefUs90or90A)) return false; else return true;
                            }
                        }

                        /// <summary>
                        /// Stored, not computed: nothing sums the head blocks into
                        /// TotalCountryWise, so an IncFrmOutsideInd of 100 under IncFromBusiness
                        /// and 50 under IncOthSrc leaves the total as assigned, and it stays null
                        /// until set.
                        /// </summary>
                        public TotalcountrywiseJSon TotalCountryWise { get; set; }

                        /// <summary>
                        /// Same four amounts as ScheduleFSIIncType without the relief string, so no
                        /// guard applies and all four keys are written.
                        /// </summary>
                        public class TotalcountrywiseJSon
                        {
                            public long IncFrmOutsideInd { get; set; }
                            public long TaxPaidOutsideInd { get; set; }
                            public long TaxPayableinInd { get; set; }
                            public long TaxReliefinInd { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Per-country rows plus summary figures, three of which are emitted only when set.
                /// </summary>
                public class ScheduleTR1Json
                {
                    /// <summary>
                    /// A null list is left out; an empty list still emits [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleTRJson> ScheduleTR { get; set; }

                    /// <summary>
                    /// One country row; ReliefClaimedUsSection is its only conditional key, and the
                    /// two amounts are written even when 0.
                    /// </summary>
                    public class ScheduleTRJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string TaxIdentificationNo { get; set; }
                        public long TaxPaidOutsideIndia { get; set; }
                        public long TaxReliefOutsideIndia { get; set; }
                        public string ReliefClaimedUsSection { get; set; }
                        public bool ShouldSerializeReliefClaimedUsSection()
                        {
                            if (string.IsNullOrEmpty(ReliefClaimedUsSection)) return false; else return true;
                        }
                    }

                    /// <summary>
                    /// The four totals are plain stored values; TotalTaxReliefOutsideIndia is not
                    /// derived here from TaxReliefOutsideIndiaDTAA and
                    /// TaxReliefOutsideIndiaNotDTAA.
                    /// </summary>
                    public long TotalTaxOutsideIndia { get; set; }
                    public long TotalTaxReliefOutsideIndia { get; set; }
                    public long TaxReliefOutsideIndiaDTAA { get; set; }
                    public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                    public string TaxPaidOutsideIndFlg { get; set; }
                    /// <summary>
                    /// The flag, refund amount and assessment-year string are guarded
                    /// independently. Example: a non-empty flag with AmtTaxRefunded at 0 and an
                    /// empty AssmtYrTaxRelief writes only the flag of the three.
                    /// </summary>
                    public bool ShouldSerializeTaxPaidOutsideIndFlg()
                    {
                        if (string.IsNullOrEmpty(TaxPaidOutsideIndFlg)) return false; else return true;
                    }
                    public long AmtTaxRefunded { get; set; }
                    /// <summary>
                    /// A zero test, not a sign test, so a negative refund amount is still written.
                    /// </summary>
                    public bool ShouldSerializeAmtTaxRefunded()
                    {
                        if (AmtTaxRefunded != 0) return true; else return false;
                    }
                    public string AssmtYrTaxRelief { get; set; }
                    public bool ShouldSerializeAssmtYrTaxRelief()
                    {
                        if (string.IsNullOrEmpty(AssmtYrTaxRelief)) return false; else return true;
                    }
                }
                public partial class ScheduleFAJson
                {
                    /// <summary>
                    /// Holdings are grouped into one list per kind, and each list declared in this
                    /// class is null-guarded, so only the kinds that were filled appear in the
                    /// JSON.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsForiegnBankJson> DetailsForiegnBank { get; set; }

                    /// <summary>
                    /// Property names are used verbatim as JSON keys by default, so renaming any
                    /// member here, or the list above, changes the output.
                    /// </summary>
                    public class DetailsForiegnBankJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string Bankname { get; set; }
                        public string AddressOfBank { get; set; }
                        public string ZipCode { get; set; }
                        public string ForeignAccountNumber { get; set; }
                        public string OwnerStatus { get; set; }
                        public string AccOpenDate { get; set; }
                        public long PeakBalanceDuringYear { get; set; }
                        public long ClosingBalance { get; set; }
                        public long IntrstAccured { get; set; }
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsForeignCustodialAccJson> DtlsForeignCustodialAcc { get; set; }


                    /// <summary>
                    /// Custodial-account row with no guards; NatureOfAmount and the other strings
                    /// are written as null when unset, and the three amounts as 0.
                    /// </summary>
                    public class DtlsForeignCustodialAccJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string FinancialInstName { get; set; }
                        public string FinancialInstAddress { get; set; }
                        public string ZipCode { get; set; }
                        public string AccountNumber { get; set; }
                        public string Status { get; set; }
                        public string AccOpenDate { get; set; }
                        public long PeakBalanceDuringPeriod { get; set; }
                        public long ClosingBalance { get; set; }
                        public long GrossAmtPaidCredited { get; set; }
                        public string NatureOfAmount { get; set; }
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsForeignEquityDebtInterestJson> DtlsForeignEquityDebtInterest { get; set; }
                    /// <summary>
                    /// Equity or debt interest row; all four amounts are written even when 0.
                    /// </summary>
                    public class DtlsForeignEquityDebtInterestJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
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

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsForeignCashValueInsuranceJson> DtlsForeignCashValueInsurance { get; set; }
                    /// <summary>
                    /// Cash-value insurance row with no guards, so every key is written;
                    /// ContractDate is free text.
                    /// </summary>
                    public class DtlsForeignCashValueInsuranceJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string FinancialInstName { get; set; }
                        public string FinancialInstAddress { get; set; }
                        public string ZipCode { get; set; }
                        public string ContractDate { get; set; }
                        public long CashValOrSurrenderVal { get; set; }
                        public long TotGrossAmtPaidCredited { get; set; }
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsFinancialInterestJson> DetailsFinancialInterest { get; set; }
                    /// <summary>
                    /// NatureOfEntity is the only guarded member of this row; NameOfEntity,
                    /// AddressOfEntity and the other strings emit null when unset.
                    /// </summary>
                    public class DetailsFinancialInterestJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        public string NatureOfEntity { get; set; }
                        /// <summary>
                        /// Drops NatureOfEntity when null or empty.
                        /// </summary>
                        public bool ShouldSerializeNatureOfEntity()
                        {
                            if (string.IsNullOrEmpty(NatureOfEntity)) return false; else return true;
                        }
                        public string NameOfEntity { get; set; }
                        public string AddressOfEntity { get; set; }
                        public string NatureOfInt { get; set; }
                        public string DateHeld { get; set; }
                        public long TotalInvestment { get; set; }
                        public long IncFromInt { get; set; }
                        public string NatureOfInc { get; set; }
                        public long IncTaxAmt { get; set; }
                        public string IncTaxSch { get; set; }
                        public string IncTaxSchNo { get; set; }
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsImmovablePropertyJson> DetailsImmovableProperty { get; set; }
                    /// <summary>
                    /// Here the address is the guarded string: an empty AddressOfProperty drops
                    /// that key, while Ownership and DateOfAcq are written even when null or empty.
                    /// </summary>
                    public class DetailsImmovablePropertyJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        public string AddressOfProperty { get; set; }
                        public bool ShouldSerializeAddressOfProperty()
                        {
                            if (string.IsNullOrEmpty(AddressOfProperty)) return false; else return true;
                        }
                        public string Ownership { get; set; }
                        public string DateOfAcq { get; set; }
                        public long TotalInvestment { get; set; }
                        public long IncDrvProperty { get; set; }
                        public string NatureOfInc { get; set; }
                        public long IncTaxAmt { get; set; }
                        public string IncTaxSch { get; set; }
                        public string IncTaxSchNo { get; set; }
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOthAssetsJson> DetailsOthAssets { get; set; }
                    /// <summary>
                    /// Shares NatureOfInc, IncTaxAmt, IncTaxSch and IncTaxSchNo with the
                    /// financial-interest and property rows but has no guard at all, so every key
                    /// is emitted.
                    /// </summary>
                    public class DetailsOthAssetsJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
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
                    /// The row class for this list is partial, so other declarations may add
                    /// members to it.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOfAccntsHvngSigningAuthJson> DetailsOfAccntsHvngSigningAuth { get; set; }
                    public partial class DetailsOfAccntsHvngSigningAuthJson
                    {
                        public string NameOfInstitution { get; set; }
                        public string AddressOfInstitution { get; set; }
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        public string NameMentionedInAccnt { get; set; }
                        public string InstitutionAccountNumber { get; set; }
                        public long PeakBalanceOrInvestment { get; set; }
                        public string IncAccuredTaxFlag { get; set; }
                        public long IncAccuredInAcc { get; set; }
                        public long IncOfferedAmt { get; set; }
                        /// <summary>
                        /// IncOfferedAmt and IncOfferedSch are guarded separately: an amount of 0
                        /// drops only the amount key, an empty schedule drops only the schedule
                        /// key, and IncAccuredTaxFlag and IncAccuredInAcc are written every time.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            if (IncOfferedAmt != 0) return true; else return false;
                        }
                        public string IncOfferedSch { get; set; }
                        public bool ShouldSerializeIncOfferedSch()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSch)) return false; else return true;
                        }
                    }

                    /// <summary>
                    /// These two lists are null-guarded like the others in this class, so they
                    /// disappear from the JSON when not set.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOfTrustOutIndiaTrusteeJson> DetailsOfTrustOutIndiaTrustee { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }
                }
            }
        }
    }
}
