/*
 * Defines plain data classes that Json.NET maps to and from the JSON of several return schedules:
 * the Schedule80_IB and Schedule80_IC deduction groups, Schedule80P, ScheduleVIA, the two AMT
 * schedules, ScheduleSI, ScheduleIF and ScheduleEI. The classes hold properties only, so data
 * arrives by deserialization or by a caller setting values, and leaves by serialization. Each
 * property decides on its own whether its key is left out. A NullValueHandling.Ignore attribute
 * drops null objects and lists. A ShouldSerializeX method, which Json.NET calls before writing X,
 * drops zero numbers or null-or-empty strings. No totals are computed here, so every Tot or Total
 * field carries only what the caller put in it.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                #region Schedule80_IB

                public partial class Schedule80_IBJson
                {
                    /// <summary>
                    /// Holds one list of amounts and one code string. The nested class name never
                    /// appears in the JSON; only the names of the properties that hold an instance
                    /// of it do. The sibling classes below repeat this exact shape but are separate
                    /// types, so an edit here does not carry over to them.
                    /// </summary>
                    public class DeductHousUs80_IB_10_UndJson
                    {
                        /// <summary>
                        /// With NullValueHandling.Ignore, a null list is left out when writing.
                        /// When reading, a JSON null for this key is skipped, so the property keeps
                        /// its prior value, which is null because no initializer creates a list. An
                        /// empty list is not null and is written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        /// <summary>
                        /// No attribute or ShouldSerialize method guards this string, so a null
                        /// here follows whatever null rule the serializer settings carry.
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                    }

                    /// <summary>
                    /// Same two-member shape as the class above: an amount list that is dropped
                    /// when null and an unguarded code string.
                    /// </summary>
                    public class DeductFruitVegUs80_IB_11A_UndJson
                    {
                        /// <summary>
                        /// Example: a list holding one entry of 2500 is written as
                        /// [{"DeductAmountSec80":2500}]. Each element is a Sch80DeductAmtDtlsJson
                        /// object, not a bare number.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        /// <summary>
                        /// The JSON key is the property name itself because no JsonProperty name is
                        /// given. Renaming this C# property therefore changes the key that readers
                        /// of the JSON expect.
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                    }

                    /// <summary>
                    /// Identical in shape to the two classes above. Only the property that holds it
                    /// decides where it sits in the JSON.
                    /// </summary>
                    public class DeductFoodGrainUs80_IB_11A_UndJson
                    {
                        /// <summary>
                        /// A list with several entries keeps its element order both ways, because
                        /// Json.NET reads and writes List&lt;T&gt; in sequence.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        /// <summary>
                        /// Left as null when the JSON lacks this key, since nothing assigns a
                        /// default.
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                    }

                    /// <summary>
                    /// Another instance of the list-plus-code shape used throughout the 80-IB and
                    /// 80-IC groups.
                    /// </summary>
                    public class DeductRurHospUs80_IB_11B_UndJson
                    {
                        /// <summary>
                        /// Dropped from the output only when null; a list whose entries all hold 0
                        /// is still written in full.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        /// <summary>
                        /// Unguarded string, so an empty string is written as "" rather than left
                        /// out.
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                    }

                    /// <summary>
                    /// Same shape as its siblings. Code that fills these groups can treat all five
                    /// classes alike, but cannot pass one where another type is expected.
                    /// </summary>
                    public class DeductHospAnyAreaUs80IB_11C_UndJson
                    {
                        /// <summary>
                        /// Dropped only when null, as with the other amount lists.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        /// <summary>
                        /// Stored exactly as set; no check on its content is made here.
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                    }

                }

                #endregion Schedule80_IB

                #region Schedule80_IC

                /// <summary>
                /// Gathers three single-state deduction objects, a north-east block of seven state
                /// entries, a section code and a total. The state objects all reuse the
                /// list-plus-code shape, and Sch80DeductAmtDtlsJson supplies the list elements.
                /// </summary>
                public class Schedule80_ICJson
                {
                    /// <summary>
                    /// Same list-plus-code shape as the Schedule80_IB classes, but a distinct
                    /// nested type of Schedule80_ICJson.
                    /// </summary>
                    public class DeductInSikkim_UndJson
                    {
                        /// <summary>
                        /// Null lists are left out when writing and JSON nulls are skipped when
                        /// reading.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        /// <summary>
                        /// No guard, so null handling follows the serializer settings.
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                    }

                    /// <summary>
                    /// Same shape again; only the property DeductInHimachalP_Und below places it in
                    /// the JSON.
                    /// </summary>
                    public class DeductInHimachalP_UndJson
                    {
                        /// <summary>
                        /// An empty list is written as [], because the attribute acts only on null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        /// <summary>
                        /// Kept as set, including an empty string.
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                    }

                    /// <summary>
                    /// Same shape as the other single-state classes.
                    /// </summary>
                    public class DeductInUttaranchal_UndJson
                    {
                        /// <summary>
                        /// Amount entries are whole numbers, since DeductAmountSec80 is a long.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        /// <summary>
                        /// Unguarded code string.
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                    }
                    /// <summary>
                    /// Holds seven state entries of the shared shape plus a total. Unlike the three
                    /// single-state properties of the outer class, its state properties carry no
                    /// NullValueHandling attribute, so no rule declared here drops the unset
                    /// entries.
                    /// </summary>
                    public class DeductInNorthEastJson
                    {
                        /// <summary>
                        /// Each state class below repeats the list-plus-code shape; only the
                        /// property names further down reach the JSON.
                        /// </summary>
                        public class Assam_UndJson
                        {
                            /// <summary>
                            /// Inside these state classes, the amount list is still dropped when
                            /// null, even though the state property holding the class is not.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                            /// <summary>
                            /// Unguarded code string for this entry.
                            /// </summary>
                            public string Sch80LocOrDescCode { get; set; }
                        }
                        /// <summary>
                        /// Same shape as Assam_UndJson.
                        /// </summary>
                        public class ArunachalPradesh_UndJson
                        {
                            /// <summary>
                            /// Dropped when null, as in the other entries.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                            /// <summary>
                            /// Kept as set.
                            /// </summary>
                            public string Sch80LocOrDescCode { get; set; }
                        }
                        /// <summary>
                        /// Same shape as the other state entries.
                        /// </summary>
                        public class Manipur_UndJson
                        {
                            /// <summary>
                            /// Dropped when null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                            /// <summary>
                            /// Unguarded.
                            /// </summary>
                            public string Sch80LocOrDescCode { get; set; }
                        }
                        /// <summary>
                        /// Same shape.
                        /// </summary>
                        public class Mizoram_UndJson
                        {
                            /// <summary>
                            /// Dropped when null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                            /// <summary>
                            /// Unguarded.
                            /// </summary>
                            public string Sch80LocOrDescCode { get; set; }
                        }
                        /// <summary>
                        /// Same shape.
                        /// </summary>
                        public class Meghalaya_UndJson
                        {
                            /// <summary>
                            /// Dropped when null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                            /// <summary>
                            /// Unguarded.
                            /// </summary>
                            public string Sch80LocOrDescCode { get; set; }
                        }
                        /// <summary>
                        /// Same shape.
                        /// </summary>
                        public class Nagaland_UndJson
                        {
                            /// <summary>
                            /// Dropped when null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                            /// <summary>
                            /// Unguarded.
                            /// </summary>
                            public string Sch80LocOrDescCode { get; set; }
                        }
                        /// <summary>
                        /// Same shape; the last of the seven state entries.
                        /// </summary>
                        public class Tripura_UndJson
                        {
                            /// <summary>
                            /// Dropped when null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                            /// <summary>
                            /// Unguarded.
                            /// </summary>
                            public string Sch80LocOrDescCode { get; set; }
                        }

                        /// <summary>
                        /// Each of these seven properties starts as null, and nothing here creates
                        /// them. Code that reads a deserialized object must check for null whenever
                        /// the JSON lacked the key.
                        /// </summary>
                        public Assam_UndJson Assam_Und { get; set; }
                        /// <summary>
                        /// No NullValueHandling attribute, so a null entry follows the serializer
                        /// settings.
                        /// </summary>
                        public ArunachalPradesh_UndJson ArunachalPradesh_Und { get; set; }
                        /// <summary>
                        /// Same as the entries above: starts null and is unguarded.
                        /// </summary>
                        public Manipur_UndJson Manipur_Und { get; set; }
                        /// <summary>
                        /// Same as the entries above.
                        /// </summary>
                        public Mizoram_UndJson Mizoram_Und { get; set; }
                        /// <summary>
                        /// Same as the entries above.
                        /// </summary>
                        public Meghalaya_UndJson Meghalaya_Und { get; set; }
                        /// <summary>
                        /// Same as the entries above.
                        /// </summary>
                        public Nagaland_UndJson Nagaland_Und { get; set; }
                        /// <summary>
                        /// Last state entry; the JSON key is the property name Tripura_Und.
                        /// </summary>
                        public Tripura_UndJson Tripura_Und { get; set; }
                        /// <summary>
                        /// A plain long with no ShouldSerialize method, so under default settings
                        /// it is written even when 0. Nothing in this class sums the seven state
                        /// lists into it.
                        /// </summary>
                        public long TotDeductInNorthEast { get; set; }
                    }

                    /// <summary>
                    /// Unguarded string, written even when empty.
                    /// </summary>
                    public string Sch80SectionCode { get; set; }
                    /// <summary>
                    /// Only the three single-state objects are marked to be dropped when null;
                    /// DeductInNorthEast below has no such mark.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductInSikkim_UndJson DeductInSikkim_Und { get; set; }
                    /// <summary>
                    /// Dropped from the output when null, like the other two single-state objects.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductInHimachalP_UndJson DeductInHimachalP_Und { get; set; }
                    /// <summary>
                    /// Dropped from the output when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductInUttaranchal_UndJson DeductInUttaranchal_Und { get; set; }
                    /// <summary>
                    /// Written under the serializer's default null rule, because it has no
                    /// attribute of its own.
                    /// </summary>
                    public DeductInNorthEastJson DeductInNorthEast { get; set; }
                    /// <summary>
                    /// Holds whatever the caller assigns; it is not derived from the state objects
                    /// here.
                    /// </summary>
                    public long TotSchedule80_IC { get; set; }
                }

                #endregion Schedule80_IC

                #region Schedule80P

                /// <summary>
                /// Repeats one pattern for every clause: a Code string, a long value and a long
                /// Amt, each paired with a ShouldSerialize method that Json.NET finds by name. The
                /// checks are independent, so one clause can be written in part, for example with
                /// its Amt present and its Code and value left out.
                /// </summary>
                public class Schedule80PJson
                {
                    public string Sec80P2aiCode { get; set; }
                    /// <summary>
                    /// Returns false for null or "", which drops the key. A string of spaces is
                    /// neither, so it is written as is.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiCode()
                    {
                        if (String.IsNullOrEmpty(Sec80P2aiCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2ai { get; set; }
                    /// <summary>
                    /// Worked case: when Sec80P2ai is 0 this returns false and the key is absent;
                    /// for -1 or 7 it returns true. Because 0 is also a long's default, a real zero
                    /// cannot be told apart from an unset value and is never written.
                    /// </summary>
                    public bool ShouldSerializeSec80P2ai()
                    {
                        if (Sec80P2ai != 0) return true;
                        else return false;
                    }
                    public long Sec80P2aiAmt { get; set; }
                    /// <summary>
                    /// Acts only when writing. When reading, a key holding 0 is accepted and sets
                    /// the property to 0.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiAmt()
                    {
                        if (Sec80P2aiAmt != 0) return true;
                        else return false;
                    }
                    public string Sec80P2aiiCode { get; set; }
                    /// <summary>
                    /// Json.NET links this method to its property only through the exact name
                    /// ShouldSerialize plus the property name. If the property is renamed and the
                    /// method is not, the check silently stops and the key is always written.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiiCode()
                    {
                        if (String.IsNullOrEmpty(Sec80P2aiiCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2aii { get; set; }
                    /// <summary>
                    /// Same zero test as the other numeric fields of this class.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aii()
                    {
                        if (Sec80P2aii != 0) return true;
                        else return false;
                    }
                    public long Sec80P2aiiAmt { get; set; }
                    /// <summary>
                    /// Drops this amount only when it is exactly 0; negative amounts are written.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiiAmt()
                    {
                        if (Sec80P2aiiAmt != 0) return true;
                        else return false;
                    }
                    public string Sec80P2aiiiCode { get; set; }
                    /// <summary>
                    /// Null-or-empty test, the same as for every Code field here.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiiiCode()
                    {
                        if (String.IsNullOrEmpty(Sec80P2aiiiCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2aiii { get; set; }
                    public bool ShouldSerializeSec80P2aiii()
                    {
                        if (Sec80P2aiii != 0) return true;
                        else return false;
                    }
                    public long Sec80P2aiiiAmt { get; set; }
                    public bool ShouldSerializeSec80P2aiiiAmt()
                    {
                        if (Sec80P2aiiiAmt != 0) return true;
                        else return false;
                    }
                    public string Sec80P2aivCode { get; set; }
                    /// <summary>
                    /// Same string rule: null or "" is left out and any other text is kept.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aivCode()
                    {
                        if (String.IsNullOrEmpty(Sec80P2aivCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2aiv { get; set; }
                    /// <summary>
                    /// Zero test; the value field and its Amt field are checked separately.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiv()
                    {
                        if (Sec80P2aiv != 0) return true;
                        else return false;
                    }
                    public long Sec80P2aivAmt { get; set; }
                    public bool ShouldSerializeSec80P2aivAmt()
                    {
                        if (Sec80P2aivAmt != 0) return true;
                        else return false;
                    }
                    public string Sec80P2avCode { get; set; }
                    public bool ShouldSerializeSec80P2avCode()
                    {
                        if (String.IsNullOrEmpty(Sec80P2avCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2av { get; set; }
                    /// <summary>
                    /// Same pattern for the next clause: Code, value and Amt, each with its own
                    /// check.
                    /// </summary>
                    public bool ShouldSerializeSec80P2av()
                    {
                        if (Sec80P2av != 0) return true;
                        else return false;
                    }
                    public long Sec80P2avAmt { get; set; }
                    public bool ShouldSerializeSec80P2avAmt()
                    {
                        if (Sec80P2avAmt != 0) return true;
                        else return false;
                    }
                    public string Sec80P2aviCode { get; set; }
                    public bool ShouldSerializeSec80P2aviCode()
                    {
                        if (String.IsNullOrEmpty(Sec80P2aviCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2avi { get; set; }
                    public bool ShouldSerializeSec80P2avi()
                    {
                        if (Sec80P2avi != 0) return true;
                        else return false;
                    }
                    public long Sec80P2aviAmt { get; set; }
                    public bool ShouldSerializeSec80P2aviAmt()
                    {
                        if (Sec80P2aviAmt != 0) return true;
                        else return false;
                    }
                    public string Sec80P2aviiCode { get; set; }
                    public bool ShouldSerializeSec80P2aviiCode()
                    {
                        if (String.IsNullOrEmpty(Sec80P2aviiCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2avii { get; set; }
                    public bool ShouldSerializeSec80P2avii()
                    {
                        if (Sec80P2avii != 0) return true;
                        else return false;
                    }
                    public long Sec80P2aviiAmt { get; set; }
                    public bool ShouldSerializeSec80P2aviiAmt()
                    {
                        if (Sec80P2aviiAmt != 0) return true;
                        else return false;
                    }
                    public string Sec80P2bCode { get; set; }
                    /// <summary>
                    /// Same Code rule for clause b.
                    /// </summary>
                    public bool ShouldSerializeSec80P2bCode()
                    {
                        if (String.IsNullOrEmpty(Sec80P2bCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2b { get; set; }
                    /// <summary>
                    /// Zero drops the key.
                    /// </summary>
                    public bool ShouldSerializeSec80P2b()
                    {
                        if (Sec80P2b != 0) return true;
                        else return false;
                    }
                    public long Sec80P2bAmt { get; set; }
                    public bool ShouldSerializeSec80P2bAmt()
                    {
                        if (Sec80P2bAmt != 0) return true;
                        else return false;
                    }
                    public string Sec80P2ciCode { get; set; }
                    /// <summary>
                    /// Same Code rule for clause ci.
                    /// </summary>
                    public bool ShouldSerializeSec80P2ciCode()
                    {
                        if (String.IsNullOrEmpty(Sec80P2ciCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2ci { get; set; }
                    public bool ShouldSerializeSec80P2ci()
                    {
                        if (Sec80P2ci != 0) return true;
                        else return false;
                    }
                    public long Sec80P2ciAmt { get; set; }
                    public bool ShouldSerializeSec80P2ciAmt()
                    {
                        if (Sec80P2ciAmt != 0) return true;
                        else return false;
                    }
                    public string Sec80P2ciiCode { get; set; }
                    /// <summary>
                    /// Same Code rule for clause cii.
                    /// </summary>
                    public bool ShouldSerializeSec80P2ciiCode()
                    {
                        if (String.IsNullOrEmpty(Sec80P2ciiCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2cii { get; set; }
                    public bool ShouldSerializeSec80P2cii()
                    {
                        if (Sec80P2cii != 0) return true;
                        else return false;
                    }
                    public long Sec80P2ciiAmt { get; set; }
                    public bool ShouldSerializeSec80P2ciiAmt()
                    {
                        if (Sec80P2ciiAmt != 0) return true;
                        else return false;
                    }
                    public string Sec80P2dCode { get; set; }
                    /// <summary>
                    /// Same Code rule for clause d.
                    /// </summary>
                    public bool ShouldSerializeSec80P2dCode()
                    {
                        if (String.IsNullOrEmpty(Sec80P2dCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2d { get; set; }
                    public bool ShouldSerializeSec80P2d()
                    {
                        if (Sec80P2d != 0) return true;
                        else return false;
                    }
                    public long Sec80P2dAmt { get; set; }
                    public bool ShouldSerializeSec80P2dAmt()
                    {
                        if (Sec80P2dAmt != 0) return true;
                        else return false;
                    }
                    public string Sec80P2eCode { get; set; }
                    /// <summary>
                    /// Same Code rule for clause e.
                    /// </summary>
                    public bool ShouldSerializeSec80P2eCode()
                    {
                        if (String.IsNullOrEmpty(Sec80P2eCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2e { get; set; }
                    public bool ShouldSerializeSec80P2e()
                    {
                        if (Sec80P2e != 0) return true;
                        else return false;
                    }
                    public long Sec80P2eAmt { get; set; }
                    public bool ShouldSerializeSec80P2eAmt()
                    {
                        if (Sec80P2eAmt != 0) return true;
                        else return false;
                    }
                    public string Sec80P2fCode { get; set; }
                    /// <summary>
                    /// Same Code rule for clause f, the last clause in this class.
                    /// </summary>
                    public bool ShouldSerializeSec80P2fCode()
                    {
                        if (String.IsNullOrEmpty(Sec80P2fCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2f { get; set; }
                    public bool ShouldSerializeSec80P2f()
                    {
                        if (Sec80P2f != 0) return true;
                        else return false;
                    }
                    public long Sec80P2fAmt { get; set; }
                    public bool ShouldSerializeSec80P2fAmt()
                    {
                        // Zero drops the key, as for every per-clause Amt.
                        if (Sec80P2fAmt != 0) return true;
                        else return false;
                    }
                    /// <summary>
                    /// No ShouldSerialize method, so unlike the per-clause fields the totals are
                    /// not dropped at 0. Nothing here adds the clause values into them.
                    /// </summary>
                    public long Sec80PTotal { get; set; }
                    /// <summary>
                    /// Written whatever its value; it is not computed from the Amt fields.
                    /// </summary>
                    public long Sec80PTotalAmt { get; set; }
                }
                #endregion

                /// <summary>
                /// The list element shared by every 80-IB and 80-IC group class above. It wraps one
                /// amount in an object so that each list entry is written as a keyed JSON object.
                /// </summary>
                public class Sch80DeductAmtDtlsJson
                {
                    /// <summary>
                    /// A whole-number amount with no ShouldSerialize method, so an entry of 0 is
                    /// still written inside its list.
                    /// </summary>
                    public long DeductAmountSec80 { get; set; }
                }

                #region Schedule_VI_A
                /// <summary>
                /// Holds two objects with the same set of section fields. Nothing here links their
                /// values, so setting one leaves the other unchanged.
                /// </summary>
                public class ScheduleVIAJson
                {
                    /// <summary>
                    /// Same property list as DeductUndChapVIAJson but a separate type. If both are
                    /// to keep the same shape, a field added to one must be added to the other by
                    /// hand.
                    /// </summary>
                    public class UsrDeductUndChapVIAJson
                    {
                        public long Section80G { get; set; }
                        public long Section80GGA { get; set; }
                        public long Section80GGC { get; set; }
                        /// <summary>
                        /// A subtotal field that is stored, not computed from the Section80G group
                        /// above it.
                        /// </summary>
                        public long TotPartBchapterVIA { get; set; }

                        public long Section80IA { get; set; }
                        public long Section80IAB { get; set; }
                        public long Section80IAC { get; set; }
                        public long Section80IB { get; set; }

                        public long Section80IBA { get; set; }
                        public long Section80IC { get; set; }
                        public long Section80JJA { get; set; }
                        public long Section80JJAA { get; set; }
                        public long Section80LA { get; set; }
                        public long Section80LA_1A { get; set; }
                        public long Section80P { get; set; }
                        public long TotPartCchapterVIA { get; set; }
                        /// <summary>
                        /// Stored as given; nothing sums the part totals into it.
                        /// </summary>
                        public long TotalChapVIADeductions { get; set; }
                    }
                    /// <summary>
                    /// Mirror of UsrDeductUndChapVIAJson, property for property.
                    /// </summary>
                    public class DeductUndChapVIAJson
                    {
                        public long Section80G { get; set; }
                        public long Section80GGA { get; set; }
                        public long Section80GGC { get; set; }
                        public long TotPartBchapterVIA { get; set; }

                        public long Section80IA { get; set; }
                        public long Section80IAB { get; set; }
                        public long Section80IAC { get; set; }
                        public long Section80IB { get; set; }

                        public long Section80IBA { get; set; }
                        public long Section80IC { get; set; }
                        public long Section80JJA { get; set; }
                        public long Section80JJAA { get; set; }
                        public long Section80LA { get; set; }
                        public long Section80LA_1A { get; set; }
                        public long Section80P { get; set; }
                        public long TotPartCchapterVIA { get; set; }
                        public long TotalChapVIADeductions { get; set; }
                    }
                    /// <summary>
                    /// No NullValueHandling attribute, so a null here follows the serializer
                    /// settings.
                    /// </summary>
                    public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }
                    /// <summary>
                    /// Likewise unguarded; both objects start null until assigned or deserialized.
                    /// </summary>
                    public DeductUndChapVIAJson DeductUndChapVIA { get; set; }
                }
                #endregion

                #region Schedule AMT

                /// <summary>
                /// Holds income and tax figures with a list of adjustment rows. No field carries a
                /// null or zero rule, so under default settings every value is written.
                /// </summary>
                public class ScheduleAMTJson
                {
                    public long TotalIncItem13 { get; set; }
                    /// <summary>
                    /// Unlike most lists in this file, this one has no NullValueHandling attribute,
                    /// so a null list follows the serializer settings.
                    /// </summary>
                    public List<AdjustmentSec115JCJson> AdjustmentSec115JC { get; set; }
                    public long AdjustedUnderSec115JC { get; set; }
                    public long AdjustedUnderSec115JCIFSC { get; set; }
                    public long AdjustedUnderSec115JCOther { get; set; }
                    public long TaxPayableUnderSec115JC { get; set; }
                    /// <summary>
                    /// Each adjustment row has three claim amounts and a Total that is stored, not
                    /// summed from them.
                    /// </summary>
                    public class AdjustmentSec115JCJson
                    {
                        public long DeductClaimSec6A { get; set; }
                        public long DeductClaimSec10AA { get; set; }
                        public long DeductClaimSec35AD { get; set; }
                        public long Total { get; set; }
                    }
                }

                #endregion Schedule AMT

                #region Schedule AMTC

                /// <summary>
                /// Holds credit and liability figures, a list of yearly detail rows and a current
                /// year label. Only the list and the label have rules that can leave them out.
                /// </summary>
                public class ScheduleAMTCJson
                {
                    public long TaxSection115JC { get; set; }
                    public long TaxOthProvisions { get; set; }
                    public long AmtTaxCreditAvailable { get; set; }
                    /// <summary>
                    /// The detail rows are dropped when the list is null and written in order
                    /// otherwise.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }
                    public string CurrAssYr { get; set; }
                    /// <summary>
                    /// Null or "" leaves the key out; any other text, spaces included, is written.
                    /// </summary>
                    public bool ShouldSerializeCurrAssYr()
                    {
                        if (String.IsNullOrEmpty(CurrAssYr))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// The current-year and Tot fields below have no guard, so they are written
                    /// even at 0.
                    /// </summary>
                    public long CurrYrAmtCreditFwd { get; set; }
                    public long CurrYrCreditBalBF { get; set; }
                    public long CurrYrCreditCarryFwd { get; set; }
                    public long TotAMTGross { get; set; }
                    public long TotSetOffEys { get; set; }
                    public long TotBalBF { get; set; }
                    public long TotAmtCreditUtilisedCY { get; set; }
                    public long TotBalAMTCreditCF { get; set; }

                    public long TaxSection115JD { get; set; }
                    public long AmtLiabilityAvailable { get; set; }

                    /// <summary>
                    /// One row per year label, with five whole-number credit amounts. None of them
                    /// is checked or derived here.
                    /// </summary>
                    public class ScheduleAMTCDtlsJson
                    {
                        /// <summary>
                        /// A string label with no guard, so a null or empty value is not dropped by
                        /// this class.
                        /// </summary>
                        public string AssYr { get; set; }
                        public long AmtCreditFwd { get; set; }
                        public long AmtCreditSetOfEy { get; set; }
                        public long AmtCreditBalBroughtFwd { get; set; }
                        public long AmtCreditUtilized { get; set; }
                        public long BalAmtCreditCarryFwd { get; set; }
                    }
                }

                #endregion Schedule AMTC

                #region Schedule SI

                /// <summary>
                /// Holds a list of rows, each with a section code, a percent and amounts, plus two
                /// totals that the caller sets.
                /// </summary>
                public class ScheduleSIJson
                {
                    /// <summary>
                    /// No NullValueHandling attribute on this list.
                    /// </summary>
                    public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                    public long TotSplRateInc { get; set; }
                    public long TotSplRateIncTax { get; set; }
                    public class SplCodeRateTaxJson
                    {
                        public string SecCode { get; set; }
                        /// <summary>
                        /// A long, so this field holds only whole-number percents.
                        /// </summary>
                        public long SplRatePercent { get; set; }
                        public long SplRateInc { get; set; }
                        public long SplRateIncTax { get; set; }
                        public long SplTaxIncome { get; set; }
                        /// <summary>
                        /// Only SplTaxIncome is dropped at 0. The other amounts of the row are
                        /// always written, so a row with everything at 0 still shows its other
                        /// keys.
                        /// </summary>
                        public bool ShouldSerializeSplTaxIncome()
                        {
                            if (SplTaxIncome == 0)
                                return false;
                            else
                                return true;
                        }
                    }
                }

                #endregion Schedule SI

                #region ScheduleIF
                /// <summary>
                /// Holds a firm count, a list of firm rows and two totals. The count and totals are
                /// stored apart from the list, so nothing keeps them in step with its length or
                /// contents.
                /// </summary>
                public class ScheduleIFJson
                {
                    public long PartnerInNumberOfFirms { get; set; }
                    /// <summary>
                    /// Dropped when null; a firm count of 0 with an empty list writes [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PartnerFirmDetailsJson> PartnerFirmDetails { get; set; }
                    public long TotalProfitShareAmt { get; set; }
                    public long TotalFirmCapBalOn31Mar { get; set; }
                }

                /// <summary>
                /// One partner-firm row. Its two flag strings are left out when empty, while the
                /// name, the identifier and the numeric fields are always written.
                /// </summary>
                public class PartnerFirmDetailsJson
                {
                    public string FirmName { get; set; }
                    public string FirmPAN { get; set; }
                    public string IsLiableToAudit { get; set; }
                    /// <summary>
                    /// The flag is a string, not a bool, so any text passes. Only null or ""
                    /// removes the key.
                    /// </summary>
                    public bool ShouldSerializeIsLiableToAudit()
                    {
                        if (String.IsNullOrEmpty(IsLiableToAudit))
                            return false;
                        else
                            return true;
                    }
                    public string Sec92EFirmFlag { get; set; }
                    /// <summary>
                    /// Same null-or-empty rule as IsLiableToAudit.
                    /// </summary>
                    public bool ShouldSerializeSec92EFirmFlag()
                    {
                        if (String.IsNullOrEmpty(Sec92EFirmFlag))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Whole numbers only, with no zero check, so 0 is written.
                    /// </summary>
                    public long ProfitSharePercent { get; set; }
                    public long ProfitShareAmt { get; set; }
                    public long FirmCapBalOn31Mar { get; set; }
                }

                #endregion


                #region ScheduleEI

                public partial class ScheduleEIJson
                {
                    /// <summary>
                    /// Wraps a list of land detail rows. Its own holder property on ScheduleEIJson
                    /// is dropped when null.
                    /// </summary>
                    public class ExcNetAgriIncJson
                    {
                        /// <summary>
                        /// One row of land details: two text fields, two whole-number fields and
                        /// two flag strings. None of them has a guard.
                        /// </summary>
                        public class ExcNetAgriIncDtlsJson
                        {
                            public string NameOfDistrict { get; set; }

                            /// <summary>
                            /// Held as a long, so it is written as a JSON number, not a string.
                            /// </summary>
                            public long PinCode { get; set; }

                            public long MeasurementOfLand { get; set; }

                            public string AgriLandOwnedFlag { get; set; }

                            public string AgriLandIrrigatedFlag { get; set; }
                        }

                        /// <summary>
                        /// No attribute here, so a null list inside a non-null ExcNetAgriIncJson
                        /// follows the serializer settings.
                        /// </summary>
                        public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }
                    }

                    /// <summary>
                    /// The plain long fields from here down to Others have no zero check and are
                    /// written even at 0.
                    /// </summary>
                    public long InterestInc { get; set; }

                    public long GrossAgriRecpt { get; set; }

                    public long ExpIncAgri { get; set; }

                    public long UnabAgriLossPrev8 { get; set; }

                    public long NetAgriIncRelateToRule7 { get; set; }

                    public long NetAgriIncOrOthrIncRule7 { get; set; }

                    /// <summary>
                    /// Dropped when null; set it only when there are land details to report.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ExcNetAgriIncJson ExcNetAgriInc { get; set; }


                    /// <summary>
                    /// Dropped when null, like the other object-valued properties of this class.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }

                    /// <summary>
                    /// A plain amount, separate from the OthersInc object above; neither is derived
                    /// from the other.
                    /// </summary>
                    public long Others { get; set; }


                    /// <summary>
                    /// Dropped when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }

                    public long IncChrgblAsPerDTAA { get; set; }
                    /// <summary>
                    /// Drops the key when the amount is 0, unlike the agricultural fields above,
                    /// which are always written.
                    /// </summary>
                    public bool ShouldSerializeIncChrgblAsPerDTAA()
                    {
                        if (IncChrgblAsPerDTAA != 0)
                            return true;
                        else
                            return false;
                    }
                    public long PassThrIncNotChrgblTax { get; set; }
                    /// <summary>
                    /// Same zero rule: written only when the amount is not 0.
                    /// </summary>
                    public bool ShouldSerializePassThrIncNotChrgblTax()
                    {
                        if (PassThrIncNotChrgblTax != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Stored as given, with no zero check; nothing here adds the income fields
                    /// into it.
                    /// </summary>
                    public long TotalExemptInc { get; set; }
                }

                #endregion ScheduleEI
            }
        }
    }
}
