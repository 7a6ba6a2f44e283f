/*
 * Defines the JSON shape of the deduction schedules nested inside ITR5Json as plain property bags
 * that Newtonsoft.Json writes and reads; no member works out an amount or validates a value. Each
 * schedule holds per-item detail records and long totals, and several schedules reuse
 * AddressDetail80GJson and Sch80DeductAmtDtlsJson for their repeated blocks. What reaches the
 * output is controlled in two ways. Properties marked NullValueHandling.Ignore are dropped when
 * null, and ShouldSerializeX methods, which Newtonsoft.Json calls before writing X, drop empty
 * strings and zero numbers. Callers must fill every total themselves, because no setter derives
 * one from the detail rows.
 */
using System.Collections.Generic;
using System.Xml.Serialization;
using Newtonsoft.Json;
namespace BriteRex.API21
{
   public partial class ITR5_25MainJson
    {

        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class Schedule80GJson
                {
                    /// <summary>
                    /// With Ignore, a null category leaves its key out entirely instead of writing
                    /// null. The two sibling properties below follow the same rule, so a schedule
                    /// that sets only one category carries only that category's key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }
                    /// <summary>
                    /// These four totals are value-typed longs with no attribute, so they are
                    /// always written, as 0 when unset, even when all three category objects are
                    /// null. The class keeps whatever the caller assigns and does not add up the
                    /// cash and other-mode figures itself.
                    /// </summary>
                    public long TotalDonationsUs80GCash { get; set; }
                    public long TotalDonationsUs80GOtherMode { get; set; }
                    public long TotalDonationsUs80G { get; set; }
                    public long TotalEligibleDonationsUs80G { get; set; }
                   /// <summary>
                   /// Holds one donation category's donee rows and its four totals, in the same
                   /// layout as the three category classes that follow. Being nested, it is
                   /// referred to from outside as Schedule80GJson.Don100PercentJson.
                   /// </summary>
                   public class Don100PercentJson
                    {

                        /// <summary>
                        /// With Ignore, a null list drops the DoneeDetail key. An empty list is not
                        /// null, so it is still written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        /// <summary>
                        /// Cash, other-mode, overall and eligible totals are separate longs. Each
                        /// is written even when 0, and none is derived from the DoneeDetail rows.
                        /// </summary>
                        public long TotDon100PercentCash { get; set; }
                        public long TotDon100PercentOtherMode { get; set; }
                        public long TotDon100Percent { get; set; }
                        public long TotElgDon100Percent { get; set; }

                    }
                    /// <summary>
                    /// Category object behind the Don50PercentNoApprReqd property. Its totals carry
                    /// the category name in their JSON keys, such as TotDon50PercentNoApprReqdCash.
                    /// </summary>
                    public class Don50PercentNoApprReqdJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon50PercentNoApprReqdCash { get; set; }
                        public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                        public long TotDon50PercentNoApprReqd { get; set; }
                        public long TotElgDon50PercentNoApprReqd { get; set; }

                    }
                    /// <summary>
                    /// Category object behind Don100PercentApprReqd. The cash and other-mode totals
                    /// use ApprReqd key names, but the overall and eligible totals are named
                    /// TotDon100Percent and TotElgDon100Percent, the same keys Don100PercentJson
                    /// uses. Renaming either pair changes the JSON keys produced.
                    /// </summary>
                    public class Don100PercentApprReqdJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon100PercentApprReqdCash { get; set; }
                        public long TotDon100PercentApprReqdOtherMode { get; set; }
                        public long TotDon100Percent { get; set; }
                        public long TotElgDon100Percent { get; set; }

                    }
                    /// <summary>
                    /// Category object behind Don50PercentApprReqd, with the same
                    /// list-plus-four-totals layout and ApprReqd in every total's key.
                    /// </summary>
                    public class Don50PercentApprReqdJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon50PercentApprReqdCash { get; set; }
                        public long TotDon50PercentApprReqdOtherMode { get; set; }
                        public long TotDon50PercentApprReqd { get; set; }
                        public long TotElgDon50PercentApprReqd { get; set; }

                    }
                    /// <summary>
                    /// One donee row, shared by all four category classes above. Changing its
                    /// properties changes the rows of every category at once.
                    /// </summary>
                    public class DoneeDetailJson
                    {
                        public string DoneeName { get; set; }
                        public string DoneePAN { get; set; }
                        public string ArnNbr { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json finds this method by its name and calls it before
                        /// writing ArnNbr, skipping the key when it returns false. Null and "" both
                        /// give false, so neither is written. A single space is not empty, so it is
                        /// written as is.
                        /// </summary>
                        public bool ShouldSerializeArnNbr()
                        {
                            if (!string.IsNullOrEmpty(this.ArnNbr)) { return true; } else { return false; }
                        }
                        /// <summary>
                        /// AddressDetail has no Ignore attribute, so a null address follows the
                        /// serializer's own NullValueHandling setting. That setting writes null by
                        /// default rather than omitting the key.
                        /// </summary>
                        public AddressDetail80GJson AddressDetail { get; set; }
                        /// <summary>
                        /// Per-donee amounts are longs and are always written. The class stores
                        /// them as set and does not relate DonationAmt to DonationAmtCash plus
                        /// DonationAmtOtherMode, or DonationElgAmt to DonationAmt.
                        /// </summary>
                        public long DonationAmtCash { get; set; }
                        public long DonationAmtOtherMode { get; set; }
                        public long DonationAmt { get; set; }
                        public long DonationElgAmt { get; set; }

                    }
                }
                /// <summary>
                /// Schedule laid out like the 80G categories: donee rows with cash, other-mode,
                /// total and eligible amounts, followed by four schedule-wide totals suffixed
                /// 80GGA.
                /// </summary>
                public class Schedule80GGAJson
                {
                    /// <summary>
                    /// Unlike most lists in this file, this one has no Ignore attribute. A null
                    /// list therefore follows the serializer's null setting and by default appears
                    /// as null.
                    /// </summary>
                    public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                    public long TotalDonationAmtCash80GGA { get; set; }
                    public long TotalDonationAmtOtherMode80GGA { get; set; }
                    public long TotalDonationsUs80GGA { get; set; }
                    public long TotalEligibleDonationAmt80GGA { get; set; }
                    public class DonationDtlsSciRsrchRuralDevJson
                    {
                        /// <summary>
                        /// The clause, name and PAN are strings passed through exactly as given; no
                        /// format is enforced at this level.
                        /// </summary>
                        public string RelevantClauseUndrDedClaimed { get; set; }
                        public string NameOfDonee { get; set; }
                        public AddressDetail80GJson AddressDetail { get; set; }
                        public string DoneePAN { get; set; }
                        public long DonationAmtCash { get; set; }
                        public long DonationAmtOtherMode { get; set; }
                        public long DonationAmt { get; set; }
                        public long EligibleDonationAmt { get; set; }
                    }


                }
                /// <summary>
                /// Contribution schedule whose rows carry payment references instead of donee
                /// addresses, with four totals suffixed 80GGC that the caller sets.
                /// </summary>
                public class Schedule80GGCJson
                {
                    /// <summary>
                    /// A null detail list is omitted, while an empty list is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Schedule80GGCDetailsJson> Schedule80GGCDetails { get; set; }
                    public long TotalDonationAmtCash80GGC { get; set; }
                    public long TotalDonationAmtOtherMode80GGC { get; set; }
                    public long TotalDonationsUs80GGC { get; set; }
                    public long TotalEligibleDonationAmt80GGC { get; set; }
                    /// <summary>
                    /// DonationDate is a plain string, so the date text is written exactly as set
                    /// and its format is left to the caller. TransactionRefNum and IFSCCode have no
                    /// attribute, so when null they are written as null under default settings.
                    /// </summary>
                    public class Schedule80GGCDetailsJson
                    {
                        public string DonationDate { get; set; }
                        public long DonationAmtCash { get; set; }
                        public long DonationAmtOtherMode { get; set; }
                        public string TransactionRefNum { get; set; }
                        public string IFSCCode { get; set; }
                        public long DonationAmt { get; set; }
                        public long EligibleDonationAmt { get; set; }
                    }
                }
                /// <summary>
                /// Flat record with no list: one set of start-up details as strings and a single
                /// long, AmtDedCurAY. That long is always written, as 0 if unset.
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
                /// Total is a long the caller must set; it is not summed from the Schedule80LADtls
                /// rows.
                /// </summary>
                public class Schedule80LAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Schedule80LADtlsJSon> Schedule80LADtls { get; set; }
                    public long Total { get; set; }
                    /// <summary>
                    /// Every string property here has a ShouldSerialize companion, so a null or
                    /// empty value drops its key. AmtDedCurAY has no companion and is always
                    /// written.
                    /// </summary>
                    public class Schedule80LADtlsJSon
                    {
                        public string SubSecDedClmd { get; set; }
                        /// <summary>
                        /// Example: SubSecDedClmd = "" gives false and the key is left out, while
                        /// SubSecDedClmd = "x" gives true. The methods below apply the same
                        /// null-or-empty test to their own properties.
                        /// </summary>
                        public bool ShouldSerializeSubSecDedClmd()
                        { if (string.IsNullOrEmpty(SubSecDedClmd)) { return false; }else { return true;} }
                        public string EntityType { get; set; }
                        public bool ShouldSerializeEntityType()
                        { if (string.IsNullOrEmpty(EntityType)) { return false; } else { return true; } }
                        public string IncmTypeUnt { get; set; }
                        public bool ShouldSerializeIncmTypeUnt()
                        { if (string.IsNullOrEmpty(IncmTypeUnt)) { return false; } else { return true; } }

                        public string RegGNTAuth { get; set; }
                        public bool ShouldSerializeRegGNTAuth()
                        { if (string.IsNullOrEmpty(RegGNTAuth)) { return false; } else { return true; } }
                        /// <summary>
                        /// RegDate is text. It is written only when non-empty, in whatever form the
                        /// caller stored.
                        /// </summary>
                        public string RegDate { get; set; }
                        public bool ShouldSerializeRegDate()
                        { if (string.IsNullOrEmpty(RegDate)) { return false; } else { return true; } }
                        public string RegNumber { get; set; }
                        public bool ShouldSerializeRegNumber()
                        { if (string.IsNullOrEmpty(RegNumber)) { return false; } else { return true; } }
                        public string FstAYDeduction { get; set; }
                        public bool ShouldSerializeFstAYDeduction()
                        { if (string.IsNullOrEmpty(FstAYDeduction)) { return false; } else { return true; } }

                        public long AmtDedCurAY { get; set; }
                    }
                }
                /// <summary>
                /// Donation schedule laid out like 80GGA, with donee rows and four long totals
                /// suffixed 80RA. The row list has no Ignore attribute.
                /// </summary>
                public class Schedule80RAJson
                {
                    public List<DonationDtlsRsrchAssctnJson> DonationDtlsRsrchAssctn { get; set; }
                    public long TotalDonationAmtCash80RA { get; set; }
                    public long TotalDonationAmtOtherMode80RA { get; set; }
                    public long TotalDonationsUs80RA { get; set; }
                    public long TotalEligibleDonationAmt80RA { get; set; }
                   public class DonationDtlsRsrchAssctnJson
                    {

                        public string NameOfDonee { get; set; }
                        public AddressDetail80GJson AddressDetail { get; set; }
                        public string DoneePAN { get; set; }
                        /// <summary>
                        /// These amounts are strings, unlike the matching long fields in the other
                        /// schedules. A value set to "500" is written in quotes as a JSON string.
                        /// With no attribute or ShouldSerialize method, a null amount is written as
                        /// null under default settings.
                        /// </summary>
                        public string DonationAmtCash { get; set; }
                        public string DonationAmtOtherMode { get; set; }
                        public string DonationAmt { get; set; }
                        public string EligibleDonationAmt { get; set; }
                    }
                }
                /// <summary>
                /// Sch80SectionCode is a string. Each deduction block is an object of its own class
                /// that pairs a location-or-description code with a list of Sch80DeductAmtDtlsJson
                /// rows.
                /// </summary>
                public class Schedule80_IAJson
                {
                    public string Sch80SectionCode { get; set; }
                    /// <summary>
                    /// Neither block property has an Ignore attribute, so an unset block is written
                    /// as null by default rather than omitted.
                    /// </summary>
                    public DeductUs80_IA_4_iJson DeductUs80_IA_4_i { get; set; }
                    public DeductUs80_IA_4_ivJson DeductUs80_IA_4_iv { get; set; }
                    /// <summary>
                    /// TotSchedule80_IA is stored as assigned; it is not computed from the block
                    /// lists.
                    /// </summary>
                    public long TotSchedule80_IA { get; set; }
                    /// <summary>
                    /// The five DeductUs80_IA classes share one layout, a code string and a row
                    /// list, and differ only in their type names.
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
                /// Every deduction block class here has the same two members and puts Ignore on its
                /// row list. A block whose list is null therefore serializes as just its
                /// Sch80LocOrDescCode.
                /// </summary>
                public class Schedule80_IBJson
                {
                    public string Sch80SectionCode { get; set; }
                    public DeductJKLocUs80_IB_4_UndJson DeductJKLocUs80_IB_4_Und { get; set; }
                    public DeductMinOilUs80_IB_9_UndJson DeductMinOilUs80_IB_9_Und { get; set; }
                    public DeductHousUs80_IB_10_UndJson DeductHousUs80_IB_10_Und { get; set; }
                    /// <summary>
                    /// Among the block properties, only this one carries Ignore at the object
                    /// level. The other four are written as null when unset under the serializer's
                    /// default.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductFruitVegUs80_IB_11A_UndJson DeductFruitVegUs80_IB_11A_Und { get; set; }
                    public DeductFoodGrainUs80_IB_11A_UndJson DeductFoodGrainUs80_IB_11A_Und { get; set; }
                    /// <summary>
                    /// The overall total is a caller-set long and is always written.
                    /// </summary>
                    public long TotSchedule80_IB { get; set; }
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
                /// The Sikkim, Himachal and Uttaranchal blocks are dropped when null.
                /// DeductInNorthEast has no attribute, so it is written as null by default when
                /// unset.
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
                    public DeductInNorthEastJson DeductInNorthEast { get; set; }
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
                    /// Groups one block per north-eastern state, each with the code-plus-rows
                    /// layout, plus a long TotDeductInNorthEast set by the caller. The state
                    /// properties have no Ignore, so unset states appear as null by default.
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
                public partial class Schedule80PJson
                {
                    /// <summary>
                    /// Each sub-item is stored as a code string, a long and a long amount, and
                    /// every member has a ShouldSerialize method. An item left at its defaults
                    /// therefore produces no keys at all.
                    /// </summary>
                    public string Sec80P2aiCode { get; set; }
                    /// <summary>
                    /// Returns false for null or "", so an unset code is omitted. Any non-empty
                    /// text, even a single space, is written.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiCode()
                    {
                        if (string.IsNullOrEmpty(this.Sec80P2aiCode)) { return false; } else { return true; }
                    }
                    public long Sec80P2ai { get; set; }
                    /// <summary>
                    /// Numbers are tested with != 0 rather than &gt; 0. For example, Sec80P2ai = 0
                    /// is omitted, 1200 is written, and a negative value such as -50 is also
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeSec80P2ai()
                    {
                        if (this.Sec80P2ai != 0) { return true; } else { return false; }
                    }
                    public long Sec80P2aiAmt { get; set; }
                    /// <summary>
                    /// Sec80P2aiAmt is checked on its own, so the amount can be written while the
                    /// code or value beside it is left out. For example, a code of "" with an
                    /// amount of 300 yields only the Sec80P2aiAmt key.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiAmt()
                    {
                        if (this.Sec80P2aiAmt != 0) { return true; } else { return false; }
                    }
                    /// <summary>
                    /// The aii item repeats the pattern: code, value and amount, each omitted
                    /// independently when empty or zero.
                    /// </summary>
                    public string Sec80P2aiiCode { get; set; }
                    public bool ShouldSerializeSec80P2aiiCode()
                    {
                        if (string.IsNullOrEmpty(this.Sec80P2aiiCode)) { return false; } else { return true; }
                    }
                    public long Sec80P2aii { get; set; }
                    /// <summary>
                    /// A value of 0 drops the key; any other value, positive or negative, is
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aii()
                    {
                        if (this.Sec80P2aii != 0) { return true; } else { return false; }
                    }
                    public long Sec80P2aiiAmt { get; set; }
                    public bool ShouldSerializeSec80P2aiiAmt()
                    {
                        if (this.Sec80P2aiiAmt != 0) { return true; } else { return false; }
                    }
                    /// <summary>
                    /// The aiii item repeats the three-member layout with the same tests.
                    /// </summary>
                    public string Sec80P2aiiiCode { get; set; }
                    public bool ShouldSerializeSec80P2aiiiCode()
                    {
                        if (string.IsNullOrEmpty(this.Sec80P2aiiiCode)) { return false; } else { return true; }
                    }
                    public long Sec80P2aiii { get; set; }
                    /// <summary>
                    /// Same != 0 test as the earlier values.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiii()
                    {
                        if (this.Sec80P2aiii != 0) { return true; } else { return false; }
                    }
                    public long Sec80P2aiiiAmt { get; set; }
                    public bool ShouldSerializeSec80P2aiiiAmt()
                    {
                        if (this.Sec80P2aiiiAmt != 0) { return true; } else { return false; }
                    }
                    /// <summary>
                    /// Sec80P2aivCode follows the code rule and is written only when non-empty.
                    /// </summary>
                    public string Sec80P2aivCode { get; set; }
                    public bool ShouldSerializeSec80P2aivCode()
                    {
                        if (string.IsNullOrEmpty(this.Sec80P2aivCode)) { return false; } else { return true; }
                    }
                }
            }
        }
    }

}
