/*
 * Declares a tree of nested data classes that Newtonsoft.Json turns into and out of JSON, one
 * nested class per schedule, with each class's properties becoming keys of the same name under the
 * default contract resolver. Amounts are Int64, so they are always written, as 0 when unset,
 * unless a ShouldSerialize method says otherwise. Dates, flags and identifiers are plain strings
 * whose format nothing here checks. Optional parts are left out of the output in one of two ways:
 * [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] drops only null values, while a
 * ShouldSerialize{Name}() method that tests string.IsNullOrEmpty drops both null and "". Nothing
 * in these classes computes totals or checks sums.
 */
namespace BriteRex.API21
{
    using System;
    using System.Collections.Generic;

    using Newtonsoft.Json;

    public partial class ITR2U_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleCFLJson
            {
                public partial class LossSummaryDetailMainJson
                {
                    /// <summary>
                    /// Holds four carried-forward loss amounts as bare Int64 values; all four are
                    /// always written, so an object left at its defaults produces four zeros rather
                    /// than being omitted.
                    /// </summary>
                    public class LossSummaryDetailJson
                    {
                        public Int64 TotalHPPTILossCF { get; set; }

                        public Int64 TotalSTCGPTILossCF { get; set; }

                        public Int64 TotalLTCGPTILossCF { get; set; }

                        public Int64 OthSrcLossRaceHorseCF { get; set; }
                    }


                }
            }
            /// <summary>
            /// Carries two blocks with the same amount fields, UsrDeductUndChapVIA and
            /// DeductUndChapVIA; no code here copies, compares or caps one against the other, so
            /// whatever fills them must keep them consistent.
            /// </summary>
            public class ScheduleVIAJson
            {
                /// <summary>
                /// Ignore on a reference-typed property means a null block is left out of the JSON
                /// entirely, and a JSON null read back is skipped, leaving the property at its
                /// current value, which is null for a new object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUndChapVIAJson DeductUndChapVIA { get; set; }

                /// <summary>
                /// Has the same Int64 members as DeductUndChapVIAJson plus three extra strings
                /// (Section80DDUsrType, Section80DDBUsrType, Section80UUsrType), so the two classes
                /// cannot be swapped through one shared type without losing those strings.
                /// </summary>
                public class UsrDeductUndChapVIAJson
                {
                    public Int64 Section80C { get; set; }

                    public Int64 Section80CCC { get; set; }

                    public Int64 Section80CCDEmployeeOrSE { get; set; }

                    public Int64 Section80CCD1B { get; set; }

                    public Int64 Section80CCDEmployer { get; set; }

                    public Int64 Section80D { get; set; }
                    /// <summary>
                    /// Only null is dropped here; an empty string is still written as "", unlike
                    /// the properties further down that use ShouldSerialize with
                    /// string.IsNullOrEmpty.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDUsrType { get; set; }

                    public Int64 Section80DD { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDBUsrType { get; set; }

                    public Int64 Section80DDB { get; set; }

                    public Int64 Section80E { get; set; }

                    public Int64 Section80EE { get; set; }

                    public Int64 Section80EEA { get; set; }

                    public Int64 Section80EEB { get; set; }

                    public Int64 Section80G { get; set; }

                    public Int64 Section80GG { get; set; }

                    public Int64 Section80GGA { get; set; }

                    public Int64  Section80GGC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80UUsrType { get; set; }

                    public Int64 Section80U { get; set; }

                    public Int64 Section80RRB { get; set; }

                    public Int64 Section80QQB { get; set; }

                    public Int64 Section80TTA { get; set; }

                    public Int64 Section80TTB { get; set; }

                    public Int64 AnyOthSec80CCH { get; set; }

                    /// <summary>
                    /// A plain settable value, not a sum of the fields above; if the section
                    /// amounts change, the caller must update this total as well or the JSON will
                    /// carry a stale figure.
                    /// </summary>
                    public Int64 TotalChapVIADeductions { get; set; }
                }

                /// <summary>
                /// Mirrors UsrDeductUndChapVIAJson without the type strings; every member is an
                /// Int64, so a block that is present always writes its full set of keys, zeros
                /// included.
                /// </summary>
                public class DeductUndChapVIAJson
                {
                    public Int64 Section80C { get; set; }

