/*
 * Defines nested data classes for the donation and deduction schedules of a JSON document, which
 * Newtonsoft.Json reads and writes by reflection. A schedule class holds a list or a single child
 * object of detail classes plus long totals, and a detail class holds amounts and, in some cases,
 * an address object, so written JSON nests the same way. Lists and child objects marked with
 * NullValueHandling.Ignore are left out of the output when null, while long amounts are always
 * written, as 0 if never set. Apart from the ShouldSerialize hooks, the classes only store values,
 * and no call order is needed: set the properties, then serialize the outermost object.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6_25MainJson
    {

        public partial class ITRJSon
        {
            public partial class Doneedetail2JSon
            {
                /// <summary>
                /// Cash, other-mode, total and eligible amounts are stored as four separate values,
                /// and nothing here derives one from another. The caller must fill each one, and
                /// any amount left unset serializes as 0.
                /// </summary>
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public long DonationAmt { get; set; }
                public long DonationElgAmt { get; set; }

            }
            /// <summary>
            /// Address block with a long PinCode. It has the same members as the other numbered
            /// address classes but is a distinct type, so an instance of one cannot be assigned to
            /// a property typed as another.
            /// </summary>
            public class Addressdetail2JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }

            }
            /// <summary>
            /// Pairs a list of donee rows with four totals. The totals are plain stored values:
            /// adding or removing a row in DoneeDetail does not change them, so code that edits the
            /// list must also set the totals it expects to match.
            /// </summary>
            public class Don50PercentApprReqdJSon
            {
                /// <summary>
                /// When DoneeDetail is null the key is dropped from the output, but an empty list
                /// is still written as []. On reading, a JSON null is skipped and leaves the
                /// property as it was.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Doneedetail3JSon> DoneeDetail { get; set; }
                public long TotDon50PercentApprReqdCash { get; set; }
                public long TotDon50PercentApprReqdOtherMode { get; set; }
                public long TotDon50PercentApprReqd { get; set; }
                public long TotElgDon50PercentApprReqd { get; set; }

            }
            /// <summary>
            /// One donee row inside Don50PercentApprReqdJSon. It carries its own address object and
            /// the same four amounts as the other donee rows.
            /// </summary>
            public class Doneedetail3JSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                /// <summary>
                /// ArnNbr is the only string in this class dropped when null. DoneeName and
                /// DoneePAN have no override, so they follow the serializer's own null setting.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public string ArnNbr { get; set; }
                /// <summary>
                /// AddressDetail has no null override either, so a null address follows the
                /// serializer's global null setting instead of always being removed.
                /// </summary>
                public Addressdetail3JSon AddressDetail { get; set; }
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public long DonationAmt { get; set; }
                public long DonationElgAmt { get; set; }

            }
            /// <summary>
            /// Address type used only by Doneedetail3JSon in this file. PinCode is long, which
            /// holds any code that fits in a JSON integer up to long.MaxValue.
            /// </summary>
            public class Addressdetail3JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }

            }
            /// <summary>
            /// No PropertyName is given, so the default contract resolver uses each property name
            /// as the JSON key. Renaming a property such as TotalDonationsUs80GGA therefore changes
            /// both the key written and the key expected when reading back.
            /// </summary>
            public class Schedule80GGAJSon
            {
                /// <summary>
                /// A null list is omitted from the output. An empty list is written as [], while
                /// the four totals are written in both cases.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJSon> DonationDtlsSciRsrchRuralDev { get; set; }
                public long TotalDonationAmtCash80GGA { get; set; }
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                public long TotalDonationsUs80GGA { get; set; }
                public long TotalEligibleDonationAmt80GGA { get; set; }

            }
            /// <summary>
            /// One row of Schedule80GGAJSon. The eligible figure is named EligibleDonationAmt here
            /// but DonationElgAmt in the donee rows, so the two row kinds write different keys for
            /// the same kind of amount.
            /// </summary>
            public class DonationDtlsSciRsrchRuralDevJSon
            {
                public string RelevantClauseUndrDedClaimed { get; set; }
                public string NameOfDonee { get; set; }
                /// <summary>
                /// Unlike AddressDetail in Doneedetail3JSon, this address is dropped from the
                /// output when null, so a row may be written without any address key.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Addressdetail4JSon AddressDetail { get; set; }
                public string DoneePAN { get; set; }
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public long DonationAmt { get; set; }
                public long EligibleDonationAmt { get; set; }

            }
            /// <summary>
            /// Address type used by DonationDtlsSciRsrchRuralDevJSon.
            /// </summary>
            public class Addressdetail4JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                /// <summary>
                /// PinCode is int here, while the other address classes use long. Values above
                /// int.MaxValue (2,147,483,647) therefore cannot be read into this property.
                /// </summary>
                public int PinCode { get; set; }

            }
            /// <summary>
            /// Holds the detail class as a nested type, so code outside this class must name it
            /// Schedule80GGCJSon.Schedule80GGCDetailsJSon.
            /// </summary>
            public class Schedule80GGCJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Schedule80GGCDetailsJSon> Schedule80GGCDetails { get; set; }
                public long TotalDonationAmtCash80GGC { get; set; }
                public long TotalDonationAmtOtherMode80GGC { get; set; }
                public long TotalDonationsUs80GGC { get; set; }
                public long TotalEligibleDonationAmt80GGC { get; set; }

                /// <summary>
                /// One transaction row. Each row carries its own date and bank reference, unlike
                /// the donee rows, which carry a name and PAN.
                /// </summary>
                public class Schedule80GGCDetailsJSon
                {
                    /// <summary>
                    /// DonationDate is kept as text, so no date format is checked or converted
                    /// here. Whatever string is set is written out as that same string.
                    /// </summary>
                    public string DonationDate { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    /// <summary>
                    /// TransactionRefNum and IFSCCode have no null override. When they are unset
                    /// they follow the serializer's null setting rather than being dropped.
                    /// </summary>
                    public string TransactionRefNum { get; set; }
                    public string IFSCCode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }

                }
            }
            /// <summary>
            /// A flat schedule with no list or child object. Every property is written on each
            /// serialization, with strings following the serializer's null setting and AmtDedCurAY
            /// written as 0 when unset.
            /// </summary>
            public class Schedule80IACJSon
            {
                public string DateIncrpStrup { get; set; }
                public string NatureOfBusiness { get; set; }
                public string InterMnstBoardCertNum { get; set; }
                public string FstAYDeduction { get; set; }
                public long AmtDedCurAY { get; set; }

            }
            /// <summary>
            /// List of detail rows plus a single Total. Total is stored, not summed from the rows,
            /// so it must be set alongside any change to Schedule80LADtls.
            /// </summary>
            public class Schedule80LAJson
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Schedule80LADtlsJSon> Schedule80LADtls { get; set; }
                public long Total { get; set; }

                /// <summary>
                /// Each string property here has a matching ShouldSerialize method. Newtonsoft.Json
                /// calls that method before writing the property and leaves the key out when it
                /// returns false.
                /// </summary>
                public class Schedule80LADtlsJSon
                {
                    public string SubSecDedClmd { get; set; }
                    /// <summary>
                    /// Uses string.IsNullOrEmpty, so both null and "" omit the key. This is
                    /// stricter than NullValueHandling.Ignore, which drops null only: with
                    /// SubSecDedClmd = "", the attribute would write "SubSecDedClmd":"", but this
                    /// hook writes nothing.
                    /// </summary>
                    public bool ShouldSerializeSubSecDedClmd() { if (string.IsNullOrEmpty(SubSecDedClmd)) return false; else return true; }
                    public string EntityType { get; set; }
                    public bool ShouldSerializeEntityType() { if (string.IsNullOrEmpty(EntityType)) return false; else return true; }
                    public string IncmTypeUnt { get; set; }
                    public bool ShouldSerializeIncmTypeUnt() { if (string.IsNullOrEmpty(IncmTypeUnt)) return false; else return true; }
                    public string RegGNTAuth { get; set; }
                    public bool ShouldSerializeRegGNTAuth() { if (string.IsNullOrEmpty(RegGNTAuth)) return false; else return true; }
                    public string RegDate { get; set; }
                    /// <summary>
                    /// Same rule as the other hooks. With RegDate null or "", the key is absent and
                    /// a reader sees no RegDate at all, rather than an empty one.
                    /// </summary>
                    public bool ShouldSerializeRegDate() { if (string.IsNullOrEmpty(RegDate)) return false; else return true; }
                    public string RegNumber { get; set; }
                    public bool ShouldSerializeRegNumber() { if (string.IsNullOrEmpty(RegNumber)) return false; else return true; }
                    public string FstAYDeduction { get; set; }
                    /// <summary>
                    /// Each hook covers only its own property, so a row can serialize with some
                    /// string keys present and others absent.
                    /// </summary>
                    public bool ShouldSerializeFstAYDeduction() { if (string.IsNullOrEmpty(FstAYDeduction)) return false; else return true; }
                    /// <summary>
                    /// AmtDedCurAY has no hook, so it is always written, as 0 when unset, even if
                    /// every string in the row was omitted.
                    /// </summary>
                    public long AmtDedCurAY { get; set; }

                }
            }
            /// <summary>
            /// The totals carry the same 80GGA key names as Schedule80GGAJSon, so both schedules
            /// write identical total keys. Only the list element type differs between them.
            /// </summary>
            public class Schedule80RAJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Donationdtlsscirsrchruraldev1JSon> DonationDtlsSciRsrchRuralDev { get; set; }
                public long TotalDonationAmtCash80GGA { get; set; }
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                public long TotalDonationsUs80GGA { get; set; }
                public long TotalEligibleDonationAmt80GGA { get; set; }

            }
            /// <summary>
            /// Same amounts as DonationDtlsSciRsrchRuralDevJSon but with no
            /// RelevantClauseUndrDedClaimed, so rows of this type never write that key.
            /// </summary>
            public class Donationdtlsscirsrchruraldev1JSon
            {
                public string NameOfDonee { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Addressdetail5JSon AddressDetail { get; set; }
                public string DoneePAN { get; set; }
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public long DonationAmt { get; set; }
                public long EligibleDonationAmt { get; set; }

            }
            /// <summary>
            /// Address type used by Donationdtlsscirsrchruraldev1JSon, with a long PinCode.
            /// </summary>
            public class Addressdetail5JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }

            }
            /// <summary>
            /// Holds a section code, up to three optional sub-objects and a stored total. Each
            /// sub-object is omitted when null, so the JSON shows only the ones that were set,
            /// while TotSchedule80_IA is always written.
            /// </summary>
            public class Schedule80_IAJSon
            {
                public string Sch80SectionCode { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductUs80_IA_4_iJSon DeductUs80_IA_4_i { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductUs80_IA_4_ivJSon DeductUs80_IA_4_iv { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductUs80_IA_4_vJSon DeductUs80_IA_4_v { get; set; }
                public long TotSchedule80_IA { get; set; }
                /// <summary>
                /// The unqualified Sch80DeductAmtDtlsJSon below resolves through the enclosing
                /// class to Schedule80_IAJSon.Sch80DeductAmtDtlsJSon, the same type the sibling
                /// classes name in full.
                /// </summary>
                public class DeductUs80_IA_4_iJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }

                }
                /// <summary>
                /// Same shape as DeductUs80_IA_4_iJSon. Shape-identical classes are still distinct
                /// types, so one cannot stand in for another without copying its members.
                /// </summary>
                public class DeductUs80_IA_4_iiJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Schedule80_IAJSon.Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductUs80_IA_4_iiiJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Schedule80_IAJSon.Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductUs80_IA_4_ivJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Schedule80_IAJSon.Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductUs80_IA_4_vJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Schedule80_IAJSon.Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }

                }
                /// <summary>
                /// Wraps a single amount, so a list of these writes each amount as an object. For
                /// example, amounts 500 and 250 write
                /// [{"DeductAmountSec80":500},{"DeductAmountSec80":250}] rather than [500,250].
                /// </summary>
                public class Sch80DeductAmtDtlsJSon
                {
                    public long DeductAmountSec80 { get; set; }

                }
            }
            /// <summary>
            /// Sits at ITRJSon level and differs in case from the nested wrappers. The schedule
            /// lists in this file are typed with the nested classes, not this one, so the types
            /// cannot be mixed.
            /// </summary>
            public class Sch80deductamtdtls
            {
                public long DeductAmountSec80 { get; set; }

            }
            /// <summary>
            /// Holds four optional sub-objects, each omitted when null, plus a total that is
            /// stored, not computed from them.
            /// </summary>
            public class Schedule80_IBJSon
            {
                public string Sch80SectionCode { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductMinOilUs80_IB_9_UndJSon DeductMinOilUs80_IB_9_Und { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductHousUs80_IB_10_UndJSon DeductHousUs80_IB_10_Und { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductFruitVegUs80_IB_11A_UndJSon DeductFruitVegUs80_IB_11A_Und { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductFoodGrainUs80_IB_11A_UndJSon DeductFoodGrainUs80_IB_11A_Und { get; set; }
                public long TotSchedule80_IB { get; set; }
                /// <summary>
                /// The unqualified Sch80DeductAmtDtlsJson here resolves to
                /// Schedule80_IBJSon.Sch80DeductAmtDtlsJson. That is a different type from the
                /// Schedule80_IA wrapper, whose name also differs in the casing of "JSon".
                /// </summary>
                public class DeductBackStatesUs80_IB_4_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductBackDisttUs80_IB_5_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Schedule80_IBJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductMultiplexUs80_IB_7A_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Schedule80_IBJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductConvCentUs80_IB_7B_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Schedule80_IBJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductCmpnyCarryUs80_IB_8A_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Schedule80_IBJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                /// <summary>
                /// The type of the DeductMinOilUs80_IB_9_Und property. Its list element is the same
                /// type that the fully qualified siblings name.
                /// </summary>
                public class DeductMinOilUs80_IB_9_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductHousUs80_IB_10_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Schedule80_IBJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductColdChainUs80_IB_11_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Schedule80_IBJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductFruitVegUs80_IB_11A_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Schedule80_IBJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductFoodGrainUs80_IB_11A_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Schedule80_IBJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductRurHospUs80_IB_11B_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Schedule80_IBJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductHospAnyAreaUs80IB_11C_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Schedule80_IBJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                /// <summary>
                /// This wrapper has the same single member as the 80-IA and 80-IC wrappers but is
                /// its own type. A list built for one schedule cannot be assigned to another
                /// schedule's property without conversion.
                /// </summary>
                public class Sch80DeductAmtDtlsJson
                {
                    public long DeductAmountSec80 { get; set; }

                }
            }
            public partial class Schedule80_ICJSon
            {
                /// <summary>
                /// TotSchedule80_IC below is a stored value and is not summed from
                /// DeductInNorthEast, so both must be kept consistent by the caller.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductInNorthEastJSon DeductInNorthEast { get; set; }
                public long TotSchedule80_IC { get; set; }
                /// <summary>
                /// Distinct from Sikkim_UndJson nested in DeductInNorthEastJSon, even though the
                /// two have the same members.
                /// </summary>
                public class DeductInSikkim_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductInHimachalP_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Schedule80_ICJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductInUttaranchal_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Schedule80_ICJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                /// <summary>
                /// Wrapper type for the 80-IC lists, written as {"DeductAmountSec80":n} for each
                /// entry.
                /// </summary>
                public class Sch80DeductAmtDtlsJson
                {
                    public long DeductAmountSec80 { get; set; }

                }
                public partial class DeductInNorthEastJSon
                {
                    /// <summary>
                    /// Each state object is dropped when null, so the output lists only the states
                    /// that were set. TotDeductInNorthEast is written whether or not any state is
                    /// present.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Assam_UndJson Assam_Und { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ArunachalPradesh_UndJson ArunachalPradesh_Und { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Manipur_UndJson Manipur_Und { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Mizoram_UndJson Mizoram_Und { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Meghalaya_UndJson Meghalaya_Und { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Nagaland_UndJson Nagaland_Und { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Tripura_UndJson Tripura_Und { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Sikkim_UndJson Sikkim_Und { get; set; }
                    /// <summary>
                    /// Stored total, not derived from the state objects above it.
                    /// </summary>
                    public long TotDeductInNorthEast { get; set; }
                    /// <summary>
                    /// Per-state block with a location code and a list of amount wrappers. The list
                    /// is omitted when null.
                    /// </summary>
                    public class Assam_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                    }
                    /// <summary>
                    /// Same shape as Assam_UndJson. It is the type of the Sikkim_Und property, not
                    /// DeductInSikkim_UndJson.
                    /// </summary>
                    public class Sikkim_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<Schedule80_ICJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                    }
                    public class ArunachalPradesh_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<Schedule80_ICJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                    }
                    public class Manipur_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<Schedule80_ICJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                    }
                    public class Mizoram_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<Schedule80_ICJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                    }
                    /// <summary>
                    /// Same shape as the other state classes, with its amount list omitted when
                    /// null.
                    /// </summary>
                    public class Meghalaya_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                    }
                    public partial class Nagaland_UndJson
                    {
                        /// <summary>
                        /// In this declaration the class carries only the location code, so a
                        /// Nagaland_Und object writes just Sch80LocOrDescCode, unlike the other
                        /// state classes, which also write an amount list.
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }

                    }
                }
            }
        }
    }
}
