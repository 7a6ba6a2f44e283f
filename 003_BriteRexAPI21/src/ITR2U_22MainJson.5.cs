/*
 * Defines plain data classes that Newtonsoft.Json converts to and from the nested JSON of several
 * return schedules: chapter VIA deduction totals, 80D health amounts, 80G and 80GGA donations, AMT
 * and AMTC credit, SPI, SI, EI, PTI, FSI and TR1. They only store values: a caller builds the
 * object graph, and the serializer walks it from the top. Nested objects and lists marked with
 * NullValueHandling.Ignore are left out of the output when null. The ShouldSerialize methods drop
 * a field when its string is null or empty or its amount is zero. Numeric fields are long, apart
 * from the float MeasurementOfLand.
 */
using Newtonsoft.Json;
using System.Collections.Generic;
using static BriteRex.API21.ITR2U_22MainJson.ITRJson.Schedule80DJson;
using static BriteRex.API21.ITR2U_22MainJson.ITRJson.Schedule80GJson;
using static BriteRex.API21.ITR2U_22MainJson.ITRJson.ScheduleAMTCJson;
using static BriteRex.API21.ITR2U_22MainJson.ITRJson.ScheduleEIJson;
using static BriteRex.API21.ITR2U_22MainJson.ITRJson.SchedulePTIJson;
using static BriteRex.API21.ITR2U_22MainJson.ITRJson.ScheduleSIJson;
using static BriteRex.API21.ITR2U_22MainJson.ITRJson.ScheduleSPIJson;
using static BriteRex.API21.ITR2U_22MainJson.ITRJson.ScheduleTR1Json;
using static BriteRex.API21.ITR2U_22MainJson.ITRJson.ScheduleVIAJson;
using static BriteRex.API21.ITR2U_22MainJson.ITRJson.Schedule80GGAJson;

namespace BriteRex.API21
{
    #region ITR2 Json class


    public partial class ITR2U_22MainJson
    {
        #region Declaration
        public partial class ITRJson
        {
            #region ScheduleVIA

            public partial class ScheduleVIAJson
            {
                #region DeductUndChapVIA
                public partial class DeductUndChapVIAJson
                {
                    /// <summary>
                    /// Every field here is a non-nullable long with no serializer setting, so each
                    /// one is always written; a section that was never set appears as 0, never as
                    /// an absent key.
                    /// </summary>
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
                    /// <summary>
                    /// TotalChapVIADeductions is stored as given; nothing here adds the section
                    /// fields into it, so keeping it in step with them is the caller's job.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }
                }
                #endregion
            }
            #endregion
            #region Schedule80D

            /// <summary>
            /// Wraps a single health block, so this schedule serializes as an object with at most
            /// one key.
            /// </summary>
            public class Schedule80DJson
            {
                /// <summary>
                /// NullValueHandling.Ignore drops the key when the block is null, which gives {}
                /// for an empty schedule; when reading, a JSON null leaves the property as it is
                /// instead of assigning null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sec80DSelfFamSrCtznHealthJson Sec80DSelfFamSrCtznHealth { get; set; }
                #region Sec80DSelfFamSrCtznHealth
                public class Sec80DSelfFamSrCtznHealthJson
                {
                    /// <summary>
                    /// SeniorCitizenFlag and ParentsSeniorCitizenFlag are free strings written
                    /// exactly as set, null included; nothing checks them against which amount
                    /// group is filled.
                    /// </summary>
                    public string SeniorCitizenFlag { get; set; }
                    /// <summary>
                    /// Self-and-family amounts come in a plain group and a SrCtzn group, and both
                    /// groups are always emitted, so whichever group is unused goes out as zeros.
                    /// </summary>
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
                    /// EligibleAmountOfDedn is stored, not derived from the amounts above.
                    /// </summary>
                    public long EligibleAmountOfDedn { get; set; }

                }
                #endregion
            }
            #endregion
            #region Schedule80G

