/*
 * Holds the Json.NET data classes for several schedules nested under ITR6U_24MainJson.ITRJSon.
 * These are the Schedule80_IB and Schedule80_IC deduction breakdowns, the Chapter VI-A deduction
 * blocks, partner firm rows, special-rate income, exempt income and SchedulePTI details. The
 * classes contain no logic beyond storage and a few ShouldSerialize methods: callers fill the
 * properties, and Json.NET writes them as JSON objects nested exactly as the classes are nested,
 * or reads them back the same way. Two devices decide which keys appear: NullValueHandling.Ignore
 * drops a property whose value is null, and each ShouldSerializeX method, which Json.NET finds by
 * naming convention, drops an empty string or a zero number. Every long property is a value type,
 * so it is always written, as 0 when never set, and every total is stored exactly as given.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR6U_24MainJson
    {
        public partial class ITRJSon
        {
            #region Schedule 80IB
            public partial class Schedule80_IBJSon
            {
                /// <summary>
                /// With NullValueHandling.Ignore the key is left out of the output when no
                /// DeductFruitVegUs80_IB_11A_UndJSon object is set, instead of being written as
                /// null; when reading, a JSON null for this key is skipped and the property keeps
                /// its current value.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFruitVegUs80_IB_11A_UndJSon DeductFruitVegUs80_IB_11A_Und { get; set; }
                /// <summary>
                /// Same null rule as the property above. The two type names share the 11A suffix
                /// but are distinct classes, so each is written under its own key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFoodGrainUs80_IB_11A_UndJSon DeductFoodGrainUs80_IB_11A_Und { get; set; }
                /// <summary>
                /// Not derived from any nested Sch80DeductAmtDtls rows: nothing in these classes
                /// sums them, so a schedule with rows of 100 and 50 still writes 0 here unless the
                /// caller sets 150.
                /// </summary>
                public long TotSchedule80_IB { get; set; }

                /// <summary>
                /// This and the following nested classes share one shape: a code string plus a list
                /// of amount rows. They share no base type, so a change to the layout has to be
                /// repeated in each class. In JSON they look identical, and only the property that
                /// holds one decides its key.
                /// </summary>
                public class DeductBackStatesUs80_IB_4_UndJSon
                {
                    /// <summary>
                    /// No null rule applies here, so under default serializer settings a null code
                    /// is written as "Sch80LocOrDescCode": null rather than omitted.
                    /// </summary>
                    public string Sch80LocOrDescCode { get; set; }

                    /// <summary>
                    /// Only null triggers Ignore, so a list that exists but has no items is still
                    /// written as an empty array, e.g. "Sch80DeductAmtDtls": [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                /// <summary>
                /// Same shape and same null behaviour as DeductBackStatesUs80_IB_4_UndJSon.
                /// </summary>
                public class DeductBackDisttUs80_IB_5_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public class DeductMultiplexUs80_IB_7A_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public class DeductConvCentUs80_IB_7B_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                /// <summary>
                /// Same shape again; its Sch80DeductAmtDtls list resolves to
                /// Schedule80_IBJSon.Sch80DeductAmtDtlsJson, like every list in this class.
                /// </summary>
                public class DeductCmpnyCarryUs80_IB_8A_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public class DeductMinOilUs80_IB_9_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public class DeductHousUs80_IB_10_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public class DeductColdChainUs80_IB_11_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public class DeductFruitVegUs80_IB_11A_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                /// <summary>
                /// Distinct from DeductFruitVegUs80_IB_11A_UndJSon even though both names end in
                /// 11A_UndJSon, so an object of one cannot be assigned to a property of the other.
                /// </summary>
                public class DeductFoodGrainUs80_IB_11A_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductRurHospUs80_IB_11B_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                /// <summary>
                /// The name lacks the underscore between 80 and IB that the sibling classes use, so
                /// any code that refers to it has to spell it this way.
                /// </summary>
                public class DeductHospAnyAreaUs80IB_11C_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                /// <summary>
                /// One amount row. Schedule80_ICJSon declares its own class with this same name, so
                /// the two are different C# types even though their JSON is identical, and a row
                /// cannot be moved between the two schedules without copying its value.
                /// </summary>
                public class Sch80DeductAmtDtlsJson
                {
                    /// <summary>
                    /// A long holds whole amounts only, so 150000 is written as the number 150000
                    /// with no decimal part.
                    /// </summary>
                    public long DeductAmountSec80 { get; set; }
                }
            }
            #endregion

            #region Schedule80IC
            /// <summary>
            /// Unlike Schedule80_IBJSon, this class is not partial, so all of its members are the
            /// ones declared here.
            /// </summary>
            public class Schedule80_ICJSon
            {
                /// <summary>
                /// Written verbatim as a string; under default settings a null code appears as
                /// null, because no Ignore rule is set on it.
                /// </summary>
                public string Sch80SectionCode { get; set; }

                /// <summary>
                /// Each of the four region objects below is optional: a null one leaves its key out
                /// of the output entirely.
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
                /// Stored as given and never summed from the region objects or their rows.
                /// </summary>
                public long TotSchedule80_IC { get; set; }
                /// <summary>
                /// Same code-plus-rows shape as the Schedule80_IBJSon classes, but its list holds
                /// Schedule80_ICJSon.Sch80DeductAmtDtlsJson rows.
                /// </summary>
                public class DeductInSikkim_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                /// <summary>
                /// Same shape as DeductInSikkim_UndJSon, with its own key in the output.
                /// </summary>
                public class DeductInHimachalP_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                /// <summary>
                /// Same shape again, written under the DeductInUttaranchal_Und key when set.
                /// </summary>
                public class DeductInUttaranchal_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                /// <summary>
                /// C# resolves a type name from the innermost enclosing class outward, so every
                /// Sch80DeductAmtDtls list in Schedule80_ICJSon, including the seven inside
                /// DeductInNorthEastJSon, uses this class and not the one in Schedule80_IBJSon.
                /// </summary>
                public class Sch80DeductAmtDtlsJson
                {
                    public long DeductAmountSec80 { get; set; }
                }

                /// <summary>
                /// Groups seven optional region objects plus one total, one level deeper than the
                /// other Schedule80_ICJSon regions.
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
                    /// Not computed from the seven region objects: with Assam rows of 100 and
                    /// Tripura rows of 50 this stays 0 unless the caller sets 150. TotSchedule80_IC
                    /// is likewise left to the caller.
                    /// </summary>
                    public long TotDeductInNorthEast { get; set; }
                    /// <summary>
                    /// Same code-plus-rows shape as the other region classes; the six classes after
                    /// it repeat it unchanged.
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
            #endregion

            #region ScheduleVIA
            /// <summary>
            /// Carries two parallel deduction blocks with the same amount fields, each omitted when
            /// null.
            /// </summary>
            public class ScheduleVIAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UsrDeductUndChapVIAJSon UsrDeductUndChapVIA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUndChapVIAJSon DeductUndChapVIA { get; set; }
                /// <summary>
                /// Matches DeductUndChapVIAJSon field for field, plus the Section80MDtls list.
                /// Json.NET writes properties in declaration order when no Order is given, so
                /// moving a line here changes key order in the output.
                /// </summary>
                public class UsrDeductUndChapVIAJSon
                {
                    public long Section80G { get; set; }
                    public long Section80GGA { get; set; }
                    public long Section80GGB { get; set; }
                    public long Section80GGC { get; set; }
                    /// <summary>
                    /// A subtotal placed between the 80GG amounts and the 80IA amounts. Like
                    /// TotPartCchapterVIA and TotalChapVIADeductions, it is never computed from the
                    /// amounts around it.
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
                    /// Omitted when null. Section80M below is not summed from these rows, so the
                    /// two can disagree unless the caller keeps them in step.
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
                    /// The date and type are plain strings written as set, with no date format or
                    /// validation applied; the amount holds whole numbers only.
                    /// </summary>
                    public class Section80MDtlsJson
                    {
                        public string Section80MDate { get; set; }
                        public long Section80MAmnt { get; set; }
                        public string Section80MType { get; set; }
                    }
                }
                /// <summary>
                /// Has no details list, so JSON written from this block never contains a
                /// Section80MDtls key.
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
            #endregion

            #region ScheduleIF
            public class ScheduleIFJSon
            {
                /// <summary>
                /// Unlike most lists in this file this one has no Ignore rule, so under default
                /// settings a null list is written as "PartnerFirmDetails": null.
                /// </summary>
                public List<PartnerFirmDetailsJSon> PartnerFirmDetails { get; set; }
                /// <summary>
                /// Both totals are stored as given, not summed from the firm rows.
                /// </summary>
                public long TotalProfitShareAmt { get; set; }
                public long TotalFirmCapBalOn31Mar { get; set; }
                /// <summary>
                /// One firm row; every field is always written, the strings as null when unset
                /// under default settings.
                /// </summary>
                public class PartnerFirmDetailsJSon
                {
                    public string FirmName { get; set; }
                    public string FirmType { get; set; }
                    public string FirmPAN { get; set; }
                    /// <summary>
                    /// Flags are held as strings and written verbatim, so any text set here passes
                    /// through unchanged.
                    /// </summary>
                    public string IsLiableToAudit { get; set; }
                    public string Sec92EFirmFlag { get; set; }
                    /// <summary>
                    /// A long, so only whole percentages can be held, e.g. 50 but not 33.5.
                    /// </summary>
                    public long ProfitSharePercent { get; set; }
                    public long ProfitShareAmt { get; set; }
                    public long FirmCapBalOn31Mar { get; set; }
                }
            }
            #endregion

            #region ScheduleSI
            public class ScheduleSIJSon
            {
                /// <summary>
                /// Omitted when null; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJSon> SplCodeRateTax { get; set; }
                public long TotSplRateInc { get; set; }
                public long TotSplRateIncTax { get; set; }
            }

            /// <summary>
            /// Declared directly under ITRJSon rather than inside ScheduleSIJSon, so code elsewhere
            /// names it ITRJSon.SplCodeRateTaxJSon.
            /// </summary>
            public class SplCodeRateTaxJSon
            {
                /// <summary>
                /// Typed as object, so Json.NET writes whatever runtime value is assigned, a string
                /// as a quoted string and a number as a number. On reading, a primitive value comes
                /// back as a primitive such as long or string, and an object comes back as a
                /// JToken.
                /// </summary>
                public object SecCode { get; set; }
                /// <summary>
                /// A double allows fractional rates such as 12.5. The tax below is not derived from
                /// it: SplRateInc 10000 at 10 leaves SplRateIncTax at 0 unless it is set to 1000.
                /// </summary>
                public double SplRatePercent { get; set; }
                public long SplRateInc { get; set; }
                public long SplRateIncTax { get; set; }
            }
            #endregion

            #region ScheduleEI
            /// <summary>
            /// The long amounts here are separate fields; none is computed from another.
            /// TotalExemptInc, for instance, is stored as given.
            /// </summary>
            public class ScheduleEIJSon
            {
                public long InterestInc { get; set; }
                public long GrossAgriRecpt { get; set; }
                public long ExpIncAgri { get; set; }
                public long UnabAgriLossPrev8 { get; set; }
                public long NetAgriIncRelateToRule7 { get; set; }
                public long NetAgriIncOrOthrIncRule7 { get; set; }

                /// <summary>
                /// Omitted when null, like OthersInc and IncNotChrgblAsPerDTAA below.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJSon ExcNetAgriInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJSon OthersInc { get; set; }
                /// <summary>
                /// Separate from the OthersInc object above: setting one does not change the other.
                /// </summary>
                public long Others { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJSon IncNotChrgblAsPerDTAA { get; set; }

                public long IncChrgblAsPerDTAA { get; set; }
                public long PassThrIncNotChrgblTax { get; set; }
                public long TotalExemptInc { get; set; }
                /// <summary>
                /// A wrapper whose only content is the optional list of land detail rows.
                /// </summary>
                public class ExcNetAgriIncJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExcNetAgriIncDtlsJSon> ExcNetAgriIncDtls { get; set; }

                    public class ExcNetAgriIncDtlsJSon
                    {
                        public string NameOfDistrict { get; set; }
                        /// <summary>
                        /// Held as a long, so it is written as a number without quotes.
                        /// </summary>
                        public long PinCode { get; set; }
                        /// <summary>
                        /// A double, so fractional land measures such as 2.75 are kept as given.
                        /// </summary>
                        public double MeasurementOfLand { get; set; }
                        public string AgriLandOwnedFlag { get; set; }
                        public string AgriLandIrrigatedFlag { get; set; }
                    }
                }
                /// <summary>
                /// Besides the amount and the optional rows, it always carries the
                /// NatureofDescDivName text.
                /// </summary>
                public class OthersIncJSon
                {
                    public long OthDividendAmt { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersIncDtlEiJson> OthersIncDtls { get; set; }
                    /// <summary>
                    /// The initializer runs on construction, so a new object writes "Dividend"
                    /// unless changed, and reading JSON that lacks this key keeps "Dividend". It
                    /// has no Ignore rule, so an explicit JSON null overwrites it and a null is
                    /// written back out under default settings.
                    /// </summary>
                    public string NatureofDescDivName { get; set; } = "Dividend";
                    public class OthersIncDtlEiJson
                    {
                        /// <summary>
                        /// Has no ShouldSerialize method, so it is always written, as null when
                        /// unset under default settings.
                        /// </summary>
                        public string NatureExempt { get; set; }
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Json.NET calls this before writing OthNatOfInc. Null or "" returns false
                        /// and the key is dropped, while a single space is not empty and is still
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(this.OthNatOfInc))
                                return false;
                            else
                                return true;
                        }
                        public long OthAmount { get; set; }
                        public long AcknowledgementNum { get; set; }
                        /// <summary>
                        /// A value of 0 returns false, so the key is dropped and the output cannot
                        /// carry an explicit zero for it; a value of 123 is written.
                        /// </summary>
                        public bool ShouldSerializeAcknowledgementNum()
                        {
                            if (this.AcknowledgementNum != 0)
                                return true;
                            else
                                return false;
                        }
                        public string FormFiled { get; set; }
                        /// <summary>
                        /// Same empty-string rule: FormFiled null or "" leaves its key out of the
                        /// output.
                        /// </summary>
                        public bool ShouldSerializeFormFiled()
                        {
                            if (string.IsNullOrEmpty(FormFiled))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// A plain string written as set, with no date parsing or formatting.
                        /// </summary>
                        public string DateofFormFiled { get; set; }
                        /// <summary>
                        /// Same rule as FormFiled: null or "" drops the key.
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

            /// <summary>
            /// Declared directly under ITRJSon rather than inside ScheduleEIJSon, which refers to
            /// it for its IncNotChrgblAsPerDTAA property. Its only content is the optional list of
            /// rows.
            /// </summary>
            public class IncNotChrgblAsPerDTAAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<IncNotChrgblAsPerDTAADtlsJSon> IncNotChrgblAsPerDTAADtls { get; set; }
            }
            /// <summary>
            /// Three of its string fields are written only when non-empty, through the
            /// ShouldSerialize methods; AmountOfIncome, a long, is always written.
            /// </summary>
            public class IncNotChrgblAsPerDTAADtlsJSon
            {
                public long AmountOfIncome { get; set; }
                public string NatureOfIncome { get; set; }
                /// <summary>
                /// Null or "" returns false, so NatureOfIncome is left out of the output.
                /// </summary>
                public bool ShouldSerializeNatureOfIncome()
                {
                    if (string.IsNullOrEmpty(this.NatureOfIncome))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// CountryName, CountryCodeExcludingIndia and HeadOfIncome have no ShouldSerialize
                /// method, so they are always written, as null when unset under default settings.
                /// </summary>
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
                public string ArticleOfDTAA { get; set; }
                /// <summary>
                /// Same rule: ArticleOfDTAA null or "" drops its key.
                /// </summary>
                public bool ShouldSerializeArticleOfDTAA()
                {
                    if (string.IsNullOrEmpty(this.ArticleOfDTAA))
                        return false;
                    else
                        return true;
                }
                public string HeadOfIncome { get; set; }
                public string TRCFlag { get; set; }
                /// <summary>
                /// Same rule: an empty TRCFlag drops its key rather than being written as "".
                /// </summary>
                public bool ShouldSerializeTRCFlag()
                {
                    if (string.IsNullOrEmpty(this.TRCFlag))
                        return false;
                    else
                        return true;
                }
            }

            #endregion

            #region SchedulePTI
            public partial class SchedulePTIJson
            {
                /// <summary>
                /// Omitted when null; each row in it is written in full, apart from any of its four
                /// income objects that are null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
                public partial class SchedulePTIDtlsJson
                {
                    /// <summary>
                    /// The three strings are written verbatim and, without an Ignore rule, appear
                    /// as null when unset under default settings.
                    /// </summary>
                    public string InvstmntCvrdUs115UA115UB { get; set; }
                    public string BusinessName { get; set; }
                    public string BusinessPAN { get; set; }
                    /// <summary>
                    /// Each of the four income objects is typed by its own class,
                    /// SchedulePTITypeJson here, and is dropped from the output when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeJson IncFromHP { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncClmdPTIJson IncClmdPTI { get; set; }
                    /// <summary>
                    /// Typed as SchedulePTITypeOS23FBBJson, not SchedulePTITypeJson, so it cannot
                    /// take the same object as IncFromHP.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
                }
            }
            #endregion
        }
    }
}
