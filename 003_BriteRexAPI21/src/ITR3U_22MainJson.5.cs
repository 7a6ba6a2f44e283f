/*
 * Defines plain data classes nested inside ITR3U_22MainJson.ITRJSon that Newtonsoft.Json
 * (Json.NET) maps to and from JSON for deduction schedules, unabsorbed amounts, tax payments, ICDS
 * amounts and carried-forward losses. Apart from properties, the only logic is a set of public
 * ShouldSerialize methods, which Json.NET finds by name and calls while writing, plus JsonProperty
 * attributes that drop null references. Both hooks act only during serialization, so on reading a
 * missing field comes back as 0 for a long and null for a string, list or object. No totals are
 * computed and no strings are validated here, so whoever fills an object sets every figure and
 * sum.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
namespace BriteRex.API21
{
    public partial class ITR3U_22MainJson
    {
        public partial class ITRJSon
        {
            /// <summary>
            /// A single chain of objects, DeductSEZ to DedUs10Detail to Undertaking to a list of
            /// rows. No level carries a NullValueHandling attribute, so a null link is written or
            /// skipped according to the serializer's own settings.
            /// </summary>
            public class Schedule10AAJSon
            {
                public DeductSEZJson DeductSEZ { get; set; }
                public class DeductSEZJson
                {
                    /// <summary>
                    /// Null until assigned; nothing here creates the nested objects, so callers
                    /// walking this chain must check each level for null.
                    /// </summary>
                    public DedUs10DetailJson DedUs10Detail { get; set; }
                    public class DedUs10DetailJson
                    {
                        public UndertakingJson Undertaking { get; set; }
                        /// <summary>
                        /// Stored, not derived: no code here adds up the DedUs10Sub values of the
                        /// rows, so the caller keeps this total and the rows consistent.
                        /// </summary>
                        public long TotalDedUs10Sub { get; set; }
                        public class UndertakingJson
                        {
                            /// <summary>
                            /// An unassigned list stays null and is handled by the serializer
                            /// settings, while an assigned empty list is written as [].
                            /// </summary>
                            public List<DedFromUndertakingWithAyJson> DedFromUndertakingWithAy { get; set; }
                            public class DedFromUndertakingWithAyJson
                            {
                                /// <summary>
                                /// Kept as free text with no format check, and it is written as
                                /// given.
                                /// </summary>
                                public string AssmtYrUnit { get; set; }
                                public string UndertakingDesc { get; set; }
                                public long DedUs10Sub { get; set; }
                            }
                        }
                    }
                }
            }

            public partial class Schedule80_IAJSon
            {
                /// <summary>
                /// Plain string, written even when null unless the serializer settings skip nulls.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                /// <summary>
                /// The property uses the (iv) type; the (ii) and (iii) types below share the shape
                /// of a location or description code plus a list of Sch80DeductAmtDtlsJson entries.
                /// </summary>
                public DeductUs80_IA_4_ivJson DeductUs80_IA_4_iv { get; set; }
                /// <summary>
                /// Same two members as DeductUs80_IA_4_iiiJson, so JSON for either has the keys
                /// Sch80LocOrDescCode and Sch80DeductAmtDtls.
                /// </summary>
                public class DeductUs80_IA_4_iiJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductUs80_IA_4_iiiJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public partial class DeductUs80_IA_4_ivJson
                {
                    /// <summary>
                    /// In this class the (iv) variant carries only the code string and no amount
                    /// list.
                    /// </summary>
                    public string Sch80LocOrDescCode { get; set; }
                }
                /// <summary>
                /// Stored total with no link in code to the nested details; the caller sets it.
                /// </summary>
                public long TotSchedule80_IA { get; set; }
            }

            public class Schedule80DJson
            {
                /// <summary>
                /// Holds every 80D figure in one nested object; a null value here follows the
                /// serializer's null settings because there is no attribute.
                /// </summary>
                public Sec80DSelfFamSrCtznHealthJson Sec80DSelfFamSrCtznHealth { get; set; }
                public class Sec80DSelfFamSrCtznHealthJson
                {
                    /// <summary>
                    /// Has no ShouldSerialize hook, unlike ParentsSeniorCitizenFlag, so it is
                    /// written even when null or empty under default settings.
                    /// </summary>
                    public string SeniorCitizenFlag { get; set; }
                    /// <summary>
                    /// No hook, so this amount is always written, including as 0.
                    /// </summary>
                    public long SelfAndFamily { get; set; }
                    public long HealthInsPremSlfFam { get; set; }
                    /// <summary>
                    /// Json.NET pairs this method with the property by the exact name
                    /// ShouldSerialize plus the property name; renaming either one silently stops
                    /// the omission. HealthInsPremSlfFam = 0 drops the key, 25000 writes
                    /// "HealthInsPremSlfFam":25000, and a negative value is also written because
                    /// only zero is tested.
                    /// </summary>
                    public bool ShouldSerializeHealthInsPremSlfFam()
                    {
                        if (HealthInsPremSlfFam != 0)
                            return true;
                        else
                            return false;
                    }
                    public long PrevHlthChckUpSlfFam { get; set; }
                    /// <summary>
                    /// Same zero test: a checkup amount of 0 leaves the key out of the JSON
                    /// entirely, and a nonzero value is written.
                    /// </summary>
                    public bool ShouldSerializePrevHlthChckUpSlfFam()
                    {
                        if (PrevHlthChckUpSlfFam != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// No hook, so the senior-citizen subtotal is always present, even as 0, while
                    /// its component amounts below may be absent.
                    /// </summary>
                    public long SelfAndFamilySeniorCitizen { get; set; }
                    public long HlthInsPremSlfFamSrCtzn { get; set; }
                    /// <summary>
                    /// Omits the senior-citizen premium when it is exactly 0; reading JSON without
                    /// the key leaves it at 0.
                    /// </summary>
                    public bool ShouldSerializeHlthInsPremSlfFamSrCtzn()
                    {
                        if (HlthInsPremSlfFamSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }
                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    /// <summary>
                    /// Zero-only omission as for the other amounts; any nonzero value, negative
                    /// included, is written.
                    /// </summary>
                    public bool ShouldSerializePrevHlthChckUpSlfFamSrCtzn()
                    {
                        if (PrevHlthChckUpSlfFamSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }
                    public long MedicalExpSlfFamSrCtzn { get; set; }
                    /// <summary>
                    /// Medical expenditure for the self/family senior-citizen case is left out when
                    /// 0.
                    /// </summary>
                    public bool ShouldSerializeMedicalExpSlfFamSrCtzn()
                    {
                        if (MedicalExpSlfFamSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }
                    public string ParentsSeniorCitizenFlag { get; set; }
                    /// <summary>
                    /// Tests with String.IsNullOrEmpty rather than a zero check: null and "" drop
                    /// the key, but a whitespace-only string such as " " is still written.
                    /// </summary>
                    public bool ShouldSerializeParentsSeniorCitizenFlag()
                    {
                        if (String.IsNullOrEmpty(ParentsSeniorCitizenFlag))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Written even as 0, unlike the premium and checkup amounts for parents.
                    /// </summary>
                    public long Parents { get; set; }
                    public long HlthInsPremParents { get; set; }
                    /// <summary>
                    /// Parents' premium is omitted at 0 and written otherwise.
                    /// </summary>
                    public bool ShouldSerializeHlthInsPremParents()
                    {
                        if (HlthInsPremParents != 0)
                            return true;
                        else
                            return false;
                    }
                    public long PrevHlthChckUpParents { get; set; }
                    /// <summary>
                    /// Drops the parents' checkup amount when 0.
                    /// </summary>
                    public bool ShouldSerializePrevHlthChckUpParents()
                    {
                        if (PrevHlthChckUpParents != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Always written, like SelfAndFamilySeniorCitizen, since it has no hook.
                    /// </summary>
                    public long ParentsSeniorCitizen { get; set; }
                    public long HlthInsPremParentsSrCtzn { get; set; }
                    /// <summary>
                    /// Senior-citizen parents' premium: key absent when 0.
                    /// </summary>
                    public bool ShouldSerializeHlthInsPremParentsSrCtzn()
                    {
                        if (HlthInsPremParentsSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }
                    public long PrevHlthChckUpParentsSrCtzn { get; set; }
                    /// <summary>
                    /// Same zero rule for the senior-citizen parents' checkup amount.
                    /// </summary>
                    public bool ShouldSerializePrevHlthChckUpParentsSrCtzn()
                    {
                        if (PrevHlthChckUpParentsSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }
                    public long MedicalExpParentsSrCtzn { get; set; }
                    /// <summary>
                    /// Medical expenditure for senior-citizen parents is omitted at 0.
                    /// </summary>
                    public bool ShouldSerializeMedicalExpParentsSrCtzn()
                    {
                        if (MedicalExpParentsSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// No hook and no calculation here: always written, holding whatever the caller
                    /// stored.
                    /// </summary>
                    public long EligibleAmountOfDedn { get; set; }
                }
            }

            public class Schedule80GJSon
            {
                /// <summary>
                /// With Ignore, an unset category object produces no key at all rather than null;
                /// the four category properties all behave this way.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentJson Don100Percent { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }
                /// <summary>
                /// The four overall totals carry no attribute or hook, so they are always written,
                /// including as 0, and are not summed from the categories by this code.
                /// </summary>
                public long TotalDonationsUs80GCash { get; set; }
                public long TotalDonationsUs80GOtherMode { get; set; }
                public long TotalDonationsUs80G { get; set; }
                public long TotalEligibleDonationsUs80G { get; set; }
                /// <summary>
                /// Each category class pairs a donee list with cash, other-mode, total and eligible
                /// sums; the four classes differ only in the names of their totals.
                /// </summary>
                public class Don100PercentJson
                {
                    /// <summary>
                    /// A null list is skipped, but an empty list is still written as [], so callers
                    /// that want the key gone must leave it null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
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
                    /// <summary>
                    /// Named TotEligibleDon50Percent without the NoApprReqd suffix the sibling
                    /// totals use, so the JSON key follows that exact spelling.
                    /// </summary>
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
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentApprReqdCash { get; set; }
                    public long TotDon50PercentApprReqdOtherMode { get; set; }
                    public long TotDon50PercentApprReqd { get; set; }
                    public long TotEligibleDon50PercentApprReqd { get; set; }
                }
                /// <summary>
                /// Shared by all four donation categories, so one donee row shape serves every list
                /// in this schedule.
                /// </summary>
                public class DoneeWithPanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    /// <summary>
                    /// AddressDetail80GJson is reused by the 80GGA and 80RA rows, so a change to it
                    /// affects three schedules.
                    /// </summary>
                    public AddressDetail80GJson AddressDetail { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    /// <summary>
                    /// Not computed from DonationAmtCash plus DonationAmtOtherMode; both the parts
                    /// and the total are set by the caller.
                    /// </summary>
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }

            public class Schedule80GGAJson
            {
                /// <summary>
                /// The donation list is dropped when null, unlike the 80RA list, which has no
                /// attribute.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                /// <summary>
                /// Schedule totals are always written and are not derived from the rows here.
                /// </summary>
                public long TotalDonationAmtCash80GGA { get; set; }
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                public long TotalDonationsUs80GGA { get; set; }
                public long TotalEligibleDonationAmt80GGA { get; set; }
                public class DonationDtlsSciRsrchRuralDevJson
                {
                    /// <summary>
                    /// Free-text clause value with no check against any allowed set.
                    /// </summary>
                    public string RelevantClauseUndrDedClaimed { get; set; }
                    public string NameOfDonee { get; set; }
                    public AddressDetail80GJson AddressDetail { get; set; }
                    public string DoneePAN { get; set; }
                    public long DonationAmtCash { get; set; }
                    /// <summary>
                    /// Kept as a string, so no date parsing or format check happens on either write
                    /// or read.
                    /// </summary>
                    public string DonationAmtCashDate { get; set; }
                    /// <summary>
                    /// Omits the date key when the string is null or "", so a row with no cash
                    /// donation can leave it unset; any other text, even " ", is written as is.
                    /// </summary>
                    public bool ShouldSerializeDonationAmtCashDate()
                    {
                        if (!String.IsNullOrEmpty(DonationAmtCashDate))
                            return true;
                        else
                            return false;
                    }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }

            public class Schedule80RAJson
            {
                /// <summary>
                /// No NullValueHandling attribute, so a null list here follows the serializer
                /// settings instead of being skipped as in 80GGA.
                /// </summary>
                public List<DonationDtlsRsrchAssctnJson> DonationDtlsRsrchAssctn { get; set; }
                public long TotalDonationAmtCash80RA { get; set; }
                public long TotalDonationAmtOtherMode80RA { get; set; }
                public long TotalDonationsUs80RA { get; set; }
                public long TotalEligibleDonationAmt80RA { get; set; }
                /// <summary>
                /// Same fields as the 80GGA row minus the clause and the cash date, with no
                /// serialization hooks.
                /// </summary>
                public class DonationDtlsRsrchAssctnJson
                {
                    public string NameOfDonee { get; set; }
                    public AddressDetail80GJson AddressDetail { get; set; }
                    public string DoneePAN { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }

            public class ITR3ScheduleUDJSon
            {
                /// <summary>
                /// Year label stored as a string; nothing here checks it against the AssYr values
                /// of the rows.
                /// </summary>
                public string CurrAssYr { get; set; }
                /// <summary>
                /// The two current-year balances sit beside the row list and are set directly, not
                /// taken from the rows.
                /// </summary>
                public long CurBalCFNY { get; set; }
                public long CurAllowBalCFNY { get; set; }
                /// <summary>
                /// Null list means no ScheduleUD key; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleUDJson> ScheduleUD { get; set; }
                /// <summary>
                /// The seven totals are plain stored values; this class does not add up the
                /// matching row columns.
                /// </summary>
                public long TotBFUDepritAmt { get; set; }
                public long TotAdjustAccTax115BACAmt { get; set; }
                public long TotCurYrdepritSetoffInc { get; set; }
                public long TotDepritBalCFNY { get; set; }
                public long TotBFUAllowAmt { get; set; }
                public long TotCurYrAllowSetoffInc { get; set; }
                public long TotalBalCFNY { get; set; }
                /// <summary>
                /// One row per AssYr, holding a brought-forward amount, the part set off this year
                /// and the balance carried on, for both depreciation and allowance.
                /// </summary>
                public class ScheduleUDJson
                {
                    public string AssYr { get; set; }
                    public long AmtBFUD { get; set; }
                    public long AdjustAccTax115BACAmt { get; set; }
                    public long AmtDeprSOCY { get; set; }
                    /// <summary>
                    /// No check here that BalCFNY equals AmtBFUD minus the set-off amounts; the
                    /// caller supplies the result.
                    /// </summary>
                    public long BalCFNY { get; set; }
                    public long AmtBFUAllow { get; set; }
                    public long AmtAllowSOCY { get; set; }
                    public long AllowBalCFNY { get; set; }
                }
            }

            public class PartB_ATIJson
            {
                /// <summary>
                /// No attribute, so a null HeadOfInc follows the serializer's null settings, while
                /// ScheduleIT1 and ScheduleIT2 below are skipped when null.
                /// </summary>
                public HeadOfIncJson HeadOfInc { get; set; }
                /// <summary>
                /// All the long figures in this class are always written, including 0, and none is
                /// computed from another here.
                /// </summary>
                public long LatestTotInc { get; set; }
                public long UpdatedTotInc { get; set; }
                public long AmtPayable { get; set; }
                public long AmtRefundable { get; set; }
                public long LastAmtPayable { get; set; }
                public long Refund { get; set; }
                public long TotRefund { get; set; }
                public long FeeIncUS234F { get; set; }
                public long RegAssessementTAX { get; set; }
                public long AggrLiabilityRefund { get; set; }
                public long AggrLiabilityNoRefund { get; set; }
                public long AddtnlIncTax { get; set; }
                public long NetPayable { get; set; }
                public long TaxUS140B { get; set; }
                public long TaxDue10_11 { get; set; }
                /// <summary>
                /// Omitted entirely when null, so a return with no such payments can leave the
                /// property unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT1Json ScheduleIT1 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT2Json ScheduleIT2 { get; set; }
                public long ReleifUS89 { get; set; }
                /// <summary>
                /// ScheduleIT1Json and ScheduleIT2Json share one shape, a wrapper around a
                /// TaxPaymentsJson list plus a Total, and differ only in names.
                /// </summary>
                public class ScheduleIT1Json
                {
                    public TaxPayment1Json TaxPayment1 { get; set; }
                    /// <summary>
                    /// Total is set by the caller; nothing sums the Amt values of the payment rows.
                    /// </summary>
                    public long Total { get; set; }
                    public class TaxPayment1Json
                    {
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }
                }
                public class ScheduleIT2Json
                {
                    public TaxPayment2Json TaxPayment2 { get; set; }
                    public long Total { get; set; }
                    public class TaxPayment2Json
                    {
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }
                }
                public class TaxPaymentsJson
                {
                    /// <summary>
                    /// Lower-case property name; Json.NET writes the C# name unchanged unless a
                    /// contract resolver renames it, so the key is "slno".
                    /// </summary>
                    public long slno { get; set; }
                    public string BSRCode { get; set; }
                    /// <summary>
                    /// Deposit date is a plain string with no parsing or format check.
                    /// </summary>
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
                public class HeadOfIncJson
                {
                    public long Salaries { get; set; }
                    public long IncomeFromHP { get; set; }
                    public long IncomeFromBP { get; set; }
                    public long IncomeFromCG { get; set; }
                    public long IncomeFromOS { get; set; }
                    /// <summary>
                    /// Stored total, not summed from the five heads above it.
                    /// </summary>
                    public long Total { get; set; }
                }
            }

            /// <summary>
            /// Ten ICDS amounts plus two net totals, all always written, including 0, with no
            /// hooks.
            /// </summary>
            public class ScheduleICDSJSon
            {
                public long AccPolicyAmt { get; set; }
                public long InventoriesValue { get; set; }
                public long ConstContractsAmt { get; set; }
                public long RevenueRcgAmt { get; set; }
                public long TangibleFixedAsset { get; set; }
                public long ForeignExgRates { get; set; }
                public long GovtGrants { get; set; }
                public long Securities { get; set; }
                public long BorrowingCosts { get; set; }
                public long ProvAssets { get; set; }
                public long TotalNetAmt { get; set; }
                /// <summary>
                /// A separate stored field; this class has no logic tying it to TotalNetAmt or to
                /// its sign.
                /// </summary>
                public long TotalNetAmtNegative { get; set; }
            }

            public partial class ScheduleCFLJSon
            {
                /// <summary>
                /// The five period objects from here to LossCFCurrentAssmntYear2021 are skipped
                /// when null, so unused periods do not appear in the JSON.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev3rdYearFromAYJson LossCFFromPrev3rdYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev2ndYearFromAYJson LossCFFromPrev2ndYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrevYrToAYJson LossCFFromPrevYrToAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYearJson LossCFCurrentAssmntYear { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021 { get; set; }
                /// <summary>
                /// From here on the properties carry no attribute, so a null value follows the
                /// serializer's null settings instead of being skipped.
                /// </summary>
                public LossCFCurrentAssmntYear2022Json LossCFCurrentAssmntYear2022 { get; set; }
                public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }
                public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }
                public CurrentAYlossJson CurrentAYloss { get; set; }
                public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }
                /// <summary>
                /// The per-year wrapper types all hold one CarryFwdLossDetailJson, so each year's
                /// JSON has the same inner shape.
                /// </summary>
                public class LossCFFromPrev9thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFFromPrev8thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFFromPrev7thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFFromPrev6thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFFromPrev5thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFFromPrev4thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFFromPrev3rdYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFFromPrev2ndYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFFromPrevYrToAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFCurrentAssmntYearJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFCurrentAssmntYear2021Json
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFCurrentAssmntYear2022Json
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                /// <summary>
                /// Shared by every year wrapper. Each amount has a zero-check hook, so a year
                /// writes only its nonzero losses. With only BrtFwdBusLoss = 50000 set and
                /// DateOfFiling null, the object's JSON has just DateOfFiling (if the settings keep
                /// nulls) and BrtFwdBusLoss.
                /// </summary>
                public class CarryFwdLossDetailJson
                {
                    /// <summary>
                    /// Unlike the amounts, it has no hook, so it is written whenever the serializer
                    /// writes nulls or a value is set.
                    /// </summary>
                    public string DateOfFiling { get; set; }
                    public long TotalHPPTILossCF { get; set; }
                    /// <summary>
                    /// Json.NET links this method to TotalHPPTILossCF by name; any nonzero value,
                    /// negative included, is written, and 0 drops the key.
                    /// </summary>
                    public bool ShouldSerializeTotalHPPTILossCF()
                    {
                        if (TotalHPPTILossCF != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// BrtFwdBusLoss and AdjustAccTax115BACAmt appear only in this detail class and
                    /// not in LosssummarydetailJSon, so summaries do not carry them.
                    /// </summary>
                    public long BrtFwdBusLoss { get; set; }
                    public bool ShouldSerializeBrtFwdBusLoss()
                    {
                        if (BrtFwdBusLoss != 0)
                            return true;
                        else
                            return false;
                    }
                    public long AdjustAccTax115BACAmt { get; set; }
                    /// <summary>
                    /// Drops the adjustment amount when it is 0.
                    /// </summary>
                    public bool ShouldSerializeAdjustAccTax115BACAmt()
                    {
                        if (AdjustAccTax115BACAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public long BusLossOthThanSpecLossCF { get; set; }
                    /// <summary>
                    /// Zero omits the key; on reading, a missing key leaves the property at 0.
                    /// </summary>
                    public bool ShouldSerializeBusLossOthThanSpecLossCF()
                    {
                        if (BusLossOthThanSpecLossCF != 0)
                            return true;
                        else
                            return false;
                    }
                    public long LossFrmSpecBusCF { get; set; }
                    /// <summary>
                    /// LossFrmSpecBusCF and LossFrmSpecifiedBusCF are two distinct properties with
                    /// their own hooks and JSON keys, so setting one does not affect the other.
                    /// </summary>
                    public bool ShouldSerializeLossFrmSpecBusCF()
                    {
                        if (LossFrmSpecBusCF != 0)
                            return true;
                        else
                            return false;
                    }
                    public long LossFrmSpecifiedBusCF { get; set; }
                    public bool ShouldSerializeLossFrmSpecifiedBusCF()
                    {
                        if (LossFrmSpecifiedBusCF != 0)
                            return true;
                        else
                            return false;
                    }
                    public long TotalSTCGPTILossCF { get; set; }
                    /// <summary>
                    /// Short-term capital loss is left out of the JSON when it is 0.
                    /// </summary>
                    public bool ShouldSerializeTotalSTCGPTILossCF()
                    {
                        if (TotalSTCGPTILossCF != 0)
                            return true;
                        else
                            return false;
                    }
                    public long TotalLTCGPTILossCF { get; set; }
                    /// <summary>
                    /// Long-term capital loss follows the same zero rule.
                    /// </summary>
                    public bool ShouldSerializeTotalLTCGPTILossCF()
                    {
                        if (TotalLTCGPTILossCF != 0)
                            return true;
                        else
                            return false;
                    }
                    public long OthSrcLossRaceHorseCF { get; set; }
                    /// <summary>
                    /// Drops this loss amount when it is 0.
                    /// </summary>
                    public bool ShouldSerializeOthSrcLossRaceHorseCF()
                    {
                        if (OthSrcLossRaceHorseCF != 0)
                            return true;
                        else
                            return false;
                    }
                }
                /// <summary>
                /// All four summary wrappers hold a LosssummarydetailJSon under the key
                /// LossSummaryDetail; the key comes from the property name, not the type name.
                /// </summary>
                public class TotalOfBFLossesEarlierYrsJson
                {
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
                public class AdjTotBFLossInBFLAJson
                {
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
                public class TotalLossCFSummaryJson
                {
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
                /// <summary>
                /// Has no ShouldSerialize hooks, so every summary amount is written even as 0,
                /// unlike the per-year detail objects.
                /// </summary>
                public class LosssummarydetailJSon
                {
                    public long TotalHPPTILossCF { get; set; }
                    public long BusLossOthThanSpecLossCF { get; set; }
                    public long LossFrmSpecBusCF { get; set; }
                    public long LossFrmSpecifiedBusCF { get; set; }
                    public long TotalSTCGPTILossCF { get; set; }
                    public long TotalLTCGPTILossCF { get; set; }
                    public long OthSrcLossRaceHorseCF { get; set; }
                }
                public class CurrentAYlossJson
                {
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
            }
        }
    }
}
