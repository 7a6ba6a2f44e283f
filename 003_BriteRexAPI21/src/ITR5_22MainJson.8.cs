/*
 * Holds the shape of several return schedules as plain classes that Newtonsoft.Json writes to JSON
 * and reads back. None of them computes anything, and every total is kept exactly as assigned.
 * Output is trimmed in two ways: a property marked with NullValueHandling.Ignore is left out when
 * null, and a property paired with a public ShouldSerialize method named after it is left out when
 * that method returns false. Here that means a null or empty string, or a long equal to zero.
 * Other properties carry no rule of their own, so whether a zero or null appears depends on the
 * serializer's settings. Nested classes mirror the nesting of the JSON objects, and
 * Sch80DeductAmtDtlsJson is the row type shared by the deduction lists under Schedule80_ICJson.
 */
using System.Collections.Generic;
using System.Linq.Expressions;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5_22MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {

                public partial class Schedule80_ICJson
                {
                    public partial class DeductInSikkim_UndJson
                    {
                        /// <summary>
                        /// When the list is null its key is left out of the output, and while
                        /// reading, a JSON null is skipped rather than assigned. An empty list is
                        /// not null, so it is still written as an empty array.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    /// <summary>
                    /// Each per-area class in this schedule has the same two members: a location or
                    /// description code and a list of amount rows. Each is still its own type, so
                    /// an instance of one cannot be assigned to a property typed as another; copy
                    /// the two members instead.
                    /// </summary>
                    public class DeductInHimachalP_UndJson
                    {
                        /// <summary>
                        /// The code has no attribute and no ShouldSerialize method, so a null code
                        /// is not dropped by this class the way the list beside it is.
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// Each row holds a single amount. An area with several amounts carries
                        /// several rows, and this class keeps no sum of them.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    /// <summary>
                    /// Its members are identical to DeductInHimachalP_UndJson's. With the default
                    /// contract resolver, JSON keys come from the property names, so renaming a
                    /// member here changes only this area's key.
                    /// </summary>
                    public class DeductInUttaranchal_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    /// <summary>
                    /// Groups seven per-area objects, each with the code-plus-rows shape, and a
                    /// stored total. Nothing in the class adds the areas' rows into the total, so
                    /// the code that fills the object must set it, and any value is written
                    /// unchanged.
                    /// </summary>
                    public class DeductInNorthEastJson
                    {
                        /// <summary>
                        /// None of the seven area properties carries NullValueHandling.Ignore, so
                        /// an area left null is not dropped by this class, unlike a null row list
                        /// inside an area.
                        /// </summary>
                        public Assam_UndJson Assam_Und { get; set; }
                        public ArunachalPradesh_UndJson ArunachalPradesh_Und { get; set; }
                        public Manipur_UndJson Manipur_Und { get; set; }
                        public Mizoram_UndJson Mizoram_Und { get; set; }
                        public Meghalaya_UndJson Meghalaya_Und { get; set; }
                        public Nagaland_UndJson Nagaland_Und { get; set; }
                        public Tripura_UndJson Tripura_Und { get; set; }
                        /// <summary>
                        /// A long with no ShouldSerialize method, so a total of 0 is not suppressed
                        /// here and can be written even when every area is null.
                        /// </summary>
                        public long TotDeductInNorthEast { get; set; }
                        /// <summary>
                        /// The area classes are nested inside DeductInNorthEastJson, so code
                        /// outside it names them through it, for example
                        /// DeductInNorthEastJson.Assam_UndJson.
                        /// </summary>
                        public class Assam_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }
                            /// <summary>
                            /// Example: rows of 1000 and 2500 are written as an array of two
                            /// objects, each holding DeductAmountSec80. The sum of 3500 exists only
                            /// if the caller stores it in TotDeductInNorthEast.
                            /// </summary>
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
                        /// <summary>
                        /// Last of the seven areas. Adding an area means a new nested class plus a
                        /// property on DeductInNorthEastJson, and the caller still has to include
                        /// it in the total.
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
                /// Holds thirteen groups of three members each, a code string, a long and a long
                /// amount, followed by two totals. Every member of a group has its own
                /// ShouldSerialize method, so the three are dropped independently; a group with
                /// only its amount set writes just that one key.
                /// </summary>
                public class Schedule80PJson
                {
                    /// <summary>
                    /// The serializer finds ShouldSerializeSec80P2aiCode by its name. Rename the
                    /// method together with the property, or the rule silently stops applying and
                    /// the key is always written.
                    /// </summary>
                    public string Sec80P2aiCode { get; set; }
                    /// <summary>
                    /// Returns false for both null and "", so an empty code is written the same way
                    /// as no code: not at all. On reading, a missing key leaves the property null,
                    /// so a "" set before writing comes back as null.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aiCode))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    /// <summary>
                    /// A long defaults to 0, so a new instance writes none of this group's numbers
                    /// until they are set to something else.
                    /// </summary>
                    public long Sec80P2ai { get; set; }
                    /// <summary>
                    /// Tests != 0 rather than &gt; 0, so a value of -1 is written and only 0 is
                    /// left out.
                    /// </summary>
                    public bool ShouldSerializeSec80P2ai()
                    {
                        if (Sec80P2ai != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    /// <summary>
                    /// Example: with Sec80P2ai = 0, Sec80P2aiAmt = 5000 and no code, this group
                    /// writes only "Sec80P2aiAmt": 5000.
                    /// </summary>
                    public long Sec80P2aiAmt { get; set; }
                    public bool ShouldSerializeSec80P2aiAmt()
                    {
                        if (Sec80P2aiAmt != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    /// <summary>
                    /// Groups do not depend on one another, and neither do their members. Setting
                    /// this code while Sec80P2aii and Sec80P2aiiAmt stay 0 writes the code key
                    /// alone.
                    /// </summary>
                    public string Sec80P2aiiCode { get; set; }
                    public bool ShouldSerializeSec80P2aiiCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aiiCode))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    /// <summary>
                    /// Reading JSON without this key leaves 0, which is also the value that writing
                    /// suppressed. A zero therefore round-trips correctly even though it is never
                    /// written.
                    /// </summary>
                    public long Sec80P2aii { get; set; }
                    public bool ShouldSerializeSec80P2aii()
                    {
                        if (Sec80P2aii != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    public long Sec80P2aiiAmt { get; set; }
                    /// <summary>
                    /// Same test as the value beside it. The amount and the value are checked
                    /// separately, so one can be written while the other is dropped.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiiAmt()
                    {
                        if (Sec80P2aiiAmt != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    /// <summary>
                    /// A code made only of spaces, such as " ", is not empty to
                    /// string.IsNullOrEmpty, so it passes the test and is written.
                    /// </summary>
                    public string Sec80P2aiiiCode { get; set; }
                    public bool ShouldSerializeSec80P2aiiiCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aiiiCode))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public long Sec80P2aiii { get; set; }
                    public bool ShouldSerializeSec80P2aiii()
                    {
                        if (Sec80P2aiii != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    /// <summary>
                    /// Example: 0 is left out, while 250 and -250 are both written.
                    /// </summary>
                    public long Sec80P2aiiiAmt { get; set; }
                    public bool ShouldSerializeSec80P2aiiiAmt()
                    {
                        if (Sec80P2aiiiAmt != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    /// <summary>
                    /// The fourth group follows the first three exactly: its code is kept only when
                    /// non-empty, and its two longs only when non-zero.
                    /// </summary>
                    public string Sec80P2aivCode { get; set; }
                    public bool ShouldSerializeSec80P2aivCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aivCode))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public long Sec80P2aiv { get; set; }
                    public bool ShouldSerializeSec80P2aiv()
                    {
                        if (Sec80P2aiv != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    /// <summary>
                    /// Values are whole numbers only; a long cannot carry a fractional amount such
                    /// as 10.5.
                    /// </summary>
                    public long Sec80P2aivAmt { get; set; }
                    public bool ShouldSerializeSec80P2aivAmt()
                    {
                        if (Sec80P2aivAmt != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    /// <summary>
                    /// The group keys are distinct property names, so the JSON keys for this group
                    /// cannot collide with those of any other group.
                    /// </summary>
                    public string Sec80P2avCode { get; set; }
                    public bool ShouldSerializeSec80P2avCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2avCode))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public long Sec80P2av { get; set; }
                    public bool ShouldSerializeSec80P2av()
                    {
                        if (Sec80P2av != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    public long Sec80P2avAmt { get; set; }
                    public bool ShouldSerializeSec80P2avAmt()
                    {
                        if (Sec80P2avAmt != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    /// <summary>
                    /// The sixth group is checked member by member like the others. Clearing the
                    /// code to "" removes only the code key and leaves the two amounts as they
                    /// were.
                    /// </summary>
                    public string Sec80P2aviCode { get; set; }
                    public bool ShouldSerializeSec80P2aviCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aviCode))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public long Sec80P2avi { get; set; }
                    public bool ShouldSerializeSec80P2avi()
                    {
                        if (Sec80P2avi != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    public long Sec80P2aviAmt { get; set; }
                    public bool ShouldSerializeSec80P2aviAmt()
                    {
                        if (Sec80P2aviAmt != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    /// <summary>
                    /// The seventh group ends the run of the first letter of the series.
                    /// </summary>
                    public string Sec80P2aviiCode { get; set; }
                    public bool ShouldSerializeSec80P2aviiCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aviiCode))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public long Sec80P2avii { get; set; }
                    public bool ShouldSerializeSec80P2avii()
                    {
                        if (Sec80P2avii != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    public long Sec80P2aviiAmt { get; set; }
                    public bool ShouldSerializeSec80P2aviiAmt()
                    {
                        if (Sec80P2aviiAmt != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    /// <summary>
                    /// After Sec80P2avii come Sec80P2b, Sec80P2ci, Sec80P2cii, Sec80P2d, Sec80P2e
                    /// and Sec80P2f. Each repeats the three-property, three-method pattern, so a
                    /// new group needs three properties and three matching methods.
                    /// </summary>
                    public string Sec80P2bCode { get; set; }
                    public bool ShouldSerializeSec80P2bCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2bCode))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public long Sec80P2b { get; set; }
                    /// <summary>
                    /// Like every numeric check in this class, it returns true for any non-zero
                    /// value, positive or negative.
                    /// </summary>
                    public bool ShouldSerializeSec80P2b()
                    {
                        if (Sec80P2b != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    public long Sec80P2bAmt { get; set; }
                    public bool ShouldSerializeSec80P2bAmt()
                    {
                        if (Sec80P2bAmt != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    /// <summary>
                    /// Unlike the b group, the c series is split into two groups, ci and cii. Each
                    /// has its own three keys and its own three rules.
                    /// </summary>
                    public string Sec80P2ciCode { get; set; }
                    public bool ShouldSerializeSec80P2ciCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2ciCode))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public long Sec80P2ci { get; set; }
                    public bool ShouldSerializeSec80P2ci()
                    {
                        if (Sec80P2ci != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    public long Sec80P2ciAmt { get; set; }
                    public bool ShouldSerializeSec80P2ciAmt()
                    {
                        if (Sec80P2ciAmt != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    /// <summary>
                    /// Example: code "X" with both longs 0 writes only the code key. Code "" with
                    /// Sec80P2cii = 7 writes only Sec80P2cii.
                    /// </summary>
                    public string Sec80P2ciiCode { get; set; }
                    public bool ShouldSerializeSec80P2ciiCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2ciiCode))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public long Sec80P2cii { get; set; }
                    public bool ShouldSerializeSec80P2cii()
                    {
                        if (Sec80P2cii != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    public long Sec80P2ciiAmt { get; set; }
                    public bool ShouldSerializeSec80P2ciiAmt()
                    {
                        if (Sec80P2ciiAmt != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    /// <summary>
                    /// The d group has the same rules; nothing ties its value to its amount.
                    /// </summary>
                    public string Sec80P2dCode { get; set; }
                    public bool ShouldSerializeSec80P2dCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2dCode))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public long Sec80P2d { get; set; }
                    public bool ShouldSerializeSec80P2d()
                    {
                        if (Sec80P2d != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    public long Sec80P2dAmt { get; set; }
                    public bool ShouldSerializeSec80P2dAmt()
                    {
                        if (Sec80P2dAmt != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    /// <summary>
                    /// The e group is checked like the rest. A caller that wants a zero key written
                    /// here cannot get it, because the method returns false for 0.
                    /// </summary>
                    public string Sec80P2eCode { get; set; }
                    public bool ShouldSerializeSec80P2eCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2eCode))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public long Sec80P2e { get; set; }
                    public bool ShouldSerializeSec80P2e()
                    {
                        if (Sec80P2e != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    public long Sec80P2eAmt { get; set; }
                    public bool ShouldSerializeSec80P2eAmt()
                    {
                        if (Sec80P2eAmt != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    /// <summary>
                    /// The f group is the last one.
                    /// </summary>
                    public string Sec80P2fCode { get; set; }
                    public bool ShouldSerializeSec80P2fCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2fCode))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public long Sec80P2f { get; set; }
                    public bool ShouldSerializeSec80P2f()
                    {
                        if (Sec80P2f != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    public long Sec80P2fAmt { get; set; }
                    public bool ShouldSerializeSec80P2fAmt()
                    {
                        if (Sec80P2fAmt != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    /// <summary>
                    /// Unlike the group members, the two totals have no ShouldSerialize method, so
                    /// a total of 0 is not dropped by this class. They are stored, not summed: for
                    /// group amounts of 100 and 200 the caller must set 300 itself.
                    /// </summary>
                    public long Sec80PTotal { get; set; }
                    public long Sec80PTotalAmt { get; set; }
                }
                /// <summary>
                /// Row type shared by the area lists under Schedule80_ICJson. Because it is
                /// declared at this level, every one of those lists holds the same type.
                /// </summary>
                public class Sch80DeductAmtDtlsJson
                {
                    /// <summary>
                    /// Has no ShouldSerialize method, so a row whose amount is 0 is not trimmed by
                    /// this class; it still writes the amount key.
                    /// </summary>
                    public long DeductAmountSec80 { get; set; }
                }

                /// <summary>
                /// Pairs two objects that have the same seventeen longs. They are separate types,
                /// so one cannot be assigned to the other, and values move between them member by
                /// member.
                /// </summary>
                public class ScheduleVIAJson
                {
                    /// <summary>
                    /// Neither object property carries NullValueHandling.Ignore, so this class does
                    /// not drop either one when it is null.
                    /// </summary>
                    public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }
                    public DeductUndChapVIAJson DeductUndChapVIA { get; set; }
                    public class UsrDeductUndChapVIAJson
                    {
                        public long Section80G { get; set; }
                        public long Section80GGA { get; set; }
                        public long Section80GGC { get; set; }
                        /// <summary>
                        /// Totals in this class are stored as given; the class derives none of them
                        /// from the section fields next to them.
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
                        /// Neither nested class has any ShouldSerialize method, so zero sections
                        /// are not trimmed here and each object can write all seventeen keys.
                        /// </summary>
                        public long TotalChapVIADeductions { get; set; }
                    }
                    /// <summary>
                    /// Its members and names match UsrDeductUndChapVIAJson one for one. The
                    /// serializer treats the two independently, so adding a property to one does
                    /// not add a key to the other.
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
                }
                public class ScheduleAMTJson
                {
                    public long TotalIncItem13 { get; set; }
                    /// <summary>
                    /// A list with no NullValueHandling.Ignore, so a null list is not dropped by
                    /// this class, unlike the row list in ScheduleAMTCJson.
                    /// </summary>
                    public List<AdjustmentSec115JCJson> AdjustmentSec115JC { get; set; }
                    public class AdjustmentSec115JCJson
                    {
                        public long DeductClaimSec6A { get; set; }
                        public long DeductClaimSec10AA { get; set; }
                        public long DeductClaimSec35AD { get; set; }
                        /// <summary>
                        /// Stored, not computed. A row with 100, 200 and 300 in the three claim
                        /// fields gets 600 only if the caller sets it.
                        /// </summary>
                        public long Total { get; set; }
                    }
                    /// <summary>
                    /// The adjusted figures and the tax payable are independent longs. This class
                    /// keeps no relation between them and no limit on their values.
                    /// </summary>
                    public long AdjustedUnderSec115JC { get; set; }
                    public long AdjustedUnderSec115JCIFSC { get; set; }
                    public long AdjustedUnderSec115JCOther { get; set; }
                    public long TaxPayableUnderSec115JC { get; set; }
                }
                /// <summary>
                /// Mixes plain totals, a list of per-year rows and a current-year block. Only the
                /// row list and the current-year string have trimming rules.
                /// </summary>
                public class ScheduleAMTCJson
                {
                    public long TaxSection115JC { get; set; }
                    public long TaxOthProvisions { get; set; }
                    public long AmtTaxCreditAvailable { get; set; }
                    /// <summary>
                    /// Left out when null, so a schedule without earlier-year rows can skip the key
                    /// entirely by leaving the list unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }
                    /// <summary>
                    /// One row per earlier year, keyed by AssYr. Unlike CurrAssYr, that string has
                    /// no rule that drops an empty value, so a row with an empty year still writes
                    /// the key.
                    /// </summary>
                    public class ScheduleAMTCDtlsJson
                    {
                        public string AssYr { get; set; }
                        public long AmtCreditFwd { get; set; }
                        public long AmtCreditSetOfEy { get; set; }
                        public long AmtCreditBalBroughtFwd { get; set; }
                        public long AmtCreditUtilized { get; set; }
                        public long BalAmtCreditCarryFwd { get; set; }
                    }
                    public string CurrAssYr { get; set; }
                    /// <summary>
                    /// Returns false for null and "", so the current-year label disappears when
                    /// unset while the current-year amounts after it remain.
                    /// </summary>
                    public bool ShouldSerializeCurrAssYr()
                    {
                        if (string.IsNullOrEmpty(CurrAssYr))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    /// <summary>
                    /// The current-year and total fields are plain longs with no suppression rule,
                    /// so they are not dropped even when CurrAssYr is left out.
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
                }
                /// <summary>
                /// Holds the special-rate rows plus two stored totals. The totals are not derived
                /// from the rows.
                /// </summary>
                public class ScheduleSIJson
                {
                    public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                    public long TotSplRateInc { get; set; }
                    public long TotSplRateIncTax { get; set; }
                    /// <summary>
                    /// Each row pairs a section code with a rate, an income and a tax. The class
                    /// does not compute the tax from the rate and the income; all four are stored
                    /// as set.
                    /// </summary>
                    public class SplCodeRateTaxJson
                    {
                        public string SecCode { get; set; }
                        /// <summary>
                        /// A long, so the rate holds whole numbers only; a rate such as 7.5 cannot
                        /// be represented here.
                        /// </summary>
                        public long SplRatePercent { get; set; }
                        public long SplRateInc { get; set; }
                        public long SplRateIncTax { get; set; }
                        public long SplTaxIncome { get; set; }
                        /// <summary>
                        /// Tests == 0 and returns false, the mirror image of the != 0 checks
                        /// elsewhere, with the same outcome: only zero is left out.
                        /// </summary>
                        public bool ShouldSerializeSplTaxIncome()
                        {
                            if (SplTaxIncome == 0)
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                    }
                }
                /// <summary>
                /// The partner count and the two totals sit beside the firm list but are stored
                /// independently of it.
                /// </summary>
                public class ScheduleIFJson
                {
                    /// <summary>
                    /// Not updated when rows are added. A list of three rows and a count of 0 are
                    /// written exactly as given.
                    /// </summary>
                    public long PartnerInNumberOfFirms { get; set; }
                    /// <summary>
                    /// Left out when null, so a schedule with no firms can omit the array by
                    /// leaving it unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PartnerFirmDetailsJson> PartnerFirmDetails { get; set; }
                    public long TotalProfitShareAmt { get; set; }
                    public long TotalFirmCapBalOn31Mar { get; set; }
                }
                /// <summary>
                /// Declared beside the schedules rather than inside ScheduleIFJson, so it is
                /// referred to as ITR5Json.PartnerFirmDetailsJson.
                /// </summary>
                public class PartnerFirmDetailsJson
                {
                    public string FirmName { get; set; }
                    public string FirmPAN { get; set; }
                    /// <summary>
                    /// A flag kept as a string. Null or empty drops the key; any other text,
                    /// including a single letter, is written as is.
                    /// </summary>
                    public string IsLiableToAudit { get; set; }
                    public bool ShouldSerializeIsLiableToAudit()
                    {
                        if (string.IsNullOrEmpty(IsLiableToAudit))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    /// <summary>
                    /// Same rule as IsLiableToAudit. The two flags are checked separately, so
                    /// either can appear without the other.
                    /// </summary>
                    public string Sec92EFirmFlag { get; set; }
                    public bool ShouldSerializeSec92EFirmFlag()
                    {
                        if (string.IsNullOrEmpty(Sec92EFirmFlag))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    /// <summary>
                    /// The profit-share percent is a whole-number long, and none of the three longs
                    /// has a suppression rule.
                    /// </summary>
                    public long ProfitSharePercent { get; set; }
                    public long ProfitShareAmt { get; set; }
                    public long FirmCapBalOn31Mar { get; set; }
                }

                /// <summary>
                /// Combines plain amounts with three optional grouping objects, each wrapping a
                /// list of detail rows.
                /// </summary>
                public class ScheduleEIJson
                {
                    public long InterestInc { get; set; }
                    public long GrossAgriRecpt { get; set; }
                    public long ExpIncAgri { get; set; }
                    public long UnabAgriLossPrev8 { get; set; }
                    public long NetAgriIncRelateToRule7 { get; set; }
                    public long NetAgriIncOrOthrIncRule7 { get; set; }
                    /// <summary>
                    /// Each of the three grouping objects is dropped when null. The list inside
                    /// each one has no such attribute, so the two levels behave differently.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ExcNetAgriIncJson ExcNetAgriInc { get; set; }
                    public class ExcNetAgriIncJson
                    {
                        /// <summary>
                        /// A grouping object that exists but holds a null list is still written as
                        /// an object; this class sets no null rule for the list inside.
                        /// </summary>
                        public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }
                        public class ExcNetAgriIncDtlsJson
                        {
                            public string NameOfDistrict { get; set; }
                            /// <summary>
                            /// Stored as a long, so any leading zero in a value is not kept.
                            /// </summary>
                            public long PinCode { get; set; }
                            public long MeasurementOfLand { get; set; }
                            /// <summary>
                            /// These two flags are strings with no ShouldSerialize method, so an
                            /// empty flag is still written.
                            /// </summary>
                            public string AgriLandOwnedFlag { get; set; }
                            public string AgriLandIrrigatedFlag { get; set; }
                        }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                    public class OthersIncJson
                    {
                        /// <summary>
                        /// Rows here carry three optional parts: OthNatOfInc, AcknowledgementNum
                        /// and FormFiled. Each is dropped on its own rule, while NatureExempt and
                        /// OthAmount have none.
                        /// </summary>
                        public List<OthersIncDtlsEIJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsEIJson
                        {
                            public string NatureExempt { get; set; }
                            public string OthNatOfInc { get; set; }
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc))
                                {
                                    return false;
                                }
                                else
                                {
                                    return true;
                                }
                            }
                            public long OthAmount { get; set; }
                            public long AcknowledgementNum { get; set; }
                            /// <summary>
                            /// Returns true only for a non-zero value. A row without an
                            /// acknowledgement number therefore writes no such key.
                            /// </summary>
                            public bool ShouldSerializeAcknowledgementNum()
                            {
                                if (AcknowledgementNum != 0)
                                {
                                    return true;
                                }
                                else
                                {
                                    return false;
                                }
                            }
                            public string FormFiled { get; set; }
                            /// <summary>
                            /// Example: a row with FormFiled = "" and AcknowledgementNum = 0 writes
                            /// neither key, but still writes NatureExempt and OthAmount.
                            /// </summary>
                            public bool ShouldSerializeFormFiled()
                            {
                                if (string.IsNullOrEmpty(FormFiled))
                                {
                                    return false;
                                }
                                else
                                {
                                    return true;
                                }
                            }
                        }
                    }
                    /// <summary>
                    /// A plain long written without any rule of its own.
                    /// </summary>
                    public long Others { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }
                    public class IncNotChrgblAsPerDTAAJson
                    {
                        /// <summary>
                        /// The list inside this grouping object has no attribute. Leaving the whole
                        /// object null is the only way this class drops the block.
                        /// </summary>
                        public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }
                        public class IncNotChrgblAsPerDTAADtlsJson
                        {
                            public long AmountOfIncome { get; set; }
                            public string NatureOfIncome { get; set; }
                            /// <summary>
                            /// Only the nature text and TRCFlag are optional in each row; the
                            /// country fields, the article number and the head of income are
                            /// written as set.
                            /// </summary>
                            public bool ShouldSerializeNatureOfIncome()
                            {
                                if (string.IsNullOrEmpty(NatureOfIncome))
                                {
                                    return false;
                                }
                                else
                                {
                                    return true;
                                }
                            }
                            public string CountryName { get; set; }
                            public string CountryCodeExcludingIndia { get; set; }
                            /// <summary>
                            /// A long, so the article is stored as a whole number.
                            /// </summary>
                            public long ArticleOfDTAA { get; set; }
                            public string HeadOfIncome { get; set; }
                            public string TRCFlag { get; set; }
                            public bool ShouldSerializeTRCFlag()
                            {
                                if (string.IsNullOrEmpty(TRCFlag))
                                {
                                    return false;
                                }
                                else
                                {
                                    return true;
                                }
                            }
                        }
                    }
                    public long IncChrgblAsPerDTAA { get; set; }
                    /// <summary>
                    /// Left out at 0, unlike TotalExemptInc at the end, which has no such rule.
                    /// </summary>
                    public bool ShouldSerializeIncChrgblAsPerDTAA()
                    {
                        if (IncChrgblAsPerDTAA != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    public long PassThrIncNotChrgblTax { get; set; }
                    /// <summary>
                    /// Same != 0 rule, so a negative value is written.
                    /// </summary>
                    public bool ShouldSerializePassThrIncNotChrgblTax()
                    {
                        if (PassThrIncNotChrgblTax != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    /// <summary>
                    /// Stored as set; the class does not add the exempt amounts above into it.
                    /// </summary>
                    public long TotalExemptInc { get; set; }
                }
                public partial class SchedulePTIJson
                {
                    /// <summary>
                    /// Left out when null, so an empty schedule with no rows can be written with no
                    /// array at all.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
                    public partial class SchedulePTIDtlsJson
                    {
                        /// <summary>
                        /// These three strings have no trimming rule. Every row writes them even
                        /// when they are empty.
                        /// </summary>
                        public string InvstmntCvrdUs115UA115UB { get; set; }
                        public string BusinessName { get; set; }
                        public string BusinessPAN { get; set; }
                        /// <summary>
                        /// Each of the four income blocks is a separate object, dropped when null,
                        /// so a row carries only the blocks it was given.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson IncFromHP { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public IncClmdPTIJson IncClmdPTI { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
                    }
                }
            }
        }
    }
}
