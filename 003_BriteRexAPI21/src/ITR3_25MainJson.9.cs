/*
 * Defines plain data classes that Newtonsoft.Json turns into and out of a large nested JSON
 * document. Each nested class stands for one JSON object, and under default settings each property
 * becomes one key. No logic runs here beyond serialization hooks. Properties marked
 * NullValueHandling.Ignore drop out of the output when null. ShouldSerialize methods, which
 * Newtonsoft finds by name and calls before writing the matching property, drop strings that are
 * null or empty and a few numbers that are zero. Unmarked long fields are always written, so a
 * value the caller never set appears as 0; the classes share no state and need no call order.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class Schedule80_ICJSon
            {
                public partial class DeductInNorthEastJson
                {
                    /// <summary>
                    /// Stored as given: nothing in the nested classes below sums their amounts into
                    /// it, so any total has to be set by the caller.
                    /// </summary>
                    public long TotDeductInNorthEast { set; get; }

                    /// <summary>
                    /// Assam_UndJson and the six classes after it have the same two members but are
                    /// separate types. Values cannot be passed between them without copying, and a
                    /// shape change made to one has to be repeated in each to keep their JSON
                    /// alike.
                    /// </summary>
                    public class Assam_UndJson
                    {
                        /// <summary>
                        /// Written as is; under default settings a null is written as JSON null,
                        /// because only the list below carries NullValueHandling.Ignore.
                        /// </summary>
                        public string Sch80LocOrDescCode { set; get; }

                        /// <summary>
                        /// A null list drops the key from the output, while an empty list is still
                        /// written as []; the same holds for every list marked this way in the
                        /// file.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { set; get; }
                    }

                    public class ArunachalPradesh_UndJson
                    {
                        public string Sch80LocOrDescCode { set; get; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { set; get; }
                    }

                    public class Manipur_UndJson
                    {
                        public string Sch80LocOrDescCode { set; get; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { set; get; }
                    }

                    public class Mizoram_UndJson
                    {
                        public string Sch80LocOrDescCode { set; get; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { set; get; }
                    }

                    public class Meghalaya_UndJson
                    {
                        public string Sch80LocOrDescCode { set; get; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { set; get; }
                    }

                    public class Nagaland_UndJson
                    {
                        public string Sch80LocOrDescCode { set; get; }


                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { set; get; }
                    }

                    public class Tripura_UndJson
                    {
                        public string Sch80LocOrDescCode { set; get; }


                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { set; get; }
                    }
                }
            }


            /// <summary>
            /// Holds two parallel deduction blocks with largely the same long fields. The first
            /// also carries text fields and conditional hooks; the second holds numbers only and
            /// writes every one of them, zeros included.
            /// </summary>
            public class ScheduleVIAJSon
            {
                /// <summary>
                /// Under default settings, leaving this null writes JSON null rather than omitting
                /// the key, since it has no NullValueHandling.Ignore attribute; DeductUndChapVIA
                /// below behaves the same way.
                /// </summary>
                public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }
                public class UsrDeductUndChapVIAJson
                {
                    public long Section80C { set; get; }
                    public long Section80CCC { set; get; }

                    /// <summary>
                    /// Dropped from output only when null; an empty string is still written as ""
                    /// because no ShouldSerialize hook exists for PRANNum.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string PRANNum { set; get; }

                    public long Section80CCDEmployeeOrSE { set; get; }

                    public long Section80CCD1B { set; get; }
                    public long Section80CCDEmployer { set; get; }

                    public long Section80D { set; get; }

                    /// <summary>
                    /// Two filters combine here: the attribute drops the key when the value is
                    /// null, and the hook below drops it when it is "". So null and "" both omit
                    /// it, while a single space " " is still written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDUsrType { set; get; }
                    /// <summary>
                    /// Newtonsoft calls this by name before writing Section80DDUsrType. The
                    /// comparison with "" returns true for null, so the null case is left to the
                    /// attribute above.
                    /// </summary>
                    public bool ShouldSerializeSection80DDUsrType() { if (this.Section80DDUsrType != "") return (true); else return (false); }

                    public long Section80DD { set; get; }

                    /// <summary>
                    /// Same null-and-empty filtering as Section80DDUsrType: for example "1" is
                    /// written, while null or "" leave the key out.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDBUsrType { set; get; }
                    public bool ShouldSerializeSection80DDBUsrType() { if (this.Section80DDBUsrType != "") return (true); else return (false); }

                    public string NameOfSpecDisease80DDB { set; get; }
                    /// <summary>
                    /// Without a JsonProperty attribute, this hook alone covers both null and
                    /// empty, since IsNullOrEmpty is true for either.
                    /// </summary>
                    public Boolean ShouldSerializeNameOfSpecDisease80DDB() { if (String.IsNullOrEmpty(NameOfSpecDisease80DDB)) { return (false); } else { return (true); } }

                    public long Section80DDB { set; get; }
                    public long Section80E { set; get; }
                    public long Section80EE { set; get; }
                    public long Section80EEA { set; get; }
                    public long Section80EEB { set; get; }
                    public long Section80G { set; get; }
                    public long Section80GG { set; get; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Form10BAAckNum { set; get; }
                    /// <summary>
                    /// The attribute and this IsNullOrEmpty hook overlap on null; together they
                    /// omit the key for null and for "", and write any other text unchanged.
                    /// </summary>
                    public Boolean ShouldSerializeForm10BAAckNum() { if (String.IsNullOrEmpty(Form10BAAckNum)) { return (false); } else { return (true); } }

                    public long Section80GGA { set; get; }
                    public long Section80GGC { set; get; }
                    /// <summary>
                    /// A subtotal stored as given; nothing in this class derives it from the
                    /// Section fields above it.
                    /// </summary>
                    public long TotPartBchapterVIA { set; get; }
                    public long Section80IA { set; get; }
                    public long Section80IAB { set; get; }
                    public long Section80IB { set; get; }
                    public long Section80IBA { set; get; }
                    public long Section80IC { set; get; }
                    public long Section80JJA { set; get; }

                    public long Section80JJAA { set; get; }
                    /// <summary>
                    /// Unlike the other long fields in this class, this one is left out when it
                    /// equals 0. A value of 0 and a value never set therefore both produce no key,
                    /// while any nonzero value, negative included, is written.
                    /// </summary>
                    public Boolean ShouldSerializeSection80JJAA() { if (Section80JJAA != 0) { return (true); } else { return (false); } }

                    public long Section80QQB { set; get; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Form10CCDAckNum { set; get; }
                    /// <summary>
                    /// Same omission rule as Form10BAAckNum; all three acknowledgement-number
                    /// strings in this class are filtered this way.
                    /// </summary>
                    public Boolean ShouldSerializeForm10CCDAckNum() { if (String.IsNullOrEmpty(Form10CCDAckNum)) { return (false); } else { return (true); } }

                    public long Section80RRB { set; get; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Form10CCEAckNum { set; get; }
                    public Boolean ShouldSerializeForm10CCEAckNum() { if (String.IsNullOrEmpty(Form10CCEAckNum)) { return (false); } else { return (true); } }

                    public long TotPartCchapterVIA { set; get; }
                    public long Section80TTA { set; get; }
                    public long Section80TTB { set; get; }
                    public long Section80U { set; get; }
                    /// <summary>
                    /// Written even when 0, like every other long in this class except
                    /// Section80JJAA.
                    /// </summary>
                    public long AnyOthSec80CCH { set; get; }
                    public long TotPartCAandDchapterVIA { set; get; }
                    /// <summary>
                    /// Grand total stored as given; the code does not add the part totals into it.
                    /// </summary>
                    public long TotalChapVIADeductions { set; get; }
                }
                /// <summary>
                /// This block uses only long fields with no hooks or attributes, so every key is
                /// always present, with 0 for values never set.
                /// </summary>
                public DeductUndChapVIAJson DeductUndChapVIA { get; set; }
                public class DeductUndChapVIAJson
                {
                    public long Section80C { set; get; }
                    public long Section80CCC { set; get; }
                    public long Section80CCDEmployeeOrSE { set; get; }
                    public long Section80CCD1B { set; get; }
                    public long Section80CCDEmployer { set; get; }
                    public long Section80D { set; get; }
                    public long Section80DD { set; get; }
                    public long Section80DDB { set; get; }
                    public long Section80E { set; get; }
                    public long Section80EE { set; get; }
                    public long Section80EEA { set; get; }
                    public long Section80EEB { set; get; }
                    public long Section80G { set; get; }
                    public long Section80GG { set; get; }
                    public long Section80GGA { set; get; }
                    public long Section80GGC { set; get; }
                    public long TotPartBchapterVIA { set; get; }
                    public long Section80IA { set; get; }
                    public long Section80IAB { set; get; }
                    public long Section80IB { set; get; }
                    public long Section80IBA { set; get; }
                    public long Section80IC { set; get; }
                    public long Section80JJA { set; get; }
                    public long Section80JJAA { set; get; }
                    public long Section80QQB { set; get; }
                    public long Section80RRB { set; get; }
                    public long TotPartCchapterVIA { set; get; }
                    public long Section80TTA { set; get; }
                    public long Section80TTB { set; get; }
                    public long Section80U { set; get; }
                    public long TotPartCAandDchapterVIA { set; get; }
                    public long TotalChapVIADeductions { set; get; }
                    public long AnyOthSec80CCH { set; get; }

                }
            }

            /// <summary>
            /// Every long here is always written. The nested AdjustmentSec115JC object is written
            /// as JSON null when not set under default settings, since it lacks
            /// NullValueHandling.Ignore.
            /// </summary>
            public class ScheduleAMTJSon
            {
                public long TotalIncItem11 { get; set; }
                public AdjustmentSec115JCJson AdjustmentSec115JC { get; set; }
                public class AdjustmentSec115JCJson
                {
                    public long DeductClaimSec6A { set; get; }
                    public long DeductClaimSec10AA { set; get; }
                    public long DeductClaimSec35AD { set; get; }
                    /// <summary>
                    /// Stored as given; not computed from the three claim fields above.
                    /// </summary>
                    public long Total { set; get; }
                }
                public long AdjustedUnderSec115JC { get; set; }
                public long AdjustedUnderSec115JCIFSC { get; set; }
                public long AdjustedUnderSec115JCOther { get; set; }
                public long TaxPayableUnderSec115JC { get; set; }
            }

            /// <summary>
            /// Mixes always-written longs with a detail list that is dropped when null and a year
            /// string that is dropped when null or empty.
            /// </summary>
            public class ScheduleAMTCJSon
            {
                public long TaxSection115JC { get; set; }
                public long TaxOthProvisions { get; set; }
                public long AmtTaxCreditAvailable { set; get; }

                /// <summary>
                /// Each entry carries its own AssYr with per-year amounts. The Tot fields below are
                /// separate values the caller sets, not sums taken from this list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { set; get; }

                public String CurrAssYr { set; get; }
                /// <summary>
                /// IsNullOrEmpty makes both null and "" leave CurrAssYr out of the output.
                /// </summary>
                public Boolean ShouldSerializeCurrAssYr() { if (String.IsNullOrEmpty(CurrAssYr)) { return (false); } else { return (true); } }

                public long CurrYrAmtCreditFwd { set; get; }
                public long CurrYrCreditCarryFwd { set; get; }
                public long TotAMTGross { set; get; }
                public long TotSetOffEys { set; get; }
                public long TotBalBF { set; get; }
                public long TotAmtCreditUtilisedCY { set; get; }
                public long TotBalAMTCreditCF { set; get; }
                public long TaxSection115JD { set; get; }
                public long AmtLiabilityAvailable { set; get; }

                public class ScheduleAMTCDtlsJson
                {
                    /// <summary>
                    /// Written as given, including null under default settings, since this class
                    /// has no hooks or attributes.
                    /// </summary>
                    public string AssYr { set; get; }
                    public long AmtCreditFwd { set; get; }
                    public long AmtCreditSetOfEy { set; get; }
                    public long AmtCreditBalBroughtFwd { set; get; }
                    public long AmtCreditUtilized { set; get; }
                    public long BalAmtCreditCarryFwd { set; get; }
                }
            }

            /// <summary>
            /// Per-code rows in a list plus two totals that are stored as given, not summed from
            /// the rows.
            /// </summary>
            public class ScheduleSIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJson> SplCodeRateTax { set; get; }

                public long TotSplRateInc { set; get; }
                public long TotSplRateIncTax { set; get; }

                public class SplCodeRateTaxJson
                {
                    public string SecCode { set; get; }
                    /// <summary>
                    /// Held as double, unlike the long amount fields, so fractional rates such as
                    /// 7.5 survive serialization.
                    /// </summary>
                    public double SplRatePercent { set; get; }
                    public long SplRateInc { set; get; }
                    public long SplRateIncTax { set; get; }
                    public long SplTaxIncome { set; get; }
                    /// <summary>
                    /// Omits SplTaxIncome when it is 0, while SplRateInc and SplRateIncTax are
                    /// written even at 0.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome() { if (SplTaxIncome == 0) { return false; } else { return true; } }
                }
            }

            public class ScheduleSPIJSon
            {
                /// <summary>
                /// Rows are written in list order; a null list leaves out the SpecifiedPerson key
                /// entirely.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SpecifiedPersonJson> SpecifiedPerson { set; get; }

                public class SpecifiedPersonJson
                {
                    public string SpecifiedPersonName { set; get; }
                    public string PANofSpecPerson { set; get; }
                    /// <summary>
                    /// Both identifier fields drop out when null or empty, so a row may carry
                    /// either, both or neither. The name, relation and head fields have no such
                    /// filter and are written as null when unset under default settings.
                    /// </summary>
                    public Boolean ShouldSerializePANofSpecPerson() { if (String.IsNullOrEmpty(PANofSpecPerson)) { return (false); } else { return (true); } }
                    public string AaadhaarOfSpecPerson { set; get; }
                    public Boolean ShouldSerializeAaadhaarOfSpecPerson() { if (String.IsNullOrEmpty(AaadhaarOfSpecPerson)) { return (false); } else { return (true); } }
                    public string ReltnShip { set; get; }
                    public long AmtIncluded { set; get; }
                    public string HeadIncIncluded { set; get; }
                }
            }

            public class ScheduleIFJSon
            {
                /// <summary>
                /// The element type PartnerFirmDetailsJson is declared beside this class rather
                /// than inside it, so it is referenced by its outer name.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PartnerFirmDetailsJson> PartnerFirmDetails { set; get; }
                /// <summary>
                /// Totals stored as given; nothing here adds up ProfitShareAmt or FirmCapBalOn31Mar
                /// across the list.
                /// </summary>
                public long TotalProfitShareAmt { set; get; }
                public long TotalFirmCapBalOn31Mar { set; get; }
            }

            public class PartnerFirmDetailsJson
            {
                public string FirmName { set; get; }
                public string FirmPAN { set; get; }
                public string IsLiableToAudit { set; get; }
                /// <summary>
                /// IsLiableToAudit and Sec92EFirmFlag are omitted when null or empty, so only flags
                /// that were set appear in the output.
                /// </summary>
                public Boolean ShouldSerializeIsLiableToAudit() { if (String.IsNullOrEmpty(IsLiableToAudit)) { return (false); } else { return (true); } }
                public string Sec92EFirmFlag { set; get; }
                public Boolean ShouldSerializeSec92EFirmFlag() { if (String.IsNullOrEmpty(Sec92EFirmFlag)) { return (false); } else { return (true); } }
                /// <summary>
                /// Declared as long, so it holds whole numbers only; compare SplRatePercent, which
                /// is a double.
                /// </summary>
                public long ProfitSharePercent { set; get; }
                public long ProfitShareAmt { set; get; }
                public long FirmCapBalOn31Mar { set; get; }
            }

            /// <summary>
            /// Mix of always-written numbers and optional nested objects that vanish from the
            /// output when null.
            /// </summary>
            public class ScheduleEIJSon
            {
                public long InterestInc { set; get; }
                public long GrossAgriRecpt { set; get; }
                public long ExpIncAgri { set; get; }
                public long UnabAgriLossPrev8 { set; get; }
                /// <summary>
                /// Declared int while its neighbours are long, so its range is that of int.
                /// </summary>
                public int AgriIncRule7and8 { get; set; }
                public long NetAgriIncOrOthrIncRule7 { set; get; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJson ExcNetAgriInc { set; get; }
                public class ExcNetAgriIncJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { set; get; }
                    public class ExcNetAgriIncDtlsJson
                    {
                        public string NameOfDistrict { set; get; }
                        /// <summary>
                        /// PinCode is written as a JSON number. MeasurementOfLand is a double,
                        /// allowing fractional values.
                        /// </summary>
                        public long PinCode { set; get; }
                        public double MeasurementOfLand { set; get; }
                        /// <summary>
                        /// Both flags are plain strings written as given, null included under
                        /// default settings; AgriLandIrrigatedFlag uses the String alias, which is
                        /// the same type.
                        /// </summary>
                        public string AgriLandOwnedFlag { set; get; }
                        public String AgriLandIrrigatedFlag { set; get; }
                    }
                }
                /// <summary>
                /// Null omits the OthersInc key, while the long Others beside it is always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncDtlsExemptJson OthersInc { set; get; }
                public long Others { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { set; get; }
                public class IncNotChrgblAsPerDTAAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { set; get; }
                    public class IncNotChrgblAsPerDTAADtlsJson
                    {
                        public long AmountOfIncome { set; get; }
                        public string NatureOfIncome { set; get; }
                        /// <summary>
                        /// NatureOfIncome, ArticleOfDTAA and TRCFlag are omitted when null or
                        /// empty. AmountOfIncome, CountryName, CountryCodeExcludingIndia and
                        /// HeadOfIncome have no hook and are always written.
                        /// </summary>
                        public Boolean ShouldSerializeNatureOfIncome() { if (String.IsNullOrEmpty(NatureOfIncome)) { return (false); } else { return (true); } }
                        public string CountryName { set; get; }
                        public string CountryCodeExcludingIndia { set; get; }
                        public string ArticleOfDTAA { set; get; }
                        public Boolean ShouldSerializeArticleOfDTAA() { if (String.IsNullOrEmpty(ArticleOfDTAA)) { return (false); } else { return (true); } }
                        public string HeadOfIncome { set; get; }
                        public string TRCFlag { set; get; }
                        public Boolean ShouldSerializeTRCFlag() { if (String.IsNullOrEmpty(TRCFlag)) { return (false); } else { return (true); } }
                    }
                }
                /// <summary>
                /// These totals are stored as given; none is summed from the detail lists above.
                /// </summary>
                public long IncChrgblAsPerDTAA { set; get; }
                public long PassThrIncNotChrgblTax { set; get; }
                public long TotalExemptInc { set; get; }
            }

            public class SchedulePTIJson
            {

                /// <summary>
                /// Each row names one business by BusinessName and BusinessPAN and carries optional
                /// income blocks. Every block is a nested object dropped when null, so a row shows
                /// only the blocks the caller filled.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { set; get; }

                public class SchedulePTIDtlsJson
                {

                    public string InvstmntCvrdUs115UA115UB { set; get; }
                    public string BusinessName { set; get; }
                    public string BusinessPAN { set; get; }


                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeJson IncFromHP { set; get; }

                    /// <summary>
                    /// Four-amount shape used for IncFromHP, the CapitalGainsPTI slots and
                    /// SecBCIncExmptDtl. It differs from SchedulePTITypeOS23FBBJson only by
                    /// CurrYrLossShareByInvstFund.
                    /// </summary>
                    public class SchedulePTITypeJson
                    {
                        /// <summary>
                        /// Each amount is stored independently: NetIncomeLoss is not derived from
                        /// AmountOfInc and the loss share, so the caller sets all four.
                        /// </summary>
                        public long AmountOfInc { get; set; }
                        public long CurrYrLossShareByInvstFund { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }


                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalGainsPTIJson CapitalGainsPTI { set; get; }

                    /// <summary>
                    /// All six slots share one shape and any left null is omitted, so a
                    /// CapitalGainsPTI with nothing set serializes as {}.
                    /// </summary>
                    public class CapitalGainsPTIJson
                    {

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson ShortTermCG { set; get; }


                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson STCG_Sec111A { set; get; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson STCG_Others { set; get; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LongTermCG { set; get; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LTCG_Sec112A { set; get; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LTCG_Others { set; get; }

                    }


                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncClmdPTIJson IncClmdPTI { set; get; }

                    /// <summary>
                    /// Two slots use the three-amount shape and two use the exempt-detail shape
                    /// that adds SectionCode.
                    /// </summary>
                    public class IncClmdPTIJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson TotalSec23FBB { set; get; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson Sec23FBB { set; get; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { set; get; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { set; get; }

                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson IncOthSrc { set; get; }


                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Dividend { set; get; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Others { set; get; }

                    /// <summary>
                    /// Three-amount shape without the loss-share field, used for IncOthSrc,
                    /// OS_Dividend, OS_Others and the two Sec23FBB slots.
                    /// </summary>
                    public class SchedulePTITypeOS23FBBJson
                    {
                        public long AmountOfInc { get; set; }

                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }

                    public class SchedulePTIIncExmtTypeJson
                    {
                        /// <summary>
                        /// SectionCode has no attribute or hook, so it is written even when null
                        /// under default settings, while the nested detail object below is dropped
                        /// when null.
                        /// </summary>
                        public string SectionCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson SecBCIncExmptDtl { set; get; }

                    }
                }
            }

            /// <summary>
            /// All amounts are stored as set. TotalAdditionalTax, NetTaxPayable and
            /// TotalAmountDeposited are not computed from the fields or rows beside them.
            /// </summary>
            public class ScheduleTPSAJson
            {
                public long AmtPrimaryAdjUs92CE_2A { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long AdditionalIncTax18PercAbove { get; set; }
                public long Surcharge12Perc { get; set; }
                public long HealthEducationCess { get; set; }
                public long TotalAdditionalTax { get; set; }
                public long TaxesPaid { get; set; }
                public long NetTaxPayable { get; set; }

                /// <summary>
                /// Deposit rows are written in list order; a null list omits the key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsTaxesPaidJson> DtlsTaxesPaid { set; get; }

                public class DtlsTaxesPaidJson
                {
                    public string BSRCode { set; get; }
                    public string BankBranchName { set; get; }
                    /// <summary>
                    /// DateDep is a string, so no date parsing or formatting happens here and the
                    /// text is written exactly as the caller supplies it.
                    /// </summary>
                    public string DateDep { set; get; }
                    /// <summary>
                    /// A long, so it is written as a JSON number rather than as text.
                    /// </summary>
                    public long SrlNoOfChaln { set; get; }
                    public long Amount { set; get; }

                }

                public long TotalAmountDeposited { get; set; }
            }

            public partial class ScheduleFSIJson
            {

                /// <summary>
                /// Country rows; a null list leaves out ScheduleFSIDtls, while an empty list is
                /// written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { set; get; }

                public partial class ScheduleFSIDtlsJson
                {
                    public string CountryName { set; get; }
                    public string CountryCodeExcludingIndia { set; get; }
                }
            }
        }
    }
}
