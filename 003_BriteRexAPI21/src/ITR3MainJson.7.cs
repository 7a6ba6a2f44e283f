/*
 * Plain property holders, nested inside ITR3MainJson.ITRJSon, that Newtonsoft.Json turns into JSON
 * objects and arrays. Amounts are whole numbers held as long, and codes and flags are strings.
 * Nothing here computes anything: every total is set by whoever fills the object and is only
 * carried through. Output is trimmed in two ways. NullValueHandling.Ignore drops chosen members
 * when they are null, and public ShouldSerialize methods, which Json.NET finds by name, drop zero
 * amounts or empty strings. Many leaf groups share one shape: a location or description code plus
 * a list of Sch80DeductAmtDtlsJson rows.
 */
using System.Web;
using System.Data.SqlClient;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR3MainJson
    {
        public partial class ITRJSon
        {
            // Shedule 80G Json start
            public partial class Schedule80GJSon
            {
                /// <summary>
                /// One donee row. Cash, other-mode, total and eligible amounts are four independent
                /// values. Nothing here ties DonationAmt to DonationAmtCash plus
                /// DonationAmtOtherMode, so whoever fills the row sets each one.
                /// </summary>
                public class DoneeWithPanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    /// <summary>
                    /// The same AddressDetail80GJson type is used by the Schedule80RA donee rows,
                    /// so a change to that type changes both outputs.
                    /// </summary>
                    public AddressDetail80GJson AddressDetail { get; set; }
                    /// <summary>
                    /// None of these amounts has a ShouldSerialize method or a null rule. Whether a
                    /// zero is written depends only on the serializer's settings.
                    /// </summary>
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }

                /// <summary>
                /// Donee rows plus four group totals. The totals are stored as given and are not
                /// summed from the list.
                /// </summary>
                public class Don100PercentApprReqdJson
                {
                    /// <summary>
                    /// A null list makes the DoneeWithPan key vanish instead of being written as
                    /// null. An empty list is not null and is still written, as an empty array.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    /// <summary>
                    /// Group totals are split the same way as the row amounts: cash, other mode,
                    /// combined and eligible.
                    /// </summary>
                    public long TotDon100PercentApprReqdCash { get; set; }
                    public long TotDon100PercentApprReqdOtherMode { get; set; }
                    public long TotDon100PercentApprReqd { get; set; }
                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }

                /// <summary>
                /// Same shape as Don100PercentApprReqdJson, but the total property names differ.
                /// JSON keys follow property names under default naming, so merging the two types
                /// would change the output keys.
                /// </summary>
                public class Don50PercentApprReqdJson
                {
                    /// <summary>
                    /// Same null rule as the 100 percent group: a null list drops the key, and an
                    /// empty list is written as an empty array.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentApprReqdCash { get; set; }
                    public long TotDon50PercentApprReqdOtherMode { get; set; }
                    public long TotDon50PercentApprReqd { get; set; }
                    public long TotEligibleDon50PercentApprReqd { get; set; }
                }
            }
            // Shedule 80G Json End

            // Shedule 80D Json Start
            public class Schedule80DJson
            {
                /// <summary>
                /// Single nested object with no null rule, so a null value follows the serializer's
                /// settings.
                /// </summary>
                public Sec80DSelfFamSrCtznHealthJson Sec80DSelfFamSrCtznHealth { get; set; }

                /// <summary>
                /// Most amounts here have a ShouldSerialize method that drops them when zero.
                /// SeniorCitizenFlag, SelfAndFamily, SelfAndFamilySeniorCitizen, Parents,
                /// ParentsSeniorCitizen and EligibleAmountOfDedn have no such method and are always
                /// offered for output.
                /// </summary>
                public class Sec80DSelfFamSrCtznHealthJson
                {
                    /// <summary>
                    /// Unlike ParentsSeniorCitizenFlag, this flag has no ShouldSerialize method. A
                    /// null or empty value is passed to the serializer as is.
                    /// </summary>
                    public string SeniorCitizenFlag { get; set; }
                    public long SelfAndFamily { get; set; }
                    public long HealthInsPremSlfFam { get; set; }
                    /// <summary>
                    /// Json.NET calls this before writing HealthInsPremSlfFam and skips the key
                    /// when it returns false. For example, 0 omits the key, 25000 writes it, and a
                    /// negative value is also written because only zero is tested. This affects
                    /// writing only: reading JSON without the key leaves the property at 0.
                    /// </summary>
                    public bool ShouldSerializeHealthInsPremSlfFam()
                    {
                        if (HealthInsPremSlfFam != 0)
                            return true;
                        else
                            return false;
                    }
                    public long PrevHlthChckUpSlfFam { get; set; }
                    /// <summary>
                    /// Json.NET links the method to the property by name alone. Renaming
                    /// PrevHlthChckUpSlfFam without renaming this method would silently turn the
                    /// zero rule off.
                    /// </summary>
                    public bool ShouldSerializePrevHlthChckUpSlfFam()
                    {
                        if (PrevHlthChckUpSlfFam != 0)
                            return true;
                        else
                            return false;
                    }
                    public long SelfAndFamilySeniorCitizen { get; set; }
                    public long HlthInsPremSlfFamSrCtzn { get; set; }
                    /// <summary>
                    /// Same zero rule for the senior-citizen self and family premium: 0 omits the
                    /// key, and any other value is written.
                    /// </summary>
                    public bool ShouldSerializeHlthInsPremSlfFamSrCtzn()
                    {
                        if (HlthInsPremSlfFamSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }
                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    /// <summary>
                    /// Drops PrevHlthChckUpSlfFamSrCtzn from the output when it is 0.
                    /// </summary>
                    public bool ShouldSerializePrevHlthChckUpSlfFamSrCtzn()
                    {
                        if (PrevHlthChckUpSlfFamSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }
                    public long MedicalExpSlfFamSrCtzn { get; set; }
                    /// <summary>
                    /// Drops MedicalExpSlfFamSrCtzn from the output when it is 0.
                    /// </summary>
                    public bool ShouldSerializeMedicalExpSlfFamSrCtzn()
                    {
                        if (MedicalExpSlfFamSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }

                    public string ParentsSeniorCitizenFlag { get; set; }
                    /// <summary>
                    /// string.IsNullOrEmpty covers both cases, so null and "" both drop the key,
                    /// and any other string is written.
                    /// </summary>
                    public bool ShouldSerializeParentsSeniorCitizenFlag()
                    {
                        if (string.IsNullOrEmpty(ParentsSeniorCitizenFlag))
                            return false;
                        else
                            return true;
                    }
                    public long Parents { get; set; }
                    public long HlthInsPremParents { get; set; }
                    /// <summary>
                    /// Zero rule for the parents' premium. Parents itself, just above, has no such
                    /// rule.
                    /// </summary>
                    public bool ShouldSerializeHlthInsPremParents()
                    {
                        if (HlthInsPremParents != 0)
                            return true;
                        else
                            return false;
                    }
                    public long PrevHlthChckUpParents { get; set; }
                    /// <summary>
                    /// Drops PrevHlthChckUpParents from the output when it is 0.
                    /// </summary>
                    public bool ShouldSerializePrevHlthChckUpParents()
                    {
                        if (PrevHlthChckUpParents != 0)
                            return true;
                        else
                            return false;
                    }
                    public long ParentsSeniorCitizen { get; set; }
                    public long HlthInsPremParentsSrCtzn { get; set; }
                    /// <summary>
                    /// Drops HlthInsPremParentsSrCtzn from the output when it is 0.
                    /// </summary>
                    public bool ShouldSerializeHlthInsPremParentsSrCtzn()
                    {
                        if (HlthInsPremParentsSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }
                    public long PrevHlthChckUpParentsSrCtzn { get; set; }
                    /// <summary>
                    /// Drops PrevHlthChckUpParentsSrCtzn from the output when it is 0.
                    /// </summary>
                    public bool ShouldSerializePrevHlthChckUpParentsSrCtzn()
                    {
                        if (PrevHlthChckUpParentsSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }
                    public long MedicalExpParentsSrCtzn { get; set; }
                    /// <summary>
                    /// Drops MedicalExpParentsSrCtzn from the output when it is 0.
                    /// </summary>
                    public bool ShouldSerializeMedicalExpParentsSrCtzn()
                    {
                        if (MedicalExpParentsSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Carried as set. This class does not derive it from the amounts above, and
                    /// with no ShouldSerialize method a zero is not dropped here.
                    /// </summary>
                    public long EligibleAmountOfDedn { get; set; }
                }
            }
            // Shedule 80D Json End

            // Shedule 80RA Json Start
            public class Schedule80RAJson
            {
                /// <summary>
                /// Unlike the 80G lists, this list has no null rule, so a null list follows the
                /// serializer's settings instead of always being dropped.
                /// </summary>
                public List<DonationDtlsRsrchAssctnJson> DonationDtlsRsrchAssctn { get; set; }
                /// <summary>
                /// The four totals are stored as given and are not summed from
                /// DonationDtlsRsrchAssctn.
                /// </summary>
                public long TotalDonationAmtCash80RA { get; set; }
                public long TotalDonationAmtOtherMode80RA { get; set; }
                public long TotalDonationsUs80RA { get; set; }
                public long TotalEligibleDonationAmt80RA { get; set; }

                /// <summary>
                /// Holds the same amount fields as DoneeWithPanJson, but the name key is
                /// NameOfDonee. The two types therefore cannot be swapped without changing the JSON
                /// keys.
                /// </summary>
                public class DonationDtlsRsrchAssctnJson
                {
                    public string NameOfDonee { get; set; }
                    public AddressDetail80GJson AddressDetail { get; set; }
                    public string DoneePAN { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }
            // Shedule 80RA Json end

            // Shedule 80IA JSON start
            public class Schedule80_IAJSon
            {
                /// <summary>
                /// Section code string, stored as given with no check against the filled
                /// sub-blocks.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                /// <summary>
                /// Four sub-blocks of the same shape. None has a null rule, so unfilled ones follow
                /// the serializer's settings.
                /// </summary>
                public DeductUs80_IA_4_iiJson DeductUs80_IA_4_ii { get; set; }
                public DeductUs80_IA_4_iiiJson DeductUs80_IA_4_iii { get; set; }
                public DeductUs80_IA_4_ivJson DeductUs80_IA_4_iv { get; set; }
                public DeductUs80_IA_4_vJson DeductUs80_IA_4_v { get; set; }
                /// <summary>
                /// Set by the caller. It is not summed from the sub-block lists here.
                /// </summary>
                public long TotSchedule80_IA { get; set; }

                /// <summary>
                /// This type and the next three are identical in shape but are separate types. A
                /// field added to one does not appear in the others.
                /// </summary>
                public class DeductUs80_IA_4_iiJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    /// <summary>
                    /// No null rule on this list, unlike the lists in the 80-IB and 80-IC blocks.
                    /// </summary>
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
            // Shedule 80IA JSON end

            // Shedule 80IB JSON start
            public class Schedule80_IBJSon
            {
                /// <summary>
                /// Section code, stored as given.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                /// <summary>
                /// Nine sub-blocks follow. DeductFruitVegUs80_IB_11A_Und is the only one dropped
                /// when null, and the other eight follow the serializer's settings.
                /// </summary>
                public DeductJKLocUs80_IB_4_UndJson DeductJKLocUs80_IB_4_Und { get; set; }
                public DeductMultiplexUs80_IB_7A_UndJson DeductMultiplexUs80_IB_7A_Und { get; set; }
                public DeductConvCentUs80_IB_7B_UndJson DeductConvCentUs80_IB_7B_Und { get; set; }
                public DeductMinOilUs80_IB_9_UndJson DeductMinOilUs80_IB_9_Und { get; set; }
                public DeductHousUs80_IB_10_UndJson DeductHousUs80_IB_10_Und { get; set; }
                /// <summary>
                /// The only sub-block in this class with a null rule. Leaving it null removes its
                /// key entirely.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFruitVegUs80_IB_11A_UndJson DeductFruitVegUs80_IB_11A_Und { get; set; }
                /// <summary>
                /// Shares the 11A label with the fruit and vegetable block but is a separate type
                /// with no null rule on the property.
                /// </summary>
                public DeductFoodGrainUs80_IB_11A_UndJson DeductFoodGrainUs80_IB_11A_Und { get; set; }
                public DeductRurHospUs80_IB_11B_UndJson DeductRurHospUs80_IB_11B_Und { get; set; }
                public DeductHospAnyAreaUs80IB_11C_UndJson DeductHospAnyAreaUs80IB_11C_Und { get; set; }
                /// <summary>
                /// Set by the caller. It is not summed from the sub-block lists here.
                /// </summary>
                public long TotSchedule80_IB { get; set; }

                /// <summary>
                /// Every 80-IB sub-block type has this shape. A null list drops the
                /// Sch80DeductAmtDtls key and leaves only the code in the object.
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

                /// <summary>
                /// Same shape and null rule as the other sub-blocks, kept as a distinct type from
                /// the food grain block below.
                /// </summary>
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
            // Shedule 80IB JSON end


            // Shedule 80IC JSON start
            public class Schedule80_ICJSon
            {
                /// <summary>
                /// Section code, stored as given.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                /// <summary>
                /// Sikkim, Himachal Pradesh and Uttaranchal sub-blocks vanish from the output when
                /// null. DeductInNorthEast below has no such rule.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInSikkim_UndJson DeductInSikkim_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInHimachalP_UndJson DeductInHimachalP_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInUttaranchal_UndJson DeductInUttaranchal_Und { get; set; }
                public DeductInNorthEastJson DeductInNorthEast { get; set; }
                /// <summary>
                /// Set by the caller. Nothing here adds up the state sub-blocks or
                /// TotDeductInNorthEast.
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
                /// Seven per-state sub-blocks plus a group total. None of the state properties has
                /// a null rule, so a null state follows the serializer's settings.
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
                    /// <summary>
                    /// Stored as given and separate from TotSchedule80_IC. Neither is derived from
                    /// the other here.
                    /// </summary>
                    public long TotDeductInNorthEast { get; set; }

                    /// <summary>
                    /// Each of the seven state types has the same code and list shape. A null list
                    /// drops only the Sch80DeductAmtDtls key.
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
            // Shedule 80IC JSON end


            // Shedule VIA JSON Start
            public class ScheduleVIAJSon
            {
                /// <summary>
                /// Two parallel blocks with matching amount names. Only UsrDeductUndChapVIAJson
                /// carries the type strings and the ShouldSerialize rules.
                /// </summary>
                public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }
                public DeductUndChapVIAJson DeductUndChapVIA { get; set; }

                /// <summary>
                /// Most amounts here are written as is. Section80IA, Section80IB, Section80IC and
                /// Section80JJAA are dropped when zero, and the three type strings are dropped when
                /// null or empty.
                /// </summary>
                public class UsrDeductUndChapVIAJson
                {
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    public long Section80D { get; set; }
                    /// <summary>
                    /// Two rules combine. The attribute drops the key when the value is null, and
                    /// ShouldSerializeSection80DDUsrType drops it when it is "". Since null != ""
                    /// is true, the method alone would keep a null value.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDUsrType { get; set; }
                    public bool ShouldSerializeSection80DDUsrType()
                    {
                        if (Section80DDUsrType != "")
                            return true;
                        else
                            return false;
                    }
                    public long Section80DD { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDBUsrType { get; set; }
                    /// <summary>
                    /// Same two-part rule as Section80DDUsrType: null is removed by the attribute
                    /// and "" by this method.
                    /// </summary>
                    public bool ShouldSerializeSection80DDBUsrType()
                    {
                        if (Section80DDBUsrType != "")
                            return true;
                        else
                            return false;
                    }
                    public long Section80DDB { get; set; }
                    public long Section80E { get; set; }
                    public long Section80EE { get; set; }
                    public long Section80EEA { get; set; }
                    public long Section80EEB { get; set; }
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    public long Section80GGC { get; set; }
                    /// <summary>
                    /// Part total, stored as given and not summed from the sections above.
                    /// </summary>
                    public long TotPartBchapterVIA { get; set; }
                    public long Section80IA { get; set; }
                    /// <summary>
                    /// Only in this class: 0 omits Section80IA. DeductUndChapVIAJson.Section80IA
                    /// has no such rule.
                    /// </summary>
                    public bool ShouldSerializeSection80IA()
                    {
                        if (Section80IA != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// No zero rule, unlike its neighbours Section80IA and Section80IB.
                    /// </summary>
                    public long Section80IAB { get; set; }
                    public long Section80IB { get; set; }
                    /// <summary>
                    /// Drops Section80IB from the output when it is 0.
                    /// </summary>
                    public bool ShouldSerializeSection80IB()
                    {
                        if (Section80IB != 0)
                            return true;
                        else
                            return false;
                    }
                    public long Section80IBA { get; set; }
                    public long Section80IC { get; set; }
                    /// <summary>
                    /// Drops Section80IC from the output when it is 0.
                    /// </summary>
                    public bool ShouldSerializeSection80IC()
                    {
                        if (Section80IC != 0)
                            return true;
                        else
                            return false;
                    }
                    public long Section80JJA { get; set; }
                    public long Section80JJAA { get; set; }
                    /// <summary>
                    /// Drops Section80JJAA from the output when it is 0. Section80JJA just above
                    /// has no such rule.
                    /// </summary>
                    public bool ShouldSerializeSection80JJAA()
                    {
                        if (Section80JJAA != 0)
                            return true;
                        else
                            return false;
                    }
                    public long Section80QQB { get; set; }
                    public long Section80RRB { get; set; }
                    public long TotPartCchapterVIA { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80UUsrType { get; set; }
                    /// <summary>
                    /// Same two-part rule as the 80DD type string: null is removed by the attribute
                    /// and "" by this method.
                    /// </summary>
                    public bool ShouldSerializeSection80UUsrType()
                    {
                        if (Section80UUsrType != "")
                            return true;
                        else
                            return false;
                    }
                    public long Section80U { get; set; }
                    public long TotPartCAandDchapterVIA { get; set; }
                    /// <summary>
                    /// Grand total, stored as given. This class does not check it against the part
                    /// totals.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }
                }

                /// <summary>
                /// Holds the same numeric names as UsrDeductUndChapVIAJson but no type strings and
                /// no ShouldSerialize methods. Any omission of zeros here depends only on the
                /// serializer's settings.
                /// </summary>
                public class DeductUndChapVIAJson
                {
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    public long Section80D { get; set; }
                    public long Section80DD { get; set; }
                    public long Section80DDB { get; set; }
                    public long Section80E { get; set; }
                    public long Section80EE { get; set; }
                    public long Section80EEA { get; set; }
                    public long Section80EEB { get; set; }
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    public long Section80GGC { get; set; }
                    public long TotPartBchapterVIA { get; set; }
                    public long Section80IA { get; set; }
                    public long Section80IAB { get; set; }
                    public long Section80IB { get; set; }
                    public long Section80IBA { get; set; }
                    public long Section80IC { get; set; }
                    public long Section80JJA { get; set; }
                    public long Section80JJAA { get; set; }
                    public long Section80QQB { get; set; }
                    public long Section80RRB { get; set; }
                    public long TotPartCchapterVIA { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long Section80U { get; set; }
                    public long TotPartCAandDchapterVIA { get; set; }
                    public long TotalChapVIADeductions { get; set; }
                }
            }
            // Shedule VIA JSON End

            // Shedule AMT Json Start
            public class ScheduleAMTJSon
            {
                /// <summary>
                /// Carried as set. The adjustment below is not applied to it here.
                /// </summary>
                public long TotalIncItem11 { get; set; }
                /// <summary>
                /// Nested object with no null rule.
                /// </summary>
                public AdjustmentSec115JCJson AdjustmentSec115JC { get; set; }
                /// <summary>
                /// Stored as given. Nothing here computes it from TotalIncItem11 and the adjustment
                /// total.
                /// </summary>
                public long AdjustedUnderSec115JC { get; set; }
                public long TaxPayableUnderSec115JC { get; set; }


                /// <summary>
                /// Three deduction claims plus Total. Total is stored as given and is not summed
                /// from the three claims.
                /// </summary>
                public class AdjustmentSec115JCJson
                {
                    public long DeductClaimSec6A { get; set; }
                    public long DeductClaimSec10AA { get; set; }
                    public long DeductClaimSec35AD { get; set; }
                    public long Total { get; set; }
                }
            }
            // Shedule AMT Json End

            // Shedule AMTC Json Start
            public partial class ScheduleAMTCJSon
            {
                /// <summary>
                /// Three amounts with no null or zero rules. AmtTaxCreditAvailable is not derived
                /// from the other two here.
                /// </summary>
                public long TaxSection115JC { get; set; }
                public long TaxOthProvisions { get; set; }
                public long AmtTaxCreditAvailable { get; set; }
            }
            // Shedule AMTC Json End
        }
    }
}