            /// <summary>
            /// Sorts donations into four optional buckets, each with its own donee list and totals,
            /// and keeps the schedule-wide totals beside them as plain longs.
            /// </summary>
            public class Schedule80GJson
            {
                /// <summary>
                /// A bucket left null is omitted entirely, so a caller only needs to create the
                /// buckets that actually hold donations.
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
                /// The four schedule-wide totals are always written and are not computed here from
                /// the bucket totals; whatever the caller sets is what is emitted.
                /// </summary>
                public long TotalDonationsUs80GCash { get; set; }
                public long TotalDonationsUs80GOtherMode { get; set; }
                public long TotalDonationsUs80G { get; set; }
                public long TotalEligibleDonationsUs80G { get; set; }
                #region Don100Percent
                /// <summary>
                /// Holds cash and other-mode totals next to an overall and an eligible total, all
                /// set by the caller rather than summed from the donee list.
                /// </summary>
                public class Don100PercentJson
                {
                    /// <summary>
                    /// A null donee list is dropped, but an empty list is still non-null and is
                    /// written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentCash { get; set; }
                    public long TotDon100PercentOtherMode { get; set; }
                    public long TotDon100Percent { get; set; }
                    public long TotEligibleDon100Percent { get; set; }
                }
                #endregion
                #region Don50PercentNoApprReqd
                /// <summary>
                /// Same shape as the other buckets, with its own total names; the shared
                /// DoneeWithPanJson rows serialize the same way here.
                /// </summary>
                public class Don50PercentNoApprReqdJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentNoApprReqdCash { get; set; }
                    public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                    public long TotDon50PercentNoApprReqd { get; set; }
                    public long TotEligibleDon50Percent { get; set; }
                }
                #endregion
                #region Don100PercentApprReqd
                public class Don100PercentApprReqdJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentApprReqdCash { get; set; }
                    public long TotDon100PercentApprReqdOtherMode { get; set; }
                    public long TotDon100PercentApprReqd { get; set; }
                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }
                #endregion
                #region Don50PercentApprReqd
                public class Don50PercentApprReqdJson
                {
                    /// <summary>
                    /// This list has no NullValueHandling setting, so a null list is written as an
                    /// explicit JSON null, unlike the lists of the other three buckets.
                    /// </summary>
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentApprReqdCash { get; set; }
                    public long TotDon50PercentApprReqdOtherMode { get; set; }
                    public long TotDon50PercentApprReqd { get; set; }
                    public long TotEligibleDon50PercentApprReqd { get; set; }
                }
                #endregion
                #region DoneeWithPan
                /// <summary>
                /// One donee row, reused by all four buckets, so it serializes identically
                /// whichever bucket holds it.
                /// </summary>
                public class DoneeWithPanJson
                {
                    /// <summary>
                    /// DoneeWithPanName and DoneePAN carry no serializer setting, so unset values
                    /// are emitted as JSON null.
                    /// </summary>
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    /// <summary>
                    /// AddressDetail is dropped from the output when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetail80GJson AddressDetail { get; set; }
                    /// <summary>
                    /// The cash, other-mode, total and eligible amounts are independent longs;
                    /// nothing here ties DonationAmt to the two mode amounts.
                    /// </summary>
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
                #endregion
            }
            #endregion
            #region ScheduleAMT

            /// <summary>
            /// Four plain long fields with no serializer settings, so this schedule always
            /// serializes with all four keys, whether zero or not.
            /// </summary>
            public class ScheduleAMTJson
            {
                public long TotalIncItemPartBTI { get; set; }
                public long DeductionClaimUndrAnySec { get; set; }
                public long AdjustedUnderSec115JC { get; set; }
                public long TaxPayableUnderSec115JC { get; set; }
            }
            #endregion
            #region ScheduleAMTC

            /// <summary>
            /// Mixes schedule-wide credit figures with a per-year list; the Tot fields are stored
            /// alongside ScheduleAMTCDtls and are not summed from it.
            /// </summary>
            public class ScheduleAMTCJson
            {
                public long TaxSection115JC { get; set; }
                public long TaxOthProvisions { get; set; }
                public long AmtTaxCreditAvailable { get; set; }
                /// <summary>
                /// A null detail list is left out of the JSON, while an empty one is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }
                /// <summary>
                /// CurrAssYr is a free string with no format check and is emitted as null when
                /// unset.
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
                #region ScheduleAMTCDtls
                /// <summary>
                /// One row per year; AssYr is a plain string, and nothing here prevents duplicate
                /// years or enforces an order in the list.
                /// </summary>
                public class ScheduleAMTCDtlsJson
                {
                    public string AssYr { get; set; }
                    public long Gross { get; set; }
                    public long AmtCreditSetOfEy { get; set; }
                    public long AmtCreditBalBroughtFwd { get; set; }
                    public long AmtCreditUtilized { get; set; }
                    public long BalAmtCreditCarryFwd { get; set; }

                }
                #endregion
            }
            #endregion
            #region ScheduleSPI

