/*
 * Declares nested data classes that Newtonsoft.Json writes to and reads from JSON for a set of
 * deduction schedules: ICDS profit adjustments, section 10AA, 80G, 80D, 80RA, 80GGA, 80GGC, 80DD,
 * 80U, 80-IA, 80-IB, 80-IC and the Chapter VI-A amounts. The classes hold only auto-properties and
 * small predicate methods, and the serializer walks them by reflection, nesting objects and lists
 * the same way the properties nest. Output is trimmed in two ways. Properties tagged with
 * NullValueHandling.Ignore are left out when null, and a public bool method named ShouldSerialize
 * plus a property name is called by Newtonsoft before writing that property, so zero amounts and
 * empty strings can be dropped. Neither mechanism affects reading, and a number that is missing
 * from the input reads back as 0.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace BriteRex.API21
{
    public partial class ITR3_24MainJson
    {

        public partial class ITRJSon
        {


            public partial class ScheduleICDSJSon
            {
                #region ProvAssetsDetl
                /// <summary>
                /// Left out of the output when null; it reuses ICDSinfoJson, which adds a NetEffect
                /// value to the increase and decrease pair.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson ProvAssetsDetl { get; set; }
                #endregion


                #region TotalNetAmtDetl
                /// <summary>
                /// Carries no null-handling attribute, so when this is null, whether a JSON null is
                /// written follows the serializer's own NullValueHandling setting.
                /// </summary>
                public TotalNetAmtDetlJson TotalNetAmtDetl { get; set; }

                /// <summary>
                /// Has the same increase and decrease pair as ICDSinfoJson but no NetEffect; as
                /// long values both are always written, 0 included.
                /// </summary>
                public class TotalNetAmtDetlJson
                {
                    public long IncreaseInProfit { get; set; }
                    public long DecreaseInProfit { get; set; }
                }
                #endregion

                /// <summary>
                /// Nothing in this class ties NetEffect to IncreaseInProfit or DecreaseInProfit;
                /// whatever value the caller sets is written as given.
                /// </summary>
                public class ICDSinfoJson
                {
                    public long IncreaseInProfit { get; set; }
                    public long DecreaseInProfit { get; set; }
                    public long NetEffect { get; set; }
                }

            }
            /// <summary>
            /// The 10AA deduction sits several levels deep: DeductSEZ, then DedUs10Detail, then
            /// Undertaking, then a list of rows, one per assessment year.
            /// </summary>
            public class Schedule10AAJSon
            {
                public DeductSEZJson DeductSEZ { get; set; }




                /// <summary>
                /// Deduction under section 10AA 
                /// </summary>
                public class DeductSEZJson
                {
                    public DedUs10DetailJson DedUs10Detail { get; set; }

                    public class DedUs10DetailJson
                    {
                        public UndertakingJson Undertaking { get; set; }
                        /// <summary>
                        /// The total is stored as its own field and is not summed here, so callers
                        /// must keep it in step with the DedUs10Sub values of the rows.
                        /// </summary>
                        public long TotalDedUs10Sub { get; set; }

                        public class UndertakingJson
                        {
                            /// <summary>
                            /// A null list is dropped from the output, while an empty list is still
                            /// written as an empty JSON array.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<DedFromUndertakingWithAyJson> DedFromUndertakingWithAy { get; set; }

                            public class DedFromUndertakingWithAyJson
                            {
                                /// <summary>
                                /// Held as a string, so its format passes through unchecked when
                                /// reading and when writing.
                                /// </summary>
                                public string AssmtYrUnit { get; set; }
                                public long DedUs10Sub { get; set; }
                            }
                        }
                    }

                }

            }

            /// <summary>
            /// The four donation categories share one row type, DoneeWithPanJson. Each category,
            /// and the schedule as a whole, keeps its cash, other-mode, total and eligible sums as
            /// separate stored fields rather than computing them.
            /// </summary>
            public class Schedule80GJSon
            {
                /// <summary>
                /// Each category object is left out when null, so a schedule that fills only some
                /// categories emits only those keys.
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
                /// These schedule-wide totals have no skip rule and are always written, even when
                /// they are 0.
                /// </summary>
                public long TotalDonationsUs80GCash { get; set; }
                public long TotalDonationsUs80GOtherMode { get; set; }
                public long TotalDonationsUs80G { get; set; }
                public long TotalEligibleDonationsUs80G { get; set; }
                public class Don100PercentJson
                {
                    /// <summary>
                    /// The donor rows for this category are omitted when the list is null; the four
                    /// Tot fields that follow are always written.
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
                    /// <summary>
                    /// This list follows the same null rule as the other categories; its eligible
                    /// total is named TotEligibleDon50Percent and drops the NoApprReqd suffix that
                    /// the other totals carry.
                    /// </summary>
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
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentApprReqdCash { get; set; }
                    public long TotDon50PercentApprReqdOtherMode { get; set; }
                    public long TotDon50PercentApprReqd { get; set; }
                    public long TotEligibleDon50PercentApprReqd { get; set; }
                }
                /// <summary>
                /// One row shape shared by all four 80G categories, so changing a field here
                /// changes the JSON of every category.
                /// </summary>
                public class DoneeWithPanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    public string ArnNbr { get; set; }
                    /// <summary>
                    /// Newtonsoft calls this before writing ArnNbr and skips the key when the value
                    /// is null or empty; for example, ArnNbr = "" produces no ArnNbr entry, the
                    /// same as null.
                    /// </summary>
                    public bool ShouldSerializeArnNbr()
                    {
                        if (!String.IsNullOrEmpty(ArnNbr))
                            return true;
                        else return false;
                    }
                    /// <summary>
                    /// AddressDetail80GJson is also used by the 80RA and 80GGA rows. With no null
                    /// attribute here, a null address follows the serializer-wide setting.
                    /// </summary>
                    public AddressDetail80GJson AddressDetail { get; set; }
                    /// <summary>
                    /// Cash, other-mode and total are three independent fields; nothing here checks
                    /// that DonationAmt equals the other two added together.
                    /// </summary>
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }
            public class Schedule80DJson
            {
                public Sec80DSelfFamSrCtznHealthJson Sec80DSelfFamSrCtznHealth { get; set; }


                public class Sec80DSelfFamSrCtznHealthJson
                {

                    /// <summary>
                    /// No ShouldSerialize method covers this flag, so no rule in this class skips
                    /// it, unlike ParentsSeniorCitizenFlag below.
                    /// </summary>
                    public string SeniorCitizenFlag { get; set; }
                    /// <summary>
                    /// SelfAndFamily, SelfAndFamilySeniorCitizen, Parents, ParentsSeniorCitizen and
                    /// EligibleAmountOfDedn have no skip rule and are always written, while the
                    /// component amounts between them are dropped when they are 0.
                    /// </summary>
                    public long SelfAndFamily { get; set; }
                    public long HealthInsPremSlfFam { get; set; }
                    /// <summary>
                    /// Returns true for any nonzero value, negatives included, so only exactly 0 is
                    /// omitted; for example, a premium of 25000 is written, and a premium of 0 does
                    /// not appear in the JSON at all.
                    /// </summary>
                    public bool ShouldSerializeHealthInsPremSlfFam()
                    {
                        if (HealthInsPremSlfFam != 0)
                            return true;
                        else return false;
                    }
                    public long PrevHlthChckUpSlfFam { get; set; }
                    /// <summary>
                    /// Uses the same zero test for the check-up amount. Reading JSON that lacks
                    /// this key sets the value to 0, so after a round trip an absent value and a
                    /// zero value look the same.
                    /// </summary>
                    public bool ShouldSerializePrevHlthChckUpSlfFam()
                    {
                        if (PrevHlthChckUpSlfFam != 0)
                            return true;
                        else return false;
                    }
                    public long SelfAndFamilySeniorCitizen { get; set; }
                    public long HlthInsPremSlfFamSrCtzn { get; set; }
                    /// <summary>
                    /// The senior-citizen premium for self and family is emitted only when it is
                    /// nonzero.
                    /// </summary>
                    public bool ShouldSerializeHlthInsPremSlfFamSrCtzn()
                    {
                        if (HlthInsPremSlfFamSrCtzn != 0)
                            return true;
                        else return false;
                    }
                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    public bool ShouldSerializePrevHlthChckUpSlfFamSrCtzn()
                    {
                        if (PrevHlthChckUpSlfFamSrCtzn != 0)
                            return true;
                        else return false;
                    }
                    public long MedicalExpSlfFamSrCtzn { get; set; }
                    /// <summary>
                    /// Medical expenses appear only in the senior-citizen groups, once for self and
                    /// family here and once for parents below, and each is dropped when 0.
                    /// </summary>
                    public bool ShouldSerializeMedicalExpSlfFamSrCtzn()
                    {
                        if (MedicalExpSlfFamSrCtzn != 0)
                            return true;
                        else return false;
                    }
                    public string ParentsSeniorCitizenFlag { get; set; }
                    /// <summary>
                    /// Unlike the numeric checks, this one tests for null or empty, so a flag set
                    /// to "" is left out just as a null flag is.
                    /// </summary>
                    public bool ShouldSerializeParentsSeniorCitizenFlag()
                    {
                        if (string.IsNullOrEmpty(ParentsSeniorCitizenFlag))
                            return false;
                        else return true;
                    }
                    public long Parents { get; set; }
                    public long HlthInsPremParents { get; set; }
                    /// <summary>
                    /// The parent-side amounts follow the same rule as the self and family ones and
                    /// are written only when nonzero.
                    /// </summary>
                    public bool ShouldSerializeHlthInsPremParents()
                    {
                        if (HlthInsPremParents != 0)
                            return true;
                        else return false;
                    }
                    public long PrevHlthChckUpParents { get; set; }
                    public bool ShouldSerializePrevHlthChckUpParents()
                    {
                        if (PrevHlthChckUpParents != 0)
                            return true;
                        else return false;
                    }
                    public long ParentsSeniorCitizen { get; set; }
                    public long HlthInsPremParentsSrCtzn { get; set; }
                    /// <summary>
                    /// This is the senior-citizen premium for parents; it is skipped at 0 even when
                    /// ParentsSeniorCitizen itself is written.
                    /// </summary>
                    public bool ShouldSerializeHlthInsPremParentsSrCtzn()
                    {
                        if (HlthInsPremParentsSrCtzn != 0)
                            return true;
                        else return false;
                    }

                    public long PrevHlthChckUpParentsSrCtzn { get; set; }
                    public bool ShouldSerializePrevHlthChckUpParentsSrCtzn()
                    {
                        if (PrevHlthChckUpParentsSrCtzn != 0)
                            return true;
                        else return false;
                    }
                    public long MedicalExpParentsSrCtzn { get; set; }
                    public bool ShouldSerializeMedicalExpParentsSrCtzn()
                    {
                        if (MedicalExpParentsSrCtzn != 0)
                            return true;
                        else return false;
                    }
                    /// <summary>
                    /// The eligible amount is stored as given; this class computes no cap and no
                    /// sum of the fields above.
                    /// </summary>
                    public long EligibleAmountOfDedn { get; set; }
                }
            }
            public class Schedule80RAJson
            {
                /// <summary>
                /// The row list is omitted when null. The four totals below are separate stored
                /// fields that are written even when 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsRsrchAssctnJson> DonationDtlsRsrchAssctn { get; set; }
                public long TotalDonationAmtCash80RA { get; set; }
                public long TotalDonationAmtOtherMode80RA { get; set; }
                public long TotalDonationsUs80RA { get; set; }
                public long TotalEligibleDonationAmt80RA { get; set; }
                /// <summary>
                /// Has the same amount fields as DoneeWithPanJson but uses NameOfDonee instead of
                /// DoneeWithPanName and has no ArnNbr, so the JSON keys differ between the two row
                /// types.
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
            // Deductions under Other provisions.
            // Schedule 80GGA Donations for scientific research / rural development.
            public class Schedule80GGAJson
            {
                /// <summary>
                /// The row list is dropped only when null. Its totals follow the same pattern as
                /// 80RA, with an 80GGA suffix on each name.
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
                    /// This is a free string passed through as set; nothing here checks it against
                    /// a fixed set of clauses.
                    /// </summary>
                    public string RelevantClauseUndrDedClaimed { get; set; }
                    public string NameOfDonee { get; set; }
                    public AddressDetail80GJson AddressDetail { get; set; }
                    public string DoneePAN { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }

                }


            }
            // Deductions in respect of contribution given by any person to a political party or an electoral trust.
            public class Schedule80GGCJson
            {
                /// <summary>
                /// The 80GGC rows carry payment details instead of donee details. A null list is
                /// omitted, and the totals below are always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80GGCDetailsJson> Schedule80GGCDetails { get; set; }
                public long TotalDonationAmtCash80GGC { get; set; }
                public long TotalDonationAmtOtherMode80GGC { get; set; }
                public long TotalDonationsUs80GGC { get; set; }
                public long TotalEligibleDonationAmt80GGC { get; set; }
                public class Schedule80GGCDetailsJson
                {
                    /// <summary>
                    /// The date is held as a string, so its format is whatever the caller supplies
                    /// or the incoming JSON holds.
                    /// </summary>
                    public string DonationDate { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    /// <summary>
                    /// TransactionRefNum and IFSCCode have no skip rule, so they are not dropped
                    /// even when empty.
                    /// </summary>
                    public string TransactionRefNum { get; set; }
                    public string IFSCCode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }

            // Schedule 80DD Deduction in respect of maintenance including medical treatment of a dependant with disability.
            public class Schedule80DDJson
            {
                /// <summary>
                /// The attribute covers NatureOfDisability only. It is dropped when null, but an
                /// empty string is still written, unlike the fields below whose ShouldSerialize
                /// methods also drop empty strings.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                /// <summary>
                /// DeductionAmount has no skip rule and is always written, 0 included.
                /// </summary>
                public long DeductionAmount { get; set; }
                public string DependentType { get; set; }
                /// <summary>
                /// This method and the five like it below apply the same null-or-empty test, so
                /// each of these strings left unset or set to "" drops out of the output
                /// independently of the others.
                /// </summary>
                public bool ShouldSerializeDependentType()
                {
                    if (string.IsNullOrEmpty(DependentType))
                        return false;
                    else return true;
                }
                public string DependentPan { get; set; }
                public bool ShouldSerializeDependentPan()
                {
                    if (string.IsNullOrEmpty(DependentPan))
                        return false;
                    else return true;
                }
                public string DependentAadhaar { get; set; }
                public bool ShouldSerializeDependentAadhaar()
                {
                    if (string.IsNullOrEmpty(DependentAadhaar))
                        return false;
                    else return true;
                }
                public string Form10IAFilingDate { get; set; }
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (string.IsNullOrEmpty(Form10IAFilingDate))
                        return false;
                    else return true;
                }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (string.IsNullOrEmpty(Form10IAAckNum))
                        return false;
                    else return true;
                }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {

                    if (string.IsNullOrEmpty(UDIDNum))
                        return false;
                    else return true;

                }
            }

            /// <summary>
            /// Deduction in respect of persons with disability
            /// </summary>
            public class Schedule80UJson
            {
                /// <summary>
                /// This mirrors the 80DD class without the dependant fields; NatureOfDisability is
                /// again dropped only when it is null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                public long DeductionAmount { get; set; }
                public string Form10IAFilingDate { get; set; }
                /// <summary>
                /// Leaves out the filing date when it is null or empty, the same test used for the
                /// acknowledgement number and UDIDNum below.
                /// </summary>
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (string.IsNullOrEmpty(Form10IAFilingDate))
                        return false;
                    else return true;
                }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (string.IsNullOrEmpty(Form10IAAckNum))
                        return false;
                    else return true;
                }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {

                    if (string.IsNullOrEmpty(UDIDNum))
                        return false;
                    else return true;

                }
            }
            /// <summary>
            /// Deductions under Chapter VI-A (a)
            /// Deductions in respect of certain incomes
            /// </summary>
            public class Schedule80_IAJSon
            {
                /// <summary>
                /// The section code is written as given. The single DeductUs80_IA_4_iv block holds
                /// a location or description code and a list of Sch80DeductAmtDtlsJson rows.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                public DeductUs80_IA_4_ivJson DeductUs80_IA_4_iv { get; set; }
                /// <summary>
                /// This total is stored as its own field and is not derived from the rows in the
                /// block above.
                /// </summary>
                public long TotSchedule80_IA { get; set; }
                public class DeductUs80_IA_4_ivJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    /// <summary>
                    /// The list is omitted when null; an empty list is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
            }
            /// <summary>
            /// Deductions under Chapter VI-A (a)
            /// Deductions in respect of Deposits and investment in certain industrial undertakings and other infrastructure facilities.
            /// </summary>
            public class Schedule80_IBJSon
            {
                /// <summary>
                /// Four undertaking blocks share one shape, a code string plus a
                /// Sch80DeductAmtDtlsJson list, but each has its own class, so their types cannot
                /// be swapped.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                public DeductMinOilUs80_IB_9_UndJson DeductMinOilUs80_IB_9_Und { get; set; }
                public DeductHousUs80_IB_10_UndJson DeductHousUs80_IB_10_Und { get; set; }
                /// <summary>
                /// Only the fruit-and-vegetable block is dropped when null. The other three blocks
                /// have no attribute, so how their null values are handled falls to the serializer
                /// settings.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFruitVegUs80_IB_11A_UndJson DeductFruitVegUs80_IB_11A_Und { get; set; }
                public DeductFoodGrainUs80_IB_11A_UndJson DeductFoodGrainUs80_IB_11A_Und { get; set; }

                /// <summary>
                /// The schedule total is always written and is not computed from the blocks.
                /// </summary>
                public long TotSchedule80_IB { get; set; }
                public class DeductMinOilUs80_IB_9_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductHousUs80_IB_10_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductFruitVegUs80_IB_11A_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductFoodGrainUs80_IB_11A_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
            }

            /// <summary>
            /// Deductions under Chapter VI-A (a)
            /// Deductions in respect of certain undertakings in certain special category States.
            /// </summary>
            public class Schedule80_ICJSon
            {
                public string Sch80SectionCode { get; set; }
                /// <summary>
                /// Deduction under sec 80-IC (3)(c) - In any notified backward State. 
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInSikkim_UndJson DeductInSikkim_Und { get; set; }
                /// <summary>
                /// The Sikkim, Himachal and Uttaranchal blocks are dropped when null, while
                /// DeductInNorthEast below has no such attribute.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInHimachalP_UndJson DeductInHimachalP_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInUttaranchal_UndJson DeductInUttaranchal_Und { get; set; }
                public DeductInNorthEastJson DeductInNorthEast { get; set; }
                public long TotSchedule80_IC { get; set; }
                public class DeductInSikkim_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductInHimachalP_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductInUttaranchal_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                /// <summary>
                /// Holds seven state blocks, each with the same code-plus-list shape, and
                /// TotDeductInNorthEast, a separately stored total that is always written.
                /// </summary>
                public class DeductInNorthEastJson
                {
                    public Assam_UndJson Assam_Und { get; set; }
                    public ArunachalPradesh_UndJson ArunachalPradesh_Und { get; set; }
                    public Manipur_UndJson Manipur_Und { get; set; }
                    public Mizoram_UndJson Mizoram_Und { get; set; }
                    public Meghalaya_UndJson Meghalaya_Und { get; set; }
                    public Nagaland_UndJson Nagaland_Und { get; set; }
                    public Tripura_UndJson Tripura_Und { get; set; }
                    public long TotDeductInNorthEast { get; set; }
                    public class Assam_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// Inside every state block, only the row list carries the null-ignore
                        /// rule; the code string beside it has none.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class ArunachalPradesh_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class Manipur_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class Mizoram_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class Meghalaya_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class Nagaland_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class Tripura_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                }

            }
            /// <summary>
            ///  Annexure II
            /// Part B Deduction under section 80C, 80CCC, 80CCD, Sec 80CCD (1B), Sec 80CCD (2) and 80D
            /// </summary>
            public partial class ScheduleVIAJSon
            {
                /// <summary>
                /// UsrDeductUndChapVIA and DeductUndChapVIA are separate objects. The nested class
                /// below defines only the first, with one long per section, and each of those is
                /// always written, 0 included.
                /// </summary>
                public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }
                public DeductUndChapVIAJson DeductUndChapVIA { get; set; }
                public partial class UsrDeductUndChapVIAJson
                {
                    /// <summary>
                    /// Qualifying amount of deduction
                    /// </summary>
                    public long Section80C { get; set; }
                    /// <summary>
                    /// Deduction in respect of contribution to certain pension funds - Section 80CCC
                    /// </summary>
                    public long Section80CCC { get; set; }
           
                    /// <summary>
                    /// Deduction in respect of contribution to pension scheme of Central Govt for Self-Employed -Section 80CCD(1)
                    /// </summary>
                    public long Section80CCDEmployeeOrSE { get; set; }

                    /// <summary>
                    /// Deduction in respect of contribution to pension scheme of Central Govt - Section 80CCD(1B)
                    /// </summary>
                    public long Section80CCD1B { get; set; }

                    /// <summary>
                    /// Deduction in respect of contribution to pension scheme of Central Govt - Section 80CCD(2)
                    /// </summary>
                    public long Section80CCDEmployer { get; set; }

                    /// <summary>
                    /// Deduction in respect of health insurance premia- Section 80D
                    /// </summary>
                    public long Section80D { get; set; }
                  
                }

            }
        }
    }
}
