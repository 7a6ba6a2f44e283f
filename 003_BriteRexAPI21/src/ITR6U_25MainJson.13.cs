/*
 * Nested data classes that Newtonsoft.Json maps to and from JSON: deduction schedules,
 * partner-firm details, special-rate income, exempt income and pass-through income entries. They
 * hold values and compute no amounts. None of the attributes here set a PropertyName, so under
 * default settings renaming a property changes its JSON key. Reference-typed properties marked
 * NullValueHandling.Ignore are left out of the output when null, and ShouldSerialize methods drop
 * selected fields when blank or zero, while long fields are written even at their default 0.
 * Totals are plain stored values that the caller must keep equal to their parts.
 */
namespace BriteRex.API21
{
    using Newtonsoft.Json;
    using System.Collections.Generic;

    
    public partial class ITR6U_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class Schedule80_ICJSon
            {
                /// <summary>
                /// Groups one optional entry per named state plus a total. The eight state entry
                /// types have identical members but are distinct classes, so an instance of one
                /// cannot be assigned to another state's property, and a change to the shape must
                /// be repeated in all eight.
                /// </summary>
                public class DeductInNorthEastJSon
                {
                    /// <summary>
                    /// NullValueHandling.Ignore on each state entry means a state left null is
                    /// omitted from the written JSON rather than emitted as null; when reading, a
                    /// JSON null leaves the property at its default of null.
                    /// </summary>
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
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sikkim_UndJson Sikkim_Und { get; set; }
                    /// <summary>
                    /// Unlike the state entries, this long is written even when unset, as 0.
                    /// Nothing in these classes sums the state lists into it, so the caller keeps
                    /// it consistent.
                    /// </summary>
                    public long TotDeductInNorthEast { get; set; }

                    /// <summary>
                    /// Shape shared by all eight state entries: a code string and an optional list
                    /// of amount details. The code has no null-handling attribute, so a null code
                    /// follows the serializer's settings and is written as null by default.
                    /// </summary>
                    public class Assam_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// The list is dropped from output only when null; an empty list is not
                        /// null and is written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class Sikkim_UndJson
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

            /// <summary>
            /// Holds two parallel sets of section amounts, each optional and omitted when null. The
            /// two inner classes share the same long fields, except that the Usr variant also
            /// carries a Section80MDtls list. A value copied between them must therefore be mapped
            /// field by field.
            /// </summary>
            public class ScheduleVIAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UsrDeductUndChapVIAJSon UsrDeductUndChapVIA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUndChapVIAJSon DeductUndChapVIA { get; set; }

                /// <summary>
                /// Every amount here is a long, so it holds whole numbers only. Nothing in this
                /// class suppresses a zero, so each field appears in the output even when it is 0.
                /// </summary>
                public class UsrDeductUndChapVIAJSon
                {
                    public long Section80G { get; set; }
                    public long Section80GGA { get; set; }
                    public long Section80GGB { get; set; }
                    public long Section80GGC { get; set; }
                    /// <summary>
                    /// The part and grand totals are stored values, not computed from the fields
                    /// around them. A caller that changes a section amount must also update
                    /// TotPartBchapterVIA, TotPartCchapterVIA and TotalChapVIADeductions.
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
                    /// The detail list is omitted when null. Section80M below is a separate stored
                    /// field and is not derived from the list's amounts.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Section80MDtlsJson> Section80MDtls { get; set; }
                    public long Section80M { get; set; }

                    public long Section80M_OS { get; set; }

                    public long Section80M_BP { get; set; }

                    public long Section80PA { get; set; }
                    public long TotPartCchapterVIA { get; set; }
                    public long TotalChapVIADeductions { get; set; }

                    /// <summary>
                    /// Section80MDate and Section80MType are free strings, so no date format or
                    /// allowed value is checked; whatever text is set is written unchanged.
                    /// </summary>
                    public class Section80MDtlsJson
                    {
                        public string Section80MDate { get; set; }
                        public long Section80MAmnt { get; set; }
                        public string Section80MType { get; set; }
                    }
                }

                /// <summary>
                /// Same fields as the Usr variant without the detail list. It needs no
                /// null-handling attributes because every member is a value type and is always
                /// written.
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
            /// PartnerFirmDetails has no NullValueHandling attribute, unlike most lists here, so
            /// under default settings a null list is written as null rather than left out.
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
                    /// These two flags are plain strings with no ShouldSerialize check, so null or
                    /// empty values are written as they are.
                    /// </summary>
                    public string IsLiableToAudit { get; set; }
                    public string Sec92EFirmFlag { get; set; }
                    /// <summary>
                    /// ProfitSharePercent is a long and holds whole numbers only, unlike
                    /// SplRatePercent further down, which is a double.
                    /// </summary>
                    public long ProfitSharePercent { get; set; }
                    public long ProfitShareAmt { get; set; }
                    public long FirmCapBalOn31Mar { get; set; }
                }
            }

