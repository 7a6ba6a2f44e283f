/*
 * Declares nested data classes that Newtonsoft Json.NET turns into JSON and back, grouped as
 * schedules under ITRJSon, with each public property becoming a key of the same name unless
 * serializer settings rename it. The classes only hold values. Amounts are non-nullable longs, so
 * an unset amount is written as 0, while nested objects and lists can be null. Two mechanisms keep
 * keys out of the output: NullValueHandling.Ignore on a property drops it when null, and Json.NET
 * calls a matching ShouldSerializeX method before writing X and skips X when it returns false. No
 * total is computed anywhere here; each holds whatever the caller assigns.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6U_22MainJson
    {

        public partial class ITRJSon
        {
            public partial class ScheduleVIAJSon
            {
                public partial class UsrDeductUndChapVIAJSon
                {
                    /// <summary>
                    /// Every amount in this class is a non-nullable long. A key absent from
                    /// incoming JSON leaves it at 0, and a 0 is written back out as an explicit 0
                    /// rather than left out.
                    /// </summary>
                    public long Section80IAB { get; set; }
                    public long Section80IAC { get; set; }
                    public long Section80IBA { get; set; }

                    public long Section80IB { get; set; }
                    public long Section80IC { get; set; }
                    public long Section80JJA { get; set; }
                    public long Section80JJAA { get; set; }
                    public long Section80LA { get; set; }
                    public long Section80LA_1A { get; set; }
                    /// <summary>
                    /// Only the details list is dropped when null; an empty list is still written
                    /// as []. The list and the Section80M amounts below are separate members, and
                    /// no code here fills one from the other.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Section80MDtlsJson> Section80MDtls { get; set; }
                    public long Section80M { get; set; }
                    public long Section80M_OS { get; set; }
                    public long Section80M_BP { get; set; }
                    public long Section80PA { get; set; }
                    /// <summary>
                    /// TotPartCchapterVIA and TotalChapVIADeductions are plain stored values.
                    /// Nothing in this class sums the section fields into them, so they match those
                    /// fields only if the caller sets them to match.
                    /// </summary>
                    public long TotPartCchapterVIA { get; set; }
                    public long TotalChapVIADeductions { get; set; }

                    /// <summary>
                    /// Holds one detail row. The date and type are kept as strings, so their format
                    /// is whatever the JSON carries, with no parsing or checking on read or write.
                    /// </summary>
                    public class Section80MDtlsJson
                    {
                        public string Section80MDate { get; set; }
                        public long Section80MAmnt { get; set; }
                        public string Section80MType { get; set; }
                    }
                }
                /// <summary>
                /// Has no ignore attributes or ShouldSerialize methods, so all twenty-one amounts
                /// are always written, zeros included. It shares most section amounts with
                /// UsrDeductUndChapVIAJSon but adds the 80G group, Section80IA and
                /// TotPartBchapterVIA, and lacks the Section80MDtls list. The two are separate
                /// types, so JSON shaped for one loses keys when read into the other, since
                /// Json.NET skips unknown members by default.
                /// </summary>
                public class DeductUndChapVIAJSon
                {
                    public long Section80G { get; set; }
                    public long Section80GGA { get; set; }
                    public long Section80GGB { get; set; }
                    public long Section80GGC { get; set; }
                    /// <summary>
                    /// Set by the caller like every other total here; it is not computed from the
                    /// four 80G-group amounts above it.
                    /// </summary>
                    public long TotPartBchapterVIA { get; set; }
                    public long Section80IA { get; set; }
                    public long Section80IAB { get; set; }
                    public long Section80IAC { get; set; }
                    public long Section80IBA { get; set; }
                    public long Section80IB { get; set; }
                    public long Section80IC { get; set; }
                    public long Section80JJA { get; set; }
                    public long Section80JJAA { get; set; }
                    public long Section80LA { get; set; }
                    public long Section80LA_1A { get; set; }
                    public long Section80M { get; set; }
                    public long Section80M_OS { get; set; }
                    public long Section80M_BP { get; set; }
                    public long Section80PA { get; set; }
                    public long TotPartCchapterVIA { get; set; }
                    public long TotalChapVIADeductions { get; set; }
                }
            }
            /// <summary>
            /// Lists firms with their profit share and capital balance, followed by two totals that
            /// are stored as given rather than summed from the list.
            /// </summary>
            public class ScheduleIFJSon
            {
                /// <summary>
                /// Carries no NullValueHandling attribute, so under default serializer settings a
                /// null list is written as an explicit null instead of being omitted.
                /// </summary>
                public List<PartnerFirmDetailsJSon> PartnerFirmDetails { get; set; }
                public long TotalProfitShareAmt { get; set; }
                public long TotalFirmCapBalOn31Mar { get; set; }
                public class PartnerFirmDetailsJSon
                {
                    public string FirmName { get; set; }
                    public string FirmType { get; set; }
                    public string FirmPAN { get; set; }
                    /// <summary>
                    /// The two flags are strings rather than bools, so any text the caller sets is
                    /// written as is, and with default settings so is null.
                    /// </summary>
                    public string IsLiableToAudit { get; set; }
                    public string Sec92EFirmFlag { get; set; }
                    /// <summary>
                    /// A long, so only whole percentages can be held.
                    /// </summary>
                    public long ProfitSharePercent { get; set; }
                    public long ProfitShareAmt { get; set; }
                    public long FirmCapBalOn31Mar { get; set; }

                }
            }
            public class ScheduleSIJSon
            {
                /// <summary>
                /// A null SplCodeRateTax is left out of the output, while the two totals after it
                /// are always written, even as 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJSon> SplCodeRateTax { get; set; }
                public long TotSplRateInc { get; set; }
                public long TotSplRateIncTax { get; set; }
            }
            public class SplCodeRateTaxJSon
            {
                /// <summary>
                /// Typed object, so Json.NET writes whatever value the caller stores, a string or a
                /// number, in its own JSON form. On read it receives a primitive such as a string
                /// or long, or a JToken for nested JSON.
                /// </summary>
                public object SecCode { get; set; }
                /// <summary>
                /// A double, so a fractional rate such as 7.5 is kept. Json.NET writes a whole
                /// value with a decimal part, for example 30 as 30.0.
                /// </summary>
                public double SplRatePercent { get; set; }
                public long SplRateInc { get; set; }
                public long SplRateIncTax { get; set; }

                public long SplTaxIncome { get; set; }
                /// <summary>
                /// Json.NET calls this before writing SplTaxIncome and omits the key when it
                /// returns false. A value of 0 drops the key, while 1500 or any negative amount is
                /// written. It has no effect on reading, where an absent key simply leaves 0.
                /// </summary>
                public bool ShouldSerializeSplTaxIncome()
                {
                    if (this.SplTaxIncome != 0) return true; else return false;
                }
            }
            /// <summary>
            /// Mixes flat amounts, which are always written, with three nested detail objects that
            /// are left out when null.
            /// </summary>
            public class ScheduleEIJSon
            {
                public long InterestInc { get; set; }
                public long GrossAgriRecpt { get; set; }
                public long ExpIncAgri { get; set; }
                public long UnabAgriLossPrev8 { get; set; }
                public long NetAgriIncRelateToRule7 { get; set; }
                public long NetAgriIncOrOthrIncRule7 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJSon ExcNetAgriInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJSon OthersInc { get; set; }
                /// <summary>
                /// A flat amount beside the OthersInc detail object. Nothing links the two, so this
                /// value is not derived from the OthersIncDtls rows.
                /// </summary>
                public long Others { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJSon IncNotChrgblAsPerDTAA { get; set; }
                /// <summary>
                /// These three amounts have no attributes and are always written. TotalExemptInc is
                /// stored as given, not summed from the fields above.
                /// </summary>
                public long IncChrgblAsPerDTAA { get; set; }
                public long PassThrIncNotChrgblTax { get; set; }
                public long TotalExemptInc { get; set; }

                /// <summary>
                /// Wrapper whose only member is the details list. A non-null wrapper holding a null
                /// list serializes as an empty object {}.
                /// </summary>
                public class ExcNetAgriIncJSon
                {

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExcNetAgriIncDtlsJSon> ExcNetAgriIncDtls { get; set; }

                    public class ExcNetAgriIncDtlsJSon
                    {
                        public string NameOfDistrict { get; set; }
                        /// <summary>
                        /// Numeric, so it is written as a JSON number rather than a quoted string.
                        /// </summary>
                        public long PinCode { get; set; }
                        /// <summary>
                        /// The only fractional value in the row, so an area such as 2.5 survives a
                        /// round trip.
                        /// </summary>
                        public double MeasurementOfLand { get; set; }
                        public string AgriLandOwnedFlag { get; set; }
                        public string AgriLandIrrigatedFlag { get; set; }

                    }
                }
                public class OthersIncJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersIncDtlEiJson> OthersIncDtls { get; set; }

                    /// <summary>
                    /// NatureExempt and OthAmount are always written. The other three members are
                    /// written only when their ShouldSerialize methods return true.
                    /// </summary>
                    public class OthersIncDtlEiJson
                    {
                        public string NatureExempt { get; set; }
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Null and empty count alike here. Setting OthNatOfInc to "" removes the
                        /// key just as null does, while a string of spaces is still written.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(this.OthNatOfInc)) return false; else return true;
                        }
                        public long OthAmount { get; set; }
                        public long AcknowledgementNum { get; set; }
                        /// <summary>
                        /// Uses 0 as the marker for no value and drops the key. Any non-zero value,
                        /// negative included, is written.
                        /// </summary>
                        public bool ShouldSerializeAcknowledgementNum()
                        {
                            if (this.AcknowledgementNum != 0) return true; else return false;
                        }
                        public string FormFiled { get; set; }
                        public bool ShouldSerializeFormFiled()
                        {
                            if (string.IsNullOrEmpty(this.FormFiled)) return false; else return true;
                        }
                    }
                }
            }
            /// <summary>
            /// Declared at ITRJSon level but used as the type of
            /// ScheduleEIJSon.IncNotChrgblAsPerDTAA. It only wraps the detail list, which is
            /// dropped when null.
            /// </summary>
            public class IncNotChrgblAsPerDTAAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<IncNotChrgblAsPerDTAADtlsJSon> IncNotChrgblAsPerDTAADtls { get; set; }
            }
            /// <summary>
            /// Three of its strings are optional through ShouldSerialize methods. With default
            /// settings, CountryName and HeadOfIncome are written even when null, and
            /// CountryCodeExcludingIndia is written even when 0.
            /// </summary>
            public class IncNotChrgblAsPerDTAADtlsJSon
            {
                public long AmountOfIncome { get; set; }
                public string NatureOfIncome { get; set; }
                public bool ShouldSerializeNatureOfIncome()
                {
                    if (string.IsNullOrEmpty(this.NatureOfIncome)) return false; else return true;
                }
                public string CountryName { get; set; }
                public long CountryCodeExcludingIndia { get; set; }
                public string ArticleOfDTAA { get; set; }
                public bool ShouldSerializeArticleOfDTAA()
                {
                    if (string.IsNullOrEmpty(this.ArticleOfDTAA)) return false; else return true;
                }
                public string HeadOfIncome { get; set; }
                public string TRCFlag { get; set; }
                public bool ShouldSerializeTRCFlag()
                {
                    if (string.IsNullOrEmpty(this.TRCFlag)) return false; else return true;
                }
            }

            /// <summary>
            /// Every sub-object of the nested detail row is marked to be dropped when null, so a
            /// partly filled row writes only the entries it has. The top-level SchedulePTIDtlsJSon
            /// below carries mostly the same keys without those attributes. The two names differ
            /// only in the case of one letter and are distinct C# types.
            /// </summary>
            public class SchedulePTIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
                public class SchedulePTIDtlsJson
                {
                    /// <summary>
                    /// These strings have no ShouldSerialize methods, so under default settings a
                    /// null name or PAN is written as null.
                    /// </summary>
                    public string InvstmntCvrdUs115UA115UB { get; set; }
                    public string BusinessName { get; set; }
                    public string BusinessPAN { get; set; }
                    /// <summary>
                    /// Uses the four-amount SchedulePTITypeJson, which includes
                    /// CurrYrLossShareByInvstFund. The three other-source entries below use the
                    /// three-amount SchedulePTITypeOS23FBBJson without it.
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
                    /// <summary>
                    /// Shared four-amount shape used by IncFromHP and all six capital-gain entries,
                    /// so a change here alters the output of all seven properties at once.
                    /// </summary>
                    public class SchedulePTITypeJson
                    {
                        public long AmountOfInc { get; set; }
                        public long CurrYrLossShareByInvstFund { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    /// <summary>
                    /// Six optional capital-gain entries. Any left null is omitted, so a row may
                    /// carry, for example, only STCG_Sec111A and LTCG_Sec112A.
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
                    /// The two 23FBB entries reuse the three-amount shape directly, while the SecB
                    /// and SecC entries wrap that same shape with a section code.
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
                    /// Three-amount shape shared by six properties: the three other-source entries,
                    /// the two 23FBB entries and SecBCIncExmptDtl.
                    /// </summary>
                    public class SchedulePTITypeOS23FBBJson
                    {
                        public long AmountOfInc { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    /// <summary>
                    /// SectionCode is always written, with null written as null under default
                    /// settings. The nested amount block is dropped when null.
                    /// </summary>
                    public class SchedulePTIIncExmtTypeJson
                    {
                        public string SectionCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }
                    }
                }
            }
            /// <summary>
            /// Top-level row that declares a separate class for each entry instead of shared
            /// shapes. None of its properties carry NullValueHandling attributes, so with default
            /// settings each unset sub-object is written as null. Its IncClmdPTI has no SecB or
            /// SecC entries.
            /// </summary>
            public class SchedulePTIDtlsJSon
            {
                public string InvstmntCvrdUs115UA115UB { get; set; }
                public string BusinessName { get; set; }
                public string BusinessPAN { get; set; }
                public IncFromHPJSon IncFromHP { get; set; }
                public CapitalGainsPTIJSon CapitalGainsPTI { get; set; }
                public IncOthSrcJSon IncOthSrc { get; set; }
                public OS_DividendJSon OS_Dividend { get; set; }
                public OS_OthersJSon OS_Others { get; set; }
                public IncClmdPTIJSon IncClmdPTI { get; set; }
            }
            /// <summary>
            /// IncFromHPJSon and the six capital-gain classes after it each declare the same four
            /// long amounts as separate types. They produce identical JSON while staying distinct
            /// in C#.
            /// </summary>
            public class IncFromHPJSon
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            /// <summary>
            /// Each of the six properties has its own class type, and a null entry is written
            /// rather than omitted.
            /// </summary>
            public class CapitalGainsPTIJSon
            {
                public ShortTermCGJSOn ShortTermCG { get; set; }
                public STCG_Sec111AJSOn STCG_Sec111A { get; set; }
                public STCG_OthersJSon STCG_Others { get; set; }
                public LongTermCGJSon LongTermCG { get; set; }
                public LTCG_Sec112AJSon LTCG_Sec112A { get; set; }
                public LTCG_OthersJSOn LTCG_Others { get; set; }
            }
            public class ShortTermCGJSOn
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            public class STCG_Sec111AJSOn
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            public class STCG_OthersJSon
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            public class LongTermCGJSon
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            public class LTCG_Sec112AJSon
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            public class LTCG_OthersJSOn
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            /// <summary>
            /// IncOthSrcJSon, OS_DividendJSon, OS_OthersJSon, Totalsec23fbb and Sec23fbb share the
            /// three-amount layout, without CurrYrLossShareByInvstFund.
            /// </summary>
            public class IncOthSrcJSon
            {
                public long AmountOfInc { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            public class OS_DividendJSon
            {
                public long AmountOfInc { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            public class OS_OthersJSon
            {
                public long AmountOfInc { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            /// <summary>
            /// Holds only the two 23FBB entries. Unlike the nested IncClmdPTIJson, it has no SecB
            /// or SecC details.
            /// </summary>
            public class IncClmdPTIJSon
            {
                public Totalsec23fbb TotalSec23FBB { get; set; }
                public Sec23fbb Sec23FBB { get; set; }
            }
            public class Totalsec23fbb
            {
                public long AmountOfInc { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            public class Sec23fbb
            {
                public long AmountOfInc { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }

            /// <summary>
            /// DeductionsProfUs115JB alone is dropped when null. A null Additions, Deducts or
            /// AdditionsProfUs115JB is written as null under default settings. None of the totals,
            /// such as BookProfUs115JB or TaxPayableUs115JB, is derived here.
            /// </summary>
            public class ScheduleMATJSon
            {
                /// <summary>
                /// The three flag-like members are plain strings, written exactly as set.
                /// </summary>
                public string PLAcntPrepSchedVICompAct { get; set; }
                public string PLAcctFlg { get; set; }
                public string PLAcntPrepAsperAGM { get; set; }
                public long ProfAfterTaxPLAcnt { get; set; }
                public AdditionsJSon Additions { get; set; }
                public DeductsJSOn Deducts { get; set; }
                public long BookProfUs115JB { get; set; }
                public string FinancialStamentFlag { get; set; }
                public AdditionsProfUs115JBJSon AdditionsProfUs115JB { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsProfUs115JBJSon DeductionsProfUs115JB { get; set; }
                public long DeemedTotalIncUs115JB { get; set; }
                public long DeemedTotalIncUs115JBIFSC { get; set; }
                public long DeemedTotalIncUs115JBOther { get; set; }
                public long TaxPayableUs115JB { get; set; }
            }
            /// <summary>
            /// Additions and Deducts each end with a stored total, TotAdditions and TotDeducts,
            /// that this code does not sum from the preceding items.
            /// </summary>
            public class AdditionsJSon
            {
                public long ITPaidInclDefTax { get; set; }
                public long ResvrNo33AC { get; set; }
                public long ProvUncertainLiab { get; set; }
                public long ProvLossOfSubsComp { get; set; }
                public long DividendPaidOrProposed { get; set; }
                public long ExpendExempIncUs10s { get; set; }
                public long ExpAopBoi { get; set; }
                public long ExpClauseFb { get; set; }
                public long NotLossClauseFc { get; set; }
                public long NotLossUs115bbf { get; set; }
                public long DepreciatAttribToRevalAsset { get; set; }
                public long GainClauseK { get; set; }
                public long Others { get; set; }
                public long TotAdditions { get; set; }
            }
            public class DeductsJSOn
            {
                public long AmtWithdrawFromResvrIfCredPL { get; set; }
                public long IncExempIncUs10s { get; set; }
                public long AmtWithdrawFromResvrIfCredPLNoAttrib { get; set; }
                public long ShareIncAopBoi { get; set; }
                public long IncClauseiid { get; set; }
                public long NotGainClauseiie { get; set; }
                public long LossTrnsClauseiif { get; set; }
                public long LossTrnsClauseiig { get; set; }
                public long UnAbsorbedDepreciat { get; set; }
                public long ProSickIndustryOrExcedAccumLos { get; set; }
                public long Others { get; set; }
                public long TotDeducts { get; set; }
            }
            public class AdditionsProfUs115JBJSon
            {
                public long AmountsCredited { get; set; }
                public long AmountsDebited { get; set; }
                public long OneFifthTransitionAmt { get; set; }
                public long OthersInclResidualAdjust { get; set; }
                public long TotalAdditions { get; set; }
            }
            /// <summary>
            /// Declares the same five member names as AdditionsProfUs115JBJSon, TotalAdditions
            /// included, so the deductions block writes its total under the key TotalAdditions.
            /// </summary>
            public class DeductionsProfUs115JBJSon
            {
                public long AmountsCredited { get; set; }
                public long AmountsDebited { get; set; }
                public long OneFifthTransitionAmt { get; set; }
                public long OthersInclResidualAdjust { get; set; }
                public long TotalAdditions { get; set; }
            }
            /// <summary>
            /// Per-year rows sit in UtilMATCredAvl, which is dropped when null, alongside totals
            /// that are stored rather than summed from the rows.
            /// </summary>
            public class ScheduleMATCJSon
            {
                public long TaxUs115JBCurrAssYr { get; set; }
                public long TaxOthProvCurrAssYr { get; set; }
                public long AmtOfTaxWithCred { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UtilMATCredAvlJSon> UtilMATCredAvl { get; set; }
                public string CurAssYr { get; set; }
                /// <summary>
                /// CurAssYr is the only member here that can be omitted because of its value: null
                /// or empty drops the key, while the long amounts are always written.
                /// </summary>
                public bool ShouldSerializeCurAssYr()
                {
                    if (string.IsNullOrEmpty(this.CurAssYr)) return false; else return true;
                }
                public long MATCredGrossCurAY { get; set; }
                public long BalMATCredCFCurAY { get; set; }
                public long TotMatCredGross { get; set; }
                public long TotMatCredSetOff { get; set; }
                public long TotMatCredBF { get; set; }
                public long TotMatCredUtilCurrYr { get; set; }
                public long TotBalMATCredCF { get; set; }
                public long AmtTaxCredUs115JAA { get; set; }
                public long AmtMATLiabAllAssYrAvailSubseqYr { get; set; }
            }
            /// <summary>
            /// One row per year. AssYr is a free string, and Json.NET writes list items in list
            /// order, so rows come out in the order the caller added them.
            /// </summary>
            public class UtilMATCredAvlJSon
            {
                public string AssYr { get; set; }
                public long MATCredGross { get; set; }
                public long MATCredSetOff { get; set; }
                public long MATCredBF { get; set; }
                public long MATCredUtilCurrYr { get; set; }
                public long BalMATCredCF { get; set; }
            }
            public partial class ScheduleBBSJSon
            {
                /// <summary>
                /// A null BBS list is dropped. Each row carries a date string, three always-written
                /// amounts and a nested tax object that is dropped when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BBSJSon> BBS { get; set; }
                public partial class BBSJSon
                {
                    public string DateOfDeclareDividProfDomesComp { get; set; }
                    public long CmpBuyBckShrAmt { get; set; }
                    public long CmpRecShrAmt { get; set; }
                    public long CmpDistIncm { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Taxpayondividdeclarorpaid1JSon TaxPayOnDividDeclarOrPaid { get; set; }
                }

            }
        }
    }
}
