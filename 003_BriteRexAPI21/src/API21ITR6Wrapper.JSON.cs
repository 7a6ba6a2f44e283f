/*
 * Defines plain data classes that Json.NET maps to and from one return's JSON: an address block,
 * three schedules made of code-plus-amount-list blocks, two parallel sets of chapter VIA amounts,
 * partner firm rows, special-rate income rows and exempt-income figures. Data flows from the outer
 * ITR6_22MainJson.ITRJSon nesting down through each schedule's properties into its nested block
 * classes, and each block ends in lists of single-amount objects. No state is shared and no call
 * order is needed. Output is shaped only by the explicit key names, by NullValueHandling.Ignore on
 * many properties, and by one ShouldSerialize method that Json.NET calls while writing
 * special-rate rows.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6_22MainJson
    {
        public partial class ITRJSon
        {
            public partial class Donationdtlsscirsrchruraldev1JSon
            {

            }

            public partial class Addressdetail5JSon
            {
                /// <summary>
                /// Each property here carries an explicit JsonProperty name equal to its C# name,
                /// so renaming the C# property leaves the JSON key unchanged; no per-property null
                /// handling is set, so a null string follows the serializer's settings.
                /// </summary>
                [JsonProperty("AddrDetail")]
                public string AddrDetail { get; set; }

                [JsonProperty("CityOrTownOrDistrict")]
                public string CityOrTownOrDistrict { get; set; }

                [JsonProperty("StateCode")]
                public string StateCode { get; set; }

                /// <summary>
                /// PinCode is a long, so it is read and written as a JSON number, and an unset
                /// value is written as 0 because a long cannot be null and nothing on this property
                /// suppresses it.
                /// </summary>
                [JsonProperty("PinCode")]
                public long PinCode { get; set; }

            }

            public partial class Schedule80_IAJSon
            {
                /// <summary>
                /// With NullValueHandling.Ignore, a null sub-object is left out of the output
                /// instead of appearing as null, and a JSON null on input is skipped, leaving the
                /// property null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_iJSon DeductUs80_IA_4_i { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_ivJSon DeductUs80_IA_4_iv { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_vJSon DeductUs80_IA_4_v { get; set; }

                /// <summary>
                /// TotSchedule80_IA has no JsonProperty, so Json.NET uses the C# property name as
                /// its key; unlike its attributed neighbours, renaming this property changes the
                /// JSON key. Nothing in this class sums the block amounts into it.
                /// </summary>
                public long TotSchedule80_IA { get; set; }
                /// <summary>
                /// The section code is passed through as given; no member of this class checks its
                /// value, so null, empty or any other string serializes unchanged.
                /// </summary>
                [JsonProperty("Sch80SectionCode")]
                public string  Sch80SectionCode { get; set; }

                public partial class DeductUs80_IA_4_iJSon
                {
                    /// <summary>
                    /// Each DeductUs80_IA_* class has the same shape, a location or description
                    /// code plus a list of amounts, but they are distinct types, so an instance of
                    /// one cannot be assigned to a property typed as another even though the JSON
                    /// looks identical.
                    /// </summary>
                    [JsonProperty("Sch80LocOrDescCode")]
                    public string Sch80LocOrDescCode { get; set; }

                    /// <summary>
                    /// The amount list is omitted when null but still written when empty: a new
                    /// empty list yields "Sch80DeductAmtDtls": [], while null yields no key at all.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }

                public partial class DeductUs80_IA_4_iiJSon
                {
                    [JsonProperty("Sch80LocOrDescCode")]
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }

                public partial class DeductUs80_IA_4_iiiJSon
                {

                    [JsonProperty("Sch80LocOrDescCode")]
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }

                public partial class DeductUs80_IA_4_ivJSon
                {
                    [JsonProperty("Sch80LocOrDescCode")]
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }

                public partial class DeductUs80_IA_4_vJSon
                {
                    [JsonProperty("Sch80LocOrDescCode")]
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }

                public partial class Sch80DeductAmtDtlsJSon
                {
                    /// <summary>
                    /// This amount type is nested in Schedule80_IAJSon, so it is a separate type
                    /// from the Sch80DeductAmtDtlsJson classes in Schedule80_IBJSon and
                    /// Schedule80_ICJSon and from the top-level Sch80deductamtdtls, even though all
                    /// four serialize to the same {"DeductAmountSec80": n} object.
                    /// </summary>
                    [JsonProperty("DeductAmountSec80")]
                    public long DeductAmountSec80 { get; set; }
                }
            }

            public partial class Sch80deductamtdtls
            {
                /// <summary>
                /// Sch80deductamtdtls sits directly under ITRJSon with the same single-amount shape
                /// as the nested amount classes, but lists typed with one of those nested classes
                /// cannot hold its instances.
                /// </summary>
                [JsonProperty("DeductAmountSec80")]
                public long DeductAmountSec80 { get; set; }
            }

            public partial class Schedule80_IBJSon
            {
                [JsonProperty("Sch80SectionCode")]
                public string Sch80SectionCode { get; set; }


                /// <summary>
                /// Each of these sub-objects is dropped from output when null, so a block is left
                /// out simply by not assigning it. Assigning an instance with nothing set still
                /// writes the object: under default settings its null code is written as null and
                /// its null list key is dropped.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductJKLocUs80_IB_4_UndJSon DeductJKLocUs80_IB_4_Und { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductMinOilUs80_IB_9_UndJSon DeductMinOilUs80_IB_9_Und { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductHousUs80_IB_10_UndJSon DeductHousUs80_IB_10_Und { get; set; }

                /// <summary>
                /// The fruit-and-vegetable and food-grain blocks share the 11A part of their names
                /// but are separate keys with separate types, so each can be present or absent on
                /// its own.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFruitVegUs80_IB_11A_UndJSon DeductFruitVegUs80_IB_11A_Und { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFoodGrainUs80_IB_11A_UndJSon DeductFoodGrainUs80_IB_11A_Und { get; set; }

                /// <summary>
                /// TotSchedule80_IB has no JsonProperty, so its key is the C# name. It is not
                /// derived from the block amounts, so any agreement with them is left to whoever
                /// fills the object.
                /// </summary>
                public long TotSchedule80_IB { get; set; }

                public partial class DeductJKLocUs80_IB_4_UndJSon
                {
                    /// <summary>
                    /// Every block in this schedule types its list with Sch80DeductAmtDtlsJson,
                    /// which name lookup resolves to the class nested at the bottom of
                    /// Schedule80_IBJSon, not to the differently cased Schedule80_IA amount type.
                    /// </summary>
                    [JsonProperty("Sch80LocOrDescCode")]
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public partial class DeductBackStatesUs80_IB_4_UndJSon
                {
                    [JsonProperty("Sch80LocOrDescCode")]
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }



                public partial class DeductBackDisttUs80_IB_5_UndJSon
                {
                    [JsonProperty("Sch80LocOrDescCode")]
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public partial class DeductMultiplexUs80_IB_7A_UndJSon
                {
                    [JsonProperty("Sch80LocOrDescCode")]
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public partial class DeductConvCentUs80_IB_7B_UndJSon
                {
                    [JsonProperty("Sch80LocOrDescCode")]
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }


                public partial class DeductCmpnyCarryUs80_IB_8A_UndJSon
                {
                    [JsonProperty("Sch80LocOrDescCode")]
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }


                public partial class DeductMinOilUs80_IB_9_UndJSon
                {
                    [JsonProperty("Sch80LocOrDescCode")]
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }


                public partial class DeductHousUs80_IB_10_UndJSon
                {
                    [JsonProperty("Sch80LocOrDescCode")]
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }


                public partial class DeductColdChainUs80_IB_11_UndJSon
                {
                    [JsonProperty("Sch80LocOrDescCode")]
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }


                public partial class DeductFruitVegUs80_IB_11A_UndJSon
                {
                    [JsonProperty("Sch80LocOrDescCode")]
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }


                public partial class DeductFoodGrainUs80_IB_11A_UndJSon
                {
                    [JsonProperty("Sch80LocOrDescCode")]
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }


                public partial class DeductRurHospUs80_IB_11B_UndJSon
                {
                    [JsonProperty("Sch80LocOrDescCode")]
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }


                public partial class DeductHospAnyAreaUs80IB_11C_UndJSon
                {
                    [JsonProperty("Sch80LocOrDescCode")]
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public partial class Sch80DeductAmtDtlsJson
                {
                    /// <summary>
                    /// Because this class is nested in Schedule80_IBJSon, every
                    /// Sch80DeductAmtDtlsJson reference inside that schedule binds here. The
                    /// identically named class in Schedule80_ICJSon is a separate type, so amount
                    /// lists cannot be moved between the two schedules without copying each
                    /// element.
                    /// </summary>
                    [JsonProperty("DeductAmountSec80")]
                    public long DeductAmountSec80 { get; set; }
                }
            }

            public partial class Schedule80_ICJSon
            {
                /// <summary>
                /// This schedule holds three single-state blocks plus a DeductInNorthEast group
                /// that nests seven further state blocks, all using the same code-plus-amounts
                /// shape.
                /// </summary>
                [JsonProperty("Sch80SectionCode")]
                public string Sch80SectionCode { get; set; }


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInSikkim_UndJSon DeductInSikkim_Und { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInHimachalP_UndJSon DeductInHimachalP_Und { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInUttaranchal_UndJSon DeductInUttaranchal_Und { get; set; }

                /// <summary>
                /// DeductInNorthEast is the only property in this class with an explicit key, so
                /// renaming it in C# keeps the JSON key. The three state properties above take
                /// their keys from their C# names.
                /// </summary>
                [JsonProperty("DeductInNorthEast", NullValueHandling = NullValueHandling.Ignore)]
                public DeductInNorthEastJSon DeductInNorthEast { get; set; }

                /// <summary>
                /// TotSchedule80_IC lacks a JsonProperty, so its key follows the C# name. Nothing
                /// here adds the state blocks or TotDeductInNorthEast into it.
                /// </summary>
                public long TotSchedule80_IC { get; set; }

                public partial class DeductInSikkim_UndJSon
                {
                    [JsonProperty("Sch80LocOrDescCode")]
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public partial class DeductInHimachalP_UndJSon
                {
                    [JsonProperty("Sch80LocOrDescCode")]
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }


                public partial class DeductInUttaranchal_UndJSon
                {
                    [JsonProperty("Sch80LocOrDescCode")]
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public partial class Sch80DeductAmtDtlsJson
                {
                    /// <summary>
                    /// Nested in Schedule80_ICJSon, this amount type is what every list in the
                    /// state blocks binds to, including the lists in DeductInNorthEastJSon's nested
                    /// classes. Name lookup from those classes reaches this enclosing scope before
                    /// any other class with the same name.
                    /// </summary>
                    [JsonProperty("DeductAmountSec80")]
                    public long DeductAmountSec80 { get; set; }
                }

                public partial class DeductInNorthEastJSon
                {
                    /// <summary>
                    /// Each state block in this group is omitted when null. A group with only
                    /// Assam_Und assigned serializes, under default settings, as an object holding
                    /// just the Assam_Und key and TotDeductInNorthEast.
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
                    /// TotDeductInNorthEast is a plain long without Ignore, so it is written even
                    /// when 0. For example, Assam amounts of 100 and 50 with no other states still
                    /// serialize this total as 0 unless 150 is assigned.
                    /// </summary>
                    [JsonProperty("TotDeductInNorthEast")]
                    public long TotDeductInNorthEast { get; set; }

                    public partial class Assam_UndJson
                    {
                        /// <summary>
                        /// The seven state classes below repeat the same two members and differ
                        /// only in type name. Code that fills them handles each class separately,
                        /// and their lists use the Schedule80_ICJSon amount type.
                        /// </summary>
                        [JsonProperty("Sch80LocOrDescCode")]
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public partial class ArunachalPradesh_UndJson
                    {
                        [JsonProperty("Sch80LocOrDescCode")]
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public partial class Manipur_UndJson
                    {
                        [JsonProperty("Sch80LocOrDescCode")]
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public partial class Mizoram_UndJson
                    {
                        [JsonProperty("Sch80LocOrDescCode")]
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public partial class Meghalaya_UndJson
                    {
                        [JsonProperty("Sch80LocOrDescCode")]
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public partial class Nagaland_UndJson
                    {
                        [JsonProperty("Sch80LocOrDescCode")]
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public partial class Tripura_UndJson
                    {
                        [JsonProperty("Sch80LocOrDescCode")]
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                }
            }

            public partial class ScheduleVIAJSon
            {
                /// <summary>
                /// Two parallel deduction sets sit side by side, each with an explicit key equal to
                /// its C# name and each left out of the output when null.
                /// </summary>
                [JsonProperty("UsrDeductUndChapVIA", NullValueHandling = NullValueHandling.Ignore)]
                public UsrDeductUndChapVIAJSon UsrDeductUndChapVIA { get; set; }

                [JsonProperty("DeductUndChapVIA", NullValueHandling = NullValueHandling.Ignore)]
                public DeductUndChapVIAJSon DeductUndChapVIA { get; set; }


                public partial class UsrDeductUndChapVIAJSon
                {
                    /// <summary>
                    /// The scalar amounts here match DeductUndChapVIAJSon key for key; this variant
                    /// alone also carries the Section80MDtls list. Every amount is a whole-number
                    /// long, written as 0 when unset.
                    /// </summary>
                    [JsonProperty("Section80G")]
                    public long Section80G { get; set; }

                    [JsonProperty("Section80GGA")]
                    public long Section80GGA { get; set; }

                    [JsonProperty("Section80GGB")]
                    public long Section80GGB { get; set; }

                    [JsonProperty("Section80GGC")]
                    public long Section80GGC { get; set; }

                    /// <summary>
                    /// TotPartBchapterVIA is not derived from the four amounts above it. Section80G
                    /// of 1000 and Section80GGC of 500 still serialize this total as 0 unless 1500
                    /// is assigned.
                    /// </summary>
                    [JsonProperty("TotPartBchapterVIA")]
                    public long TotPartBchapterVIA { get; set; }

                    [JsonProperty("Section80IA")]
                    public long Section80IA { get; set; }

                    [JsonProperty("Section80IAB")]
                    public long Section80IAB { get; set; }

                    [JsonProperty("Section80IAC")]
                    public long Section80IAC { get; set; }

                    [JsonProperty("Section80IBA")]
                    public long Section80IBA { get; set; }

                    [JsonProperty("Section80IB")]
                    public long Section80IB { get; set; }

                    [JsonProperty("Section80IC")]
                    public long Section80IC { get; set; }

                    [JsonProperty("Section80JJA")]
                    public long Section80JJA { get; set; }

                    [JsonProperty("Section80JJAA")]
                    public long Section80JJAA { get; set; }

                    [JsonProperty("Section80LA")]
                    public long Section80LA { get; set; }

                    /// <summary>
                    /// Section80LA_1A has no JsonProperty, so its key is the C# name. The same
                    /// holds in DeductUndChapVIAJSon, and renaming the property in either class
                    /// changes only that class's key.
                    /// </summary>
                    public long Section80LA_1A { get; set; }

                    /// <summary>
                    /// The detail list is omitted when null and written as [] when empty. Each
                    /// element carries a date, an amount and a type.
                    /// </summary>
                    [JsonProperty("Section80MDtls", NullValueHandling = NullValueHandling.Ignore)]
                    public List<Section80MDtlsJson> Section80MDtls { get; set; }

                    [JsonProperty("Section80M")]
                    public long Section80M { get; set; }

                    [JsonProperty("Section80M_OS")]
                    public long Section80M_OS { get; set; }

                    [JsonProperty("Section80M_BP")]
                    public long Section80M_BP { get; set; }

                    [JsonProperty("Section80PA")]
                    public long Section80PA { get; set; }

                    [JsonProperty("TotPartCchapterVIA")]
                    public long TotPartCchapterVIA { get; set; }

                    /// <summary>
                    /// The Part C total and the overall total are stored values, written exactly as
                    /// assigned. No member of this class checks them against the part totals.
                    /// </summary>
                    [JsonProperty("TotalChapVIADeductions")]
                    public long TotalChapVIADeductions { get; set; }


                    public partial class Section80MDtlsJson
                    {
                        /// <summary>
                        /// The date is held as a string, so this class neither parses nor enforces
                        /// any date format.
                        /// </summary>
                        [JsonProperty("Section80MDate")]
                        public string Section80MDate { get; set; }

                        /// <summary>
                        /// Ignore cannot drop this long on output because a long is never null, so
                        /// 0 is still written. On input, a JSON null here is skipped rather than
                        /// converted, which leaves the value at 0.
                        /// </summary>
                        [JsonProperty("Section80MAmnt", NullValueHandling = NullValueHandling.Ignore)]
                        public long Section80MAmnt { get; set; }

                        [JsonProperty("Section80MType")]
                        public string Section80MType { get; set; }
                    }
                }

                public partial class DeductUndChapVIAJSon
                {
                    /// <summary>
                    /// This class repeats the scalar fields of UsrDeductUndChapVIAJSon but has no
                    /// Section80MDtls, so a per-field copy from that variant has nowhere to put its
                    /// detail list.
                    /// </summary>
                    [JsonProperty("Section80G")]
                    public long Section80G { get; set; }

                    [JsonProperty("Section80GGA")]
                    public long Section80GGA { get; set; }

                    [JsonProperty("Section80GGB")]
                    public long Section80GGB { get; set; }

                    [JsonProperty("Section80GGC")]
                    public long Section80GGC { get; set; }

                    [JsonProperty("TotPartBchapterVIA")]
                    public long TotPartBchapterVIA { get; set; }

                    [JsonProperty("Section80IA")]
                    public long Section80IA { get; set; }

                    [JsonProperty("Section80IAB")]
                    public long Section80IAB { get; set; }

                    [JsonProperty("Section80IAC")]
                    public long Section80IAC { get; set; }

                    [JsonProperty("Section80IBA")]
                    public long Section80IBA { get; set; }

                    [JsonProperty("Section80IB")]
                    public long Section80IB { get; set; }

                    [JsonProperty("Section80IC")]
                    public long Section80IC { get; set; }

                    [JsonProperty("Section80JJA")]
                    public long Section80JJA { get; set; }

                    [JsonProperty("Section80JJAA")]
                    public long Section80JJAA { get; set; }

                    [JsonProperty("Section80LA")]
                    public long Section80LA { get; set; }

                    /// <summary>
                    /// As in the other variant, this key comes from the C# property name.
                    /// </summary>
                    public long Section80LA_1A { get; set; }

                    [JsonProperty("Section80M")]
                    public long Section80M { get; set; }

                    [JsonProperty("Section80M_OS")]
                    public long Section80M_OS { get; set; }

                    [JsonProperty("Section80M_BP")]
                    public long Section80M_BP { get; set; }

                    [JsonProperty("Section80PA")]
                    public long Section80PA { get; set; }

                    [JsonProperty("TotPartCchapterVIA")]
                    public long TotPartCchapterVIA { get; set; }

                    [JsonProperty("TotalChapVIADeductions")]
                    public long TotalChapVIADeductions { get; set; }
                }
            }

            public partial class ScheduleIFJSon
            {
                /// <summary>
                /// PartnerFirmDetails has no NullValueHandling, unlike every other list property in
                /// this file. Under default settings a null list is written as a JSON null rather
                /// than omitted, and an empty list gives [].
                /// </summary>
                [JsonProperty("PartnerFirmDetails")]
                public List<PartnerFirmDetailsJSon> PartnerFirmDetails { get; set; }

                /// <summary>
                /// Both totals are separate fields. This class does not sum ProfitShareAmt or
                /// FirmCapBalOn31Mar across the firm rows into them.
                /// </summary>
                [JsonProperty("TotalProfitShareAmt")]
                public long TotalProfitShareAmt { get; set; }
                [JsonProperty("TotalFirmCapBalOn31Mar")]
                public long TotalFirmCapBalOn31Mar { get; set; }

                public partial class PartnerFirmDetailsJSon
                {
                    [JsonProperty("FirmName")]
                    public string FirmName { get; set; }

                    [JsonProperty("FirmType")]
                    public string FirmType { get; set; }

                    [JsonProperty("FirmPAN")]
                    public string FirmPAN { get; set; }

                    /// <summary>
                    /// IsLiableToAudit and Sec92EFirmFlag are free strings, so whatever flag text
                    /// is assigned is written as is; this class does not restrict them to a fixed
                    /// set.
                    /// </summary>
                    [JsonProperty("IsLiableToAudit")]
                    public string IsLiableToAudit { get; set; }

                    [JsonProperty("Sec92EFirmFlag")]
                    public string Sec92EFirmFlag { get; set; }

                    /// <summary>
                    /// The share percent is a whole-number long. ProfitShareAmt is a separate field
                    /// and is not computed from the percent here.
                    /// </summary>
                    [JsonProperty("ProfitSharePercent")]
                    public long ProfitSharePercent { get; set; }

                    [JsonProperty("ProfitShareAmt")]
                    public long ProfitShareAmt { get; set; }

                    [JsonProperty("FirmCapBalOn31Mar")]
                    public long FirmCapBalOn31Mar { get; set; }
                }
            }

            public partial class ScheduleSIJSon
            {
                /// <summary>
                /// A null SplCodeRateTax list drops the key entirely. The two totals below are
                /// written even when 0, and this class does not sum them from the rows.
                /// </summary>
                [JsonProperty("SplCodeRateTax", NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJSon> SplCodeRateTax { get; set; }
                [JsonProperty("TotSplRateInc")]
                public long TotSplRateInc { get; set; }

                [JsonProperty("TotSplRateIncTax")]
                public long TotSplRateIncTax { get; set; }
            }



            public partial class SplCodeRateTaxJSon
            {
                /// <summary>
                /// SecCode is typed object, so Json.NET fills it with whatever the JSON holds: a
                /// string for a string token, a long or double for a number, and a JToken such as
                /// JObject for an object or array. Code reading it has to check the runtime type
                /// before casting.
                /// </summary>
                [JsonProperty("SecCode")]
                public object SecCode { get; set; }

                /// <summary>
                /// A double keeps fractional rates such as 2.5. Ignore matters only for a JSON null
                /// on input, since a double is never null on output.
                /// </summary>
                [JsonProperty("SplRatePercent", NullValueHandling = NullValueHandling.Ignore)]
                public double SplRatePercent { get; set; }

                /// <summary>
                /// SplRateInc and SplRateIncTax are longs, so they are written even when 0 despite
                /// Ignore. Only SplTaxIncome gets conditional output.
                /// </summary>
                [JsonProperty("SplRateInc", NullValueHandling = NullValueHandling.Ignore)]
                public long SplRateInc { get; set; }

                [JsonProperty("SplRateIncTax", NullValueHandling = NullValueHandling.Ignore)]
                public long SplRateIncTax { get; set; }

                [JsonProperty("SplTaxIncome", NullValueHandling = NullValueHandling.Ignore)]
                public long SplTaxIncome { get; set; }

                /// <summary>
                /// While serializing, Json.NET calls a public bool method named ShouldSerialize
                /// plus the property name and writes SplTaxIncome only when it returns true.
                /// SplTaxIncome of 0 drops the key, 250 writes "SplTaxIncome": 250, and a negative
                /// value is non-zero, so it is written too. The method has no effect on
                /// deserialization.
                /// </summary>
                public bool ShouldSerializeSplTaxIncome()
                {
                    if (SplTaxIncome != 0)
                        return true;
                    return false;
                }
            }

            public partial class ScheduleEIJSon
            {
                /// <summary>
                /// Every income field here is a long written even when 0. Net figures are stored as
                /// assigned: GrossAgriRecpt of 10000 and ExpIncAgri of 4000 leave
                /// NetAgriIncRelateToRule7 at 0 unless 6000 is set.
                /// </summary>
                [JsonProperty("InterestInc")]
                public long InterestInc { get; set; }

                [JsonProperty("GrossAgriRecpt")]
                public long GrossAgriRecpt { get; set; }

                [JsonProperty("ExpIncAgri")]
                public long ExpIncAgri { get; set; }

                [JsonProperty("UnabAgriLossPrev8")]
                public long UnabAgriLossPrev8 { get; set; }

                [JsonProperty("NetAgriIncRelateToRule7")]
                public long NetAgriIncRelateToRule7 { get; set; }

                [JsonProperty("NetAgriIncOrOthrIncRule7")]
                public long NetAgriIncOrOthrIncRule7 { get; set; }

                /// <summary>
                /// ExcNetAgriInc and OthersInc are objects omitted from output when null, so
                /// leaving either unassigned removes its key entirely.
                /// </summary>
                [JsonProperty("ExcNetAgriInc", NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJSon ExcNetAgriInc { get; set; }

                [JsonProperty("OthersInc", NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJSon OthersInc { get; set; }

                /// <summary>
                /// Others is a scalar long separate from the OthersInc object above. It is written
                /// even when 0, so both keys can appear in the same output.
                /// </summary>
                [JsonProperty("Others")]
                public long Others { get; set; }
            }
        }
    }
}