                    public Int64 Section80CCC { get; set; }

                    public Int64 Section80CCDEmployeeOrSE { get; set; }

                    public Int64 Section80CCD1B { get; set; }

                    public Int64 Section80CCDEmployer { get; set; }

                    public Int64 Section80D { get; set; }

                    public Int64 Section80DD { get; set; }

                    public Int64 Section80DDB { get; set; }

                    public Int64 Section80E { get; set; }

                    public Int64 Section80EE { get; set; }

                    public Int64 Section80EEA { get; set; }

                    public Int64 Section80EEB { get; set; }

                    public Int64 Section80G { get; set; }

                    public Int64 Section80GG { get; set; }

                    public Int64 Section80GGA { get; set; }

                    public Int64 Section80GGC { get; set; }

                    public Int64 Section80U { get; set; }

                    public Int64 Section80RRB { get; set; }
                    public Int64 Section80QQB { get; set; }

                    public Int64 Section80TTA { get; set; }

                    public Int64 Section80TTB { get; set; }

                    public Int64 AnyOthSec80CCH { get; set; }

                    public Int64 TotalChapVIADeductions { get; set; }
                }
            }
            /// <summary>
            /// Wraps a single health-related block that is dropped when null; the block itself has
            /// no optional members once present.
            /// </summary>
            public class Schedule80DJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sec80DSelfFamSrCtznHealthJson Sec80DSelfFamSrCtznHealth { get; set; }

                public class Sec80DSelfFamSrCtznHealthJson
                {
                    /// <summary>
                    /// This flag and ParentsSeniorCitizenFlag have no null handling, so a null
                    /// value is written as a JSON null rather than omitted.
                    /// </summary>
                    public string SeniorCitizenFlag { get; set; }

                    public Int64 SelfAndFamily { get; set; }

                    public Int64 HealthInsPremSlfFam { get; set; }

                    public Int64 PrevHlthChckUpSlfFam { get; set; }

                    public Int64 SelfAndFamilySeniorCitizen { get; set; }

                    public Int64 HlthInsPremSlfFamSrCtzn { get; set; }

                    public Int64 PrevHlthChckUpSlfFamSrCtzn { get; set; }

                    public Int64 MedicalExpSlfFamSrCtzn { get; set; }

                    public string ParentsSeniorCitizenFlag { get; set; }

                    public Int64 Parents { get; set; }

                    public Int64 HlthInsPremParents { get; set; }

                    public Int64 PrevHlthChckUpParents { get; set; }

                    public Int64 ParentsSeniorCitizen { get; set; }

                    public Int64 HlthInsPremParentsSrCtzn { get; set; }

                    public Int64 PrevHlthChckUpParentsSrCtzn { get; set; }

                    public Int64 MedicalExpParentsSrCtzn { get; set; }

                    /// <summary>
                    /// Stored as given, not derived from the premium and check-up amounts above;
                    /// for example, setting HealthInsPremSlfFam to 20000 leaves this at 0 until it
                    /// is assigned.
                    /// </summary>
                    public Int64 EligibleAmountOfDedn { get; set; }
                }
            }
            /// <summary>
            /// Groups donations into four blocks, each dropped when null, plus four overall totals
            /// that are always written.
            /// </summary>
            public class Schedule80GJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentJson Don100Percent { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }
                /// <summary>
                /// These totals are independent fields; nothing here adds up the Cash and OtherMode
                /// totals of the four blocks, so keeping TotalDonationsUs80G equal to their sum is
                /// the caller's job.
                /// </summary>
                public Int64 TotalDonationsUs80GCash { get; set; }
                public Int64 TotalDonationsUs80GOtherMode { get; set; }

                public Int64 TotalDonationsUs80G { get; set; }

                public Int64 TotalEligibleDonationsUs80G { get; set; }

                /// <summary>
                /// Each of the four donation block classes follows the same pattern: a donee list,
                /// then cash, other-mode, combined and eligible totals, none of which are computed
                /// from the list.
                /// </summary>
                public class Don100PercentJson
                {
                    /// <summary>
                    /// A null list is omitted, but an empty list is still written as [], so callers
                    /// who want the key absent must leave it null rather than assigning new List.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }

                    public Int64 TotDon100PercentCash { get; set; }

