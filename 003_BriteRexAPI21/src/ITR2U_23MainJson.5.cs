/*
 * Newtonsoft.Json data classes, nested inside the partial ITR2U_23MainJson and ITRJson classes,
 * that hold deduction schedules, donation lists, credit tables, exempt income, pass-through income
 * and foreign income rows for one return document. They have no logic beyond controlling
 * serialization. Every long property defaults to 0 and is written out unless a ShouldSerialize
 * method says otherwise. Nested objects and lists marked NullValueHandling.Ignore are left out of
 * the output while they are null. ShouldSerialize methods, which Json.NET finds by name, leave out
 * a string when it is null or empty, or one number when it is zero. Callers fill the objects, and
 * nothing here checks that a total matches its parts.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR2U_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleVIAJson
            {
                public partial class UsrDeductUndChapVIAJson
                {
                    /// <summary>
                    /// User-entered deduction amounts. Each long is written even when it is 0, so
                    /// an unclaimed section still appears in the output with the value 0.
                    /// </summary>
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    public long Section80GGA { get; set; }
                    public long Section80GGC { get; set; }
                    /// <summary>
                    /// Only null is suppressed here. An empty string is not null, so it is still
                    /// written as "".
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80UUsrType { get; set; }
                    public long Section80U { get; set; }
                    public long Section80RRB { get; set; }
                    public long Section80QQB { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    /// <summary>
                    /// Stored exactly as set. Nothing in this class adds up the section fields
                    /// above to produce this total.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }
                }

                public class DeductUndChapVIAJson
                {
                    /// <summary>
                    /// Same section names as UsrDeductUndChapVIAJson plus the 80C to 80EEB group,
                    /// but without Section80UUsrType. None of the 23 properties carries an
                    /// attribute, so all of them are always serialized.
                    /// </summary>
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    public long Section80D { get; set; }
                    public long Section80DD { get; set; }
                    public long Section80DDB { get; set; }
                    public long Section80E { get; set; }
                    public long Section80EE { get; set; }
                    public long Section80EEA { get; set; }
                    public long Section80EEB { get; set; }
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    public long Section80GGA { get; set; }
                    public long Section80GGC { get; set; }
                    public long Section80U { get; set; }
                    public long Section80RRB { get; set; }
                    public long Section80QQB { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    public long TotalChapVIADeductions { get; set; }
                }
            }

            public class Schedule80DJson
            {
                /// <summary>
                /// When this is null the key is dropped, and the schedule then serializes as an
                /// empty object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sec80DSelfFamSrCtznHealthJson Sec80DSelfFamSrCtznHealth { get; set; }

                public class Sec80DSelfFamSrCtznHealthJson
                {
                    /// <summary>
                    /// The two flag strings have no null handling, so an unset flag is written as
                    /// null rather than left out.
                    /// </summary>
                    public string SeniorCitizenFlag { get; set; }
                    public long SelfAndFamily { get; set; }
                    public long HealthInsPremSlfFam { get; set; }
                    public long PrevHlthChckUpSlfFam { get; set; }
                    public long SelfAndFamilySeniorCitizen { get; set; }
                    public long HlthInsPremSlfFamSrCtzn { get; set; }
                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    public long MedicalExpSlfFamSrCtzn { get; set; }
                    public string ParentsSeniorCitizenFlag { get; set; }
                    public long Parents { get; set; }
                    public long HlthInsPremParents { get; set; }
                    public long PrevHlthChckUpParents { get; set; }
                    public long ParentsSeniorCitizen { get; set; }
                    public long HlthInsPremParentsSrCtzn { get; set; }
                    public long PrevHlthChckUpParentsSrCtzn { get; set; }
                    public long MedicalExpParentsSrCtzn { get; set; }
                    /// <summary>
                    /// A stored figure. It is not derived from the self, family or parents amounts
                    /// in this class.
                    /// </summary>
                    public long EligibleAmountOfDedn { get; set; }
                }
            }

            public class Schedule80GJson
            {
                /// <summary>
                /// Each of the four donation categories is optional and is left out while null. The
                /// four totals below are always written, as 0 if unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentJson Don100Percent { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }
                public long TotalDonationsUs80GCash { get; set; }
                public long TotalDonationsUs80GOtherMode { get; set; }
                public long TotalDonationsUs80G { get; set; }
                public long TotalEligibleDonationsUs80G { get; set; }

                public class Don100PercentJson
                {
                    /// <summary>
                    /// A null list is omitted, but an empty list is still written as [] because
                    /// NullValueHandling only tests for null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    /// <summary>
                    /// Cash, other-mode, overall and eligible totals are independent fields.
                    /// Nothing here ties TotDon100Percent to the sum of the cash and other-mode
                    /// figures.
                    /// </summary>
                    public long TotDon100PercentCash { get; set; }
                    public long TotDon100PercentOtherMode { get; set; }
                    public long TotDon100Percent { get; set; }
                    public long TotEligibleDon100Percent { get; set; }
                }

                public class Don50PercentNoApprReqdJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentNoApprReqdCash { get; set; }
                    public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                    public long TotDon50PercentNoApprReqd { get; set; }
                    public long TotEligibleDon50Percent { get; set; }
                }
                public class Don100PercentApprReqdJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentApprReqdCash { get; set; }
                    public long TotDon100PercentApprReqdOtherMode { get; set; }
                    public long TotDon100PercentApprReqd { get; set; }
                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }

                public class Don50PercentApprReqdJson
                {
                    /// <summary>
                    /// Unlike the three sibling categories, this list has no NullValueHandling
                    /// attribute. If it is left null, the output contains "DoneeWithPan": null.
                    /// </summary>
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentApprReqdCash { get; set; }
                    public long TotDon50PercentApprReqdOtherMode { get; set; }
                    public long TotDon50PercentApprReqd { get; set; }
                    public long TotEligibleDon50PercentApprReqd { get; set; }
                }

                public class DoneeWithPanJson
                {
                    /// <summary>
                    /// Name and identifier strings have no null handling, so unset values are
                    /// emitted as null.
                    /// </summary>
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }

                    /// <summary>
                    /// Omitted when null. It is written when it holds any string, including "".
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ArnNbr { get; set; }
                    /// <summary>
                    /// No attribute, so a donee without an address serializes the key with a null
                    /// value.
                    /// </summary>
                    public AddressDetail80GJson AddressDetail { get; set; }

                    /// <summary>
                    /// Per-donee amounts. The same four-way split of cash, other mode, total and
                    /// eligible appears again at category level and at schedule level.
                    /// </summary>
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }

            public class Schedule80GGAJson
            {
                /// <summary>
                /// Donation rows are optional as a whole. The four 80GGA totals below are always
                /// written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                public long TotalDonationAmtCash80GGA { get; set; }
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                public long TotalDonationsUs80GGA { get; set; }
                public long TotalEligibleDonationAmt80GGA { get; set; }

                public class DonationDtlsSciRsrchRuralDevJson
                {
                    /// <summary>
                    /// Clause, donee name and PAN strings are written as null when unset. Only the
                    /// cash date has a suppression rule.
                    /// </summary>
                    public string RelevantClauseUndrDedClaimed { get; set; }
                    public string NameOfDonee { get; set; }
                    public AddressDetail80GJson AddressDetail { get; set; }
                    public string DoneePAN { get; set; }
                    public long DonationAmtCash { get; set; }
                    public string DonationAmtCashDate { get; set; }
                    /// <summary>
                    /// Json.NET calls this before writing DonationAmtCashDate. For null or "" it
                    /// returns false and the date key is left out; for any non-empty text, the date
                    /// is written. It plays no part in deserialization.
                    /// </summary>
                    public bool ShouldSerializeDonationAmtCashDate()
                    {
                        if (!String.IsNullOrEmpty(DonationAmtCashDate))
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// The amount fields are always written, even when DonationAmtCash is 0 and its
                    /// date has been suppressed.
                    /// </summary>
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }

            public class ScheduleAMTJson
            {
                /// <summary>
                /// Four amounts, always serialized. No calculation links them inside this class.
                /// </summary>
                public long TotalIncItemPartBTI { get; set; }
                public long DeductionClaimUndrAnySec { get; set; }
                public long AdjustedUnderSec115JC { get; set; }
                public long TaxPayableUnderSec115JC { get; set; }
            }

            public class ScheduleAMTCJson
            {
                /// <summary>
                /// Top-level credit figures and totals are plain longs, so each one appears in the
                /// output.
                /// </summary>
                public long TaxSection115JC { get; set; }
                public long TaxOthProvisions { get; set; }
                public long AmtTaxCreditAvailable { get; set; }

                /// <summary>
                /// Per-year credit rows. The key is dropped when the list is null and written as []
                /// when the list is empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }

                /// <summary>
                /// Year label string with no null handling, so it is written as null when unset.
                /// </summary>
                public string CurrAssYr { get; set; }
                public long CurrYrAmtCreditFwd { get; set; }
                public long CurrYrCreditCarryFwd { get; set; }
                public long TotAMTGross { get; set; }
                public long TotSetOffEys { get; set; }
                public long TotBalBF { get; set; }
                public long TotAmtCreditUtilisedCY { get; set; }
                public long TotBalAMTCreditCF { get; set; }
                public long TaxSection115JD { get; set; }
                public long AmtLiabilityAvailable { get; set; }

                public class ScheduleAMTCDtlsJson
                {
                    /// <summary>
                    /// Each row is keyed by the AssYr string. No check prevents two rows from
                    /// having the same year.
                    /// </summary>
                    public string AssYr { get; set; }
                    public long Gross { get; set; }
                    public long AmtCreditSetOfEy { get; set; }
                    public long AmtCreditBalBroughtFwd { get; set; }
                    /// <summary>
                    /// Row fields are not reconciled with TotAmtCreditUtilisedCY or the other
                    /// totals on the parent object.
                    /// </summary>
                    public long AmtCreditUtilized { get; set; }
                    public long BalAmtCreditCarryFwd { get; set; }
                }
            }

            public class ScheduleSPIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SpecifiedPersonJson> SpecifiedPerson { get; set; }

                public class SpecifiedPersonJson
                {
                    /// <summary>
                    /// The name, relationship and head strings are always written, as null when
                    /// unset.
                    /// </summary>
                    public string SpecifiedPersonName { get; set; }
                    public string PANofSpecPerson { get; set; }
                    /// <summary>
                    /// Returns false for null or "", so an empty PAN is left out of the output
                    /// instead of being written as "". Nothing requires at least one of the two
                    /// identifiers to be present.
                    /// </summary>
                    public bool ShouldSerializePANofSpecPerson()
                    {
                        if (!string.IsNullOrEmpty(PANofSpecPerson))
                            return true;
                        else
                            return false;
                    }
                    public string AaadhaarOfSpecPerson { get; set; }
                    /// <summary>
                    /// Same rule as the PAN method. When both identifiers are empty, the output
                    /// shows only the name, relationship and amount fields.
                    /// </summary>
                    public bool ShouldSerializeAaadhaarOfSpecPerson()
                    {
                        if (!string.IsNullOrEmpty(AaadhaarOfSpecPerson))
                            return true;
                        else
                            return false;
                    }
                    public string ReltnShip { get; set; }
                    public long AmtIncluded { get; set; }
                    public string HeadIncIncluded { get; set; }
                }
            }

            public class ScheduleSIJson
            {
                /// <summary>
                /// Rate rows are optional. The two totals below are always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                public long TotSplRateInc { get; set; }
                public long TotSplRateIncTax { get; set; }

                public class SplCodeRateTaxJson
                {
                    public string SecCode { get; set; }
                    /// <summary>
                    /// SplRatePercent is a long, so it can only hold whole-number rates.
                    /// </summary>
                    public long SplRatePercent { get; set; }
                    public long SplRateInc { get; set; }
                    public long SplRateIncTax { get; set; }
                    public long SplTaxIncome { get; set; }
                    /// <summary>
                    /// The only number in this document with a suppression rule. With SplTaxIncome
                    /// = 0 the key is left out; with SplTaxIncome = 500 it is written as 500.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    {
                        // A negative value is not zero, so it is still serialized.
                        if (SplTaxIncome == 0)
                            return false;
                        else
                            return true;
                    }
                }
            }

            public class ScheduleEIJson
            {
                /// <summary>
                /// Scalar income fields are always written. The three optional detail groups below
                /// are dropped while null.
                /// </summary>
                public long InterestInc { get; set; }
                public long GrossAgriRecpt { get; set; }
                public long ExpIncAgri { get; set; }
                public long UnabAgriLossPrev8 { get; set; }
                public long NetAgriIncOrOthrIncRule7 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJson ExcNetAgriInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }

                public long Others { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }
                /// <summary>
                /// Like TotalExemptInc, these are stored values. Nothing here sums the groups to
                /// produce them.
                /// </summary>
                public long IncNotChrgblToTax { get; set; }
                public long PassThrIncNotChrgblTax { get; set; }
                public long TotalExemptInc { get; set; }

                public class ExcNetAgriIncJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }

                    public class ExcNetAgriIncDtlsJson
                    {
                        public string NameOfDistrict { get; set; }
                        /// <summary>
                        /// Held as a number, so a code with leading zeros loses them when written.
                        /// </summary>
                        public long PinCode { get; set; }
                        /// <summary>
                        /// A float, so fractional land measurements are allowed and are written in
                        /// JSON number form.
                        /// </summary>
                        public float MeasurementOfLand { get; set; }
                        public string AgriLandOwnedFlag { get; set; }
                        public string AgriLandIrrigatedFlag { get; set; }
                    }
                }

                public class OthersIncJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                    public class OthersIncDtlsJson
                    {
                        /// <summary>
                        /// NatureDesc is always written. OthNatOfInc is kept only when it is
                        /// non-empty.
                        /// </summary>
                        public string NatureDesc { get; set; }
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Returns false for null or "", which leaves out the free-text nature
                        /// field for rows that do not use it.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (!string.IsNullOrEmpty(OthNatOfInc))
                                return true;
                            else
                                return false;
                        }
                        public long OthAmount { get; set; }
                    }
                }

                public class IncNotChrgblAsPerDTAAJson
                {
                    /// <summary>
                    /// No NullValueHandling here. A null list inside a present
                    /// IncNotChrgblAsPerDTAA object is written as null, while the parent itself is
                    /// dropped when null.
                    /// </summary>
                    public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }

                    public class IncNotChrgblAsPerDTAADtlsJson
                    {
                        /// <summary>
                        /// All seven row fields are written. The strings, including TRCFlag, appear
                        /// as null when unset.
                        /// </summary>
                        public long AmountOfIncome { get; set; }
                        public string NatureOfIncome { get; set; }
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ArticleOfDTAA { get; set; }
                        public string HeadOfIncome { get; set; }
                        public string TRCFlag { get; set; }
                    }
                }
            }

            public class SchedulePTIJson
            {
                /// <summary>
                /// One row per business. The key is omitted when the list is null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }

                public class SchedulePTIDtlsJson
                {
                    /// <summary>
                    /// The identifying strings have no null handling and are written as null when
                    /// unset.
                    /// </summary>
                    public string InvstmntCvrdUs115UA115UB { get; set; }
                    public string BusinessName { get; set; }
                    public string BusinessPAN { get; set; }

                    /// <summary>
                    /// Each income group below is optional. A row that sets only some of the groups
                    /// serializes only those groups.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeJson IncFromHP { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncClmdPTIJson IncClmdPTI { get; set; }

                    /// <summary>
                    /// IncOthSrc, OS_Dividend and OS_Others use the three-field type, which has no
                    /// CurrYrLossShareByInvstFund, unlike IncFromHP and the capital gains buckets.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }

                    public class SchedulePTITypeJson
                    {
                        /// <summary>
                        /// All four amounts are written whenever the containing object is present.
                        /// </summary>
                        public long AmountOfInc { get; set; }
                        public long CurrYrLossShareByInvstFund { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }


                    public class CapitalGainsPTIJson
                    {
                        /// <summary>
                        /// Six capital gains buckets, each independently optional. Nothing here
                        /// requires the short-term or long-term totals to equal their sub-buckets.
                        /// </summary>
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

                    public class IncClmdPTIJson
                    {
                        /// <summary>
                        /// Four optional parts. The two exemption details reuse one type that pairs
                        /// a section code with an amount object.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }
                    }

                    public class SchedulePTITypeOS23FBBJson
                    {
                        /// <summary>
                        /// Shared three-amount shape used by the other-source fields, the 23FBB
                        /// parts and the exemption details.
                        /// </summary>
                        public long AmountOfInc { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }


                    public class SchedulePTIIncExmtTypeJson
                    {
                        /// <summary>
                        /// Written as null when unset. The nested amounts are dropped while null.
                        /// </summary>
                        public string SectionCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }
                    }
                }
            }

            public class ScheduleFSIJson
            {
                /// <summary>
                /// The attribute still applies to the list property below despite the blank line,
                /// so a null list is omitted.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }

                public class ScheduleFSIDtlsJson
                {

                    /// <summary>
                    /// The country and identifier strings are always written, as null when unset.
                    /// </summary>
                    public string CountryName { get; set; }

                    public string CountryCodeExcludingIndia { get; set; }

                    public string TaxIdentificationNo { get; set; }

                    /// <summary>
                    /// Each income head is optional per country. TotalCountryWise is also optional
                    /// and is not computed from the heads.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncFromSal { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncFromHP { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncCapGain { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncOthSrc { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TotalScheduleFSIIncTypeJson TotalCountryWise { get; set; }

                    public class ScheduleFSIIncTypeJson
                    {

                        /// <summary>
                        /// The four amounts are always written when the head object exists.
                        /// </summary>
                        public long IncFrmOutsideInd { get; set; }

                        public long TaxPaidOutsideInd { get; set; }

                        public long TaxPayableinInd { get; set; }

                        public long TaxReliefinInd { get; set; }


                        public string DTAAReliefUs90or90A { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so the relief section text appears only
                        /// when it is filled in.
                        /// </summary>
                        public bool ShouldSerializeDTAAReliefUs90or90A()
                        {
                            if (!String.IsNullOrEmpty(DTAAReliefUs90or90A))
                                return true;
                            else
                                return false;
                        }
                    }

                    /// <summary>
                    /// Same four amounts as the per-head type but without the relief text or its
                    /// ShouldSerialize rule, so every field is always written.
                    /// </summary>
                    public class TotalScheduleFSIIncTypeJson
                    {

                        public long IncFrmOutsideInd { get; set; }

                        public long TaxPaidOutsideInd { get; set; }

                        public long TaxPayableinInd { get; set; }

                        public long TaxReliefinInd { get; set; }

                    }


                }
            }

        }
    }
}
