/*
 * Models nested JSON records of deduction schedules that Newtonsoft.Json reads and writes by
 * property name, with outer schedule classes reaching inner entry classes through properties typed
 * with those nested classes. Most entries are a code string plus a list of Sch80DeductAmtDtlsJson
 * amount rows, alongside long totals. Output is trimmed in two ways the serializer honours by
 * convention: JsonProperty attributes with NullValueHandling.Ignore drop null references, and
 * public ShouldSerializeX methods drop property X when they return false. No class here derives
 * one value from another, so every total is written exactly as assigned, and on reading, absent
 * keys leave longs at 0 and references at null.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5U_23MainJson
    {

        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class Schedule80_IAJson
                {
                    /// <summary>
                    /// This property has no NullValueHandling attribute, so under default
                    /// serializer settings an unset value is written as an explicit JSON null
                    /// rather than being omitted.
                    /// </summary>
                    public DeductUs80_IA_4_ivJson DeductUs80_IA_4_iv { get; set; }

                    /// <summary>
                    /// Stored as given: nothing in this class adds DeductAmountSec80 rows into it,
                    /// so whoever fills the schedule has to keep it consistent with the detail
                    /// lists before serializing.
                    /// </summary>
                    public long TotSchedule80_IA { get; set; }

                    /// <summary>
                    /// The five DeductUs80_IA_4 nested classes share one shape, a code string plus
                    /// a list of amount rows. Neither member carries an ignore attribute, so with
                    /// default settings a null code or null list is written as null, and an empty
                    /// list is written as [].
                    /// </summary>
                    public class DeductUs80_IA_4_iJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class DeductUs80_IA_4_iiJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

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
                /// <summary>
                /// Groups the entry objects under one Sch80SectionCode. Each entry type is a nested
                /// Und class below, again a code plus amount rows. Of the five entry properties,
                /// only DeductFruitVegUs80_IB_11A_Und is dropped when null; the other four are
                /// written as null when unset.
                /// </summary>
                public class Schedule80_IBJson
                {
                    public string Sch80SectionCode { get; set; }

                    public DeductJKLocUs80_IB_4_UndJson DeductJKLocUs80_IB_4_Und { get; set; }

                    public DeductMinOilUs80_IB_9_UndJson DeductMinOilUs80_IB_9_Und { get; set; }

                    public DeductHousUs80_IB_10_UndJson DeductHousUs80_IB_10_Und { get; set; }

                    /// <summary>
                    /// With Ignore here, leaving this reference null removes the key from the
                    /// output, whereas DeductFoodGrainUs80_IB_11A_Und below, of the same shape,
                    /// would appear as null. On reading, a JSON null for this key is skipped rather
                    /// than assigned, so any value already on the object stays in place.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductFruitVegUs80_IB_11A_UndJson DeductFruitVegUs80_IB_11A_Und { get; set; }

                    public DeductFoodGrainUs80_IB_11A_UndJson DeductFoodGrainUs80_IB_11A_Und { get; set; }

                    /// <summary>
                    /// Written as assigned; the Und entries' DeductAmountSec80 rows are not summed
                    /// into it anywhere in this class.
                    /// </summary>
                    public long TotSchedule80_IB { get; set; }

                    /// <summary>
                    /// In each Und class the attribute sits above a blank line but still binds to
                    /// the next member, the list, so a null list is omitted while the code string
                    /// is always written, as null if unset. An empty list is not null and still
                    /// appears as [].
                    /// </summary>
                    public class DeductJKLocUs80_IB_4_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class DeductMultiplexUs80_IB_7A_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class DeductConvCentUs80_IB_7B_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class DeductMinOilUs80_IB_9_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class DeductHousUs80_IB_10_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class DeductFruitVegUs80_IB_11A_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class DeductFoodGrainUs80_IB_11A_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class DeductRurHospUs80_IB_11B_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class DeductHospAnyAreaUs80IB_11C_UndJson
                    {

                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                }
                /// <summary>
                /// Three entry properties here are dropped when null, but DeductInNorthEast has no
                /// attribute, so an unset DeductInNorthEast is written as null. Declaration order
                /// sets the default key order in the output, so moving properties changes key order
                /// but not content.
                /// </summary>
                public class Schedule80_ICJson
                {
                    public string Sch80SectionCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public DeductInSikkim_UndJson DeductInSikkim_Und { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public DeductInHimachalP_UndJson DeductInHimachalP_Und { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public DeductInUttaranchal_UndJson DeductInUttaranchal_Und { get; set; }

                    /// <summary>
                    /// Nested object with seven sub-entries of its own; none of the seven
                    /// properties carries an ignore attribute, so each null one appears as null
                    /// under default settings.
                    /// </summary>
                    public DeductInNorthEastJson DeductInNorthEast { get; set; }

                    /// <summary>
                    /// Independent of TotDeductInNorthEast and of every amount list; no code here
                    /// adds them together, so the caller sets it.
                    /// </summary>
                    public long TotSchedule80_IC { get; set; }

                    public class DeductInSikkim_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class DeductInHimachalP_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class DeductInUttaranchal_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    /// <summary>
                    /// Each of the seven Und classes below has the same two members as the other
                    /// entry types, and only the list is skipped when null. TotDeductInNorthEast is
                    /// a separate stored value, not a sum of the seven lists.
                    /// </summary>
                    public class DeductInNorthEastJson
                    {
                        public Assam_UndJson Assam_Und { get; set; }

                        public ArunachalPradesh_UndJson ArunachalPradesh_Und { get; set; }

                        public Manipur_UndJson Manipur_Und { get; set; }

                        public Mizoram_UndJson Mizoram_Und { get; set; }

                        public Meghalaya_UndJson Meghalaya_Und { get; set; }

                        public Nagaland_UndJson Nagaland_Und { get; set; }

                        public Tripura_UndJson Tripura_Und { get; set; }

                        public long TotDeductInNorthEast { get; set; }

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
                /// <summary>
                /// Holds triples of Code, value and Amt fields, each paired with a ShouldSerialize
                /// method that Newtonsoft.Json finds by name and calls per property while writing;
                /// a property whose method returns false is left out of the JSON. The methods only
                /// affect writing: reading a document sets whichever of these keys are present and
                /// leaves the rest at null or 0.
                /// </summary>
                public class Schedule80PJson
                {
                    public string Sec80P2aiCode { get; set; }

                    /// <summary>
                    /// Code strings are dropped when null or empty: both "" and null omit the key,
                    /// while a single space is still written, since IsNullOrEmpty does not trim.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aiCode))
                            return false;
                        else
                            return true;
                    }

                    public long Sec80P2ai { get; set; }

                    /// <summary>
                    /// Numeric fields are dropped only when exactly 0, so any nonzero value,
                    /// negative included, is written. Trace: Sec80P2aiCode = null, Sec80P2ai = 0,
                    /// Sec80P2aiAmt = 500 yields only "Sec80P2aiAmt":500 for this triple. As a
                    /// result a real zero is never emitted explicitly and reads back the same as an
                    /// absent key.
                    /// </summary>
                    public bool ShouldSerializeSec80P2ai()
                    {
                        if (Sec80P2ai != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2aiAmt { get; set; }

                    public bool ShouldSerializeSec80P2aiAmt()
                    {
                        if (Sec80P2aiAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Every later triple, aii through f, repeats the same three rules. A new field
                    /// needs its own method named ShouldSerialize plus the exact property name; if
                    /// the name does not match, the serializer does not find it and the field is
                    /// always written.
                    /// </summary>
                    public string Sec80P2aiiCode { get; set; }

                    public bool ShouldSerializeSec80P2aiiCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aiiCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2aii { get; set; }

                    public bool ShouldSerializeSec80P2aii()
                    {
                        if (Sec80P2aii != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2aiiAmt { get; set; }

                    public bool ShouldSerializeSec80P2aiiAmt()
                    {
                        if (Sec80P2aiiAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string Sec80P2aiiiCode { get; set; }

                    public bool ShouldSerializeSec80P2aiiiCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aiiiCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2aiii { get; set; }

                    public bool ShouldSerializeSec80P2aiii()
                    {
                        if (Sec80P2aiii != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2aiiiAmt { get; set; }

                    public bool ShouldSerializeSec80P2aiiiAmt()
                    {
                        if (Sec80P2aiiiAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string Sec80P2aivCode { get; set; }

                    public bool ShouldSerializeSec80P2aivCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aivCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2aiv { get; set; }

                    public bool ShouldSerializeSec80P2aiv()
                    {
                        if (Sec80P2aiv != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2aivAmt { get; set; }

                    public bool ShouldSerializeSec80P2aivAmt()
                    {
                        if (Sec80P2aivAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string Sec80P2avCode { get; set; }

                    public bool ShouldSerializeSec80P2avCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2avCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2av { get; set; }

                    public bool ShouldSerializeSec80P2av()
                    {
                        if (Sec80P2av != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2avAmt { get; set; }

                    public bool ShouldSerializeSec80P2avAmt()
                    {
                        if (Sec80P2avAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string Sec80P2aviCode { get; set; }

                    public bool ShouldSerializeSec80P2aviCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aviCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2avi { get; set; }

                    public bool ShouldSerializeSec80P2avi()
                    {
                        if (Sec80P2avi != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2aviAmt { get; set; }

                    public bool ShouldSerializeSec80P2aviAmt()
                    {
                        if (Sec80P2aviAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string Sec80P2aviiCode { get; set; }

                    public bool ShouldSerializeSec80P2aviiCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aviiCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2avii { get; set; }

                    public bool ShouldSerializeSec80P2avii()
                    {
                        if (Sec80P2avii != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2aviiAmt { get; set; }

                    public bool ShouldSerializeSec80P2aviiAmt()
                    {
                        if (Sec80P2aviiAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string Sec80P2bCode { get; set; }

                    public bool ShouldSerializeSec80P2bCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2bCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2b { get; set; }

                    public bool ShouldSerializeSec80P2b()
                    {
                        if (Sec80P2b != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2bAmt { get; set; }

                    public bool ShouldSerializeSec80P2bAmt()
                    {
                        if (Sec80P2bAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string Sec80P2ciCode { get; set; }

                    public bool ShouldSerializeSec80P2ciCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2ciCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2ci { get; set; }

                    public bool ShouldSerializeSec80P2ci()
                    {
                        if (Sec80P2ci != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2ciAmt { get; set; }

                    public bool ShouldSerializeSec80P2ciAmt()
                    {
                        if (Sec80P2ciAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string Sec80P2ciiCode { get; set; }

                    public bool ShouldSerializeSec80P2ciiCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2ciiCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2cii { get; set; }

                    public bool ShouldSerializeSec80P2cii()
                    {
                        if (Sec80P2cii != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2ciiAmt { get; set; }

                    public bool ShouldSerializeSec80P2ciiAmt()
                    {
                        if (Sec80P2ciiAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string Sec80P2dCode { get; set; }

                    public bool ShouldSerializeSec80P2dCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2dCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2d { get; set; }

                    public bool ShouldSerializeSec80P2d()
                    {
                        if (Sec80P2d != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2dAmt { get; set; }

                    public bool ShouldSerializeSec80P2dAmt()
                    {
                        if (Sec80P2dAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string Sec80P2eCode { get; set; }

                    public bool ShouldSerializeSec80P2eCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2eCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2e { get; set; }

                    public bool ShouldSerializeSec80P2e()
                    {
                        if (Sec80P2e != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2eAmt { get; set; }

                    public bool ShouldSerializeSec80P2eAmt()
                    {
                        if (Sec80P2eAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string Sec80P2fCode { get; set; }

                    public bool ShouldSerializeSec80P2fCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2fCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2f { get; set; }

                    public bool ShouldSerializeSec80P2f()
                    {
                        if (Sec80P2f != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Sec80P2fAmt { get; set; }

                    public bool ShouldSerializeSec80P2fAmt()
                    {
                        if (Sec80P2fAmt != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Neither total has a ShouldSerialize method, so both are always written, as 0
                    /// even when every triple above is omitted; nothing in this class adds the
                    /// triples into them.
                    /// </summary>
                    public long Sec80PTotal { get; set; }

                    public long Sec80PTotalAmt { get; set; }
                }
                /// <summary>
                /// Single amount row type shared by every detail list in the Schedule80_IAJson,
                /// Schedule80_IBJson and Schedule80_ICJson entry classes, so changing its members
                /// changes the JSON of all of them at once.
                /// </summary>
                public class Sch80DeductAmtDtlsJson
                {
                    /// <summary>
                    /// A long with no ShouldSerialize method, so each row always writes this key,
                    /// as 0 if unset.
                    /// </summary>
                    public long DeductAmountSec80 { get; set; }
                }
                /// <summary>
                /// Pairs two blocks with identical property names and types; because the serializer
                /// maps by name, both emit the same key set and copying one into the other is a
                /// name-for-name assignment. Neither block has ignore attributes or ShouldSerialize
                /// methods, so every field appears, defaulting to 0.
                /// </summary>
                public class ScheduleVIAJson
                {
                    /// <summary>
                    /// Null blocks are written as null under default settings rather than omitted,
                    /// so a reader sees the key either way.
                    /// </summary>
                    public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }

                    public DeductUndChapVIAJson DeductUndChapVIA { get; set; }

                    public class UsrDeductUndChapVIAJson
                    {
                        public long Section80G { get; set; }

                        public long Section80GGA { get; set; }

                        public long Section80GGC { get; set; }

                        /// <summary>
                        /// This subtotal and TotPartCchapterVIA and TotalChapVIADeductions are
                        /// stored values, not computed from the section fields around them. Their
                        /// position between sections is also their default position in the output.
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

                        public long TotalChapVIADeductions { get; set; }
                    }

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
                }

                /// <summary>
                /// AdjustmentSec115JC is a list of adjustment rows, each with its own Total; the
                /// three AdjustedUnderSec115JC fields and TaxPayableUnderSec115JC are separate
                /// stored values, not sums over the rows. The list has no ignore attribute, so null
                /// is written as null and an empty list as [].
                /// </summary>
                public class ScheduleAMTJson
                {
                    public long TotalIncItem13 { get; set; }

                    public List<AdjustmentSec115JCJson> AdjustmentSec115JC { get; set; }

                    public long AdjustedUnderSec115JC { get; set; }

                    public long AdjustedUnderSec115JCIFSC { get; set; }

                    public long AdjustedUnderSec115JCOther { get; set; }

                    public long TaxPayableUnderSec115JC { get; set; }

                    public class AdjustmentSec115JCJson
                    {
                        public long DeductClaimSec6A { get; set; }

                        public long DeductClaimSec10AA { get; set; }

                        public long DeductClaimSec35AD { get; set; }

                        /// <summary>
                        /// Not computed from the three DeductClaim fields: rows with 100, 200 and 0
                        /// leave Total at 0 unless it is set to 300 explicitly.
                        /// </summary>
                        public long Total { get; set; }
                    }
                }

                public partial class ScheduleAMTCJson
                {
                    /// <summary>
                    /// Mixes always-written long fields with two trimmed members: ScheduleAMTCDtls
                    /// is omitted when null, and CurrAssYr when null or empty. The credit balance
                    /// fields are stored independently, and no code here ties TotBalBF,
                    /// TotAmtCreditUtilisedCY and TotBalAMTCreditCF together.
                    /// </summary>
                    public long TaxSection115JC { get; set; }

                    public long TaxOthProvisions { get; set; }

                    public long AmtTaxCreditAvailable { get; set; }
                    /// <summary>
                    /// Omitted when null, but an empty list is still written as []; on reading, a
                    /// JSON null here is skipped rather than assigned.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }

                    public string CurrAssYr { get; set; }

                    /// <summary>
                    /// Same rule as the code strings in Schedule80PJson: null or "" drops the key,
                    /// any other string, even whitespace, is written.
                    /// </summary>
                    public bool ShouldSerializeCurrAssYr()
                    {
                        if (string.IsNullOrEmpty(CurrAssYr))
                            return false;
                        else
                            return true;
                    }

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

                    public partial class ScheduleAMTCDtlsJson
                    {
                        /// <summary>
                        /// Unlike CurrAssYr, this has no ShouldSerialize method or attribute, so
                        /// each detail row writes it, as null when unset.
                        /// </summary>
                        public string AssYr { get; set; }
                    }
                }
            }
        }

    }
}
