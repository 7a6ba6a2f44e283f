/*
 * Defines the data classes that Json.NET maps to and from a return's JSON, nested inside
 * ITR6_25MainJson.ITRJSon so each schedule's shape sits beside its parent type. Nothing here
 * computes amounts: callers fill the objects, hand the root to the serializer, and every total is
 * written exactly as set. The written JSON is shaped only by attributes and ShouldSerialize
 * methods, which Json.NET checks property by property while writing. Properties marked
 * NullValueHandling.Ignore are dropped when null, and the ShouldSerialize methods drop empty
 * strings or zero values. Under the default settings every other property is written, including
 * unset long amounts as 0 and unset objects as null.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;
using System;
using System.Collections.Generic;
using System.Runtime.ExceptionServices;
using System.Windows;
using System.Xml.XmlConfiguration;
using System.Security.AccessControl;
using System.Xml.Serialization;




namespace BriteRex.API21
{
    public partial class ITR6_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class Schedule80_ICJSon
            {
                public partial class DeductInNorthEastJSon
                {
                    public partial class Nagaland_UndJson
                    {
                        /// <summary>
                        /// When the list is null the key is left out of the written JSON, and a
                        /// JSON null on reading leaves the property unset. An empty list is not
                        /// null, so it is still written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    /// <summary>
                    /// Pairs a code string with its amount rows. The code has no attribute, so an
                    /// unset code is written as null, while an unset list is omitted.
                    /// </summary>
                    public class Tripura_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                }
            }
            /// <summary>
            /// Holds two blocks with the same deduction amounts, one in UsrDeductUndChapVIA and one
            /// in DeductUndChapVIA. Either block is omitted when null, so the output can carry one,
            /// both or neither.
            /// </summary>
            public class ScheduleVIAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UsrDeductUndChapVIAJSon UsrDeductUndChapVIA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUndChapVIAJSon DeductUndChapVIA { get; set; }
                /// <summary>
                /// Every amount is a whole-number long that starts at 0 and is written even when it
                /// is zero. Of the two blocks, only this one carries the Section80MDtls rows.
                /// </summary>
                public class UsrDeductUndChapVIAJSon
                {
                    public long Section80G { get; set; }
                    public long Section80GGA { get; set; }
                    public long Section80GGB { get; set; }
                    public long Section80GGC { get; set; }
                    /// <summary>
                    /// Not derived from the amounts above it. Whatever value the caller sets is
                    /// written as is, so a total that disagrees with its parts passes through
                    /// unchanged.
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
                    /// <summary>
                    /// Omitted from the output when null. The rows are independent of Section80M
                    /// and its _OS and _BP amounts below, which are plain values the caller must
                    /// set separately.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Section80MDtlsJson> Section80MDtls { get; set; }
                    public long Section80M { get; set; }
                    public long Section80M_OS { get; set; }
                    public long Section80M_BP { get; set; }
                    public long Section80PA { get; set; }
                    public long TotPartCchapterVIA { get; set; }
                    /// <summary>
                    /// Like the part totals, this grand total is stored as supplied and is never
                    /// summed here.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }
                    /// <summary>
                    /// One row per entry. The date is kept as a string rather than a date type, so
                    /// its text format is set by whoever fills it.
                    /// </summary>
                    public class Section80MDtlsJson
                    {
                        public string Section80MDate { get; set; }
                        public long Section80MAmnt { get; set; }
                        public string Section80MType { get; set; }
                    }
                }
                /// <summary>
                /// Same amount fields as UsrDeductUndChapVIAJSon, minus the Section80M detail list.
                /// The two are separate types, so moving values between them means copying field by
                /// field.
                /// </summary>
                public class DeductUndChapVIAJSon
                {
                    public long Section80G { get; set; }
                    public long Section80GGA { get; set; }
                    public long Section80GGB { get; set; }
                    public long Section80GGC { get; set; }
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
            /// PartnerFirmDetails has no ignore attribute, so an unset list is written as null
            /// rather than omitted. The two totals are not derived from the rows.
            /// </summary>
            public class ScheduleIFJSon
            {
                public List<PartnerFirmDetailsJSon> PartnerFirmDetails { get; set; }
                /// <summary>
                /// Partners' or Members' (in case of AOP& BOI) total share in Firm's Profits
                /// </summary>
                public long TotalProfitShareAmt { get; set; }
                /// <summary>
                /// Aggregate of Partner's or Member's (in case of AOP and BOI) total Capital Account balance in Firm on 31st March
                /// </summary>
                public long TotalFirmCapBalOn31Mar { get; set; }
                /// <summary>
                /// ProfitSharePercent is a long, so a share can only be a whole number: 33.33
                /// cannot be held, only 33. The flag fields are free strings, and nothing here
                /// checks their values.
                /// </summary>
                public class PartnerFirmDetailsJSon
                {
                    public string FirmName { get; set; }
                    public string FirmType { get; set; }
                    public string FirmPAN { get; set; }
                    public string IsLiableToAudit { get; set; }
                    public string Sec92EFirmFlag { get; set; }
                    public long ProfitSharePercent { get; set; }
                    public long ProfitShareAmt { get; set; }
                    public long FirmCapBalOn31Mar { get; set; }
                }
            }
            /// <summary>
            /// The rate rows are omitted when null. TotSplRateInc and TotSplRateIncTax are set by
            /// the caller and are not summed from SplRateInc and SplRateIncTax.
            /// </summary>
            public class ScheduleSIJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJSon> SplCodeRateTax { get; set; }

                public long TotSplRateInc { get; set; }

                public long TotSplRateIncTax { get; set; }
            }
            public class SplCodeRateTaxJSon
            {
              
                /// <summary>
                /// Typed as object so that either a string or a number can be written. On reading,
                /// Json.NET fills it with a primitive such as string or long for a JSON scalar, or
                /// with a JToken for a JSON array or object.
                /// </summary>
                public Object SecCode { get; set; }
                /// <summary>
                /// A double, so fractional rates fit: 1.5 round-trips as 1.5. The income and tax
                /// amounts beside it are whole longs.
                /// </summary>
                public double SplRatePercent { get; set; }
                public long SplRateInc { get; set; }
                public long SplRateIncTax { get; set; }

            }
            /// <summary>
            /// Mixes plain long amounts, which are always written, with three nested objects that
            /// are omitted when null. TotalExemptInc is stored as given and is not summed from the
            /// fields above it.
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
                /// A plain amount, separate from the OthersInc object above. Setting one does not
                /// affect the other.
                /// </summary>
                public long Others { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJSon IncNotChrgblAsPerDTAA { get; set; }
                /// <summary>
                /// Unlike the IncNotChrgblAsPerDTAA object above, this is a single long and is
                /// written even when it is 0.
                /// </summary>
                public long IncChrgblAsPerDTAA { get; set; }
                public long PassThrIncNotChrgblTax { get; set; }
                public long TotalExemptInc { get; set; }
                public class ExcNetAgriIncJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExcNetAgriIncDtlsJSon> ExcNetAgriIncDtls { get; set; }

                    /// <summary>
                    /// One row per land entry. PinCode is a long, so a value with leading zeros
                    /// loses them: JSON 012345 would be held as 12345. MeasurementOfLand is a
                    /// double, so fractional areas are kept.
                    /// </summary>
                    public class ExcNetAgriIncDtlsJSon
                    {
                        public string NameOfDistrict { get; set; }
                        public long PinCode { get; set; }
                        public double MeasurementOfLand { get; set; }
                        public string AgriLandOwnedFlag { get; set; }
                        public string AgriLandIrrigatedFlag { get; set; }
                    }
                }
                public class OthersIncJSon
                {
                    public long OthDividendAmt { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersIncDtlEiJson> OthersIncDtls { get; set; }
                    /// <summary>
                    /// Starts as "Dividend" on every new instance and has no ignore attribute. The
                    /// text is therefore written unless a caller or the incoming JSON replaces it,
                    /// and a JSON null on reading sets it to null.
                    /// </summary>
                    public string NatureofDescDivName { get; set; } = "Dividend";
                    public class OthersIncDtlEiJson
                    {

                        public string NatureExempt { get; set; }
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Json.NET calls this while writing. Null and "" both return false, so
                        /// OthNatOfInc is left out entirely, while a single space is non-empty and
                        /// is written.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthNatOfInc))
                                return false;
                            return true;
                        }

                        public long OthAmount { get; set; }
                        public long AcknowledgementNum { get; set; }
                        /// <summary>
                        /// Only 0 hides the key: 0 is omitted, while 1 or any negative value is
                        /// written. Reading is unaffected, so a missing key simply leaves the value
                        /// at 0.
                        /// </summary>
                        public bool ShouldSerializeAcknowledgementNum()
                        {
                            if (AcknowledgementNum != 0)
                                return true;
                            return false;
                        }
                        public string  FormFiled { get; set; }
                        /// <summary>
                        /// Same rule as OthNatOfInc: FormFiled is dropped when it is null or empty.
                        /// </summary>
                        public bool ShouldSerializeFormFiled()
                        {
                            if (string.IsNullOrEmpty(FormFiled))
                                return false;
                            return true;
                        }


                        public string DateofFormFiled { get; set; }
                        /// <summary>
                        /// Dropped when null or empty. The date text is otherwise written exactly
                        /// as stored.
                        /// </summary>
                        public bool ShouldSerializeDateofFormFiled()
                        {
                            if (string.IsNullOrEmpty(DateofFormFiled))
                                return false;
                            return true;
                        }
                    }
                }
            }
            /// <summary>
            /// Wraps the row list used by ScheduleEIJSon.IncNotChrgblAsPerDTAA. The list is omitted
            /// when null, so an empty wrapper is written as an object with no keys.
            /// </summary>
            public class IncNotChrgblAsPerDTAAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<IncNotChrgblAsPerDTAADtlsJSon> IncNotChrgblAsPerDTAADtls { get; set; }
            }
            /// <summary>
            /// NatureOfIncome, ArticleOfDTAA and TRCFlag are dropped when they are null or empty.
            /// CountryName, CountryCodeExcludingIndia and HeadOfIncome have no such check, so they
            /// are written even when null. AmountOfIncome is always written.
            /// </summary>
            public class IncNotChrgblAsPerDTAADtlsJSon
            {
                public long AmountOfIncome { get; set; }
                public string NatureOfIncome { get; set; }
                public bool ShouldSerializeNatureOfIncome()
                {
                    if (string.IsNullOrEmpty(NatureOfIncome))
                        return false;
                    return true;
                }
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
                public string ArticleOfDTAA { get; set; }
                public bool ShouldSerializeArticleOfDTAA()
                {
                    if (string.IsNullOrEmpty(ArticleOfDTAA))
                        return false;
                    return true;
                }
                public string HeadOfIncome { get; set; }
                public string TRCFlag { get; set; }
                public bool ShouldSerializeTRCFlag()
                {
                    if (string.IsNullOrEmpty(TRCFlag))
                        return false;
                    return true;
                }
            }
            /// <summary>
            /// A nested family of types in which each sub-object is omitted when null.
            /// </summary>
            public class SchedulePTIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
                /// <summary>
                /// IncOthSrc, OS_Dividend and OS_Others share the type SchedulePTITypeOS23FBBJson,
                /// so they have no CurrYrLossShareByInvstFund field. IncFromHP and the capital
                /// gains slots use SchedulePTITypeJson, which does have it.
                /// </summary>
                public class SchedulePTIDtlsJson
                {
                    public string InvstmntCvrdUs115UA115UB { get; set; }
                    public string BusinessName { get; set; }
                    public string BusinessPAN { get; set; }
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
                    /// Four amounts, each stored as supplied. NetIncomeLoss is not computed from
                    /// the others, and a negative value such as -5000 passes through unchanged.
                    /// </summary>
                    public class SchedulePTITypeJson
                    {
                        public long AmountOfInc { get; set; }
                        public long CurrYrLossShareByInvstFund { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    /// <summary>
                    /// All six slots use the same type and are each dropped when null. A caller can
                    /// therefore fill only the slots that apply, and the rest never appear.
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
                    /// The three-amount shape shared by the other-source slots and the 23FBB
                    /// blocks.
                    /// </summary>
                    public class SchedulePTITypeOS23FBBJson
                    {
                        public long AmountOfInc { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    /// <summary>
                    /// Four optional blocks. SecBIncExmptDtl and SecCIncExmptDtl share one type and
                    /// differ only in which key they are written under.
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
                    /// SectionCode is always written, null included. The amounts beneath it are
                    /// omitted when null.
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
            /// Differs from the nested SchedulePTIJson.SchedulePTIDtlsJson in letter case and in
            /// having no ignore attributes, so null sub-objects are written as JSON null. Each
            /// income slot has its own class here, and its IncClmdPTI has no SecB or SecC details.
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
            /// Same four fields as the capital gains classes below. They are distinct types, so one
            /// cannot be assigned to another without copying.
            /// </summary>
            public class IncFromHPJSon
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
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
            /// Three fields, like OS_DividendJSon and OS_OthersJSon below. These classes have no
            /// CurrYrLossShareByInvstFund field.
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
            /// Holds only the two 23FBB blocks. Both are written as null when unset.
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
            /// Of its nested objects, only DeductionsProfUs115JB is omitted when null. Additions,
            /// Deducts and AdditionsProfUs115JB are written as null when unset. The string flags
            /// are written as given, with no check on their values.
            /// </summary>
            public class ScheduleMATJSon
            {
                public string PLAcntPrepSchedVICompAct { get; set; }
                public string PLAcctFlg { get; set; }
                public string PLAcntPrepAsperAGM { get; set; }
                public long ProfAfterTaxPLAcnt { get; set; }
                public AdditionsJSon Additions { get; set; }
                public DeductsJSOn Deducts { get; set; }
                /// <summary>
                /// Stored as given. No code here derives it from ProfAfterTaxPLAcnt, Additions or
                /// Deducts.
                /// </summary>
                public long BookProfUs115JB { get; set; }
                public string FinancialStamentFlag { get; set; }
                public AdditionsProfUs115JBJSon AdditionsProfUs115JB { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsProfUs115JBJSon DeductionsProfUs115JB { get; set; }
                /// <summary>
                /// The overall value and its IFSC and Other parts are three independent fields.
                /// None is computed from the others.
                /// </summary>
                public long DeemedTotalIncUs115JB { get; set; }
                public long DeemedTotalIncUs115JBIFSC { get; set; }
                public long DeemedTotalIncUs115JBOther { get; set; }
                /// <summary>
                /// Set by the caller. Nothing here applies a rate to the deemed income.
                /// </summary>
                public long TaxPayableUs115JB { get; set; }
            }
            /// <summary>
            /// TotAdditions is a plain field and is not summed from the eleven amounts above it.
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
            /// <summary>
            /// TotDeducts is likewise stored as supplied and is not summed here.
            /// </summary>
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
            /// <summary>
            /// Written even when null, because this property on ScheduleMATJSon carries no ignore
            /// attribute.
            /// </summary>
            public class AdditionsProfUs115JBJSon
            {
                public long AmountsCredited { get; set; }
                public long AmountsDebited { get; set; }
                public long OneFifthTransitionAmt { get; set; }
                public long OthersInclResidualAdjust { get; set; }
                public long TotalAdditions { get; set; }
            }
            /// <summary>
            /// Uses the same five field names as AdditionsProfUs115JBJSon, so both blocks produce
            /// identical JSON keys.
            /// </summary>
            public class DeductionsProfUs115JBJSon
            {
                public long AmountsCredited { get; set; }
                public long AmountsDebited { get; set; }
                public long OneFifthTransitionAmt { get; set; }
                public long OthersInclResidualAdjust { get; set; }
                public long TotalAdditions { get; set; }
            }
            public partial class ScheduleMATCJSon
            {
                public long TaxUs115JBCurrAssYr { get; set; }
                public long TaxOthProvCurrAssYr { get; set; }
                public long AmtOfTaxWithCred { get; set; }
                /// <summary>
                /// The credit rows are omitted when null. The three amounts above are always
                /// written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UtilMATCredAvlJSon> UtilMATCredAvl { get; set; }
                public string CurAssYr { get; set; }
                /// <summary>
                /// Drops CurAssYr from the output when it is null or empty, so "" never reaches the
                /// JSON.
                /// </summary>
                public bool ShouldSerializeCurAssYr()
                {
                    if (string.IsNullOrEmpty(CurAssYr))
                        return false;
                    return true;
                }
            
            }
        }
    }
}
