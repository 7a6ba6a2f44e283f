/*
 * Plain data classes that Newtonsoft.Json converts to and from the JSON of a return's donation and
 * deduction schedules, all nested inside ITR6_23MainJson.ITRJSon. They hold no logic. A caller
 * builds the object tree and sets codes and amounts, and the serializer writes each public
 * property as a key. Schedules own optional detail blocks, blocks own lists of single-amount rows,
 * and the ScheduleVIAJSon pair carries per-section figures. Properties marked
 * NullValueHandling.Ignore drop out of the output when null, so leaving a block unset is how a
 * schedule omits it. Every long without that attribute is always written, as 0 when never set.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Linq;


namespace BriteRex.API21
{
    public partial class ITR6_23MainJson
    {
        public partial class ITRJSon
        {
            public partial class Don50PercentApprReqdJSon
            {
                /// <summary>
                /// The total is a plain long with no Ignore attribute, so it is always written, as
                /// 0 when unset. With default settings, a JSON null for it cannot be converted to a
                /// long and deserialization fails.
                /// </summary>
                public long TotElgDon50PercentApprReqd { get; set; }
            }



            /// <summary>
            /// One donee row. DonationAmt and DonationElgAmt are stored exactly as given, because
            /// nothing in this class adds DonationAmtCash and DonationAmtOtherMode or checks the
            /// eligible part against the total.
            /// </summary>
            public class Doneedetail3JSon
            {
                /// <summary>
                /// With default settings, deserialization matches JSON keys to these names ignoring
                /// case, so a key spelled "doneename" also fills DoneeName.
                /// </summary>
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                /// <summary>
                /// ArnNbr is the only string in this row that is dropped from the output when null.
                /// An unset DoneeName or DoneePAN is written as an explicit JSON null instead.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string ArnNbr { get; set; }
                /// <summary>
                /// AddressDetail has no Ignore attribute, so an unset address is written as null
                /// rather than left out, unlike the optional addresses in the 80GGA and 80RA rows.
                /// </summary>
                public Addressdetail3JSon AddressDetail { get; set; }
                /// <summary>
                /// The three amounts are independent fields, e.g. cash 500 and other mode 1500 stay
                /// 500 and 1500 even if DonationAmt is left at 0.
                /// </summary>
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public long DonationAmt { get; set; }
                public long DonationElgAmt { get; set; }
            }
            /// <summary>
            /// Address shape used only by Doneedetail3JSon. PinCode is a long, so a code such as
            /// 400001 is written as a JSON number, and any leading zero in source text cannot
            /// survive the conversion.
            /// </summary>
            public class Addressdetail3JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }


            /// <summary>
            /// Holds the rows and four totals of one donation schedule. The totals are separate
            /// stored fields, not sums computed from the list, so editing rows does not change
            /// them.
            /// </summary>
            public class Schedule80GGAJSon
            {
                /// <summary>
                /// A null list omits the key entirely, while an empty list is written as [], so the
                /// two choices produce different JSON.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJSon> DonationDtlsSciRsrchRuralDev { get; set; }
                /// <summary>
                /// Each total is always written, e.g. a schedule with no rows still emits all four
                /// keys with value 0.
                /// </summary>
                public long TotalDonationAmtCash80GGA { get; set; }
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                public long TotalDonationsUs80GGA { get; set; }
                public long TotalEligibleDonationAmt80GGA { get; set; }
            }
            /// <summary>
            /// Each row pairs a clause string with donee details and three amounts.
            /// RelevantClauseUndrDedClaimed is written as-is, with no check against any set of
            /// codes.
            /// </summary>
            public class DonationDtlsSciRsrchRuralDevJSon
            {
                public string RelevantClauseUndrDedClaimed { get; set; }
                public string NameOfDonee { get; set; }
                /// <summary>
                /// Here the address is optional: a row with a null AddressDetail has no address key
                /// at all in the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Addressdetail4JSon AddressDetail { get; set; }
                /// <summary>
                /// DoneePAN has no Ignore attribute, so an unset PAN appears as null next to the
                /// amounts.
                /// </summary>
                public string DoneePAN { get; set; }
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public long DonationAmt { get; set; }
                public long EligibleDonationAmt { get; set; }
            }
            /// <summary>
            /// Address type for 80GGA rows. It is a separate type from the other address classes,
            /// so an object built for one schedule must be copied field by field to be used in
            /// another.
            /// </summary>
            public class Addressdetail4JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                /// <summary>
                /// Unlike the other address types here, PinCode is an int. A JSON number above
                /// 2,147,483,647 cannot be read into it, and deserialization throws.
                /// </summary>
                public int PinCode { get; set; }
            }


            /// <summary>
            /// Same layout as Schedule80GGAJSon, including the 80GGA-named total keys, so JSON
            /// written from either type uses identical names for its four totals. Its rows are
            /// Donationdtlsscirsrchruraldev1JSon, which carry no clause field.
            /// </summary>
            public class Schedule80RAJSon
            {
                /// <summary>
                /// The list key has the same name as in Schedule80GGAJSon and is likewise left out
                /// when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Donationdtlsscirsrchruraldev1JSon> DonationDtlsSciRsrchRuralDev { get; set; }
                public long TotalDonationAmtCash80GGA { get; set; }
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                public long TotalDonationsUs80GGA { get; set; }
                public long TotalEligibleDonationAmt80GGA { get; set; }
            }
            /// <summary>
            /// Row for this schedule. The donee name, PAN and amounts mirror the 80GGA row, but the
            /// address is of type Addressdetail5JSon.
            /// </summary>
            public class Donationdtlsscirsrchruraldev1JSon
            {
                public string NameOfDonee { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Addressdetail5JSon AddressDetail { get; set; }
                public string DoneePAN { get; set; }
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public long DonationAmt { get; set; }
                public long EligibleDonationAmt { get; set; }
            }
            /// <summary>
            /// Identical in shape to Addressdetail3JSon, with a long PinCode, but a distinct type,
            /// so values are not assignable between the two.
            /// </summary>
            public class Addressdetail5JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }


            /// <summary>
            /// Sch80SectionCode carries the section as a string, and up to three optional blocks
            /// each hold a location code and a list of amounts. TotSchedule80_IA is stored, not
            /// derived from those lists.
            /// </summary>
            public class Schedule80_IAJSon
            {
                /// <summary>
                /// The code string is written unchanged and, lacking the Ignore attribute, appears
                /// as null when unset.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                /// <summary>
                /// Each block left null is dropped from the output, so setting only
                /// DeductUs80_IA_4_iv yields just that block beside the code and the total.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_iJSon DeductUs80_IA_4_i { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_ivJSon DeductUs80_IA_4_iv { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_vJSon DeductUs80_IA_4_v { get; set; }
                /// <summary>
                /// The schedule total is always written, as 0 when the caller has not set it.
                /// </summary>
                public long TotSchedule80_IA { get; set; }
                /// <summary>
                /// Every block class nested here has the same two members. Inside this schedule,
                /// the name Sch80DeductAmtDtlsJSon resolves to the row type nested below, not to
                /// the top-level Sch80deductamtdtls.
                /// </summary>
                public class DeductUs80_IA_4_iJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductUs80_IA_4_iiJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductUs80_IA_4_iiiJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductUs80_IA_4_ivJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductUs80_IA_4_vJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }
                /// <summary>
                /// Single-amount row. Because it is nested in Schedule80_IAJSon, it is a distinct
                /// type from the like-named rows in Schedule80_IBJSon and Schedule80_ICJSon, even
                /// though all have the same one property.
                /// </summary>
                public class Sch80DeductAmtDtlsJSon
                {
                    public long DeductAmountSec80 { get; set; }
                }
            }

            /// <summary>
            /// Standalone row with the same single field as the nested row types. The lists in the
            /// schedules in this file resolve to their own nested row types rather than to this
            /// class.
            /// </summary>
            public class Sch80deductamtdtls
            {
                public long DeductAmountSec80 { get; set; }
            }


            /// <summary>
            /// Holds a section code, four optional blocks each dropped when null, and a stored
            /// total that nothing here computes from the blocks.
            /// </summary>
            public class Schedule80_IBJSon
            {
                /// <summary>
                /// Written as null when unset, since only the block properties carry the Ignore
                /// attribute.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductMinOilUs80_IB_9_UndJSon DeductMinOilUs80_IB_9_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductHousUs80_IB_10_UndJSon DeductHousUs80_IB_10_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFruitVegUs80_IB_11A_UndJSon DeductFruitVegUs80_IB_11A_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFoodGrainUs80_IB_11A_UndJSon DeductFoodGrainUs80_IB_11A_Und { get; set; }
                public long TotSchedule80_IB { get; set; }

                /// <summary>
                /// All block classes in this schedule share one shape: a location code plus a list
                /// of this schedule's own Sch80DeductAmtDtlsJson rows. They differ only in type
                /// name.
                /// </summary>
                public class DeductBackStatesUs80_IB_4_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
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
                public class DeductHospAnyAreaUs80IB_11C_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                /// <summary>
                /// Row type that name lookup picks for every block above, since they are all nested
                /// in Schedule80_IBJSon.
                /// </summary>
                public class Sch80DeductAmtDtlsJson
                {
                    public long DeductAmountSec80 { get; set; }
                }
            }


            /// <summary>
            /// Holds three state blocks plus a DeductInNorthEastJSon group, each dropped when null.
            /// TotSchedule80_IC is a value the caller sets.
            /// </summary>
            public class Schedule80_ICJSon
            {
                /// <summary>
                /// The section code is always written, as null when unset.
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
                public long TotSchedule80_IC { get; set; }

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
                /// Within this schedule, including inside DeductInNorthEastJSon, C# name lookup
                /// resolves Sch80DeductAmtDtlsJson to this nested type, because the inner classes
                /// all sit inside Schedule80_ICJSon.
                /// </summary>
                public class Sch80DeductAmtDtlsJson
                {
                    public long DeductAmountSec80 { get; set; }
                }
                /// <summary>
                /// Groups seven optional state blocks under one object with its own total. A group
                /// whose states are all null still serializes, with default settings, as
                /// {"TotDeductInNorthEast":0} when the total is unset.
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
                    /// This group total is independent of the schedule total above, and neither is
                    /// computed from the rows.
                    /// </summary>
                    public long TotDeductInNorthEast { get; set; }

                    /// <summary>
                    /// Each state class repeats the common block shape of a location code plus
                    /// amount rows, and its list is omitted when null.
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
                /// Both blocks are optional and dropped when null, so the schedule can carry either
                /// block, both, or neither.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UsrDeductUndChapVIAJSon UsrDeductUndChapVIA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUndChapVIAJSon DeductUndChapVIA { get; set; }

                /// <summary>
                /// Per-section amounts, with subtotals held as stored fields. TotPartBchapterVIA,
                /// TotPartCchapterVIA and TotalChapVIADeductions are not recomputed from the
                /// section fields anywhere in this class.
                /// </summary>
                public class UsrDeductUndChapVIAJSon
                {
                    /// <summary>
                    /// Each section figure is always written, so a block with only Section80G set
                    /// still emits every other key with 0.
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
                    /// <summary>
                    /// The dated Section80M rows are optional and vanish from the output when null,
                    /// while the Section80M, Section80M_OS and Section80M_BP figures beside them
                    /// are always written.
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
                    /// Section80MDate and Section80MType are free strings. No format or allowed
                    /// values are enforced here, so whatever text is set is written unchanged, and
                    /// Section80MAmnt is written as 0 when unset.
                    /// </summary>
                    public class Section80MDtlsJson
                    {
                        public string Section80MDate { get; set; }
                        public long Section80MAmnt { get; set; }
                        public string Section80MType { get; set; }
                    }
                }
                public partial class DeductUndChapVIAJSon
                {
                    /// <summary>
                    /// Carries the same section names as UsrDeductUndChapVIAJSon from Section80G
                    /// through Section80M_BP, but as a separate type. Values must therefore be
                    /// copied field by field between the two, and no subtotal here is derived from
                    /// them.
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
                    /// <summary>
                    /// As in the other block, the three Section80M figures are independent longs,
                    /// and nothing adds Section80M_OS and Section80M_BP into Section80M.
                    /// </summary>
                    public long Section80M { get; set; }
                    public long Section80M_OS { get; set; }
                    public long Section80M_BP { get; set; }
                }
            }
        }
    }
}
