/*
 * Declares nested partial data classes that Newtonsoft.Json maps to and from the JSON of several
 * schedules inside ITR6UMainJson.ITRJSon: Schedule80_IB, Schedule80_IC, ScheduleVIA, ScheduleSI,
 * ScheduleEI and SchedulePTI, plus their row types. No member here computes anything. Callers fill
 * the properties and the serializer walks the object graph, so each class's shape is the JSON
 * shape, with property names used as keys. Every child object and list carries
 * NullValueHandling.Ignore, so an unset child is left out of the output, while long and double
 * members are written even when zero under default settings. Four ShouldSerialize methods drop
 * single members conditionally, and because every class is partial, other files may add members to
 * these same types.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;
using System;
using System.Collections.Generic;
using System.Xml.Serialization;
namespace BriteRex.API21
{
    public partial class ITR6UMainJson
    {
        public partial class ITRJSon
        {
            public partial class Schedule80_IBJSon
            {
                /// <summary>
                /// Each deduction block is optional. A null block is dropped when writing, and when
                /// reading, a missing key or a JSON null leaves the property null, so readers must
                /// check it before use.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductHousUs80_IB_10_UndJSon DeductHousUs80_IB_10_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFruitVegUs80_IB_11A_UndJSon DeductFruitVegUs80_IB_11A_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFoodGrainUs80_IB_11A_UndJSon DeductFoodGrainUs80_IB_11A_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductRurHospUs80_IB_11B_UndJSon DeductRurHospUs80_IB_11B_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductHospAnyAreaUs80IB_11C_UndJSon DeductHospAnyAreaUs80IB_11C_Und { get; set; }
                /// <summary>
                /// The total is stored as set, and no member shown here derives it from the blocks
                /// above. As a non-nullable long it is written even when 0, and it reads as 0 when
                /// the key is absent.
                /// </summary>
                public long TotSchedule80_IB{ get; set; }

                public partial class DeductJKLocUs80_IB_4_UndJSon
                {
                    /// <summary>
                    /// The block classes in this schedule share the same two-member shape. The code
                    /// string has no null-handling attribute, so under default settings a null code
                    /// is written as null, while the list of amount rows is omitted when null.
                    /// </summary>
                    public string Sch80LocOrDescCode{ get; set; }
                    /// <summary>
                    /// Sch80DeductAmtDtlsJson here resolves to the row type nested in
                    /// Schedule80_IBJSon. That type is distinct from the same-named one in
                    /// Schedule80_ICJSon, so rows cannot be assigned across the two schedules
                    /// without copying.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public partial class DeductBackStatesUs80_IB_4_UndJSon
                {
                    /// <summary>
                    /// This block has the same shape as the others, but it is its own type, so an
                    /// instance of one block class cannot be assigned to a property typed as
                    /// another.
                    /// </summary>
                    public string Sch80LocOrDescCode{ get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public partial class DeductBackDisttUs80_IB_5_UndJSon
                {
                    /// <summary>
                    /// This block has the same code-plus-rows shape, and its rows bind to the
                    /// Schedule80_IB row type.
                    /// </summary>
                    public string Sch80LocOrDescCode{ get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public partial class DeductMultiplexUs80_IB_7A_UndJSon
                {
                    /// <summary>
                    /// This block has the same code-plus-rows shape as the other Schedule80_IB
                    /// blocks.
                    /// </summary>
                    public string Sch80LocOrDescCode{ get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public partial class DeductConvCentUs80_IB_7B_UndJSon
                {
                    /// <summary>
                    /// This block has the same code-plus-rows shape as the other Schedule80_IB
                    /// blocks.
                    /// </summary>
                    public string Sch80LocOrDescCode{ get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public partial class DeductCmpnyCarryUs80_IB_8A_UndJSon
                {
                    /// <summary>
                    /// This block has the same code-plus-rows shape as the other Schedule80_IB
                    /// blocks.
                    /// </summary>
                    public string Sch80LocOrDescCode{ get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public partial class DeductMinOilUs80_IB_9_UndJSon
                {
                    /// <summary>
                    /// This block has the same code-plus-rows shape as the other Schedule80_IB
                    /// blocks.
                    /// </summary>
                    public string Sch80LocOrDescCode{ get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public partial class DeductHousUs80_IB_10_UndJSon
                {
                    /// <summary>
                    /// This is the type behind the DeductHousUs80_IB_10_Und property declared
                    /// above.
                    /// </summary>
                    public string Sch80LocOrDescCode{ get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public partial class DeductColdChainUs80_IB_11_UndJSon
                {
                    /// <summary>
                    /// This block has the same code-plus-rows shape as the other Schedule80_IB
                    /// blocks.
                    /// </summary>
                    public string Sch80LocOrDescCode{ get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public partial class DeductFruitVegUs80_IB_11A_UndJSon
                {
                    /// <summary>
                    /// This is the type behind DeductFruitVegUs80_IB_11A_Und. It is a separate type
                    /// from the food-grain block even though both names carry 11A.
                    /// </summary>
                    public string Sch80LocOrDescCode{ get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public partial class DeductFoodGrainUs80_IB_11A_UndJSon
                {
                    /// <summary>
                    /// This is the type behind DeductFoodGrainUs80_IB_11A_Und.
                    /// </summary>
                    public string Sch80LocOrDescCode{ get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public partial class DeductRurHospUs80_IB_11B_UndJSon
                {
                    /// <summary>
                    /// This is the type behind DeductRurHospUs80_IB_11B_Und.
                    /// </summary>
                    public string Sch80LocOrDescCode{ get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public partial class DeductHospAnyAreaUs80IB_11C_UndJSon
                {
                    /// <summary>
                    /// This is the type behind DeductHospAnyAreaUs80IB_11C_Und. Unlike the other
                    /// block names, this one has no underscore between 80 and IB, and the exact
                    /// spelling must be kept when referring to it.
                    /// </summary>
                    public string Sch80LocOrDescCode{ get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public partial class Sch80DeductAmtDtlsJson
                {
                    /// <summary>
                    /// Each row holds one signed long amount, and rows in one list are not summed
                    /// by this type. An empty list is written as [], whereas a null list is omitted
                    /// entirely.
                    /// </summary>
                    public long DeductAmountSec80 { get; set; }
                }
            }

            public partial class Schedule80_ICJSon
            {
                /// <summary>
                /// The section code is a plain string with no null-handling attribute, so it is
                /// written even when null under default settings.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInSikkim_UndJSon DeductInSikkim_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInHimachalP_UndJSon DeductInHimachalP_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInUttaranchal_UndJSon DeductInUttaranchal_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInNorthEastJSon DeductInNorthEast { get; set; }
                /// <summary>
                /// The total is stored as set, it is not derived here from the state blocks, and it
                /// is written even when 0.
                /// </summary>
                public long TotSchedule80_IC{ get; set; }

                public partial class DeductInSikkim_UndJSon
                {
                    /// <summary>
                    /// The Sikkim, Himachal and Uttaranchal blocks share the code-plus-rows shape
                    /// used in Schedule80_IB, but their rows bind to the Schedule80_IC row type
                    /// below.
                    /// </summary>
                    public string Sch80LocOrDescCode{ get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public partial class DeductInHimachalP_UndJSon
                {
                    public string Sch80LocOrDescCode{ get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public partial class DeductInUttaranchal_UndJSon
                {
                    public string Sch80LocOrDescCode{ get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public partial class Sch80DeductAmtDtlsJson
                {
                    /// <summary>
                    /// This row type is declared separately from Schedule80_IBJSon's type of the
                    /// same name. Every block nested in Schedule80_ICJSon, the north-east ones
                    /// included, binds to this type through enclosing-scope name lookup.
                    /// </summary>
                    public long DeductAmountSec80 { get; set; }
                }

                public partial class DeductInNorthEastJSon
                {
                    /// <summary>
                    /// The north-east group adds one more level of nesting. Each of the seven
                    /// per-state blocks is optional and dropped when null, so a reader must
                    /// null-check both DeductInNorthEast and the state block before reaching any
                    /// rows.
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
                    /// <summary>
                    /// This group total is stored as set, it is not computed from the seven state
                    /// blocks here, and it is written even when 0.
                    /// </summary>
                    public long TotDeductInNorthEast{ get; set; }

                    public partial class Assam_UndJson
                    {
                        /// <summary>
                        /// Each per-state class has the same code-plus-rows shape, and each is a
                        /// distinct type.
                        /// </summary>
                        public string Sch80LocOrDescCode{ get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public partial class ArunachalPradesh_UndJson
                    {
                        /// <summary>
                        /// This per-state block has the same code-plus-rows shape as Assam_UndJson.
                        /// </summary>
                        public string Sch80LocOrDescCode{ get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public partial class Manipur_UndJson
                    {
                        /// <summary>
                        /// This per-state block has the same code-plus-rows shape as Assam_UndJson.
                        /// </summary>
                        public string Sch80LocOrDescCode{ get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public partial class Mizoram_UndJson
                    {
                        /// <summary>
                        /// This per-state block has the same code-plus-rows shape as Assam_UndJson.
                        /// </summary>
                        public string Sch80LocOrDescCode{ get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public partial class Meghalaya_UndJson
                    {
                        /// <summary>
                        /// This per-state block has the same code-plus-rows shape as Assam_UndJson.
                        /// </summary>
                        public string Sch80LocOrDescCode{ get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public partial class Nagaland_UndJson
                    {
                        /// <summary>
                        /// This per-state block has the same code-plus-rows shape as Assam_UndJson.
                        /// </summary>
                        public string Sch80LocOrDescCode{ get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public partial class Tripura_UndJson
                    {
                        /// <summary>
                        /// This per-state block has the same code-plus-rows shape as Assam_UndJson.
                        /// </summary>
                        public string Sch80LocOrDescCode{ get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                }
            }

            public partial class ScheduleVIAJSon
            {
                /// <summary>
                /// The two Chapter VIA blocks carry the same set of long fields. Only the Usr
                /// variant also has the Section80MDtls row list, so copying values from it into
                /// DeductUndChapVIA leaves those rows behind.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UsrDeductUndChapVIAJSon UsrDeductUndChapVIA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUndChapVIAJSon DeductUndChapVIA { get; set; }

                public partial class UsrDeductUndChapVIAJSon
                {
                    public long Section80G { get; set; }
                    public long Section80GGA { get; set; }
                    public long Section80GGB { get; set; }
                    public long Section80GGC { get; set; }
                    /// <summary>
                    /// The part totals and the grand total are ordinary stored longs, and nothing
                    /// here recomputes them from the section values around them.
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
                    /// The Section80M detail rows are optional, and a null list is omitted when
                    /// writing.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Section80MDtlsJson> Section80MDtls { get; set; }
                    /// <summary>
                    /// Section80M and its _OS and _BP variants are independent longs, and no member
                    /// here ties them to each other or to the detail rows.
                    /// </summary>
                    public long Section80M { get; set; }
                    public long Section80M_OS { get; set; }
                    public long Section80M_BP { get; set; }
                    public long Section80PA { get; set; }
                    public long TotPartCchapterVIA { get; set; }
                    public long TotalChapVIADeductions { get; set; }

                    public partial class Section80MDtlsJson
                    {
                        /// <summary>
                        /// The date is held as text and this class does not parse it. The amount is
                        /// a long, and the type is a free string with no validation here.
                        /// </summary>
                        public string Section80MDate { get; set; }
                        public long Section80MAmnt { get; set; }
                        public string Section80MType { get; set; }
                    }
                }

                public partial class DeductUndChapVIAJSon
                {
                    /// <summary>
                    /// This block has the same fields as UsrDeductUndChapVIAJSon minus the
                    /// Section80M detail list, and each value is written even when 0.
                    /// </summary>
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

            public partial class ScheduleSIJSon
            {
                /// <summary>
                /// The special-rate rows are optional, and a null list is omitted.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJSon> SplCodeRateTax { get; set; }
                /// <summary>
                /// Both totals are stored values that are not summed from the rows here, and they
                /// are written even when 0.
                /// </summary>
                public long TotSplRateInc{ get; set; }
                public long TotSplRateIncTax{ get; set; }
            }

            public partial class SplCodeRateTaxJSon
            {
                /// <summary>
                /// Because SecCode is typed object, reading keeps whatever the JSON holds: a string
                /// stays a string, a whole number becomes a long, and an object becomes a JObject.
                /// When writing, the runtime type decides the output, so consumers must type-check
                /// before use.
                /// </summary>
                public Object SecCode { get; set; }
                /// <summary>
                /// The rate is a double, so fractional percentages such as 7.5 round-trip as
                /// written.
                /// </summary>
                public double SplRatePercent { get; set; }
                public long SplRateInc { get; set; }
                public long SplRateIncTax { get; set; }
                public long SplTaxIncome { get; set; }
                /// <summary>
                /// Newtonsoft finds this method by its ShouldSerialize-plus-property-name pattern
                /// and calls it before writing SplTaxIncome. For example, a value of 0 omits the
                /// key while 1500 writes it. On reading, a missing key also gives 0, so the round
                /// trip stays consistent.
                /// </summary>
                public bool ShouldSerializeSplTaxIncome()
                {
                    if (SplTaxIncome != 0)
                        return true;
                    else
                        return false;
                }

            }

            public partial class ScheduleEIJSon
            {
                /// <summary>
                /// Every long in ScheduleEI is written even when 0, and each reads as 0 when
                /// absent.
                /// </summary>
                public long InterestInc { get; set; }
                public long GrossAgriRecpt { get; set; }
                public long ExpIncAgri { get; set; }
                public long UnabAgriLossPrev8 { get; set; }
                public long NetAgriIncRelateToRule7 { get; set; }
                public long NetAgriIncOrOthrIncRule7 { get; set; }
                /// <summary>
                /// The agricultural details sit behind two null levels, the wrapper and its inner
                /// list, and either one can be null after reading.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJSon ExcNetAgriInc { get; set; }
                /// <summary>
                /// OthersInc is an optional child that is dropped when null. The separate long
                /// Others is always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJSon OthersInc { get; set; }
                public long Others { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJSon IncNotChrgblAsPerDTAA { get; set; }
                /// <summary>
                /// This amount and the two that follow are stored as set, and TotalExemptInc is not
                /// derived from the other fields here.
                /// </summary>
                public long IncChrgblAsPerDTAA { get; set; }
                public long PassThrIncNotChrgblTax { get; set; }
                public long TotalExemptInc { get; set; }
            }

            public partial class ExcNetAgriIncJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExcNetAgriIncDtlsJSon> ExcNetAgriIncDtls { get; set; }
            }

            public partial class ExcNetAgriIncDtlsJSon
            {
                /// <summary>
                /// Each row describes one piece of land, and none of its fields are validated here.
                /// </summary>
                public string NameOfDistrict { get; set; }
                /// <summary>
                /// Because PinCode is a long, any leading zero cannot be kept: a code written as
                /// 012345 is held as 12345.
                /// </summary>
                public long PinCode { get; set; }
                /// <summary>
                /// The land measurement is a double, so fractional areas are allowed.
                /// </summary>
                public double MeasurementOfLand { get; set; }
                /// <summary>
                /// Both flags are free strings, and this class does not restrict their values.
                /// </summary>
                public string AgriLandOwnedFlag { get; set; }
                public string AgriLandIrrigatedFlag { get; set; }
            }

            public partial class IncNotChrgblAsPerDTAAJSon
            {
                /// <summary>
                /// The treaty-exempt rows are optional, and a null list is omitted.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<IncNotChrgblAsPerDTAADtlsJSon> IncNotChrgblAsPerDTAADtls { get; set; }
            }

            public partial class IncNotChrgblAsPerDTAADtlsJSon
            {
                /// <summary>
                /// The amount is always written, while several string fields below are written only
                /// when non-empty.
                /// </summary>
                public long AmountOfIncome { get; set; }
                public string NatureOfIncome { get; set; }
                /// <summary>
                /// NatureOfIncome is written only when it is neither null nor an empty string.
                /// IsNullOrEmpty does not trim, so a value made only of spaces is still written.
                /// </summary>
                public bool ShouldSerializeNatureOfIncome()
                {
                    return !String.IsNullOrEmpty(NatureOfIncome);
                }

                /// <summary>
                /// CountryName and CountryCode have no such check, so under default settings a null
                /// value is written as null.
                /// </summary>
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string ArticleOfDTAA { get; set; }
                /// <summary>
                /// The same non-empty rule applies to ArticleOfDTAA, so null and "" both omit the
                /// key.
                /// </summary>
                public bool ShouldSerializeArticleOfDTAA()
                {
                    return !String.IsNullOrEmpty(ArticleOfDTAA);
                }

                /// <summary>
                /// HeadOfIncome has no condition, so it is written even when null or empty.
                /// </summary>
                public string HeadOfIncome { get; set; }
                public string TRCFlag { get; set; }
                /// <summary>
                /// TRCFlag follows the same non-empty rule as NatureOfIncome and ArticleOfDTAA.
                /// </summary>
                public bool ShouldSerializeTRCFlag()
                {
                    return !String.IsNullOrEmpty(TRCFlag);
                }

            }

            public partial class SchedulePTIJson
            {
                /// <summary>
                /// The pass-through rows are optional, and a null list is omitted.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }

                public partial class SchedulePTIDtlsJson
                {
                    /// <summary>
                    /// These three identifying strings have no null handling, so they are written
                    /// even when null under default settings.
                    /// </summary>
                    public string InvstmntCvrdUs115UA115UB { get; set; }
                    public string BusinessName { get; set; }
                    public string BusinessPAN { get; set; }
                    /// <summary>
                    /// Each income section in a row is optional and dropped when null. IncFromHP
                    /// uses the four-amount type declared below.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeJson IncFromHP { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncClmdPTIJson IncClmdPTI { get; set; }
                    /// <summary>
                    /// IncOthSrc, OS_Dividend and OS_Others share one type and are told apart only
                    /// by their JSON key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }

                    public partial class SchedulePTITypeJson
                    {
                        /// <summary>
                        /// All four amounts are signed longs, so losses can be held as negative
                        /// values. NetIncomeLoss is stored as set and is not derived here from the
                        /// other amounts.
                        /// </summary>
                        public long AmountOfInc { get; set; }
                        public long CurrYrLossShareByInvstFund { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
                }
            }
        }
    }
}