            /// <summary>
            /// Contains only a list of persons, so with SpecifiedPerson null the schedule
            /// serializes as an empty object.
            /// </summary>
            public class ScheduleSPIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SpecifiedPersonJson> SpecifiedPerson { get; set; }
                #region SpecifiedPerson
                public class SpecifiedPersonJson
                {
                    public string SpecifiedPersonName { get; set; }
                    public string PANofSpecPerson { get; set; }
                    /// <summary>
                    /// Json.NET calls this method by naming convention before writing
                    /// PANofSpecPerson; it returns false for null or empty, so an unset PAN is left
                    /// out instead of being written as null or an empty string.
                    /// </summary>
                    public bool ShouldSerializePANofSpecPerson()
                    {
                        if (string.IsNullOrEmpty(PANofSpecPerson))
                        { return false; }
                        else { return true; }
                    }
                    public string AaadhaarOfSpecPerson { get; set; }
                    /// <summary>
                    /// Applies the same rule to AaadhaarOfSpecPerson: a person with only one of the
                    /// two identifiers produces just that key, and with neither, both keys are
                    /// absent.
                    /// </summary>
                    public bool ShouldSerializeAaadhaarOfSpecPerson()
                    {
                        if (string.IsNullOrEmpty(AaadhaarOfSpecPerson))
                        { return false; }
                        else { return true; }
                    }
                    /// <summary>
                    /// ReltnShip and HeadIncIncluded have no such method, so null values are
                    /// written as JSON null, while AmtIncluded is always written.
                    /// </summary>
                    public string ReltnShip { get; set; }
                    public long AmtIncluded { get; set; }
                    public string HeadIncIncluded { get; set; }
                }
                #endregion
            }
            #endregion
            #region ScheduleSI