                    public Int64 TotDon100PercentOtherMode { get; set; }
                    public Int64  TotDon100Percent { get; set; }

                    public Int64  TotEligibleDon100Percent { get; set; }
                }

                public class Don50PercentNoApprReqdJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<DoneeWithPanJson> DoneeWithPan { get; set; }

                    public Int64 TotDon50PercentNoApprReqdCash { get; set; }

                    public Int64 TotDon50PercentNoApprReqdOtherMode { get; set; }

                    public Int64 TotDon50PercentNoApprReqd { get; set; }

                    public Int64 TotEligibleDon50Percent { get; set; }
                }

                public class Don100PercentApprReqdJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }

                    public Int64 TotDon100PercentApprReqdCash { get; set; }

                    public Int64 TotDon100PercentApprReqdOtherMode { get; set; }

                    public Int64 TotDon100PercentApprReqd { get; set; }

                    public Int64 TotEligibleDon100PercentApprReqd { get; set; }
                }

                public class Don50PercentApprReqdJson
                {
                    /// <summary>
                    /// This list has no NullValueHandling attribute, unlike the same list in the
                    /// other three blocks, so a null here is written as "DoneeWithPan": null.
                    /// </summary>
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }

                    public Int64 TotDon50PercentApprReqdCash { get; set; }

                    public Int64 TotDon50PercentApprReqdOtherMode { get; set; }

                    public Int64 TotDon50PercentApprReqd { get; set; }

                    public Int64 TotEligibleDon50PercentApprReqd { get; set; }
                }

                /// <summary>
                /// One entry per donee, shared by all four donation blocks; the per-entry amounts
                /// are independent of the block totals that contain them.
                /// </summary>
                public class DoneeWithPanJson
                {
                    public string DoneeWithPanName { get; set; }

                    public string DoneePAN { get; set; }

                    /// <summary>
                    /// Only ArnNbr is dropped when null; a null DoneeWithPanName or DoneePAN is
                    /// written as a JSON null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ArnNbr { get; set; }

                    /// <summary>
                    /// No null handling here, so a missing address serializes as "AddressDetail":
                    /// null.
                    /// </summary>
                    public AddressDetail80GJson AddressDetail { get; set; }

                    public Int64 DonationAmtCash { get; set; }

                    public Int64 DonationAmtOtherMode { get; set; }

                    public Int64 DonationAmt { get; set; }

                    public Int64 EligibleDonationAmt { get; set; }
                }
            }
            /// <summary>
            /// The donation list is dropped when null; the four totals are always written and are
            /// not computed from the list.
            /// </summary>
            public class Schedule80GGAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }

                public Int64 TotalDonationAmtCash80GGA { get; set; }

                public Int64 TotalDonationAmtOtherMode80GGA { get; set; }

                public Int64 TotalDonationsUs80GGA { get; set; }

                public Int64 TotalEligibleDonationAmt80GGA { get; set; }

                /// <summary>
                /// Each entry records one donation with its own cash and other-mode amounts;
                /// EligibleDonationAmt is stored, not derived from DonationAmt.
                /// </summary>
                public class DonationDtlsSciRsrchRuralDevJson
                {
                    public string RelevantClauseUndrDedClaimed { get; set; }

                    public string NameOfDonee { get; set; }

                    public AddressDetail80GJson AddressDetail { get; set; }

                    public string DoneePAN { get; set; }

                    public Int64 DonationAmtCash { get; set; }

                    public string DonationAmtCashDate { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json finds this method by the name ShouldSerialize plus the
                    /// property name and skips DonationAmtCashDate when it returns false; for
                    /// example, null or "" omits the key, "01-04-2023" writes it. Renaming the
                    /// property without renaming this method silently stops the check from running.
                    /// </summary>
                    public bool ShouldSerializeDonationAmtCashDate()
                    {
                        if (!string.IsNullOrEmpty(DonationAmtCashDate)) return true;
						else return false;
                    }
					public Int64 DonationAmtOtherMode { get; set; }

                    public Int64 DonationAmt { get; set; }

                    public Int64 EligibleDonationAmt { get; set; }
                }
            }
            /// <summary>
            /// Same shape as the 80GGA class: an optional detail list plus four totals that are
            /// always written.
            /// </summary>
            public class Schedule80GGCJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80GGCDetailsJson> Schedule80GGCDetails { get; set; }
                public Int64 TotalDonationAmtCash80GGC { get; set; }

                public Int64 TotalDonationAmtOtherMode80GGC { get; set; }

                public Int64 TotalDonationsUs80GGC { get; set; }

                public Int64 TotalEligibleDonationAmt80GGC { get; set; }
                public class Schedule80GGCDetailsJson
                {
                    /// <summary>
                    /// The date and the two reference strings have no null handling, so unset
                    /// values are written as JSON null; their format is not checked.
                    /// </summary>
                    public string DonationDate { get; set; }

                    public Int64 DonationAmtCash { get; set; }

                    public Int64 DonationAmtOtherMode { get; set; }

                    public string TransactionRefNum { get; set; }

                    public string IFSCCode { get; set; }

                    public Int64 DonationAmt { get; set; }

                    public Int64 EligibleDonationAmt { get; set; }
                }
            }
            /// <summary>
            /// Uses NullValueHandling for NatureOfDisability, which still writes "", and
            /// ShouldSerialize methods for the other strings, which drop both null and "".
            /// </summary>
            public class Schedule80DDJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }

                public Int64 DeductionAmount { get; set; }

                public string DependentType { get; set; }
                /// <summary>
                /// Each ShouldSerialize method here returns false for null or "" so Newtonsoft.Json
                /// leaves the matching key out; a value of " " is not empty and is still written.
                /// The method only affects output, and the key is still read when present in
                /// incoming JSON.
                /// </summary>
                public bool ShouldSerializeDependentType()
                {
                    if (string.IsNullOrEmpty(DependentType))
                    {
                        return (false);
                    }
                    else
                    {
                        return (true);
                    }
                }

                /// <summary>
                /// Unlike NatureOfDisability, an empty DependentPan is left out rather than written
                /// as "".
                /// </summary>
                public string DependentPan { get; set; }

                public bool ShouldSerializeDependentPan()
                {
                    if (string.IsNullOrEmpty(DependentPan))
                    {
                        return (false);
                    }
                    else
                    {
                        return (true);
                    }
                }

                public string DependentAadhaar { get; set; }

                public bool ShouldSerializeDependentAadhaar()
                {
                    if (string.IsNullOrEmpty(DependentAadhaar))
                    {
                        return (false);
                    }
                    else
                    {
                        return (true);
                    }
                }

                /// <summary>
                /// The filing date is kept as a string; since the method only tests for empty, any
                /// non-empty text, valid date or not, is written.
                /// </summary>
                public string Form10IAFilingDate { get; set; }

                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (string.IsNullOrEmpty(Form10IAFilingDate))
                    {
                        return (false);
                    }
                    else
                    {
                        return (true);
                    }
                }

                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (string.IsNullOrEmpty(Form10IAAckNum))
                    {
                        return (false);
                    }
                    else
                    {
                        return (true);
                    }
                }

                /// <summary>
                /// UDIDNum follows the same empty-means-omitted rule as the two Form10IA fields
                /// above it.
                /// </summary>
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {
                    if (string.IsNullOrEmpty(UDIDNum))
                    {
                        return (false);
                    }
                    else
                    {
                        return (true);
                    }
                }
            }
            /// <summary>
            /// Matches the 80DD class minus the dependent fields; DeductionAmount is an Int64 and
            /// so is always written, even when every string is omitted.
            /// </summary>
            public class Schedule80UJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }

                public Int64 DeductionAmount { get; set; }

                public string Form10IAFilingDate { get; set; }
                /// <summary>
                /// The method name must match Form10IAFilingDate exactly for Newtonsoft.Json to
                /// pick it up; the similarly named method in the 80DD class serves only that class.
                /// </summary>
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (string.IsNullOrEmpty(Form10IAFilingDate))
                    {
                        return (false);
                    }
                    else
                    {
                        return (true);
                    }
                }

                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (string.IsNullOrEmpty(Form10IAAckNum))
                    {
                        return (false);
                    }
                    else
                    {
                        return (true);
                    }
                }

                public string UDIDNum { get; set; }

                public bool ShouldSerializeUDIDNum()
                {
                    if (string.IsNullOrEmpty(UDIDNum))
                    {
                        return (false);
                    }
                    else
                    {
                        return (true);
                    }
                }
            }
            /// <summary>
            /// Four amounts written as given; AdjustedUnderSec115JC and TaxPayableUnderSec115JC are
            /// not computed from the first two.
            /// </summary>
            public class ScheduleAMTJson
            {
                public Int64 TotalIncItemPartBTI { get; set; }

                public Int64 DeductionClaimUndrAnySec { get; set; }

                public Int64 AdjustedUnderSec115JC { get; set; }

                public Int64 TaxPayableUnderSec115JC { get; set; }
            }
            /// <summary>
            /// Holds current-year figures, a list of per-year rows and running totals; the Tot
            /// fields are not summed from the rows, so adding or removing a row requires updating
            /// them by hand.
            /// </summary>
            public class ScheduleAMTCJson
            {
                public Int64 TaxSection115JC { get; set; }

                public Int64 TaxOthProvisions { get; set; }

                public Int64 AmtTaxCreditAvailable { get; set; }

                /// <summary>
                /// A null row list is omitted, while an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }

                /// <summary>
                /// No null handling, so an unset CurrAssYr is written as JSON null.
                /// </summary>
                public string CurrAssYr { get; set; }

                public Int64 CurrYrAmtCreditFwd { get; set; }

                public Int64 CurrYrCreditCarryFwd { get; set; }

                public Int64 TotAMTGross { get; set; }

                public Int64 TotSetOffEys { get; set; }

                public Int64 TotBalBF { get; set; }

                public Int64 TotAmtCreditUtilisedCY { get; set; }

                public Int64 TotBalAMTCreditCF { get; set; }

                public Int64 TaxSection115JD { get; set; }

                public Int64 AmtLiabilityAvailable { get; set; }

                /// <summary>
                /// One row per year, with AssYr kept as a free string; nothing enforces order or
                /// uniqueness, so two rows with the same AssYr are both written.
                /// </summary>
                public class ScheduleAMTCDtlsJson
                {
                    public string AssYr { get; set; }

                    public Int64 Gross { get; set; }

                    public Int64 AmtCreditSetOfEy { get; set; }

                    public Int64 AmtCreditBalBroughtFwd { get; set; }

                    public Int64 AmtCreditUtilized { get; set; }

                    public Int64 BalAmtCreditCarryFwd { get; set; }
                }
            }
            /// <summary>
            /// The list of specified persons is dropped when null; each person's name,
            /// relationship, amount and head are always written.
            /// </summary>
            public class ScheduleSPIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SpecifiedPersonJson> SpecifiedPerson { get; set; }

                public class SpecifiedPersonJson
                {
                    public string SpecifiedPersonName { get; set; }

                    public string PANofSpecPerson { get; set; }
                    /// <summary>
                    /// PAN and Aadhaar are each omitted when null or empty, so an entry may carry
                    /// either, both or neither.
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
                    /// This method matches the property spelling AaadhaarOfSpecPerson letter for
                    /// letter; changing one without the other makes the key always appear.
                    /// </summary>
                    public bool ShouldSerializeAaadhaarOfSpecPerson()
                    {
                        if (!string.IsNullOrEmpty(AaadhaarOfSpecPerson))
                            return true;
                        else
                            return false;
                    }

                    public string ReltnShip { get; set; }

                    public Int64 AmtIncluded { get; set; }

                    public string HeadIncIncluded { get; set; }
                }
            }
            /// <summary>
            /// The rate list is dropped when null; TotSplRateInc and TotSplRateIncTax are
            /// independent fields and not sums of the list.
            /// </summary>
            public class ScheduleSIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }

                public Int64 TotSplRateInc { get; set; }

                public Int64 TotSplRateIncTax { get; set; }

                public class SplCodeRateTaxJson
                {
                    public string SecCode { get; set; }

                    public Int64 SplRatePercent { get; set; }

                    public Int64 SplRateInc { get; set; }

                    public Int64 SplRateIncTax { get; set; }

                    public Int64 SplTaxIncome { get; set; }
                    /// <summary>
                    /// Leaves SplTaxIncome out only when it is exactly 0; for example, 0 drops the
                    /// key, while 5000 or -5000 writes it. The other Int64 fields in the entry are
                    /// always written.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    {
                        if (SplTaxIncome == 0)
                            return false;
                        else
                            return true;
                    }
                }
            }
            /// <summary>
            /// Mixes always-written amounts with three optional detail blocks, each dropped when
            /// null; TotalExemptInc is stored, not derived from the amounts above it.
            /// </summary>
            public class ScheduleEIJson
            {
                public Int64 InterestInc { get; set; }

                public Int64 GrossAgriRecpt { get; set; }

                public Int64 ExpIncAgri { get; set; }

                public Int64 UnabAgriLossPrev8 { get; set; }

                public Int64 NetAgriIncOrOthrIncRule7 { get; set; }
                /// <summary>
                /// The three detail blocks each wrap one list, and the wrapper is omitted only when
                /// the wrapper itself is null; a wrapper holding a null list is still written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJson ExcNetAgriInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }

                public Int64 Others { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }

                public Int64 IncNotChrgblToTax { get; set; }

                public Int64 PassThrIncNotChrgblTax { get; set; }

                public Int64 TotalExemptInc { get; set; }

                public class ExcNetAgriIncJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }

                    public class ExcNetAgriIncDtlsJson
                    {
                        public string NameOfDistrict { get; set; }

                        /// <summary>
                        /// Stored as a number, so it is written without quotes.
                        /// </summary>
                        public Int64 PinCode { get; set; }

                        /// <summary>
                        /// A float holds about seven significant digits, so a value like 12345.678
                        /// may not come back exactly after a round trip.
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
                        public string NatureDesc { get; set; }

                        public string OthNatOfInc { get; set; }
						/// <summary>
						/// Drops OthNatOfInc when null or empty; NatureDesc has no such rule and is
						/// written as null when unset.
						/// </summary>
						public bool ShouldSerializeOthNatOfInc()
						{
                            if (!string.IsNullOrEmpty(OthNatOfInc))
                                return true;
                            else
                                return false;
                        }

						public Int64 OthAmount { get; set; }
                    }
                }

                public class IncNotChrgblAsPerDTAAJson
                {
                    /// <summary>
                    /// This list has no NullValueHandling attribute, so a non-null wrapper with a
                    /// null list writes "IncNotChrgblAsPerDTAADtls": null.
                    /// </summary>
                    public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }

                    public class IncNotChrgblAsPerDTAADtlsJson
                    {
                        public Int64 AmountOfIncome { get; set; }

                        public string NatureOfIncome { get; set; }

                        public string CountryName { get; set; }

                        public string CountryCodeExcludingIndia { get; set; }

                        public string ArticleOfDTAA { get; set; }

                        public string HeadOfIncome { get; set; }

                        public string TRCFlag { get; set; }
                    }
                }

            }

            public partial class SchedulePTIJson
            {
                /// <summary>
                /// Each detail entry is one investment with optional income blocks; a null list is
                /// omitted, while an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }

                public partial class SchedulePTIDtlsJson
                {
                    public string InvstmntCvrdUs115UA115UB { get; set; }

                    public string BusinessName { get; set; }

                    public string BusinessPAN { get; set; }
                    /// <summary>
                    /// Each income block is dropped when null, so a detail entry writes only the
                    /// blocks that were assigned, plus the three strings above, which are always
                    /// written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeJson IncFromHP { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncClmdPTIJson IncClmdPTI { get; set; }
                    /// <summary>
                    /// IncOthSrc, OS_Dividend and OS_Others share one type, so changing that type
                    /// changes all three JSON blocks together.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }


                    /// <summary>
                    /// Holds four always-written amounts; NetIncomeLoss is stored, not computed
                    /// from AmountOfInc and CurrYrLossShareByInvstFund.
                    /// </summary>
                    public class SchedulePTITypeJson
                    {
                        public Int64 AmountOfInc { get; set; }

                        public Int64 CurrYrLossShareByInvstFund { get; set; }

                        public Int64 NetIncomeLoss { get; set; }

                        public Int64 TDSAmount { get; set; }
                    }

                    public partial class CapitalGainsPTIJson
                    {
                        /// <summary>
                        /// All five capital-gain slots reuse SchedulePTITypeJson and are each
                        /// omitted when null, so a block with none assigned serializes as {}.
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
                    }
                }
            }
        }
    }


}
