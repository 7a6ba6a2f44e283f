// Nested classes that ITR3_22MainJson's own classes use but only sibling years declare; each is
// copied from the nearest year of the same return that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR3_22MainJson
    {
        partial class ITRJSon
        {
            // Taken from ITR3U_22MainJson (ITR3U_22MainJson.5.cs), the nearest year that declares it.
            public class ITR3ScheduleUDJSon
            {
                public string CurrAssYr { get; set; }
                public long CurBalCFNY { get; set; }
                public long CurAllowBalCFNY { get; set; }
                /// <summary>
                /// With NullValueHandling.Ignore, a null ScheduleUD list is left out of the output
                /// instead of being written as null. On reading, a JSON null for it leaves the
                /// property unchanged. An empty list is not null, so it is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleUDJson> ScheduleUD { get; set; }
                /// <summary>
                /// The Tot* amounts are plain stored values. Nothing in this class sums them from
                /// the ScheduleUD rows, so the caller must keep them in step. For example, two rows
                /// with AmtBFUD 100 and 50 give a TotBFUDepritAmt of 150 only if the caller sets it
                /// to 150.
                /// </summary>
                public long TotBFUDepritAmt { get; set; }
                public long TotAdjustAccTax115BACAmt { get; set; }
                public long TotCurYrdepritSetoffInc { get; set; }
                public long TotDepritBalCFNY { get; set; }
                public long TotBFUAllowAmt { get; set; }
                public long TotCurYrAllowSetoffInc { get; set; }
                /// <summary>
                /// None of the long fields in this class or in ScheduleUDJson has a ShouldSerialize
                /// method, so each one is written even when it is 0. That includes a row or total
                /// that was never assigned.
                /// </summary>
                public long TotalBalCFNY { get; set; }
                /// <summary>
                /// One row per assessment year, keyed by the AssYr string. Its amounts mirror the
                /// Tot* fields of the outer class field for field, for example AmtBFUD against
                /// TotBFUDepritAmt and AmtBFUAllow against TotBFUAllowAmt.
                /// </summary>
                public class ScheduleUDJson
                {
                    /// <summary>
                    /// AssYr has no null handling or ShouldSerialize method, so under default
                    /// serializer settings an unset year is written as null rather than left out.
                    /// </summary>
                    public string AssYr { get; set; }
                    public long AmtBFUD { get; set; }
                    public long AdjustAccTax115BACAmt { get; set; }
                    public long AmtDeprSOCY { get; set; }
                    public long BalCFNY { get; set; }
                    public long AmtBFUAllow { get; set; }
                    public long AmtAllowSOCY { get; set; }
                    public long AllowBalCFNY { get; set; }
                }
            }
            // Taken from ITR3U_22MainJson (ITR3U_22MainJson.5.cs), the nearest year that declares it.
            /// <summary>
            /// The nesting of properties here maps directly onto nested JSON objects. A null
            /// DeductSEZ, DedUs10Detail or Undertaking is written as null, because no null handling
            /// is set.
            /// </summary>
            public class Schedule10AAJSon
            {
                /// <summary>
                /// To write even one undertaking entry, the caller must create every level:
                /// DeductSEZ, then DedUs10Detail, then Undertaking, then the list. A missing level
                /// stops everything beneath it from appearing.
                /// </summary>
                public DeductSEZJson DeductSEZ { get; set; }
                public class DeductSEZJson
                {
                    public DedUs10DetailJson DedUs10Detail { get; set; }
                    public class DedUs10DetailJson
                    {
                        public UndertakingJson Undertaking { get; set; }
                        /// <summary>
                        /// TotalDedUs10Sub sits beside Undertaking, not inside it, so it is still
                        /// written when Undertaking is null. It is not computed from the DedUs10Sub
                        /// values in the list.
                        /// </summary>
                        public long TotalDedUs10Sub { get; set; }
                        public class UndertakingJson
                        {
                            /// <summary>
                            /// This list has no null handling, so a null list is written as null
                            /// and an empty list as []. This differs from the lists in ScheduleUD
                            /// and Schedule80GGA, which are left out when null.
                            /// </summary>
                            public List<DedFromUndertakingWithAyJson> DedFromUndertakingWithAy { get; set; }
                            public class DedFromUndertakingWithAyJson
                            {
                                public string AssmtYrUnit { get; set; }
                                public string UndertakingDesc { get; set; }
                                /// <summary>
                                /// DedUs10Sub has no ShouldSerialize method, so each entry always
                                /// carries it, even as 0.
                                /// </summary>
                                public long DedUs10Sub { get; set; }
                            }
                        }
                    }
                }
            }
            // Taken from ITR3U_22MainJson (ITR3U_22MainJson.5.cs), the nearest year that declares it.
            /// <summary>
            /// A null Sec80DSelfFamSrCtznHealth is written as null. Zero-valued amounts inside it
            /// are left out only where a ShouldSerialize method exists.
            /// </summary>
            public class Schedule80DJson
            {
                public Sec80DSelfFamSrCtznHealthJson Sec80DSelfFamSrCtznHealth { get; set; }
                public class Sec80DSelfFamSrCtznHealthJson
                {
                    /// <summary>
                    /// SeniorCitizenFlag has no ShouldSerialize method, so it is written even when
                    /// null or empty. ParentsSeniorCitizenFlag further down, by contrast, is left
                    /// out in both cases.
                    /// </summary>
                    public string SeniorCitizenFlag { get; set; }
                    /// <summary>
                    /// SelfAndFamily, SelfAndFamilySeniorCitizen, Parents, ParentsSeniorCitizen and
                    /// EligibleAmountOfDedn have no ShouldSerialize method, so each is always
                    /// written, as 0 when unset. Only the premium, check-up and medical-expense
                    /// amounts can drop out.
                    /// </summary>
                    public long SelfAndFamily { get; set; }
                    public long HealthInsPremSlfFam { get; set; }
                    /// <summary>
                    /// Json.NET looks for a public bool method named ShouldSerialize plus the
                    /// property name and skips the key when it returns false. The test is != 0, so
                    /// 25000 is written, 0 is left out, and a negative such as -5 is still written.
                    /// </summary>
                    public bool ShouldSerializeHealthInsPremSlfFam()
                    {
                        if (HealthInsPremSlfFam != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// The check only affects writing. When reading JSON that lacks this key, the
                    /// property keeps its default of 0, so a round trip of a zero amount gives back
                    /// 0.
                    /// </summary>
                    public long PrevHlthChckUpSlfFam { get; set; }
                    public bool ShouldSerializePrevHlthChckUpSlfFam()
                    {
                        if (PrevHlthChckUpSlfFam != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// If this property is renamed, the matching ShouldSerialize method must be
                    /// renamed with it. Otherwise Json.NET no longer links the two, and the key is
                    /// written even when 0.
                    /// </summary>
                    public long SelfAndFamilySeniorCitizen { get; set; }
                    public long HlthInsPremSlfFamSrCtzn { get; set; }
                    public bool ShouldSerializeHlthInsPremSlfFamSrCtzn()
                    {
                        if (HlthInsPremSlfFamSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }
                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    public bool ShouldSerializePrevHlthChckUpSlfFamSrCtzn()
                    {
                        if (PrevHlthChckUpSlfFamSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }
                    public long MedicalExpSlfFamSrCtzn { get; set; }
                    public bool ShouldSerializeMedicalExpSlfFamSrCtzn()
                    {
                        if (MedicalExpSlfFamSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }
                    public string ParentsSeniorCitizenFlag { get; set; }
                    /// <summary>
                    /// String.IsNullOrEmpty treats null and "" alike, so both leave the key out. A
                    /// string holding only a space is not empty, so it is written.
                    /// </summary>
                    public bool ShouldSerializeParentsSeniorCitizenFlag()
                    {
                        if (String.IsNullOrEmpty(ParentsSeniorCitizenFlag))
                            return false;
                        else
                            return true;
                    }
                    public long Parents { get; set; }
                    public long HlthInsPremParents { get; set; }
                    public bool ShouldSerializeHlthInsPremParents()
                    {
                        if (HlthInsPremParents != 0)
                            return true;
                        else
                            return false;
                    }
                    public long PrevHlthChckUpParents { get; set; }
                    public bool ShouldSerializePrevHlthChckUpParents()
                    {
                        if (PrevHlthChckUpParents != 0)
                            return true;
                        else
                            return false;
                    }
                    public long ParentsSeniorCitizen { get; set; }
                    public long HlthInsPremParentsSrCtzn { get; set; }
                    public bool ShouldSerializeHlthInsPremParentsSrCtzn()
                    {
                        if (HlthInsPremParentsSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }
                    public long PrevHlthChckUpParentsSrCtzn { get; set; }
                    public bool ShouldSerializePrevHlthChckUpParentsSrCtzn()
                    {
                        if (PrevHlthChckUpParentsSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }
                    public long MedicalExpParentsSrCtzn { get; set; }
                    public bool ShouldSerializeMedicalExpParentsSrCtzn()
                    {
                        if (MedicalExpParentsSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// EligibleAmountOfDedn is stored as given. Nothing here derives it from the
                    /// premium, check-up or medical-expense amounts above.
                    /// </summary>
                    public long EligibleAmountOfDedn { get; set; }
                }
            }
            // Taken from ITR3U_22MainJson (ITR3U_22MainJson.5.cs), the nearest year that declares it.
            public class Schedule80GGAJson
            {
                /// <summary>
                /// A null DonationDtlsSciRsrchRuralDev list is left out of the output. The four
                /// totals below are always written, so a schedule with no donations still yields
                /// four zero totals.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                public long TotalDonationAmtCash80GGA { get; set; }
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                /// <summary>
                /// The totals are independent stored values. For example, cash rows of 1000 and
                /// other-mode rows of 500 make TotalDonationsUs80GGA 1500 only if the caller sets
                /// it so.
                /// </summary>
                public long TotalDonationsUs80GGA { get; set; }
                public long TotalEligibleDonationAmt80GGA { get; set; }
                public class DonationDtlsSciRsrchRuralDevJson
                {
                    public string RelevantClauseUndrDedClaimed { get; set; }
                    public string NameOfDonee { get; set; }
                    /// <summary>
                    /// AddressDetail has no null handling, so a donee without an address is written
                    /// with AddressDetail as null under default settings.
                    /// </summary>
                    public AddressDetail80GJson AddressDetail { get; set; }
                    public string DoneePAN { get; set; }
                    public long DonationAmtCash { get; set; }
                    public string DonationAmtCashDate { get; set; }
                    /// <summary>
                    /// The date is omitted when null or empty, so a donation with no cash part can
                    /// carry no date key at all. Any other string is written exactly as set,
                    /// because nothing here checks its format.
                    /// </summary>
                    public bool ShouldSerializeDonationAmtCashDate()
                    {
                        if (!String.IsNullOrEmpty(DonationAmtCashDate))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// DonationAmtCash, DonationAmtOtherMode, DonationAmt and EligibleDonationAmt
                    /// are always written, as 0 when unset. Nothing here ties DonationAmt to the
                    /// sum of the cash and other-mode amounts.
                    /// </summary>
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }
            // Taken from ITR3U_22MainJson (ITR3U_22MainJson.5.cs), the nearest year that declares it.
            public class Schedule80GJSon
            {
                /// <summary>
                /// Each of the four Don* groups is left out when null, so a return with donations
                /// in only one category writes just that group. The four overall totals below are
                /// still always written.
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
                /// <summary>
                /// The four group classes share one shape: a donee list plus four totals. The total
                /// names differ per group, so the JSON keys differ too, for example
                /// TotDon100PercentCash here against TotDon50PercentNoApprReqdCash in the next
                /// class.
                /// </summary>
                public class Don100PercentJson
                {
                    /// <summary>
                    /// Within each group, a null DoneeWithPan list is left out, while the group's
                    /// four totals are still written, as 0 when unset.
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
                /// DoneeWithPanJson is the element type of all four groups' lists. A change to it
                /// changes the output of every group at once.
                /// </summary>
                public class DoneeWithPanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    /// <summary>
                    /// AddressDetail uses the same AddressDetail80GJson type as the 80GGA and 80RA
                    /// donee rows, so all three schedules write addresses in one shape.
                    /// </summary>
                    public AddressDetail80GJson AddressDetail { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }
            // Taken from ITR3U_22MainJson (ITR3U_22MainJson.5.cs), the nearest year that declares it.
            public class Schedule80RAJson
            {
                /// <summary>
                /// Unlike the 80GGA and 80G lists, this list has no null handling. A null
                /// DonationDtlsRsrchAssctn is therefore written as null rather than omitted.
                /// </summary>
                public List<DonationDtlsRsrchAssctnJson> DonationDtlsRsrchAssctn { get; set; }
                public long TotalDonationAmtCash80RA { get; set; }
                public long TotalDonationAmtOtherMode80RA { get; set; }
                public long TotalDonationsUs80RA { get; set; }
                public long TotalEligibleDonationAmt80RA { get; set; }
                /// <summary>
                /// This row has the same amount fields as the 80GGA row but no
                /// RelevantClauseUndrDedClaimed and no DonationAmtCashDate. Each of its amounts is
                /// always written.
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
            // Taken from ITR3U_22MainJson (ITR3U_22MainJson.5.cs), the nearest year that declares it.
            public partial class Schedule80_IAJSon
            {
                /// <summary>
                /// Sch80SectionCode and DeductUs80_IA_4_iv have no null handling, so under default
                /// settings each is written as null when unset.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                public DeductUs80_IA_4_ivJson DeductUs80_IA_4_iv { get; set; }
                /// <summary>
                /// The _ii and _iii shapes each pair a location or description code with a list of
                /// Sch80DeductAmtDtlsJson amounts. Their lists have no null handling, so a null
                /// list is written as null.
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
                    public string Sch80LocOrDescCode { get; set; }
                }
                /// <summary>
                /// TotSchedule80_IA is always written, as 0 when unset. It is not derived from any
                /// amounts in the nested types.
                /// </summary>
                public long TotSchedule80_IA { get; set; }
            }
            // Taken from ITR3U_22MainJson (ITR3U_22MainJson.6.cs), the nearest year that declares it.
            public class Schedule80_IBJSon
            {
                /// <summary>
                /// Each of the five undertaking shapes pairs a code with an amount list, and each
                /// list is left out when null. The code string itself has no null handling.
                /// </summary>
                public class DeductJKLocUs80_IB_4_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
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

                public string Sch80SectionCode { get; set; }
                public DeductJKLocUs80_IB_4_UndJson DeductJKLocUs80_IB_4_Und { get; set; }
                public DeductMinOilUs80_IB_9_UndJson DeductMinOilUs80_IB_9_Und { get; set; }
                public DeductHousUs80_IB_10_UndJson DeductHousUs80_IB_10_Und { get; set; }
                /// <summary>
                /// Of the five undertaking properties, only DeductFruitVegUs80_IB_11A_Und is left
                /// out when null. If all five are unset, four appear as null and this one is
                /// missing.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFruitVegUs80_IB_11A_UndJson DeductFruitVegUs80_IB_11A_Und { get; set; }
                public DeductFoodGrainUs80_IB_11A_UndJson DeductFoodGrainUs80_IB_11A_Und { get; set; }
                /// <summary>
                /// TotSchedule80_IB is a stored value that is always written. Nothing here adds it
                /// up from the undertakings' amount lists.
                /// </summary>
                public long TotSchedule80_IB { get; set; }
            }
            // Taken from ITR3U_22MainJson (ITR3U_22MainJson.5.cs), the nearest year that declares it.
            /// <summary>
            /// Each of these adjustment amounts, and both net totals, is always written, even when
            /// it is 0. The positive and negative totals are separate fields, so setting one does
            /// not change the other.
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
                /// <summary>
                /// Neither net total is computed from the ten adjustment amounts above. For
                /// example, amounts of 500 and -200 give whatever totals the caller assigns, not
                /// 300 automatically.
                /// </summary>
                public long TotalNetAmt { get; set; }
                public long TotalNetAmtNegative { get; set; }
            }
            partial class ScheduleCFLJSon
            {
                // Taken from ITR3U_22MainJson (ITR3U_22MainJson.5.cs), the nearest year that declares it.
                /// <summary>
                /// This wraps the same summary shape as the other totals. A null LossSummaryDetail
                /// is written as null.
                /// </summary>
                public class AdjTotBFLossInBFLAJson
                {
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
                // Taken from ITR3U_22MainJson (ITR3U_22MainJson.5.cs), the nearest year that declares it.
                public class CarryFwdLossDetailJson
                {
                    /// <summary>
                    /// DateOfFiling has no ShouldSerialize method, so it is written even when null
                    /// or empty. Every long amount in this class, by contrast, is dropped when it
                    /// is 0.
                    /// </summary>
                    public string DateOfFiling { get; set; }
                    public long TotalHPPTILossCF { get; set; }
                    public bool ShouldSerializeTotalHPPTILossCF()
                    {
                        if (TotalHPPTILossCF != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// BrtFwdBusLoss and AdjustAccTax115BACAmt exist only in this detail row.
                    /// LosssummarydetailJSon has no fields by those names, so the summary wrappers
                    /// never carry them.
                    /// </summary>
                    public long BrtFwdBusLoss { get; set; }
                    public bool ShouldSerializeBrtFwdBusLoss()
                    {
                        if (BrtFwdBusLoss != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// This AdjustAccTax115BACAmt is left out at 0, while the field of the same
                    /// name in ScheduleUDJson and its row class is always written.
                    /// </summary>
                    public long AdjustAccTax115BACAmt { get; set; }
                    public bool ShouldSerializeAdjustAccTax115BACAmt()
                    {
                        if (AdjustAccTax115BACAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public long BusLossOthThanSpecLossCF { get; set; }
                    public bool ShouldSerializeBusLossOthThanSpecLossCF()
                    {
                        if (BusLossOthThanSpecLossCF != 0)
                            return true;
                        else
                            return false;
                    }
                    public long LossFrmSpecBusCF { get; set; }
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
                    public bool ShouldSerializeTotalSTCGPTILossCF()
                    {
                        if (TotalSTCGPTILossCF != 0)
                            return true;
                        else
                            return false;
                    }
                    public long TotalLTCGPTILossCF { get; set; }
                    public bool ShouldSerializeTotalLTCGPTILossCF()
                    {
                        if (TotalLTCGPTILossCF != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Because the test is != 0, a row whose amounts are all 0 is written with only
                    /// DateOfFiling. A negative amount in any field is still written.
                    /// </summary>
                    public long OthSrcLossRaceHorseCF { get; set; }
                    public bool ShouldSerializeOthSrcLossRaceHorseCF()
                    {
                        if (OthSrcLossRaceHorseCF != 0)
                            return true;
                        else
                            return false;
                    }
                }
                // Taken from ITR3U_22MainJson (ITR3U_22MainJson.5.cs), the nearest year that declares it.
                public class CurrentAYlossJson
                {
                    /// <summary>
                    /// CurrentAYlossJson, TotalLossCFSummaryJson, TotalOfBFLossesEarlierYrsJson and
                    /// AdjTotBFLossInBFLAJson each hold one LosssummarydetailJSon under the same
                    /// LossSummaryDetail key. A field added to that class therefore appears in all
                    /// four.
                    /// </summary>
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
                // Taken from ITR3U_22MainJson (ITR3U_22MainJson.5.cs), the nearest year that declares it.
                public class TotalLossCFSummaryJson
                {
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
                // Taken from ITR3U_22MainJson (ITR3U_22MainJson.5.cs), the nearest year that declares it.
                public class TotalOfBFLossesEarlierYrsJson
                {
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
                // Taken from ITR3U_22MainJson (ITR3U_22MainJson.5.cs), the nearest year that declares it.
                /// <summary>
                /// Unlike CarryFwdLossDetailJson, these fields have no ShouldSerialize methods, so
                /// every total is written even when it is 0. The JSON key comes from the
                /// LossSummaryDetail property name, not from this class name.
                /// </summary>
                public class LosssummarydetailJSon
                {
                    /// <summary>
                    /// These seven names match seven of the nine amount fields in
                    /// CarryFwdLossDetailJson. A summary therefore uses the same keys as the detail
                    /// rows, but writes zeros that the rows would drop.
                    /// </summary>
                    public long TotalHPPTILossCF { get; set; }
                    public long BusLossOthThanSpecLossCF { get; set; }
                    public long LossFrmSpecBusCF { get; set; }
                    public long LossFrmSpecifiedBusCF { get; set; }
                    public long TotalSTCGPTILossCF { get; set; }
                    public long TotalLTCGPTILossCF { get; set; }
                    public long OthSrcLossRaceHorseCF { get; set; }
                }
            }
        }
    }
}
