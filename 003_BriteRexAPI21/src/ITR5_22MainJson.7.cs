/*
 * Declares nested data classes that Newtonsoft.Json turns into JSON and back. The classes cover
 * several schedules of a larger document. Each class is a set of auto-properties with no
 * constructors or logic, and by default each C# property name becomes the JSON key, so renaming a
 * property renames the key. Two hints shape the output. ShouldSerializeDateOfFiling methods, which
 * Newtonsoft calls by naming convention, decide whether DateOfFiling is written.
 * NullValueHandling.Ignore attributes drop null references instead of writing null. Most amounts
 * are long, so they are always written and read back as 0 when their key is absent, and no class
 * here computes or checks any total.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    #region Class ITRJson
    public partial class ITR5_22MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                #region Class ScheduleCFLJson
                public partial class ScheduleCFLJson
                {
                    /// <summary>
                    /// Each wrapper from here through LossCFFromPrev6thYearFromAYJson serializes as
                    /// an object with one CarryFwdLossDetail key holding a
                    /// CarryFwdLossDetailSpcfBusJson. The property has no NullValueHandling
                    /// attribute, so under default settings leaving it null writes
                    /// "CarryFwdLossDetail": null instead of omitting the key.
                    /// </summary>
                    public class LossCFFromPrev9thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail
                        { get; set; }
                    }
                    public class LossCFFromPrev8thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail
                        { get; set; }
                    }
                    public class LossCFFromPrev7thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail
                        { get; set; }
                    }
                    public class LossCFFromPrev6thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail
                        { get; set; }
                    }
                    /// <summary>
                    /// These four wrappers have the same single-key shape but hold
                    /// CarryFwdLossWithoutSpecBusOSJson, so their inner object carries seven long
                    /// amounts. Changing the inner type of one wrapper changes which keys appear
                    /// for that year only.
                    /// </summary>
                    public class LossCFFromPrev5thYearFromAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail
                        { get; set; }
                    }
                    public class LossCFFromPrev4thYearFromAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail
                        { get; set; }
                    }
                    public class LossCFFromPrev3rdYearFromAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail
                        { get; set; }
                    }
                    public class LossCFFromPrev2ndYearFromAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail
                        { get; set; }
                    }
                    /// <summary>
                    /// The remaining four wrappers hold CarryFwdLossDetailJson, the widest inner
                    /// shape, whose DateOfFiling has no ShouldSerialize guard.
                    /// </summary>
                    public class LossCFFromPrevYrToAYJson
                    {
                        public CarryFwdLossDetailJson CarryFwdLossDetail
                        { get; set; }
                    }
                    public class LossCFCurrentAssmntYearJson
                    {
                        public CarryFwdLossDetailJson CarryFwdLossDetail
                        { get; set; }
                    }
                    public class LossCFCurrentAssmntYear2021Json
                    {
                        public CarryFwdLossDetailJson CarryFwdLossDetail
                        { get; set; }
                    }
                    public class LossCFCurrentAssmntYear2022Json
                    {
                        public CarryFwdLossDetailJson CarryFwdLossDetail
                        { get; set; }
                    }
                    /// <summary>
                    /// Inner object with a conditionally written date and seven long amounts,
                    /// shared by the four wrappers above it.
                    /// </summary>
                    public class CarryFwdLossWithoutSpecBusOSJson
                    {
                        public string DateOfFiling { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json finds this method through the
                        /// ShouldSerialize-plus-property-name pattern and skips DateOfFiling when
                        /// it returns false. A null or "" value omits the key, while a value such
                        /// as " " passes IsNullOrEmpty and is written. The method affects writing
                        /// only, so reading still assigns DateOfFiling from the input.
                        /// </summary>
                        public bool ShouldSerializeDateOfFiling() { if (string.IsNullOrEmpty(DateOfFiling)) return false; else return true; }
                        /// <summary>
                        /// Each long amount is a value type, so it is always written, as 0 when
                        /// unset. An input object missing one of these keys leaves it at 0. A JSON
                        /// null for any of them makes Newtonsoft throw, because long cannot hold
                        /// null.
                        /// </summary>
                        public long TotalHPPTILossCF
                        { get; set; }
                        public long BrtFwdBusLoss
                        { get; set; }
                        public long AdjustAccTax115BADAmt
                        { get; set; }
                        public long BusLossOthThanSpecLossCF
                        { get; set; }
                        public long LossFrmSpecifiedBusCF
                        { get; set; }
                        public long TotalSTCGPTILossCF
                        { get; set; }
                        public long TotalLTCGPTILossCF
                        { get; set; }
                    }
                    /// <summary>
                    /// Narrowest inner shape: one long amount plus the same conditional date.
                    /// </summary>
                    public class CarryFwdLossDetailSpcfBusJson
                    {
                        public string DateOfFiling { get; set; }
                        /// <summary>
                        /// Same rule as in CarryFwdLossWithoutSpecBusOSJson: a null or empty
                        /// DateOfFiling is left out of this object's JSON, and any other string is
                        /// written unchanged.
                        /// </summary>
                        public bool ShouldSerializeDateOfFiling() { if (string.IsNullOrEmpty(DateOfFiling)) return false; else return true; }
                        public long LossFrmSpecifiedBusCF
                        { get; set; }
                    }
                    /// <summary>
                    /// Inner shape used by the last four wrappers, with nine long amounts. Each
                    /// amount follows the always-written, default-0 rule of the other detail
                    /// classes.
                    /// </summary>
                    public class CarryFwdLossDetailJson
                    {
                        /// <summary>
                        /// With no ShouldSerialize method here, a null DateOfFiling is written as
                        /// "DateOfFiling": null under default settings, and an empty string is
                        /// written as an empty JSON string.
                        /// </summary>
                        public string DateOfFiling
                        { get; set; }
                        public long TotalHPPTILossCF
                        { get; set; }
                        public long BrtFwdBusLoss
                        { get; set; }
                        public long AdjustAccTax115BADAmt
                        { get; set; }
                        public long BusLossOthThanSpecLossCF
                        { get; set; }
                        /// <summary>
                        /// LossFrmSpecBusCF and LossFrmSpecifiedBusCF are separate keys. Both are
                        /// always written, and setting one leaves the other unchanged.
                        /// </summary>
                        public long LossFrmSpecBusCF
                        { get; set; }
                        public long LossFrmSpecifiedBusCF
                        { get; set; }
                        public long TotalSTCGPTILossCF
                        { get; set; }
                        public long TotalLTCGPTILossCF
                        { get; set; }
                        public long OthSrcLossRaceHorseCF
                        { get; set; }
                    }
                    /// <summary>
                    /// TotalOfBFLossesEarlierYrsJson, AdjTotBFLossInBFLAJson,
                    /// TotalLossCFSummaryJson and CurrentAYlossJson all wrap LosssummarydetailJSon
                    /// under a LossSummaryDetail key. A property added to that class therefore
                    /// appears under all four.
                    /// </summary>
                    public class TotalOfBFLossesEarlierYrsJson
                    {
                        public LosssummarydetailJSon LossSummaryDetail
                        { get; set; }
                    }
                    public class AdjTotBFLossInBFLAJson
                    {
                        public LosssummarydetailJSon LossSummaryDetail
                        { get; set; }
                    }
                    public class TotalLossCFSummaryJson
                    {
                        public LosssummarydetailJSon LossSummaryDetail
                        { get; set; }
                    }
                    /// <summary>
                    /// Has no DateOfFiling, BrtFwdBusLoss or AdjustAccTax115BADAmt, unlike the
                    /// per-year details. Its seven amounts are stored values, and nothing here sums
                    /// the per-year objects into them, so any agreement between them is up to the
                    /// code that assigns them.
                    /// </summary>
                    public class LosssummarydetailJSon
                    {
                        public long TotalHPPTILossCF
                        { get; set; }
                        public long BusLossOthThanSpecLossCF
                        { get; set; }
                        public long LossFrmSpecBusCF
                        { get; set; }
                        public long LossFrmSpecifiedBusCF
                        { get; set; }
                        public long TotalSTCGPTILossCF
                        { get; set; }
                        public long TotalLTCGPTILossCF
                        { get; set; }
                        public long OthSrcLossRaceHorseCF
                        { get; set; }
                    }
                    /// <summary>
                    /// Same single-key wrapper shape as the three summary classes above.
                    /// </summary>
                    public class CurrentAYlossJson
                    {
                        public LosssummarydetailJSon LossSummaryDetail
                        { get; set; }
                    }
                }
                #endregion
                #region Class ITRScheduleUDJson
                /// <summary>
                /// Pairs a flat set of long totals with an optional list of per-year rows, all
                /// written as siblings in one JSON object.
                /// </summary>
                public class ITRScheduleUDJson
                {
                    /// <summary>
                    /// CurrAssYr is a string copied to and from JSON as-is, with no format check,
                    /// and a null value is written as null under default settings.
                    /// </summary>
                    public string CurrAssYr { get; set; }
                    public long CurBalCFNY { get; set; }
                    public long CurAllowBalCFNY { get; set; }
                    /// <summary>
                    /// Ignore drops the key only when the list reference is null; an empty list is
                    /// still written as []. On reading, a missing key leaves ScheduleUD null, so
                    /// code that iterates it must check for null first.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleUDJson> ScheduleUD
                    { get; set; }
                    /// <summary>
                    /// The Tot* fields are independent of the rows. For example, two rows with
                    /// AmtBFUD 100 and 250 leave TotBFUDepritAmt at whatever was assigned, not 350.
                    /// </summary>
                    public long TotBFUDepritAmt { get; set; }
                    public long TotAdjustAccTax115BADAmt { get; set; }
                    public long TotCurYrdepritSetoffInc { get; set; }
                    public long TotDepritBalCFNY { get; set; }
                    public long TotBFUAllowAmt { get; set; }
                    public long TotCurYrAllowSetoffInc { get; set; }
                    public long TotalBalCFNY { get; set; }
                    /// <summary>
                    /// One per-year row. AssYr is an unvalidated string, and the seven long amounts
                    /// are always written.
                    /// </summary>
                    public class ScheduleUDJson
                    {
                        public string AssYr { get; set; }
                        public long AmtBFUD { get; set; }
                        public long AdjustAccTax115BADAmt { get; set; }
                        public long AmtDeprSOCY { get; set; }
                        public long BalCFNY { get; set; }
                        public long AmtBFUAllow { get; set; }
                        public long AmtAllowSOCY { get; set; }
                        public long AllowBalCFNY { get; set; }
                    }
                }
                #endregion
                #region Class ScheduleICDSJson
                /// <summary>
                /// Flat object of twelve long fields. All twelve are written even when zero, and an
                /// absent key reads back as 0.
                /// </summary>
                public class ScheduleICDSJson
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
                    /// TotalNetAmt and TotalNetAmtNegative are separate stored fields. No code here
                    /// derives either one from the ten amounts above or keeps them in step.
                    /// </summary>
                    public long TotalNetAmt { get; set; }
                    public long TotalNetAmtNegative { get; set; }
                }
                #endregion
                #region Class Schedule10AAJson
                /// <summary>
                /// The data sits four objects deep: DeductSEZ, then DedUs10Detail, then
                /// Undertaking, then the DedFromUndertakingWithAy list. Each level must be created
                /// before a chained assignment reaches the next one, or the assignment throws
                /// NullReferenceException.
                /// </summary>
                public class Schedule10AAJson
                {
                    public DeductSEZJson DeductSEZ { get; set; }
                    public class DeductSEZJson
                    {
                        public DedUs10DetailJson DedUs10Detail { get; set; }
                        public class DedUs10DetailJson
                        {
                            public UndertakingJson Undertaking { get; set; }
                            /// <summary>
                            /// TotalDedUs10Sub sits beside Undertaking and is not computed from the
                            /// DedUs10Sub values in the list.
                            /// </summary>
                            public long TotalDedUs10Sub { get; set; }
                            public class UndertakingJson
                            {

                                /// <summary>
                                /// This list has no Ignore attribute, so under default settings a
                                /// null list is written as null and an empty list as [].
                                /// </summary>
                                public List<DedFromUndertakingWithAyJson> DedFromUndertakingWithAy
                                { get; set; }
                                public class DedFromUndertakingWithAyJson
                                {
                                    public string AssmtYrUnit { get; set; }
                                    public string UndertakingDesc { get; set; }
                                    public long DedUs10Sub { get; set; }
                                }
                            }
                        }
                    }
                }
                #endregion
                #region Class Schedule80GJson
                /// <summary>
                /// Holds up to four donation groups that share the DoneeDetailJson row type, plus
                /// four grand totals that are always written.
                /// </summary>
                public class Schedule80GJson
                {
                    /// <summary>
                    /// All four group properties use Ignore, so a group left null is omitted
                    /// entirely. With only Don100Percent set, for example, the output has that key
                    /// plus the four totals and no other group keys.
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
                    /// Grand totals are plain stored values. No code here adds up the group totals
                    /// or donee rows into them.
                    /// </summary>
                    public long TotalDonationsUs80GCash { get; set; }
                    public long TotalDonationsUs80GOtherMode { get; set; }
                    public long TotalDonationsUs80G { get; set; }
                    public long TotalEligibleDonationsUs80G { get; set; }
                    /// <summary>
                    /// Each group class pairs an optional DoneeDetail list, dropped when null, with
                    /// four long totals whose key names differ per group.
                    /// </summary>
                    public class Don100PercentJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon100PercentCash { get; set; }
                        public long TotDon100PercentOtherMode { get; set; }
                        public long TotDon100Percent { get; set; }
                        public long TotElgDon100Percent { get; set; }
                    }
                    public class Don50PercentNoApprReqdJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon50PercentNoApprReqdCash { get; set; }
                        public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                        public long TotDon50PercentNoApprReqd { get; set; }
                        public long TotElgDon50PercentNoApprReqd { get; set; }
                    }
                    /// <summary>
                    /// This class uses the key names TotDon100Percent and TotElgDon100Percent,
                    /// which Don100PercentJson also uses, while its cash and other-mode totals
                    /// carry ApprReqd in their names.
                    /// </summary>
                    public class Don100PercentApprReqdJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon100PercentApprReqdCash { get; set; }
                        public long TotDon100PercentApprReqdOtherMode { get; set; }
                        public long TotDon100Percent { get; set; }
                        public long TotElgDon100Percent { get; set; }
                    }
                    public class Don50PercentApprReqdJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon50PercentApprReqdCash { get; set; }
                        public long TotDon50PercentApprReqdOtherMode { get; set; }
                        public long TotDon50PercentApprReqd { get; set; }
                        public long TotElgDon50PercentApprReqd { get; set; }
                    }
                    /// <summary>
                    /// Row type shared by all four groups above. AddressDetail has no Ignore
                    /// attribute, so a null address is written as null under default settings.
                    /// </summary>
                    public class DoneeDetailJson
                    {
                        public string DoneeName { get; set; }
                        public string DoneePAN { get; set; }
                        public AddressDetail80GJson AddressDetail { get; set; }
                        public long DonationAmtCash { get; set; }
                        public long DonationAmtOtherMode { get; set; }
                        /// <summary>
                        /// DonationAmt and DonationElgAmt are stored independently of the cash and
                        /// other-mode amounts. Setting cash 2000 and other mode 3000 leaves
                        /// DonationAmt at 0 unless it is assigned 5000 as well.
                        /// </summary>
                        public long DonationAmt { get; set; }
                        public long DonationElgAmt { get; set; }
                    }
                }
                #endregion
                #region Class Schedule80GGAJson
                /// <summary>
                /// List-plus-totals shape like the groups of Schedule80GJson, but with no Ignore
                /// attributes. A null list or null AddressDetail is therefore written as null.
                /// </summary>
                public class Schedule80GGAJson
                {
                    /// <summary>
                    /// Each row adds a RelevantClauseUndrDedClaimed string to the donee and amount
                    /// fields. Rows are written in list order.
                    /// </summary>
                    public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                    public long TotalDonationAmtCash80GGA { get; set; }
                    public long TotalDonationAmtOtherMode80GGA { get; set; }
                    public long TotalDonationsUs80GGA { get; set; }
                    public long TotalEligibleDonationAmt80GGA { get; set; }

                    public class DonationDtlsSciRsrchRuralDevJson
                    {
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
                #endregion
                #region Class Schedule80RAJson
                /// <summary>
                /// Same list-plus-totals layout as Schedule80GGAJson, with four long totals that
                /// are always written.
                /// </summary>
                public class Schedule80RAJson
                {
                    public List<DonationDtlsRsrchAssctnJson> DonationDtlsRsrchAssctn { get; set; }
                    public long TotalDonationAmtCash80RA { get; set; }
                    public long TotalDonationAmtOtherMode80RA { get; set; }
                    public long TotalDonationsUs80RA { get; set; }
                    public long TotalEligibleDonationAmt80RA { get; set; }
                    public class DonationDtlsRsrchAssctnJson
                    {
                        public string NameOfDonee { get; set; }
                        public AddressDetail80GJson AddressDetail { get; set; }
                        public string DoneePAN { get; set; }
                        /// <summary>
                        /// The row amounts in this class are strings, so they are written as JSON
                        /// strings exactly as assigned. A null amount is written as null rather
                        /// than 0.
                        /// </summary>
                        public string DonationAmtCash { get; set; }
                        public string DonationAmtOtherMode { get; set; }
                        public string DonationAmt { get; set; }
                        public string EligibleDonationAmt { get; set; }
                    }
                }
                #endregion
                #region Class Schedule80_IAJson
                /// <summary>
                /// Holds a section code, two deduction groups and a long total. Nothing here
                /// derives the total from the group lists.
                /// </summary>
                public class Schedule80_IAJson
                {
                    public string Sch80SectionCode { get; set; }
                    /// <summary>
                    /// Neither group property has an Ignore attribute, so a group left null is
                    /// written as null under default settings.
                    /// </summary>
                    public DeductUs80_IA_4_iJson DeductUs80_IA_4_i { get; set; }
                    public DeductUs80_IA_4_ivJson DeductUs80_IA_4_iv { get; set; }
                    public long TotSchedule80_IA { get; set; }

                    /// <summary>
                    /// Each deduction group class in this schedule has the same two members: a code
                    /// string and a list of Sch80DeductAmtDtlsJson rows.
                    /// </summary>
                    public class DeductUs80_IA_4_iJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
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
                    public class DeductUs80_IA_4_ivJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductUs80_IA_4_vJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                }
                #endregion
                #region Class Schedule80_IBJson
                /// <summary>
                /// Holds a section code, five deduction group properties and a long total. All the
                /// group classes share the code-plus-list shape.
                /// </summary>
                public class Schedule80_IBJson
                {
                    public string Sch80SectionCode { get; set; }
                    public DeductJKLocUs80_IB_4_UndJson DeductJKLocUs80_IB_4_Und { get; set; }
                    public DeductMinOilUs80_IB_9_UndJson DeductMinOilUs80_IB_9_Und { get; set; }
                    public DeductHousUs80_IB_10_UndJson DeductHousUs80_IB_10_Und { get; set; }
                    /// <summary>
                    /// Only this group property uses Ignore at the schedule level. A null
                    /// DeductFruitVegUs80_IB_11A_Und is omitted, while the other four groups are
                    /// written as null when unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductFruitVegUs80_IB_11A_UndJson DeductFruitVegUs80_IB_11A_Und { get; set; }
                    public DeductFoodGrainUs80_IB_11A_UndJson DeductFoodGrainUs80_IB_11A_Und { get; set; }
                    public long TotSchedule80_IB { get; set; }

                    public class DeductJKLocUs80_IB_4_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// Inside every group class of this schedule the row list uses Ignore, so a
                        /// null list is omitted and an empty list is written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductMultiplexUs80_IB_7A_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductConvCentUs80_IB_7B_UndJson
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
                    public class DeductRurHospUs80_IB_11B_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductHospAnyAreaUs80IB_11C_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                }
                #endregion
                #region Class Schedule80_ICJson
                public partial class Schedule80_ICJson
                {
                    /// <summary>
                    /// Section code string, written unchanged and as null when unset under default
                    /// settings.
                    /// </summary>
                    public string Sch80SectionCode { get; set; }
                    /// <summary>
                    /// The three state-specific groups use Ignore and vanish from the JSON when
                    /// null. DeductInNorthEast below lacks the attribute, so a null value is
                    /// written as null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductInSikkim_UndJson DeductInSikkim_Und
                    { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductInHimachalP_UndJson DeductInHimachalP_Und
                    { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductInUttaranchal_UndJson DeductInUttaranchal_Und
                    { get; set; }

                    public DeductInNorthEastJson DeductInNorthEast
                    { get; set; }

                    /// <summary>
                    /// Stored total, always written and defaulting to 0. Nothing in this class sums
                    /// the groups into it.
                    /// </summary>
                    public long TotSchedule80_IC
                    { get; set; }

                    public partial class DeductInSikkim_UndJson
                    {
                        /// <summary>
                        /// Sole member declared here for this group: a code string written as-is.
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                    }
                }
                #endregion
            }
        }
        #endregion
    }
}
