/*
 * Defines the data-transfer classes that Newtonsoft.Json turns into, and reads from, the JSON for
 * several return schedules: carried-forward losses, unabsorbed depreciation, ICDS adjustments,
 * section 10AA, the 80-series deductions and donation lists. The classes only hold values; no
 * method here computes, sums or validates anything. The serialized output is shaped in two ways.
 * `[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]` drops a property when it is null.
 * A public `ShouldSerialize<PropertyName>()` method, which Json.NET finds by naming convention,
 * drops a number when it is zero or a string when it is null or empty. Properties with neither
 * rule are always written, zeros included.
 */
using Newtonsoft.Json;
using System.Security.Cryptography;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;


namespace BriteRex.API21
{
    public partial class ITR3U_24MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleCFLJSon
            {
                public partial class CarryFwdLossWithoutSpecBusOSJson
                {
                    /// <summary>
                    /// Json.NET pairs this property with `ShouldSerializeTotalSTCGPTILossCF` by
                    /// name, so renaming either one alone silently removes the omission rule.
                    /// </summary>
                    public long TotalSTCGPTILossCF { get; set; }
                    /// <summary>
                    /// Returns false only for exactly zero, so the key is left out of the JSON
                    /// then. A negative value such as -500 is still written. Reading JSON that
                    /// lacks the key leaves the property at 0, so omitting it loses nothing on a
                    /// round trip.
                    /// </summary>
                    public bool ShouldSerializeTotalSTCGPTILossCF()
                    {
                        if (TotalSTCGPTILossCF != 0) return true; else return false;
                    }
                    /// <summary>
                    /// Follows the same zero-omission rule as the short-term figure above, through
                    /// its own `ShouldSerialize` method.
                    /// </summary>
                    public long TotalLTCGPTILossCF { get; set; }
                    public bool ShouldSerializeTotalLTCGPTILossCF()
                    {
                        if (TotalLTCGPTILossCF != 0) return true; else return false;
                    }
                }
                /// <summary>
                /// This wrapper and the next three (`AdjTotBFLossInBFLAJson`,
                /// `TotalLossCFSummaryJson`, `CurrentAYlossJson`) share one shape: a single
                /// `LossSummaryDetail` with no null rule. A change to `LosssummarydetailJSon`
                /// therefore changes all four JSON blocks at once.
                /// </summary>
                public class TotalOfBFLossesEarlierYrsJson
                {
                    /// <summary>
                    /// Has no `NullValueHandling` attribute, so whether a null value is written as
                    /// `null` or dropped depends on the serializer's own settings.
                    /// </summary>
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
                /// Seven carried-forward loss figures with no omission rules, so every one is
                /// written even when it is 0. Unlike `CarryFwdLossWithoutSpecBusOSJson`, which
                /// drops zero capital-gain losses, this block keeps a fixed set of keys.
                /// </summary>
                public class LosssummarydetailJSon
                {
                    public long TotalHPPTILossCF { get; set; }
                    public long BusLossOthThanSpecLossCF { get; set; }
                    /// <summary>
                    /// `LossFrmSpecBusCF` and `LossFrmSpecifiedBusCF` are separate keys that differ
                    /// by one word. Nothing here ties one to the other, so each must be set on its
                    /// own.
                    /// </summary>
                    public long LossFrmSpecBusCF { get; set; }
                    public long LossFrmSpecifiedBusCF { get; set; }
                    public long TotalSTCGPTILossCF { get; set; }
                    public long TotalLTCGPTILossCF { get; set; }
                    public long OthSrcLossRaceHorseCF { get; set; }
                }
                /// <summary>
                /// Fourth user of the shared `LosssummarydetailJSon` shape.
                /// </summary>
                public class CurrentAYlossJson
                {
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
            }
            /// <summary>
            /// Holds the unabsorbed depreciation and allowance schedule: a header with the
            /// current-year balances, one row per earlier year in `ScheduleUD`, and column totals.
            /// Nothing here sums the rows into the totals, so whoever fills the object must keep
            /// them consistent.
            /// </summary>
            public class ITR3ScheduleUDJSon
            {
                /// <summary>
                /// A string with no null rule, so a missing year follows the serializer's null
                /// setting rather than being dropped.
                /// </summary>
                public string CurrAssYr { get; set; }
                public long CurBalCFNY { get; set; }
                public long CurAllowBalCFNY { get; set; }
                /// <summary>
                /// Dropped from the JSON only when the list reference is null. An empty list is
                /// still written as `[]`, so leave it null when there are no rows if the key should
                /// vanish.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleUDJson> ScheduleUD { get; set; }
                /// <summary>
                /// Every total is a `long` with no omission rule, so all of them appear in the
                /// output, as 0 when unset.
                /// </summary>
                public long TotBFUDepritAmt { get; set; }
                public long TotAdjustAccTax115BACAmt { get; set; }
                public long TotCurYrdepritSetoffInc { get; set; }
                public long TotDepritBalCFNY { get; set; }
                public long TotBFUAllowAmt { get; set; }
                public long TotCurYrAllowSetoffInc { get; set; }
                public long TotalBalCFNY { get; set; }
                /// <summary>
                /// One row per assessment year. It pairs the depreciation columns (brought forward,
                /// adjusted, set off, balance) with the matching allowance columns. None of them
                /// has an omission rule.
                /// </summary>
                public class ScheduleUDJson
                {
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
            /// <summary>
            /// Ten optional ICDS detail blocks, each dropped when null, plus a `TotalNetAmtDetl`
            /// block that has no null rule. A schedule that fills only inventories therefore writes
            /// that block and the total, and omits the other nine keys.
            /// </summary>
            public class ScheduleICDSJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson AccPolicyAmtDetl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson InventoriesValueDetl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson ConstContractsAmtDetl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson RevenueRcgAmtDetl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson TangibleFixedAssetDetl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson ForeignExgRatesDetl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson GovtGrantsDetl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson SecuritiesDetl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson BorrowingCostsDetl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson ProvAssetsDetl { get; set; }
                /// <summary>
                /// No attribute here, so this block is written even when the ten detail blocks are
                /// all null. Its figures are not derived from them in this class.
                /// </summary>
                public TotalNetAmtDetlJson TotalNetAmtDetl { get; set; }
                public class TotalNetAmtDetlJson
                {
                    public long IncreaseInProfit { get; set; }
                    public long DecreaseInProfit { get; set; }
                }
                /// <summary>
                /// Shared by all ten detail blocks. `NetEffect` is stored, not computed, so setting
                /// the increase and decrease alone leaves it at 0 in the output.
                /// </summary>
                public class ICDSinfoJson
                {
                    public long IncreaseInProfit { get; set; }
                    public long DecreaseInProfit { get; set; }
                    public long NetEffect { get; set; }
                }
            }
            /// <summary>
            /// Nests four levels deep. The path is `DeductSEZ`, then `DedUs10Detail`, then
            /// `Undertaking`, then the `DedFromUndertakingWithAy` list. Only the innermost list has
            /// a null rule, so each outer object is written whenever it exists.
            /// </summary>
            public class Schedule10AAJSon
            {
                public DeductSEZJson DeductSEZ { get; set; }
                public class DeductSEZJson
                {
                    public DedUs10DetailJson DedUs10Detail { get; set; }
                    public class DedUs10DetailJson
                    {
                        public UndertakingJson Undertaking { get; set; }
                        /// <summary>
                        /// Kept beside `Undertaking` rather than inside it. Nothing here sums the
                        /// per-year rows into it.
                        /// </summary>
                        public long TotalDedUs10Sub { get; set; }
                        public class UndertakingJson
                        {
                            /// <summary>
                            /// Dropped only when null. An empty list is written as `[]`.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<DedFromUndertakingWithAyJson> DedFromUndertakingWithAy { get; set; }
                            public class DedFromUndertakingWithAyJson
                            {
                                /// <summary>
                                /// One row per assessment-year unit, with its deduction amount in
                                /// `DedUs10Sub`.
                                /// </summary>
                                public string AssmtYrUnit { get; set; }
                                public long DedUs10Sub { get; set; }
                            }
                        }
                    }
                }
            }
            /// <summary>
            /// Four donation categories, each dropped when null, so only the categories a return
            /// uses appear. The four grand totals below have no omission rule and are always
            /// written.
            /// </summary>
            public class Schedule80GJSon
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
                /// Nothing in these classes sums the category totals into the grand totals. Each
                /// must be set by the caller.
                /// </summary>
                public long TotalDonationsUs80GCash { get; set; }
                public long TotalDonationsUs80GOtherMode { get; set; }
                public long TotalDonationsUs80G { get; set; }
                public long TotalEligibleDonationsUs80G { get; set; }
                /// <summary>
                /// Each category holds its own donee list plus cash, other-mode, overall and
                /// eligible totals. The four category classes share this layout but use different
                /// property names.
                /// </summary>
                public class Don100PercentJson
                {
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
                /// One donee entry, shared by all four 80G categories. The amounts split into cash
                /// and other mode, with `DonationAmt` and `EligibleDonationAmt` stored rather than
                /// derived.
                /// </summary>
                public class DoneeWithPanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    public string ArnNbr { get; set; }
                    /// <summary>
                    /// Leaves `ArnNbr` out when it is null or empty. Reading such JSON back gives
                    /// null, not "", so an empty string does not survive a round trip.
                    /// </summary>
                    public bool ShouldSerializeArnNbr()
                    {
                        if (!string.IsNullOrEmpty(ArnNbr)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// Has no null rule, so a missing address follows the serializer's null setting
                    /// instead of being dropped.
                    /// </summary>
                    public AddressDetail80GJson AddressDetail { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }
            /// <summary>
            /// Health-insurance and medical deduction figures for self and family, and for parents.
            /// Each bracket has its own senior-citizen variants.
            /// </summary>
            public class Schedule80DJson
            {
                /// <summary>
                /// A single section object with no null rule. All the omission rules live on its
                /// members.
                /// </summary>
                public Sec80DSelfFamSrCtznHealthJson Sec80DSelfFamSrCtznHealth { get; set; }
                public class Sec80DSelfFamSrCtznHealthJson
                {
                    /// <summary>
                    /// Written in every case, whereas `ParentsSeniorCitizenFlag` is dropped when
                    /// null or empty.
                    /// </summary>
                    public string SeniorCitizenFlag { get; set; }
                    /// <summary>
                    /// The bracket totals `SelfAndFamily`, `SelfAndFamilySeniorCitizen`, `Parents`
                    /// and `ParentsSeniorCitizen` have no omission method, so they appear even as
                    /// 0. The component amounts beside them do not.
                    /// </summary>
                    public long SelfAndFamily { get; set; }
                    public long HealthInsPremSlfFam { get; set; }
                    /// <summary>
                    /// Drops the premium when exactly 0. Any other value, negatives included, is
                    /// written. The other component amounts in this class each have a matching
                    /// method that follows the same rule.
                    /// </summary>
                    public bool ShouldSerializeHealthInsPremSlfFam()
                    {
                        if (HealthInsPremSlfFam != 0) return true; else return false;
                    }
                    public long PrevHlthChckUpSlfFam { get; set; }
                    public bool ShouldSerializePrevHlthChckUpSlfFam()
                    {
                        if (PrevHlthChckUpSlfFam != 0) return true; else return false;
                    }
                    public long SelfAndFamilySeniorCitizen { get; set; }
                    public long HlthInsPremSlfFamSrCtzn { get; set; }
                    public bool ShouldSerializeHlthInsPremSlfFamSrCtzn()
                    {
                        if (HlthInsPremSlfFamSrCtzn != 0) return true; else return false;
                    }
                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    public bool ShouldSerializePrevHlthChckUpSlfFamSrCtzn()
                    {
                        if (PrevHlthChckUpSlfFamSrCtzn != 0) return true; else return false;
                    }
                    public long MedicalExpSlfFamSrCtzn { get; set; }
                    public bool ShouldSerializeMedicalExpSlfFamSrCtzn()
                    {
                        if (MedicalExpSlfFamSrCtzn != 0) return true; else return false;
                    }
                    public string ParentsSeniorCitizenFlag { get; set; }
                    /// <summary>
                    /// Treats null and "" alike and drops the key for both. Deserializing such JSON
                    /// therefore yields null.
                    /// </summary>
                    public bool ShouldSerializeParentsSeniorCitizenFlag()
                    {
                        if (string.IsNullOrEmpty(ParentsSeniorCitizenFlag)) return false;
                        else return true;
                    }
                    public long Parents { get; set; }
                    public long HlthInsPremParents { get; set; }
                    public bool ShouldSerializeHlthInsPremParents()
                    {
                        if (HlthInsPremParents != 0) return true; else return false;
                    }
                    public long PrevHlthChckUpParents { get; set; }
                    public bool ShouldSerializePrevHlthChckUpParents()
                    {
                        if (PrevHlthChckUpParents != 0) return true; else return false;
                    }
                    public long ParentsSeniorCitizen { get; set; }
                    public long HlthInsPremParentsSrCtzn { get; set; }
                    public bool ShouldSerializeHlthInsPremParentsSrCtzn()
                    {
                        if (HlthInsPremParentsSrCtzn != 0) return true; else return false;
                    }
                    public long PrevHlthChckUpParentsSrCtzn { get; set; }
                    public bool ShouldSerializePrevHlthChckUpParentsSrCtzn()
                    {
                        if (PrevHlthChckUpParentsSrCtzn != 0) return true; else return false;
                    }
                    public long MedicalExpParentsSrCtzn { get; set; }
                    public bool ShouldSerializeMedicalExpParentsSrCtzn()
                    {
                        if (MedicalExpParentsSrCtzn != 0) return true; else return false;
                    }
                    /// <summary>
                    /// Written always, even when 0. It is stored, not computed from the amounts
                    /// above.
                    /// </summary>
                    public long EligibleAmountOfDedn { get; set; }
                }
            }
            /// <summary>
            /// A donee list, dropped when null, plus four always-written totals that nothing here
            /// derives from the list.
            /// </summary>
            public class Schedule80RAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsRsrchAssctnJson> DonationDtlsRsrchAssctn { get; set; }
                public long TotalDonationAmtCash80RA { get; set; }
                public long TotalDonationAmtOtherMode80RA { get; set; }
                public long TotalDonationsUs80RA { get; set; }
                public long TotalEligibleDonationAmt80RA { get; set; }
                /// <summary>
                /// Has the same amount columns as `DoneeWithPanJson`, but the name key is
                /// `NameOfDonee` and there is no ARN field.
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
            /// <summary>
            /// Same layout as the 80RA schedule, with `_80GGA`-suffixed totals.
            /// </summary>
            public class Schedule80GGAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                public long TotalDonationAmtCash80GGA { get; set; }
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                public long TotalDonationsUs80GGA { get; set; }
                public long TotalEligibleDonationAmt80GGA { get; set; }
                public class DonationDtlsSciRsrchRuralDevJson
                {
                    /// <summary>
                    /// A string with no omission rule, so it follows the serializer's null setting.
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
            /// <summary>
            /// The list, dropped when null, holds payment-level rows instead of donees. The totals
            /// are always written.
            /// </summary>
            public class Schedule80GGCJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80GGCDetailsJson> Schedule80GGCDetails { get; set; }
                public long TotalDonationAmtCash80GGC { get; set; }
                public long TotalDonationAmtOtherMode80GGC { get; set; }
                public long TotalDonationsUs80GGC { get; set; }
                public long TotalEligibleDonationAmt80GGC { get; set; }
                public class Schedule80GGCDetailsJson
                {
                    /// <summary>
                    /// Kept as a plain string, so no date parsing or formatting happens during
                    /// serialization. The caller must supply the exact text wanted in the JSON.
                    /// </summary>
                    public string DonationDate { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public string TransactionRefNum { get; set; }
                    public string IFSCCode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }
            /// <summary>
            /// Mixes two omission rules. `NatureOfDisability` is dropped only when null, while the
            /// dependent and Form 10-IA strings are dropped when null or empty. `DeductionAmount`
            /// is always written.
            /// </summary>
            public class Schedule80DDJson
            {
                /// <summary>
                /// An empty string here is still written as `""`, because
                /// `NullValueHandling.Ignore` skips only null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                public long DeductionAmount { get; set; }
                /// <summary>
                /// With no `NullValueHandling` attribute, this string is dropped through its
                /// `ShouldSerialize` method instead.
                /// </summary>
                public string DependentType { get; set; }
                public bool ShouldSerializeDependentType()
                {
                    if (string.IsNullOrEmpty(DependentType)) return false;
                    else return true;
                }
                public string DependentPan { get; set; }
                public bool ShouldSerializeDependentPan()
                {
                    if (string.IsNullOrEmpty(DependentPan)) return false;
                    else return true;
                }
                /// <summary>
                /// The Aadhaar, PAN and acknowledgement strings each use the same null-or-empty
                /// omission method.
                /// </summary>
                public string DependentAadhaar { get; set; }
                public bool ShouldSerializeDependentAadhaar()
                {
                    if (string.IsNullOrEmpty(DependentAadhaar)) return false;
                    else return true;
                }
                public string Form10IAFilingDate { get; set; }
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (string.IsNullOrEmpty(Form10IAFilingDate)) return false;
                    else return true;
                }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (string.IsNullOrEmpty(Form10IAAckNum)) return false;
                    else return true;
                }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {
                    if (string.IsNullOrEmpty(UDIDNum)) return false;
                    else return true;
                }
            }
            /// <summary>
            /// Same omission rules as `Schedule80DDJson` minus the dependent fields.
            /// `NatureOfDisability` is dropped when null, the Form 10-IA and UDID strings when null
            /// or empty, and `DeductionAmount` is always written.
            /// </summary>
            public class Schedule80UJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                public long DeductionAmount { get; set; }
                public string Form10IAFilingDate { get; set; }
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (string.IsNullOrEmpty(Form10IAFilingDate)) return false;
                    else return true;
                }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (string.IsNullOrEmpty(Form10IAAckNum)) return false;
                    else return true;
                }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {
                    if (string.IsNullOrEmpty(UDIDNum)) return false;
                    else return true;
                }
            }
            /// <summary>
            /// The section code and the total are always written. The single deduction block has no
            /// null rule, and only its inner `Sch80DeductAmtDtls` list is dropped when null.
            /// </summary>
            public class Schedule80_IAJSon
            {
                public string Sch80SectionCode { get; set; }
                public DeductUs80_IA_4_ivJson DeductUs80_IA_4_iv { get; set; }
                /// <summary>
                /// Stored separately. Nothing here sums the detail rows into it.
                /// </summary>
                public long TotSchedule80_IA { get; set; }
                public class DeductUs80_IA_4_ivJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
            }
            /// <summary>
            /// Four undertaking blocks with the same shape: a location or description code and a
            /// list of amount rows. Only `DeductFruitVegUs80_IB_11A_Und` is dropped when null. The
            /// other three follow the serializer's null setting.
            /// </summary>
            public class Schedule80_IBJSon
            {
                public string Sch80SectionCode { get; set; }
                public DeductMinOilUs80_IB_9_UndJson DeductMinOilUs80_IB_9_Und { get; set; }
                public DeductHousUs80_IB_10_UndJson DeductHousUs80_IB_10_Und { get; set; }
                /// <summary>
                /// The only block in this class with a null rule, so leaving it null removes the
                /// key entirely.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFruitVegUs80_IB_11A_UndJson DeductFruitVegUs80_IB_11A_Und { get; set; }
                /// <summary>
                /// Has the same `Us80_IB_11A` suffix as the fruit-and-vegetable block but no null
                /// rule.
                /// </summary>
                public DeductFoodGrainUs80_IB_11A_UndJson DeductFoodGrainUs80_IB_11A_Und { get; set; }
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
            public partial class Schedule80_ICJSon
            {
                /// <summary>
                /// Always written. The Sikkim, Himachal and Uttaranchal blocks below are dropped
                /// when null, but `DeductInNorthEast` and `TotSchedule80_IC` have no such rule.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInSikkim_UndJson DeductInSikkim_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInHimachalP_UndJson DeductInHimachalP_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInUttaranchal_UndJson DeductInUttaranchal_Und { get; set; }
                /// <summary>
                /// No null rule, unlike the three state blocks above, so a null value follows the
                /// serializer's own setting.
                /// </summary>
                public DeductInNorthEastJson DeductInNorthEast { get; set; }
                public long TotSchedule80_IC { get; set; }
                /// <summary>
                /// Same code-plus-list shape as the 80-IB blocks. The inner list is dropped when
                /// null, and an empty list is written as `[]`.
                /// </summary>
                public class DeductInSikkim_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
            }
        }
    }
}