            /// <summary>
            /// The two totals are stored beside the list rather than computed from it, so the
            /// caller keeps them equal to the sums of SplRateInc and SplRateIncTax.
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
                /// SecCode is typed object, so it writes whatever value is assigned, string or
                /// number alike. On reading, Newtonsoft fills it with a primitive for a JSON scalar
                /// or a JToken for an object or array, so code that reads it must check the runtime
                /// type.
                /// </summary>
                public object SecCode { get; set; }
                /// <summary>
                /// A double, so a rate such as 12.5 keeps its fraction, while the income and tax
                /// beside it are whole longs.
                /// </summary>
                public double SplRatePercent { get; set; }
                public long SplRateInc { get; set; }
                public long SplRateIncTax { get; set; }
            }

            /// <summary>
            /// The long fields here are always written, while the three nested groups are left out
            /// when null. Others is a bare amount and OthersInc is a structured group, and nothing
            /// in this class ties one to the other.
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
                public long Others { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJSon IncNotChrgblAsPerDTAA { get; set; }
                public long IncChrgblAsPerDTAA { get; set; }
                public long PassThrIncNotChrgblTax { get; set; }
                /// <summary>
                /// TotalExemptInc is stored, not summed from the fields above.
                /// </summary>
                public long TotalExemptInc { get; set; }

                public class ExcNetAgriIncJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExcNetAgriIncDtlsJSon> ExcNetAgriIncDtls { get; set; }

                    /// <summary>
                    /// MeasurementOfLand is a double and can hold fractions. The two flags are free
                    /// strings whose values are not checked.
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
                    /// Starts as "Dividend" on every new instance and has no ShouldSerialize
                    /// method, so it is written with that text unless changed. When reading JSON
                    /// that lacks the key the default stays, but an explicit JSON null replaces it
                    /// with null.
                    /// </summary>
                    public string NatureofDescDivName { get; set; } = "Dividend";
                    /// <summary>
                    /// Newtonsoft calls each ShouldSerializeX method by naming convention before
                    /// writing property X and skips X when it returns false. These methods affect
                    /// writing only, not reading.
                    /// </summary>
                    public class OthersIncDtlEiJson
                    {
                        public string NatureExempt { get; set; }
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// OthNatOfInc is left out when null or empty, so "" and null give the same
                        /// output: no key at all.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthNatOfInc))
                                return false;
                            return true;
                        }
                        /// <summary>
                        /// OthAmount has no ShouldSerialize method, so a zero amount is still
                        /// written.
                        /// </summary>
                        public long OthAmount { get; set; }
                        public long AcknowledgementNum { get; set; }
                        /// <summary>
                        /// Left out only when exactly 0. For example, 0 writes no key and 12345
                        /// writes the key with that value; a negative number would also be written.
                        /// </summary>
                        public bool ShouldSerializeAcknowledgementNum()
                        {
                            if (AcknowledgementNum != 0)
                                return true;
                            return false;
                        }
                        public string FormFiled { get; set; }
                        /// <summary>
                        /// FormFiled and DateofFormFiled are checked separately, so one can appear
                        /// in the output without the other.
                        /// </summary>
                        public bool ShouldSerializeFormFiled()
                        {
                            if (string.IsNullOrEmpty(FormFiled))
                                return false;
                            return true;
                        }
                        /// <summary>
                        /// A string, so no date format is enforced on serialization.
                        /// </summary>
                        public string DateofFormFiled { get; set; }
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
            /// Wraps the detail list in an object, so the JSON holds a keyed array rather than a
            /// bare array. When the list is null the wrapper serializes as {}.
            /// </summary>
            public class IncNotChrgblAsPerDTAAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<IncNotChrgblAsPerDTAADtlsJSon> IncNotChrgblAsPerDTAADtls { get; set; }
            }

            /// <summary>
            /// Only NatureOfIncome, ArticleOfDTAA and TRCFlag are dropped when null or empty.
            /// CountryName, CountryCodeExcludingIndia and HeadOfIncome have no such method and are
            /// written even when null under default settings.
            /// </summary>
            public class IncNotChrgblAsPerDTAADtlsJSon
            {
                /// <summary>
                /// Always written, 0 included.
                /// </summary>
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
            /// Nested model for pass-through income in which null groups are left out. A second,
            /// flat model follows whose name differs only in the case of its suffix
            /// (SchedulePTIDtlsJSon against SchedulePTIDtlsJson). The two are unrelated types, so
            /// the one chosen at each use decides whether null groups are written.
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

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeJson IncFromHP { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncClmdPTIJson IncClmdPTI { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
                    /// <summary>
                    /// IncOthSrc, OS_Dividend and OS_Others share the three-amount type without the
                    /// loss-share field, so each writes only three amounts.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }

                    /// <summary>
                    /// Four-amount shape reused by the house-property slot and every capital gains
                    /// slot. All four longs are always written.
                    /// </summary>
                    public class SchedulePTITypeJson
                    {
                        public long AmountOfInc { get; set; }
                        public long CurrYrLossShareByInvstFund { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }

                    /// <summary>
                    /// Each of the six slots is optional and omitted when null, so a group with no
                    /// slots set serializes as {}.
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
                    /// TotalSec23FBB and Sec23FBB are separate stored entries, and nothing adds one
                    /// into the other.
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
                    /// Pairs a section code with its amounts. The code string has no null handling,
                    /// so a null code is written as null by default.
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
            /// Flat counterpart of the nested detail class. It uses one distinct class per slot and
            /// no NullValueHandling attributes, so under default settings every unset group is
            /// written as null instead of being left out.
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
            /// Same four members as SchedulePTITypeJson, but a distinct type, so instances of one
            /// cannot be assigned where the other is expected.
            /// </summary>
            public class IncFromHPJSon
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            /// <summary>
            /// Same six slot names as the nested CapitalGainsPTIJson, but each slot has its own
            /// class, although all six share the same four members.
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
            /// The other-source and dividend classes drop CurrYrLossShareByInvstFund and keep the
            /// three amounts of SchedulePTITypeOS23FBBJson, yet are separate types from it.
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
        }
    }
}
