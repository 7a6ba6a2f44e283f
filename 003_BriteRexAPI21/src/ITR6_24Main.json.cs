/*
 * Declares the object shape that Newtonsoft.Json reads and writes for several schedules of the
 * return document, nested inside ITR6_24MainJson.ITRJSon. Each class maps to one JSON object, each
 * property to a member of the same name, and each List to a JSON array. Optional blocks carry
 * NullValueHandling.Ignore, so a null reference drops that member instead of writing null, while
 * long and double members always appear, as 0 when unset. A few detail classes add ShouldSerialize
 * methods, which Newtonsoft calls by name before writing the matching property, to leave out empty
 * strings or a zero number. No code here computes anything: totals are stored exactly as the
 * caller sets them.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;
namespace BriteRex.API21
{
    public partial class ITR6_24MainJson
    {
        public partial class ITRJSon
        {

            public partial class Schedule80_IBJSon
            {
                /// <summary>
                /// This part of Schedule80_IBJSon declares only nested types, and a nested class
                /// produces JSON only through a property of that type, so this part adds no members
                /// to Schedule80_IBJSon's own object.
                /// </summary>
                public class DeductRurHospUs80_IB_11B_UndJSon
                {
                    /// <summary>
                    /// Plain string with no null handling, so with default serializer settings a
                    /// null code is written as null rather than omitted.
                    /// </summary>
                    public string Sch80LocOrDescCode { get; set; }
                    /// <summary>
                    /// Only null is ignored: a null list removes the member, but an empty list is
                    /// still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                /// <summary>
                /// Same members as the class above but a separate type, so an instance of one
                /// cannot be assigned to a property of the other without copying its values.
                /// </summary>
                public class DeductHospAnyAreaUs80IB_11C_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                /// <summary>
                /// This Sch80DeductAmtDtlsJson is nested in Schedule80_IBJSon and is a different
                /// type from the one of the same name in Schedule80_ICJSon; each block's list
                /// resolves to the type in its own enclosing class.
                /// </summary>
                public class Sch80DeductAmtDtlsJson
                {
                    /// <summary>
                    /// Whole-number amount; a long cannot hold fractions and can never be null, so
                    /// 0 is written rather than omitted.
                    /// </summary>
                    public long DeductAmountSec80 { get; set; }
                }
            }
            public partial class Schedule80_ICJSon
            {

                /// <summary>
                /// No null handling, so an unset code is written as null under default settings,
                /// unlike the optional blocks below.
                /// </summary>
                public string Sch80SectionCode { get; set; }

                /// <summary>
                /// Each of the four blocks below is optional: a caller fills only the ones that
                /// apply, and the null ones disappear from the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInSikkim_UndJSon DeductInSikkim_Und { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInHimachalP_UndJSon DeductInHimachalP_Und { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInUttaranchal_UndJSon DeductInUttaranchal_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInNorthEastJSon DeductInNorthEast { get; set; }

                /// <summary>
                /// Stored total written as given; nothing in these classes sums the blocks above,
                /// so the caller must keep it in step with them.
                /// </summary>
                public long TotSchedule80_IC { get; set; }
            }
            public partial class Schedule80_ICJSon
            {
                /// <summary>
                /// Second part of Schedule80_ICJSon; the compiler merges both parts into one class,
                /// so the nested types declared here are the ones the properties above refer to.
                /// </summary>
                public class DeductInSikkim_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public class DeductInHimachalP_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public class DeductInUttaranchal_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                /// <summary>
                /// Element type for every list under Schedule80_ICJSon, including those inside
                /// DeductInNorthEastJSon, because name lookup from a nested class reaches the
                /// enclosing class's nested types.
                /// </summary>
                public class Sch80DeductAmtDtlsJson
                {
                    public long DeductAmountSec80 { get; set; }
                }
                /// <summary>
                /// Groups seven optional sub-blocks; only the non-null ones are written, while
                /// TotDeductInNorthEast is always written.
                /// </summary>
                public class DeductInNorthEastJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Assam_UndJson Assam_Und { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ArunachalPradesh_UndJson ArunachalPradesh_Und { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Manipur_UndJson Manipur_Und { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Mizoram_UndJson Mizoram_Und { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Meghalaya_UndJson Meghalaya_Und { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Nagaland_UndJson Nagaland_Und { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Tripura_UndJson Tripura_Und { get; set; }
                    /// <summary>
                    /// Written even when 0, since a long can never be null and NullValueHandling
                    /// would not apply to it anyway; nothing here adds up the sub-blocks.
                    /// </summary>
                    public long TotDeductInNorthEast { get; set; }

                    /// <summary>
                    /// The seven classes below share one shape, a code string plus an optional list
                    /// of amounts, yet each is its own type.
                    /// </summary>
                    public class Assam_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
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

            public partial class ScheduleVIAJSon
            {
                /// <summary>
                /// Two parallel deduction blocks; either can be left null to drop it from the
                /// output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UsrDeductUndChapVIAJSon UsrDeductUndChapVIA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUndChapVIAJSon DeductUndChapVIA { get; set; }

            }
            public partial class ScheduleVIAJSon
            {

                /// <summary>
                /// Member for member the same as DeductUndChapVIAJSon except for the Section80MDtls
                /// list, but a distinct type, so values must be copied field by field between them.
                /// </summary>
                public class UsrDeductUndChapVIAJSon
                {
                    public long Section80G { get; set; }
                    public long Section80GGA { get; set; }
                    public long Section80GGB { get; set; }
                    public long Section80GGC { get; set; }
                    /// <summary>
                    /// Subtotal and totals in both classes are plain stored values, not derived
                    /// from the section amounts around them.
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
                    /// Null drops the member; each element writes a date string, an amount and a
                    /// type string, in that order of declaration.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Section80MDtlsJson> Section80MDtls { get; set; }
                    public long Section80M { get; set; }
                    public long Section80M_OS { get; set; }
                    public long Section80M_BP { get; set; }
                    public long Section80PA { get; set; }
                    public long TotPartCchapterVIA { get; set; }
                    public long TotalChapVIADeductions { get; set; }

                    public class Section80MDtlsJson
                    {
                        /// <summary>
                        /// Held as a string, so the date text is written exactly as the caller
                        /// supplies it; no parsing or format check happens here.
                        /// </summary>
                        public string Section80MDate { get; set; }
                        public long Section80MAmnt { get; set; }
                        public string Section80MType { get; set; }
                    }
                }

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
            /// Unlike most blocks in this file, PartnerFirmDetails has no null handling, so a null
            /// list is written as null under default settings rather than omitted.
            /// </summary>
            public class ScheduleIFJSon
            {
                public List<PartnerFirmDetailsJSon> PartnerFirmDetails { get; set; }

                public long TotalProfitShareAmt { get; set; }

                public long TotalFirmCapBalOn31Mar { get; set; }


                public class PartnerFirmDetailsJSon
                {

                    public string FirmName { get; set; }


                    public string FirmType { get; set; }


                    public string FirmPAN { get; set; }


                    /// <summary>
                    /// Flags here are strings written verbatim; no set of allowed values is
                    /// enforced by this class.
                    /// </summary>
                    public string IsLiableToAudit { get; set; }


                    public string Sec92EFirmFlag { get; set; }

                    /// <summary>
                    /// A long, so only whole-number percentages can be held.
                    /// </summary>
                    public long ProfitSharePercent { get; set; }

                    public long ProfitShareAmt { get; set; }

                    public long FirmCapBalOn31Mar { get; set; }
                }
            }
            public partial class ScheduleSIJSon
            {

                /// <summary>
                /// A null list drops the member; the two totals beside it are always written and
                /// are not computed from the list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJSon> SplCodeRateTax { get; set; }
                public long TotSplRateInc { get; set; }
                public long TotSplRateIncTax { get; set; }
            }
            public partial class SplCodeRateTaxJSon
            {
                /// <summary>
                /// Typed as object, so Newtonsoft writes whatever runtime value is assigned, such
                /// as a string, a number or a nested object; on reading, a primitive keeps its JSON
                /// token type (string, long, double) and an object arrives as a JObject.
                /// </summary>
                public object SecCode { get; set; }
            }
            public partial class SplCodeRateTaxJSon
            {
                /// <summary>
                /// A double, unlike the whole-number amounts beside it, so a rate with a decimal
                /// part survives the round trip.
                /// </summary>
                public double SplRatePercent { get; set; }
                public long SplRateInc { get; set; }
                public long SplRateIncTax { get; set; }
            }

            public partial class ScheduleEIJSon
            {
                public long InterestInc { get; set; }
                public long GrossAgriRecpt { get; set; }
                public long ExpIncAgri { get; set; }
                public long UnabAgriLossPrev8 { get; set; }
                public long NetAgriIncRelateToRule7 { get; set; }
                public long NetAgriIncOrOthrIncRule7 { get; set; }
                /// <summary>
                /// ExcNetAgriInc, OthersInc and IncNotChrgblAsPerDTAA are dropped when null; every
                /// long member of this class is always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJSon ExcNetAgriInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJSon OthersInc { get; set; }
                public long Others { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJSon IncNotChrgblAsPerDTAA { get; set; }
                public long IncChrgblAsPerDTAA { get; set; }
                public long PassThrIncNotChrgblTax { get; set; }
                public long TotalExemptInc { get; set; }


                public class ExcNetAgriIncJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExcNetAgriIncDtlsJSon> ExcNetAgriIncDtls { get; set; }

                    /// <summary>
                    /// One element per parcel of land; the list itself is optional, but each
                    /// element writes all five members.
                    /// </summary>
                    public class ExcNetAgriIncDtlsJSon
                    {

                        public string NameOfDistrict { get; set; }


                        /// <summary>
                        /// Numeric, so it is written as a JSON number rather than as a quoted
                        /// string.
                        /// </summary>
                        public long PinCode { get; set; }

                        /// <summary>
                        /// A double, so fractional measurements are kept.
                        /// </summary>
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
                    /// The initialiser runs on construction, so a new object writes Dividend unless
                    /// changed; on reading, a JSON value, even null, replaces it, while a missing
                    /// member leaves Dividend in place.
                    /// </summary>
                    public string NatureofDescDivName { get; set; } = "Dividend";

                    public class OthersIncDtlEiJson
                    {
                        public string NatureExempt { get; set; }

                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Newtonsoft finds this method by the name ShouldSerialize plus the
                        /// property name and skips OthNatOfInc when it returns false; null and ""
                        /// are both skipped, but whitespace-only text is written.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthNatOfInc))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Has no ShouldSerialize method, so it is always written, 0 included.
                        /// </summary>
                        public long OthAmount { get; set; }
                        public long AcknowledgementNum { get; set; }
                        /// <summary>
                        /// Drops the member only for exactly 0; any other value, a negative one
                        /// included, is written.
                        /// </summary>
                        public bool ShouldSerializeAcknowledgementNum()
                        {

                            if (AcknowledgementNum != 0)
                                return true;
                            else
                                return false;
                        }

                        public string FormFiled { get; set; }
                        /// <summary>
                        /// Same rule as OthNatOfInc: null or "" leaves FormFiled out, any other
                        /// text is written.
                        /// </summary>
                        public bool ShouldSerializeFormFiled()
                        {
                            if (string.IsNullOrEmpty(FormFiled))
                                return false;
                            else
                                return true;
                        }
                        public string DateofFormFiled { get; set; }
                        /// <summary>
                        /// Null or "" leaves DateofFormFiled out; the text is not checked as a
                        /// date.
                        /// </summary>
                        public bool ShouldSerializeDateofFormFiled()
                        {
                            if (string.IsNullOrEmpty(DateofFormFiled))
                                return false;
                            else
                                return true;
                        }


                    }
                }
            }
            public partial class IncNotChrgblAsPerDTAAJSon
            {
                /// <summary>
                /// This class sits directly under ITRJSon rather than inside ScheduleEIJSon, which
                /// reaches it through enclosing-scope lookup; a null list is omitted.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<IncNotChrgblAsPerDTAADtlsJSon> IncNotChrgblAsPerDTAADtls { get; set; }
            }
            public partial class IncNotChrgblAsPerDTAADtlsJSon
            {
                public long AmountOfIncome { get; set; }
                public string NatureOfIncome { get; set; }
                /// <summary>
                /// Only the three members with ShouldSerialize methods are dropped when empty;
                /// CountryName, CountryCodeExcludingIndia and HeadOfIncome are written even when
                /// null, and AmountOfIncome even when 0.
                /// </summary>
                public bool ShouldSerializeNatureOfIncome()
                {
                    if (string.IsNullOrEmpty(NatureOfIncome))
                        return false;
                    else
                        return true;
                }
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
                public string ArticleOfDTAA { get; set; }
                public bool ShouldSerializeArticleOfDTAA()
                {
                    if (string.IsNullOrEmpty(ArticleOfDTAA))
                        return false;
                    else
                        return true;
                }
                public string HeadOfIncome { get; set; }
                public string TRCFlag { get; set; }
                public bool ShouldSerializeTRCFlag()
                {
                    if (string.IsNullOrEmpty(TRCFlag))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// Its nested classes use the Json suffix; SchedulePTIDtlsJSon further down differs
            /// only in letter case, and since C# names are case-sensitive it is a separate type
            /// with different member types.
            /// </summary>
            public class SchedulePTIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }

                public class SchedulePTIDtlsJson
                {
                    public string InvstmntCvrdUs115UA115UB { get; set; }

                    public string BusinessName { get; set; }
                    public string BusinessPAN { get; set; }
                    /// <summary>
                    /// IncFromHP uses the four-amount shape, while IncOthSrc, OS_Dividend and
                    /// OS_Others use the three-amount shape without CurrYrLossShareByInvstFund.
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
                    /// Four amounts always written together; nothing here checks that NetIncomeLoss
                    /// matches the other values.
                    /// </summary>
                    public class SchedulePTITypeJson
                    {
                        public long AmountOfInc { get; set; }
                        public long CurrYrLossShareByInvstFund { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    /// <summary>
                    /// Six optional capital gains buckets sharing the four-amount shape; any bucket
                    /// left null is omitted.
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
                    /// TotalSec23FBB and Sec23FBB use the three-amount shape, and each
                    /// exempt-income detail nests the amounts one level deeper under
                    /// SecBCIncExmptDtl.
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
                    public class SchedulePTITypeOS23FBBJson
                    {
                        public long AmountOfInc { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    /// <summary>
                    /// A section code string paired with an optional set of three amounts; a null
                    /// SecBCIncExmptDtl leaves only SectionCode in the object.
                    /// </summary>
                    public class SchedulePTIIncExmtTypeJson
                    {
                        public string SectionCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }
                    }
                }
            }

            #region <======================= Schedule HP ==============================>
            /// <summary>
            /// Twin of the nested SchedulePTIDtlsJson with the same member names but ITRJSon-level
            /// member types; none of its properties carry null handling, so null sub-objects are
            /// written as null under default settings.
            /// </summary>
            public class SchedulePTIDtlsJSon
            {
                public string InvstmntCvrdUs115UA115UB { get; set; }
                public string BusinessName { get; set; }
                public string BusinessPAN { get; set; }
                /// <summary>
                /// Property types here end in JSon and are resolved at ITRJSon level, not the
                /// nested Json-suffixed classes of SchedulePTIJson.
                /// </summary>
                public IncFromHPJSon IncFromHP { get; set; }
                public CapitalGainsPTIJSon CapitalGainsPTI { get; set; }
                public IncOthSrcJSon IncOthSrc { get; set; }
                public OS_DividendJSon OS_Dividend { get; set; }
                public OS_OthersJSon OS_Others { get; set; }
                public IncClmdPTIJSon IncClmdPTI { get; set; }
            }
            public partial class IncFromHPJSon
            {
                /// <summary>
                /// IncFromHPJSon is declared partial, so members in any other part of the class
                /// join these two in the same JSON object; both are always written.
                /// </summary>
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
            }
            #endregion
        }
    }
}
