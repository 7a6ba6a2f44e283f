/*
 * Defines the nested data shapes that Newtonsoft.Json maps to and from the ITR5 deduction
 * schedules (80IA, 80IB, 80IC, 80P and the Chapter VIA totals) and the 115JC AMT and AMT credit
 * schedules. The classes only store values; nothing in them computes, checks or sums anything. No
 * property sets a JSON name, so each key is the C# property name, and renaming a property changes
 * the wire format. Most location or clause blocks share one shape: a code string plus a list of
 * Sch80DeductAmtDtlsJson rows, nested inside their schedule class, which nests inside ITR5Json.
 * Output is trimmed in two ways: NullValueHandling.Ignore attributes drop null objects and lists,
 * and ShouldSerialize methods, which Newtonsoft finds by name, drop empty codes and zero amounts.
 * Neither affects reading, where absent keys leave properties at null or 0.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5U_22MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                //80DGU
                public class Sch80DeductAmtDtlsJson
                {
                    /// <summary>
                    /// One amount row, reused by every location and clause block in this file.
                    /// Int64 holds whole numbers only, so a fractional amount must be rounded
                    /// before it is assigned. A missing key reads as 0, which cannot be told apart
                    /// from an explicit 0.
                    /// </summary>
                    public Int64 DeductAmountSec80 { get; set; }
                }
                //80IA
                public partial class Schedule80_IAJson
                {
                    public partial class DeductUs80_IA_4_iJson
                    {
                        /// <summary>
                        /// This list has no NullValueHandling attribute, so under default
                        /// serializer settings a null list is written as a JSON null. The
                        /// Schedule80_IBJson and Schedule80_ICJson blocks instead leave the key
                        /// out.
                        /// </summary>
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    /// <summary>
                    /// Has the same rows as DeductUs80_IA_4_iJson but adds a code. The four classes
                    /// from here on are separate types with identical members, so an instance of
                    /// one cannot be assigned where another is expected.
                    /// </summary>
                    public class DeductUs80_IA_4_iiJson
                    {
                        /// <summary>
                        /// Has no ShouldSerialize method, so a null code is written as null rather
                        /// than skipped.
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    /// <summary>
                    /// Same code-plus-rows shape as the class above. Under default settings both
                    /// members are written even when null.
                    /// </summary>
                    public class DeductUs80_IA_4_iiiJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductUs80_IA_4_ivJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductUs80_IA_4_vJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                }
                //80IB
                public class Schedule80_IBJson
                {
                    //80IBUnd80IB_4
                    public string Sch80SectionCode { get; set; }

                    /// <summary>
                    /// The properties here that have no JsonProperty attribute are written even
                    /// when null. An unset DeductJKLocUs80_IB_4_Und therefore appears in the output
                    /// as a null key.
                    /// </summary>
                    public DeductJKLocUs80_IB_4_UndJson DeductJKLocUs80_IB_4_Und { get; set; }

                    public DeductMinOilUs80_IB_9_UndJson DeductMinOilUs80_IB_9_Und { get; set; }

                    /// <summary>
                    /// Like the two properties above, this one is written as null when unset.
                    /// </summary>
                    public DeductHousUs80_IB_10_UndJson DeductHousUs80_IB_10_Und { get; set; }

                    /// <summary>
                    /// This is the only property in the class with NullValueHandling.Ignore. When
                    /// DeductFruitVegUs80_IB_11A_Und is null its key is left out entirely, while
                    /// the null properties around it are still written.
                    /// </summary>
                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductFruitVegUs80_IB_11A_UndJson DeductFruitVegUs80_IB_11A_Und { get; set; }

                    /// <summary>
                    /// Shares the 11A suffix with the property above but has its own nested type,
                    /// so each can be set or left null on its own. It has no attribute, so it is
                    /// written as null when unset.
                    /// </summary>
                    public DeductFoodGrainUs80_IB_11A_UndJson DeductFoodGrainUs80_IB_11A_Und { get; set; }

                    //80IBUnd_80IB_11B
                    public Int64 TotSchedule80_IB { get; set; }

                    /// <summary>
                    /// The attribute covers only the list, not the code. A block with both members
                    /// unset therefore serializes as an object holding just Sch80LocOrDescCode set
                    /// to null.
                    /// </summary>
                    public class DeductJKLocUs80_IB_4_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// With Ignore, a null list is omitted, but an empty list is still written
                        /// as []. To make the key disappear, leave the list null rather than
                        /// clearing it.
                        /// </summary>
                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    /// <summary>
                    /// Same two-member shape and the same null handling as the other location
                    /// blocks in this schedule.
                    /// </summary>
                    public class DeductMultiplexUs80_IB_7A_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductConvCentUs80_IB_7B_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductMinOilUs80_IB_9_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductHousUs80_IB_10_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductFruitVegUs80_IB_11A_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductFoodGrainUs80_IB_11A_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductRurHospUs80_IB_11B_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductHospAnyAreaUs80IB_11C_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                }
                //80IC
                public class Schedule80_ICJson
                {
                    //80ICUnd_80IC_5
                    public string Sch80SectionCode { get; set; }

                    /// <summary>
                    /// All three state blocks carry NullValueHandling.Ignore, so any left null drop
                    /// out of the output instead of being written as null.
                    /// </summary>
                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductInSikkim_UndJson DeductInSikkim_Und { get; set; }

                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductInHimachalP_UndJson DeductInHimachalP_Und { get; set; }

                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductInUttaranchal_UndJson DeductInUttaranchal_Und { get; set; }

                    /// <summary>
                    /// This property has no attribute, so a null DeductInNorthEast is written as a
                    /// JSON null. When it is set, the nested object is always written, including
                    /// its TotDeductInNorthEast total even when that total is 0.
                    /// </summary>
                    public DeductInNorthEastJson DeductInNorthEast { get; set; }

                    //80ICUnd_80IC_11
                    public Int64 TotSchedule80_IC { get; set; }

                    /// <summary>
                    /// Pairs one code with amount rows. Only the list can be omitted, so an empty
                    /// block still writes its code key.
                    /// </summary>
                    public class DeductInSikkim_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductInHimachalP_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductInUttaranchal_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    //80ICU80IC_10
                    public class DeductInNorthEastJson
                    {
                        /// <summary>
                        /// None of the seven state properties has an attribute, so each unset one
                        /// is written as a null key inside DeductInNorthEast.
                        /// </summary>
                        public Assam_UndJson Assam_Und { get; set; }
                        public ArunachalPradesh_UndJson ArunachalPradesh_Und { get; set; }
                        public Manipur_UndJson Manipur_Und { get; set; }
                        public Mizoram_UndJson Mizoram_Und { get; set; }
                        public Meghalaya_UndJson Meghalaya_Und { get; set; }
                        public Nagaland_UndJson Nagaland_Und { get; set; }
                        public Tripura_UndJson Tripura_Und { get; set; }
                        /// <summary>
                        /// This total is stored, not computed. Nothing here sums the seven state
                        /// blocks, so the caller must keep it consistent with their amount rows.
                        /// </summary>
                        public Int64 TotDeductInNorthEast { get; set; }

                        /// <summary>
                        /// Same code-plus-rows shape as the state blocks in Schedule80_ICJson, but
                        /// a separate type nested one level deeper, reached as
                        /// DeductInNorthEastJson.Assam_UndJson.
                        /// </summary>
                        public class Assam_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }
                            [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                        public class ArunachalPradesh_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }
                            [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                        public class Manipur_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }
                            [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                        public class Mizoram_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }
                            [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                        public class Meghalaya_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }
                            [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                        public class Nagaland_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }
                            [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                        public class Tripura_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }
                            [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                    }
                }
                //80P
                public class Schedule80PJson
                {
                    /// <summary>
                    /// Each clause below follows one pattern: a Code string and two Int64 values.
                    /// Each of the three has a ShouldSerialize method that Newtonsoft calls before
                    /// writing the property with the matching name.
                    /// </summary>
                    public string Sec80P2aiCode { get; set; }
                    /// <summary>
                    /// Returns false for a null or empty code, so the key is omitted. Any other
                    /// text is written, including whitespace only, because IsNullOrEmpty does not
                    /// trim.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiCode()
                    {
                        if ((string.IsNullOrEmpty(Sec80P2aiCode))) return false;
                        else return true;
                    }
                    /// <summary>
                    /// First Int64 of the clause. It is written only when its ShouldSerialize
                    /// method below returns true.
                    /// </summary>
                    public Int64 Sec80P2ai { get; set; }
                    /// <summary>
                    /// Only != 0 is tested, so an explicit 0 can never be written for this key. For
                    /// example, Sec80P2ai = 0 omits the key, 1500 writes 1500, and -1500 is also
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeSec80P2ai()
                    {
                        if ((Sec80P2ai != 0)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// The amount follows the same rule as the value above it, but the two are
                    /// filtered independently. A clause with a value of 0 and an amount of 700
                    /// writes only the amount.
                    /// </summary>
                    public Int64 Sec80P2aiAmt { get; set; }
                    public bool ShouldSerializeSec80P2aiAmt()
                    {
                        if ((Sec80P2aiAmt != 0)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// Repeats the triplet for the next clause. If a property is renamed, its
                    /// ShouldSerialize method must be renamed to match; otherwise Newtonsoft no
                    /// longer finds the method and starts writing nulls or zeros.
                    /// </summary>
                    public string Sec80P2aiiCode { get; set; }
                    public bool ShouldSerializeSec80P2aiiCode()
                    {
                        if ((string.IsNullOrEmpty(Sec80P2aiiCode))) return false;
                        else return true;
                    }
                    public Int64 Sec80P2aii { get; set; }
                    public bool ShouldSerializeSec80P2aii()
                    {
                        if ((Sec80P2aii != 0)) return true;
                        else return false;
                    }
                    public Int64 Sec80P2aiiAmt { get; set; }
                    public bool ShouldSerializeSec80P2aiiAmt()
                    {
                        if ((Sec80P2aiiAmt != 0)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// Same triplet again. Each of the three filters looks only at its own
                    /// property, so a code can be written with no amounts, or amounts with no code.
                    /// </summary>
                    public string Sec80P2aiiiCode { get; set; }
                    public bool ShouldSerializeSec80P2aiiiCode()
                    {
                        if ((string.IsNullOrEmpty(Sec80P2aiiiCode))) return false;
                        else return true;
                    }
                    public Int64 Sec80P2aiii { get; set; }
                    public bool ShouldSerializeSec80P2aiii()
                    {
                        if ((Sec80P2aiii != 0)) return true;
                        else return false;
                    }
                    public Int64 Sec80P2aiiiAmt { get; set; }
                    public bool ShouldSerializeSec80P2aiiiAmt()
                    {
                        if ((Sec80P2aiiiAmt != 0)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// Same triplet. A clause that is entirely unset produces no keys at all,
                    /// because its code is null and both values are 0.
                    /// </summary>
                    public string Sec80P2aivCode { get; set; }
                    public bool ShouldSerializeSec80P2aivCode()
                    {
                        if ((string.IsNullOrEmpty(Sec80P2aivCode))) return false;
                        else return true;
                    }
                    public Int64 Sec80P2aiv { get; set; }
                    public bool ShouldSerializeSec80P2aiv()
                    {
                        if ((Sec80P2aiv != 0)) return true;
                        else return false;
                    }
                    public Int64 Sec80P2aivAmt { get; set; }
                    public bool ShouldSerializeSec80P2aivAmt()
                    {
                        if ((Sec80P2aivAmt != 0)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// Same triplet and filters as the clauses above.
                    /// </summary>
                    public string Sec80P2avCode { get; set; }
                    public bool ShouldSerializeSec80P2avCode()
                    {
                        if ((string.IsNullOrEmpty(Sec80P2avCode))) return false;
                        else return true;
                    }
                    public Int64 Sec80P2av { get; set; }
                    public bool ShouldSerializeSec80P2av()
                    {
                        if ((Sec80P2av != 0)) return true;
                        else return false;
                    }
                    public Int64 Sec80P2avAmt { get; set; }
                    public bool ShouldSerializeSec80P2avAmt()
                    {
                        if ((Sec80P2avAmt != 0)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// Same triplet. Since a zero is dropped on write and reads back as 0, values
                    /// survive a round trip.
                    /// </summary>
                    public string Sec80P2aviCode { get; set; }
                    public bool ShouldSerializeSec80P2aviCode()
                    {
                        if ((string.IsNullOrEmpty(Sec80P2aviCode))) return false;
                        else return true;
                    }
                    public Int64 Sec80P2avi { get; set; }
                    public bool ShouldSerializeSec80P2avi()
                    {
                        if ((Sec80P2avi != 0)) return true;
                        else return false;
                    }
                    public Int64 Sec80P2aviAmt { get; set; }
                    public bool ShouldSerializeSec80P2aviAmt()
                    {
                        if ((Sec80P2aviAmt != 0)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// Same triplet for the last of the clauses in the a group.
                    /// </summary>
                    public string Sec80P2aviiCode { get; set; }
                    public bool ShouldSerializeSec80P2aviiCode()
                    {
                        if ((string.IsNullOrEmpty(Sec80P2aviiCode))) return false;
                        else return true;
                    }
                    public Int64 Sec80P2avii { get; set; }
                    public bool ShouldSerializeSec80P2avii()
                    {
                        if ((Sec80P2avii != 0)) return true;
                        else return false;
                    }
                    public Int64 Sec80P2aviiAmt { get; set; }
                    public bool ShouldSerializeSec80P2aviiAmt()
                    {
                        if ((Sec80P2aviiAmt != 0)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// The clauses from here on follow the b, c, d, e and f lettering but keep the
                    /// same three-member pattern and the same filters.
                    /// </summary>
                    public string Sec80P2bCode { get; set; }
                    public bool ShouldSerializeSec80P2bCode()
                    {
                        if ((string.IsNullOrEmpty(Sec80P2bCode))) return false;
                        else return true;
                    }
                    public Int64 Sec80P2b { get; set; }
                    public bool ShouldSerializeSec80P2b()
                    {
                        if ((Sec80P2b != 0)) return true;
                        else return false;
                    }
                    public Int64 Sec80P2bAmt { get; set; }
                    public bool ShouldSerializeSec80P2bAmt()
                    {
                        if ((Sec80P2bAmt != 0)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// Same triplet. Only the property names differ, so adding a clause means
                    /// copying all three properties and all three methods with matching names.
                    /// </summary>
                    public string Sec80P2ciCode { get; set; }
                    public bool ShouldSerializeSec80P2ciCode()
                    {
                        if ((string.IsNullOrEmpty(Sec80P2ciCode))) return false;
                        else return true;
                    }
                    public Int64 Sec80P2ci { get; set; }
                    public bool ShouldSerializeSec80P2ci()
                    {
                        if ((Sec80P2ci != 0)) return true;
                        else return false;
                    }
                    public Int64 Sec80P2ciAmt { get; set; }
                    public bool ShouldSerializeSec80P2ciAmt()
                    {
                        if ((Sec80P2ciAmt != 0)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// Same triplet and filters as the clause above.
                    /// </summary>
                    public string Sec80P2ciiCode { get; set; }
                    public bool ShouldSerializeSec80P2ciiCode()
                    {
                        if ((string.IsNullOrEmpty(Sec80P2ciiCode))) return false;
                        else return true;
                    }
                    public Int64 Sec80P2cii { get; set; }
                    public bool ShouldSerializeSec80P2cii()
                    {
                        if ((Sec80P2cii != 0)) return true;
                        else return false;
                    }
                    public Int64 Sec80P2ciiAmt { get; set; }
                    public bool ShouldSerializeSec80P2ciiAmt()
                    {
                        if ((Sec80P2ciiAmt != 0)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// Same triplet. An empty code is suppressed whatever the two values hold.
                    /// </summary>
                    public string Sec80P2dCode { get; set; }
                    public bool ShouldSerializeSec80P2dCode()
                    {
                        if ((string.IsNullOrEmpty(Sec80P2dCode))) return false;
                        else return true;
                    }
                    public Int64 Sec80P2d { get; set; }
                    public bool ShouldSerializeSec80P2d()
                    {
                        if ((Sec80P2d != 0)) return true;
                        else return false;
                    }
                    public Int64 Sec80P2dAmt { get; set; }
                    public bool ShouldSerializeSec80P2dAmt()
                    {
                        if ((Sec80P2dAmt != 0)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// Same triplet. Zero values are dropped one by one, not per clause.
                    /// </summary>
                    public string Sec80P2eCode { get; set; }
                    public bool ShouldSerializeSec80P2eCode()
                    {
                        if ((string.IsNullOrEmpty(Sec80P2eCode))) return false;
                        else return true;
                    }
                    public Int64 Sec80P2e { get; set; }
                    public bool ShouldSerializeSec80P2e()
                    {
                        if ((Sec80P2e != 0)) return true;
                        else return false;
                    }
                    public Int64 Sec80P2eAmt { get; set; }
                    public bool ShouldSerializeSec80P2eAmt()
                    {
                        if ((Sec80P2eAmt != 0)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// Last clause triplet, with the same rules as the others.
                    /// </summary>
                    public string Sec80P2fCode { get; set; }
                    public bool ShouldSerializeSec80P2fCode()
                    {
                        if ((string.IsNullOrEmpty(Sec80P2fCode))) return false;
                        else return true;
                    }
                    public Int64 Sec80P2f { get; set; }
                    public bool ShouldSerializeSec80P2f()
                    {
                        if ((Sec80P2f != 0)) return true;
                        else return false;
                    }
                    public Int64 Sec80P2fAmt { get; set; }
                    public bool ShouldSerializeSec80P2fAmt()
                    {
                        if ((Sec80P2fAmt != 0)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// Unlike the clause fields, the two totals have no ShouldSerialize method and
                    /// are always written, 0 included. They are not derived from the clause amounts
                    /// here, so the caller must set them.
                    /// </summary>
                    public Int64 Sec80PTotal { get; set; }
                    public Int64 Sec80PTotalAmt { get; set; }

                }
                //80QRSchedule
                public class ScheduleVIAJson
                {
                    /// <summary>
                    /// The two blocks have identical member lists. Neither property has
                    /// NullValueHandling, so each is written as null when unset.
                    /// </summary>
                    public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }
                    public DeductUndChapVIAJson DeductUndChapVIA { get; set; }
                    /// <summary>
                    /// Every field is a plain Int64 with no ShouldSerialize method, so whenever the
                    /// object is non-null all seventeen keys are written, zeros included.
                    /// </summary>
                    public class UsrDeductUndChapVIAJson
                    {
                        public Int64 Section80G { get; set; }
                        public Int64 Section80GGA { get; set; }
                        public Int64 Section80GGC { get; set; }
                        /// <summary>
                        /// This subtotal is stored, not computed from Section80G, Section80GGA and
                        /// Section80GGC, so keep it consistent when editing those fields.
                        /// </summary>
                        public Int64 TotPartBchapterVIA { get; set; }
                        public Int64 Section80IA { get; set; }
                        public Int64 Section80IAB { get; set; }
                        public Int64 Section80IAC { get; set; }
                        public Int64 Section80IB { get; set; }
                        public Int64 Section80IBA { get; set; }
                        public Int64 Section80IC { get; set; }
                        public Int64 Section80JJA { get; set; }
                        public Int64 Section80JJAA { get; set; }
                        public Int64 Section80LA { get; set; }
                        public Int64 Section80LA_1A { get; set; }
                        public Int64 Section80P { get; set; }
                        /// <summary>
                        /// Like the Part B subtotal, this is not summed from the section fields
                        /// listed before it.
                        /// </summary>
                        public Int64 TotPartCchapterVIA { get; set; }
                        /// <summary>
                        /// The grand total is also independent. For example, Part B of 100 and Part
                        /// C of 50 still need 150 assigned here explicitly.
                        /// </summary>
                        public Int64 TotalChapVIADeductions { get; set; }
                    }
                    /// <summary>
                    /// Mirrors UsrDeductUndChapVIAJson field for field, so values can be copied
                    /// between the two by name. A field added to one class is not added to the
                    /// other.
                    /// </summary>
                    public class DeductUndChapVIAJson
                    {
                        public Int64 Section80G { get; set; }
                        public Int64 Section80GGA { get; set; }
                        public Int64 Section80GGC { get; set; }
                        public Int64 TotPartBchapterVIA { get; set; }
                        public Int64 Section80IA { get; set; }
                        public Int64 Section80IAB { get; set; }
                        public Int64 Section80IAC { get; set; }
                        public Int64 Section80IB { get; set; }
                        public Int64 Section80IBA { get; set; }
                        public Int64 Section80IC { get; set; }
                        public Int64 Section80JJA { get; set; }
                        public Int64 Section80JJAA { get; set; }
                        public Int64 Section80LA { get; set; }
                        public Int64 Section80LA_1A { get; set; }
                        public Int64 Section80P { get; set; }
                        public Int64 TotPartCchapterVIA { get; set; }
                        public Int64 TotalChapVIADeductions { get; set; }
                    }

                }
                //115JBAMT
                public class ScheduleAMTJson
                {
                    public Int64 TotalIncItem13 { get; set; }
                    /// <summary>
                    /// Has no NullValueHandling attribute, so a null list is written as null, while
                    /// an empty list is written as [].
                    /// </summary>
                    public List<AdjustmentSec115JCJson> AdjustmentSec115JC { get; set; }
                    /// <summary>
                    /// The combined adjustment and its IFSC and Other parts are separate fields.
                    /// Nothing here checks that the parts add up to it.
                    /// </summary>
                    public Int64 AdjustedUnderSec115JC { get; set; }
                    public Int64 AdjustedUnderSec115JCIFSC { get; set; }
                    public Int64 AdjustedUnderSec115JCOther { get; set; }
                    public Int64 TaxPayableUnderSec115JC { get; set; }
                    /// <summary>
                    /// One adjustment row. Its fields are all plain Int64, so every key is written,
                    /// 0 included.
                    /// </summary>
                    public class AdjustmentSec115JCJson
                    {
                        public Int64 DeductClaimSec6A { get; set; }
                        public Int64 DeductClaimSec10AA { get; set; }
                        public Int64 DeductClaimSec35AD { get; set; }
                        /// <summary>
                        /// Caller-maintained. For example, claims of 100, 200 and 300 need Total
                        /// set to 600 explicitly, because it is never computed from them.
                        /// </summary>
                        public Int64 Total { get; set; }
                    }
                }
                //115JBACredit
                public class ScheduleAMTCJson
                {
                    public Int64 TaxSection115JC { get; set; }
                    public Int64 TaxOthProvisions { get; set; }
                    public Int64 AmtTaxCreditAvailable { get; set; }
                    /// <summary>
                    /// Omitted from the output when null and written as [] when empty. Each row
                    /// covers one assessment year.
                    /// </summary>
                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }
                    public class ScheduleAMTCDtlsJson
                    {
                        /// <summary>
                        /// Kept as text, so nothing here checks its format or whether it repeats
                        /// across rows.
                        /// </summary>
                        public string AssYr { get; set; }
                        public Int64 AmtCreditFwd { get; set; }
                        public Int64 AmtCreditSetOfEy { get; set; }
                        public Int64 AmtCreditBalBroughtFwd { get; set; }
                        public Int64 AmtCreditUtilized { get; set; }
                        /// <summary>
                        /// Stored per row. Nothing here relates the brought-forward, utilised and
                        /// carry-forward amounts to one another.
                        /// </summary>
                        public Int64 BalAmtCreditCarryFwd { get; set; }
                    }
                    public string CurrAssYr { get; set; }
                    /// <summary>
                    /// Drops CurrAssYr from the output when it is null or empty. The current-year
                    /// amounts after it have no such rule and are always written.
                    /// </summary>
                    public bool ShouldSerializeCurrAssYr()
                    {
                        if ((string.IsNullOrEmpty(CurrAssYr))) return false;
                        else return true;
                    }
                    public Int64 CurrYrAmtCreditFwd { get; set; }
                    public Int64 CurrYrCreditBalBF { get; set; }
                    public Int64 CurrYrCreditCarryFwd { get; set; }
                    /// <summary>
                    /// The Tot fields are stored totals and are not summed from ScheduleAMTCDtls.
                    /// They must be recomputed by the caller whenever rows change.
                    /// </summary>
                    public Int64 TotAMTGross { get; set; }
                    public Int64 TotSetOffEys { get; set; }
                    public Int64 TotBalBF { get; set; }
                    public Int64 TotAmtCreditUtilisedCY { get; set; }
                    public Int64 TotBalAMTCreditCF { get; set; }
                    /// <summary>
                    /// Both remaining fields are plain Int64 values and are always written, even
                    /// when 0.
                    /// </summary>
                    public Int64 TaxSection115JD { get; set; }
                    public Int64 AmtLiabilityAvailable { get; set; }
                }
            }
        }
    }
}