            public class ScheduleSIJson
            {
                /// <summary>
                /// A null list is dropped, leaving only the two totals in the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                /// <summary>
                /// Both totals are stored values; nothing here sums the rows into them.
                /// </summary>
                public long TotSplRateInc { get; set; }
                public long TotSplRateIncTax { get; set; }
                #region SplCodeRateTax
                public class SplCodeRateTaxJson
                {
                    public string SecCode { get; set; }
                    /// <summary>
                    /// SplRatePercent is a long, so a rate can only be held as a whole number.
                    /// </summary>
                    public long SplRatePercent { get; set; }
                    public long SplRateInc { get; set; }
                    public long SplRateIncTax { get; set; }
                    public long SplTaxIncome { get; set; }
                    /// <summary>
                    /// Returns false only when SplTaxIncome is exactly 0, so the key is absent for
                    /// 0 and written for any other value, negatives included; for example, -500 is
                    /// written as -500.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    {
                        if (SplTaxIncome == 0)
                        { return false; }
                        else { return true; }
                    }
                }
                #endregion
            }
            #endregion
            #region ScheduleEI
            /// <summary>
            /// Combines plain long amounts, which are always written, with three optional detail
            /// blocks that disappear from the output when null.
            /// </summary>
            public class ScheduleEIJson
            {
                public long InterestInc { get; set; }
                public long GrossAgriRecpt { get; set; }
                public long ExpIncAgri { get; set; }
                public long UnabAgriLossPrev8 { get; set; }
                public long NetAgriIncOrOthrIncRule7 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJson ExcNetAgriInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
                /// <summary>
                /// Others is a separate stored long; nothing here adds the OthersInc detail rows
                /// into it.
                /// </summary>
                public long Others { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }
                public long IncNotChrgblToTax { get; set; }
                public long PassThrIncNotChrgblTax { get; set; }
                /// <summary>
                /// TotalExemptInc is stored as given, not computed from the fields above.
                /// </summary>
                public long TotalExemptInc { get; set; }
                #region ExcNetAgriInc
                public class ExcNetAgriIncJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }
                    #region ExcNetAgriIncDtls
                    /// <summary>
                    /// Each row pairs location strings with a numeric PinCode, which is written as
                    /// a JSON number.
                    /// </summary>
                    public class ExcNetAgriIncDtlsJson
                    {
                        public string NameOfDistrict { get; set; }
                        public long PinCode { get; set; }
                        /// <summary>
                        /// MeasurementOfLand is a float, so fractional values are kept, but with
                        /// single-precision rounding.
                        /// </summary>
                        public float MeasurementOfLand { get; set; }
                        /// <summary>
                        /// Both land flags are strings written exactly as set, null included.
                        /// </summary>
                        public string AgriLandOwnedFlag { get; set; }
                        public string AgriLandIrrigatedFlag { get; set; }
                    }
                    #endregion
                }
                #endregion
                #region OthersInc
                public class OthersIncJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                    #region OthersIncDtls
                    public class OthersIncDtlsJson
                    {
                        public string NatureDesc { get; set; }
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Leaves out OthNatOfInc when null or empty, so a row with only NatureDesc
                        /// and OthAmount yields two keys; NatureDesc itself is always written, even
                        /// when null.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthNatOfInc))
                            { return false; }
                            else { return true; }
                        }
                        public long OthAmount { get; set; }
                    }
                    #endregion
                }
                #endregion
                #region IncNotChrgblAsPerDTAA
                public class IncNotChrgblAsPerDTAAJson
                {
                    /// <summary>
                    /// This list has no null-ignore setting, so a null value is written as JSON
                    /// null, even though the parent drops a null IncNotChrgblAsPerDTAA block.
                    /// </summary>
                    public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }
                    #region IncNotChrgblAsPerDTAADtls
                    public class IncNotChrgblAsPerDTAADtlsJson
                    {
                        public long AmountOfIncome { get; set; }
                        public string NatureOfIncome { get; set; }
                        /// <summary>
                        /// CountryName and CountryCodeExcludingIndia are separate strings, and
                        /// nothing here checks that they agree.
                        /// </summary>
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ArticleOfDTAA { get; set; }
                        public string HeadOfIncome { get; set; }
                        public string TRCFlag { get; set; }
                    }
                    #endregion
                }
                #endregion
            }
            #endregion
            #region SchedulePTI

            public class SchedulePTIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
                #region SchedulePTIDtls
                /// <summary>
                /// Each row holds identifying strings and up to six optional income blocks.
                /// IncOthSrc, OS_Dividend and OS_Others share the three-field
                /// SchedulePTITypeOS23FBBJson, while IncFromHP uses SchedulePTITypeJson, which has
                /// an extra loss-share field.
                /// </summary>
                public class SchedulePTIDtlsJson
                {
                    public string InvstmntCvrdUs115UA115UB { get; set; }
                    public string BusinessName { get; set; }
                    public string BusinessPAN { get; set; }
                    /// <summary>
                    /// Every block is dropped when null, so a row carries only the heads a caller
                    /// fills in.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeJson IncFromHP { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncClmdPTIJson IncClmdPTI { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }
                    #region SchedulePTIType
                    /// <summary>
                    /// Used by IncFromHP and by all six capital-gain slots, so a change here alters
                    /// the JSON of each of them.
                    /// </summary>
                    public class SchedulePTITypeJson
                    {
                        public long AmountOfInc { get; set; }
                        public long CurrYrLossShareByInvstFund { get; set; }
                        /// <summary>
                        /// NetIncomeLoss is stored, not derived from AmountOfInc and
                        /// CurrYrLossShareByInvstFund; as a long it can hold a negative loss.
                        /// </summary>
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    #endregion
                    #region CapitalGainsPTI
                    /// <summary>
                    /// Six capital-gain slots of one shared type, each omitted when null, so a row
                    /// can carry any subset of them.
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
                    #endregion
                    #region IncClmdPTI
                    /// <summary>
                    /// The two 23FBB slots use the three-field amount type, and the two
                    /// exempt-detail slots use SchedulePTIIncExmtTypeJson; each is omitted when
                    /// null.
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
                    #endregion
                    #region SchedulePTITypeOS23FBB
                    /// <summary>
                    /// Same as SchedulePTITypeJson without CurrYrLossShareByInvstFund. It is reused
                    /// by IncOthSrc, OS_Dividend, OS_Others, the two 23FBB slots and
                    /// SecBCIncExmptDtl.
                    /// </summary>
                    public class SchedulePTITypeOS23FBBJson
                    {
                        public long AmountOfInc { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    #endregion
                    #region SchedulePTIIncExmtType
                    /// <summary>
                    /// Pairs a SectionCode string with an optional amounts block; SecBIncExmptDtl
                    /// and SecCIncExmptDtl both use it, so the nested key is SecBCIncExmptDtl in
                    /// each.
                    /// </summary>
                    public class SchedulePTIIncExmtTypeJson
                    {
                        public string SectionCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }
                    }
                    #endregion
                }
                #endregion
            }
            #endregion
            #region ScheduleFSI

            public class ScheduleFSIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
                #region ScheduleFSIDtls
                /// <summary>
                /// One row per country, identified by strings. The four income heads share
                /// ScheduleFSIIncTypeJson, and TotalCountryWise uses TotalScheduleFSIIncTypeJson,
                /// which has the same amounts but no relief string.
                /// </summary>
                public class ScheduleFSIDtlsJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    /// <summary>
                    /// Each income head is omitted when null, so a country row lists only the heads
                    /// that were filled.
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
                    #region ScheduleFSIIncType
                    public class ScheduleFSIIncTypeJson
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A { get; set; }
                        /// <summary>
                        /// Leaves out DTAAReliefUs90or90A when null or empty, so a head with no
                        /// relief basis yields its four numeric keys and no string key.
                        /// </summary>
                        public bool ShouldSerializeDTAAReliefUs90or90A()
                        {
                            if (string.IsNullOrEmpty(DTAAReliefUs90or90A))
                            { return false; }
                            else { return true; }
                        }
                    }
                    #endregion
                    #region TotalScheduleFSIIncType
                    /// <summary>
                    /// TotalCountryWise is stored as given; nothing here sums the four head blocks
                    /// into it.
                    /// </summary>
                    public class TotalScheduleFSIIncTypeJson
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                    }
                    #endregion
                }
                #endregion
            }
            #endregion
            #region ScheduleTR1
            public partial class ScheduleTR1Json
            {
                /// <summary>
                /// A null ScheduleTR list is dropped, while the totals below are always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJson> ScheduleTR { get; set; }
                /// <summary>
                /// The totals are stored values and are not computed from the TaxPaidOutsideIndia
                /// fields of the list rows.
                /// </summary>
                public long TotalTaxPaidOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                public string TaxPaidOutsideIndFlg { get; set; }
                /// <summary>
                /// Leaves out TaxPaidOutsideIndFlg when null or empty.
                /// </summary>
                public bool ShouldSerializeTaxPaidOutsideIndFlg()
                {
                    if (string.IsNullOrEmpty(TaxPaidOutsideIndFlg))
                    { return false; }
                    else { return true; }
                }
                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// Drops AmtTaxRefunded only when it is exactly 0; any other value, including a
                /// negative one, is written.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                {
                    if (AmtTaxRefunded == 0)
                    { return false; }
                    else { return true; }
                }
                public string AssmtYrTaxRelief { get; set; }
                /// <summary>
                /// Leaves out AssmtYrTaxRelief when null or empty; for example, with the flag set,
                /// a refund of 0 and no year, only the flag key of these three appears.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (string.IsNullOrEmpty(AssmtYrTaxRelief))
                    { return false; }
                    else { return true; }
                }
                #region ScheduleTR
                public partial class ScheduleTRJson
                {
                    /// <summary>
                    /// These per-country strings have no serializer settings, so unset values are
                    /// written as JSON null.
                    /// </summary>
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    public long TaxPaidOutsideIndia { get; set; }
                }
                #endregion
            }
            #endregion
            #region Schedule80GGA

            /// <summary>
            /// A donation list plus four totals; the totals are always written and are not computed
            /// from the rows.
            /// </summary>
            public class Schedule80GGAJson
            {
                /// <summary>
                /// A null donation list is dropped, while an empty one is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                public long TotalDonationAmtCash80GGA { get; set; }
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                public long TotalDonationsUs80GGA { get; set; }
                public long TotalEligibleDonationAmt80GGA { get; set; }
                #region DonationDtlsSciRsrchRuralDev
                public class DonationDtlsSciRsrchRuralDevJson
                {
                    /// <summary>
                    /// The clause is a free string written exactly as set.
                    /// </summary>
                    public string RelevantClauseUndrDedClaimed { get; set; }
                    public string NameOfDonee { get; set; }
                    /// <summary>
                    /// Unlike DoneeWithPanJson.AddressDetail, this property has no null-ignore
                    /// setting, so a null address is written as JSON null.
                    /// </summary>
                    public AddressDetail80GJson AddressDetail { get; set; }
                    public string DoneePAN { get; set; }
                    public long DonationAmtCash { get; set; }
                    /// <summary>
                    /// The cash date is held as a string, so no date format is enforced here.
                    /// </summary>
                    public string DonationAmtCashDate { get; set; }
                    /// <summary>
                    /// Leaves out DonationAmtCashDate when null or empty, regardless of
                    /// DonationAmtCash; a cash amount of 0 with a date set still writes the date.
                    /// </summary>
                    public bool ShouldSerializeDonationAmtCashDate()
                    {
                        if (string.IsNullOrEmpty(DonationAmtCashDate))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// The other-mode, total and eligible amounts are independent longs;
                    /// DonationAmt is not derived from the two mode amounts.
                    /// </summary>
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
                #endregion
            }
            #endregion
        }
        #endregion
    }
    #endregion
}
