/*
 * Describes the JSON shape of several deduction and adjustment schedules as property-only classes
 * nested under ITR5_24MainJson.ITRJson.ITR5Json, which Newtonsoft.Json reads and writes by
 * property name. No code here computes anything: each total, net figure and eligible amount is
 * stored exactly as assigned, so matching line items to totals rests with whoever fills the
 * objects. When writing, the serializer drops a property if it has a NullValueHandling.Ignore
 * attribute and is null, or if a ShouldSerializeX method, which Newtonsoft finds by naming
 * convention, returns false for a null or empty string. When reading, an absent key leaves objects
 * and strings null and longs at 0.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR5_24MainJson
    {
        public partial class ITRJson
        {
            //ROOT
            public partial class ITR5Json
            {
                public partial class ITRScheduleUDJson
                {
                    /// <summary>
                    /// Not derived from any ScheduleUDJson row; whatever value the caller assigns
                    /// is written unchanged, and it stays 0 when never set.
                    /// </summary>
                    public long TotalBalCFNY { get; set; }
                    /// <summary>
                    /// Its full name is ITRScheduleUDJson.ScheduleUDJson. Each instance holds one
                    /// AssYr string alongside two groups of figures: the depreciation fields
                    /// AmtBFUD through BalCFNY, then the allowance fields AmtBFUAllow through
                    /// AllowBalCFNY.
                    /// </summary>
                    public class ScheduleUDJson
                    {
                        /// <summary>
                        /// A plain string with no format check. Unlike the string fields in
                        /// Schedule10AA and Schedule80LA it has no ShouldSerialize method, so a
                        /// null value is written or dropped according to the serializer's own
                        /// NullValueHandling setting.
                        /// </summary>
                        public string AssYr { get; set; }
                        public long AmtBFUD { get; set; }
                        public long AdjustAccTax115BADAmt { get; set; }
                        public long AmtDeprSOCY { get; set; }
                        /// <summary>
                        /// Nothing here checks whether BalCFNY equals AmtBFUD adjusted by the other
                        /// depreciation fields; the number passes through serialization unchanged.
                        /// AllowBalCFNY is likewise independent of the allowance fields.
                        /// </summary>
                        public long BalCFNY { get; set; }
                        public long AmtBFUAllow { get; set; }
                        public long AmtAllowSOCY { get; set; }
                        public long AllowBalCFNY { get; set; }
                    }
                }

                /// <summary>
                /// Each of the ten ICDSinfoJson properties carries NullValueHandling.Ignore, so a
                /// category left null produces no key at all. TotalNetAmtDetl has no such
                /// attribute. Example: setting only AccPolicyAmtDetl and TotalNetAmtDetl gives an
                /// object with exactly those two keys.
                /// </summary>
                public class ScheduleICDSJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson AccPolicyAmtDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson InventoriesValueDetl { get; set; }
                    /// <summary>
                    /// The blank line between this attribute and the property does not detach it,
                    /// because a C# attribute binds to the next declaration. ConstContractsAmtDetl
                    /// and the seven properties after it are therefore still omitted when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public ICDSinfoJson ConstContractsAmtDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public ICDSinfoJson RevenueRcgAmtDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public ICDSinfoJson TangibleFixedAssetDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public ICDSinfoJson ForeignExgRatesDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public ICDSinfoJson GovtGrantsDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public ICDSinfoJson SecuritiesDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public ICDSinfoJson BorrowingCostsDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public ICDSinfoJson ProvAssetsDetl { get; set; }
                    /// <summary>
                    /// This property lacks the attribute its siblings carry, so a null value here
                    /// is handled by the serializer's global NullValueHandling. Under Newtonsoft's
                    /// default that writes a JSON null rather than omitting the key.
                    /// </summary>
                    public TotalNetAmtDetlJson TotalNetAmtDetl { get; set; }

                    /// <summary>
                    /// Holds only the two aggregate profit figures. Unlike ICDSinfoJson it has no
                    /// NetEffect field, and neither figure is computed from the ten categories.
                    /// </summary>
                    public class TotalNetAmtDetlJson
                    {
                        public long IncreaseInProfit { get; set; }
                        public long DecreaseInProfit { get; set; }

                    }
                }
                /// <summary>
                /// Shared by all ten ICDS categories, so a field added here appears in the JSON of
                /// every category. NetEffect is stored, not derived: setting IncreaseInProfit to
                /// 500 and DecreaseInProfit to 200 leaves NetEffect at 0 unless 300 is assigned
                /// explicitly.
                /// </summary>
                public class ICDSinfoJson
                {
                    public long IncreaseInProfit { get; set; }
                    public long DecreaseInProfit { get; set; }
                    public long NetEffect { get; set; }
                }
               

                /// <summary>
                /// Three single-property wrappers (DeductSEZ, DedUs10Detail, Undertaking) lead down
                /// to the per-row list. None of them carries NullValueHandling, so a null at any
                /// level is written according to the serializer's settings and nothing beneath it
                /// appears.
                /// </summary>
                public class Schedule10AAJson
                {
                    public DeductSEZJson DeductSEZ { get; set; }

                    public class DeductSEZJson
                    {
                        public DedUs10DetailJson DedUs10Detail { get; set; }


                        public class DedUs10DetailJson
                        {
                            public UndertakingJson Undertaking { get; set; }
                            /// <summary>
                            /// Stored beside the Undertaking wrapper, not summed from the
                            /// DedUs10Sub values in its list.
                            /// </summary>
                            public long TotalDedUs10Sub { get; set; }

                            public class UndertakingJson
                            {
                                /// <summary>
                                /// An empty list serializes as []. A null list follows the
                                /// serializer's null setting, since no attribute is applied.
                                /// </summary>
                                public List<DedFromUndertakingWithAyJson> DedFromUndertakingWithAy { get; set; }

                                public class DedFromUndertakingWithAyJson
                                {
                                    public string AssmtYrUnit { get; set; }
                                    /// <summary>
                                    /// Newtonsoft finds this method through the
                                    /// ShouldSerialize-plus-property-name convention and calls it
                                    /// before writing AssmtYrUnit. Returning false for null or
                                    /// empty drops the key, so a row with AssmtYrUnit unset
                                    /// serializes with only its DedUs10Sub key. The method has no
                                    /// effect on deserialization.
                                    /// </summary>
                                    public bool ShouldSerializeAssmtYrUnit()
                                    {
                                        if (string.IsNullOrEmpty(AssmtYrUnit))
                                            return false;
                                        else return true;
                                    }
                                    public long DedUs10Sub { get; set; }
                                }
                            }
                        }
                    }
                }

                /// <summary>
                /// Each of the four donation categories is dropped when null. The four top-level
                /// totals are plain longs and are written even when never assigned, as 0 under
                /// default settings. Category totals and grand totals are independent fields;
                /// nothing here adds cash and other-mode amounts together.
                /// </summary>
                public class Schedule80GJson

                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Don100PercentJson Don100Percent { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }
                    public long TotalDonationsUs80GCash{ get; set; }
                    public long TotalDonationsUs80GOtherMode{ get; set; }
                    public long TotalDonationsUs80G { get; set; }
                    public long TotalEligibleDonationsUs80G { get; set; }


                    /// <summary>
                    /// A per-category wrapper: a donee list, which is dropped when null, plus cash,
                    /// other-mode, total and eligible totals, all supplied by the caller.
                    /// </summary>
                    public class Don100PercentJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon100PercentCash { get; set; }
                        public long TotDon100PercentOtherMode { get; set; }
                        public long TotDon100Percent { get; set; }
                        public long TotElgDon100Percent { get; set; }

                    }
                    /// <summary>
                    /// Same four-total layout as Don100PercentJson. Here the key names carry the
                    /// category in their prefix, so each total is distinct from those of the other
                    /// categories.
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
                    /// Reuses the key names TotDon100Percent and TotElgDon100Percent from
                    /// Don100PercentJson. The JSON stays unambiguous because each object is nested
                    /// under its own parent key, Don100Percent or Don100PercentApprReqd.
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
                    /// Shared by all four donation categories, so a change here alters the donee
                    /// entries of each one. DonationAmt and DonationElgAmt are not derived from the
                    /// cash and other-mode amounts.
                    /// </summary>
                    public class DoneeDetailJson
                    {
                        public string DoneeName { get; set; }
                        public string DoneePAN { get; set; }
                        public string ArnNbr { get; set; }
                        /// <summary>
                        /// Uses the same convention with the test inverted: it returns true only
                        /// for a non-empty ArnNbr. A donee without one is therefore written with no
                        /// ArnNbr key rather than a null or empty string. DoneeName and DoneePAN
                        /// have no such method and are always handed to the serializer.
                        /// </summary>
                        public bool ShouldSerializeArnNbr()
                        {
                            if (!string.IsNullOrEmpty(ArnNbr))
                                return true;
                            else return false;
                        }
                        /// <summary>
                        /// AddressDetail80GJson is also used by the Schedule80GGA and Schedule80RA
                        /// rows, so its JSON shape is common to all three schedules.
                        /// </summary>
                        public AddressDetail80GJson AddressDetail { get; set; }
                        public long DonationAmtCash { get; set; }
                        public long DonationAmtOtherMode { get; set; }
                        public long DonationAmt { get; set; }
                        public long DonationElgAmt { get; set; }
                    }
                }

                /// <summary>
                /// Unlike Schedule80GGC, the details list here has no NullValueHandling attribute.
                /// A null list therefore follows the serializer's setting instead of being dropped.
                /// </summary>
                public class Schedule80GGAJson
                {
                    public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                    public long TotalDonationAmtCash80GGA { get; set; }
                    public long TotalDonationAmtOtherMode80GGA { get; set; }
                    public long TotalDonationsUs80GGA { get; set; }
                    public long TotalEligibleDonationAmt80GGA { get; set; }

                    /// <summary>
                    /// The amounts here are longs and are written as JSON numbers, unlike the
                    /// string-typed amounts in the Schedule80RA rows.
                    /// </summary>
                    public class DonationDtlsSciRsrchRuralDevJson
                    {
                        //ch4 SQ11 -  update Schedules related to Deduction
                        public string RelevantClauseUndrDedClaimed { get; set; }
                        public string NameOfDonee { get; set; }
                        public AddressDetail80GJson AddressDetail { get; set; }
                        public string DoneePAN { get; set; }
                        public long DonationAmtCash { get; set; }
                        public long DonationAmtOtherMode { get; set; }
                        /// <summary>
                        /// DonationAmt and EligibleDonationAmt are supplied by the caller; no
                        /// eligibility rule or cash/other-mode sum is applied here.
                        /// </summary>
                        public long DonationAmt { get; set; }
                        public long EligibleDonationAmt { get; set; }
                    }

                   

                }

                /// <summary>
                /// The details list is dropped when null, but the four totals remain and are
                /// written regardless, each as 0 if never set under default settings.
                /// </summary>
                public class Schedule80GGCJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Schedule80GGCDetailsJson> Schedule80GGCDetails { get; set; }
                    public long TotalDonationAmtCash80GGC { get; set; }
                    public long TotalDonationAmtOtherMode80GGC { get; set; }
                    public long TotalDonationsUs80GGC { get; set; }
                    public long TotalEligibleDonationAmt80GGC { get; set; }

                    public class Schedule80GGCDetailsJson
                    {
                        /// <summary>
                        /// Kept as a string with no parsing or format check, so whatever text the
                        /// caller sets is written verbatim.
                        /// </summary>
                        public string DonationDate { get; set; }
                        public long DonationAmtCash { get; set; }
                        public long DonationAmtOtherMode { get; set; }
                        /// <summary>
                        /// TransactionRefNum and IFSCCode have no ShouldSerialize method. Unlike
                        /// ArnNbr, they are not dropped when empty.
                        /// </summary>
                        public string TransactionRefNum { get; set; }
                        public string IFSCCode { get; set; }
                        public long DonationAmt { get; set; }
                        public long EligibleDonationAmt { get; set; }
                    }
                }

                //SQ4(30/12/19)
                public class Schedule80IACJSon
                {
                    /// <summary>
                    /// The four descriptive fields are plain strings with no ShouldSerialize method
                    /// and no attribute. Empty strings are written as empty, and nulls follow the
                    /// serializer's settings; only AmtDedCurAY is numeric.
                    /// </summary>
                    public string DateIncrpStrup { get; set; }
                    public string NatureOfBusiness { get; set; }
                    public string InterMnstBoardCertNum { get; set; }
                    public string FstAYDeduction { get; set; }
                    public long AmtDedCurAY { get; set; }
                }






                /// <summary>
                /// A list of detail rows plus a Total that is stored, not computed from the
                /// AmtDedCurAY values of the rows. The list is dropped when null.
                /// </summary>
                public class Schedule80LAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Schedule80LADtlsJSon> Schedule80LADtls { get; set; }

                    /// <summary>
                    /// Every string field in this row has a matching ShouldSerialize method, so
                    /// only non-empty strings reach the output; AmtDedCurAY has no such check.
                    /// Example: a row with SubSecDedClmd set to "A", AmtDedCurAY set to 5 and every
                    /// other string null or empty serializes with exactly the keys SubSecDedClmd
                    /// and AmtDedCurAY.
                    /// </summary>
                    public class Schedule80LADtlsJSon
                    {
                        public string SubSecDedClmd { get; set; }
                        /// <summary>
                        /// All seven ShouldSerialize methods in this row follow one pattern.
                        /// Newtonsoft calls them only while writing, and a false result omits the
                        /// key. Deserialization still fills each property from any key that is
                        /// present.
                        /// </summary>
                        public bool ShouldSerializeSubSecDedClmd()
                        {
                            if (string.IsNullOrEmpty(SubSecDedClmd))
                                return false;
                            else return true;
                        }
                        public string EntityType { get; set; }
                        public bool ShouldSerializeEntityType()
                        {
                            if (string.IsNullOrEmpty(EntityType))
                                return false;
                            else return true;
                        }
                        public string IncmTypeUnt { get; set; }

                        public bool ShouldSerializeIncmTypeUnt()
                        {
                            if (string.IsNullOrEmpty(IncmTypeUnt))
                                return false;
                            else return true;
                        }
                        public string RegGNTAuth { get; set; }

                        public bool ShouldSerializeRegGNTAuth()
                        {
                            if (string.IsNullOrEmpty(RegGNTAuth))
                                return false;
                            else return true;
                        }
                        /// <summary>
                        /// RegDate is held as text, so no date format is enforced; a non-empty
                        /// value of any shape is written.
                        /// </summary>
                        public string RegDate { get; set; }
                        public bool ShouldSerializeRegDate()
                        {
                            if (string.IsNullOrEmpty(RegDate))
                                return false;
                            else return true;
                        }
                        public string RegNumber { get; set; }
                        public bool ShouldSerializeRegNumber()
                        {
                            if (string.IsNullOrEmpty(RegNumber))
                                return false;
                            else return true;
                        }
                        /// <summary>
                        /// Shares its field name with Schedule80IACJSon, but here an empty value is
                        /// omitted, whereas there it is written.
                        /// </summary>
                        public string FstAYDeduction { get; set; }
                        public bool ShouldSerializeFstAYDeduction()
                        {
                            if (string.IsNullOrEmpty(FstAYDeduction))
                                return false;
                            else return true;
                        }
                        public long AmtDedCurAY { get; set; }
                    }
                    public long Total { get; set; }
                }

               
                /// <summary>
                /// The row amounts are string properties, so Newtonsoft writes them as JSON
                /// strings. The four totals here are longs written as numbers and are not derived
                /// from the rows.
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
                        /// Typed as string, unlike the long DonationAmtCash fields of the other
                        /// donation rows. An amount here keeps whatever text the caller sets.
                        /// </summary>
                        public string DonationAmtCash { get; set; }
                        public string DonationAmtOtherMode { get; set; }
                        public string DonationAmt { get; set; }
                        public string EligibleDonationAmt { get; set; }
                    }
                }

                /// <summary>
                /// The nested classes all share one shape: a Sch80LocOrDescCode string plus a list
                /// of Sch80DeductAmtDtlsJson. The JSON keys come from the two properties of those
                /// types declared on this class, DeductUs80_IA_4_i and DeductUs80_IA_4_iv.
                /// </summary>
                public class Schedule80_IAJson
                {
                    public string Sch80SectionCode { get; set; }


                    //DeductUs80_IA_4_iJson
                    public DeductUs80_IA_4_iJson DeductUs80_IA_4_i { get; set; }

                    /// <summary>
                    /// Neither field has an attribute or a ShouldSerialize check, so a null code or
                    /// list follows the serializer's null setting.
                    /// </summary>
                    public class DeductUs80_IA_4_iJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    
                    //DeductUs80_IA_4_iiJson
                    public class DeductUs80_IA_4_iiJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    
                    //DeductUs80_IA_4_iiiJson
                    public class DeductUs80_IA_4_iiiJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    
                    //DeductUs80_IA_4_ivJson
                    public DeductUs80_IA_4_ivJson DeductUs80_IA_4_iv { get; set; }

                    public class DeductUs80_IA_4_ivJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    
                    //DeductUs80_IA_4_vJson
                    public class DeductUs80_IA_4_vJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    /// <summary>
                    /// Stored separately, not summed from the amounts in the nested lists.
                    /// </summary>
                    public long TotSchedule80_IA { get; set; }
                }

               


                /// <summary>
                /// Each nested class repeats the code-plus-list shape, and its list is dropped when
                /// null. Of the properties declared here, only DeductFruitVegUs80_IB_11A_Und is
                /// itself dropped when null; the other wrappers are written according to the
                /// serializer's settings.
                /// </summary>
                public class Schedule80_IBJson
                {
                    public string Sch80SectionCode { get; set; }


                    //DeductUs80_IB_4_ivJson
                    public DeductJKLocUs80_IB_4_UndJson DeductJKLocUs80_IB_4_Und { get; set; }

                    /// <summary>
                    /// Inside each wrapper the list is dropped when null but Sch80LocOrDescCode is
                    /// not. A wrapper holding only a code therefore serializes with just that key.
                    /// </summary>
                    public class DeductJKLocUs80_IB_4_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    
                    //DeductUs80_IB_7A_iiiJson
                    public class DeductMultiplexUs80_IB_7A_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    
                    //DeductUs80_IB_7B_ivJson
                    public class DeductConvCentUs80_IB_7B_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    
                    //DeductUs80_IB_9_vJson
                    public DeductMinOilUs80_IB_9_UndJson DeductMinOilUs80_IB_9_Und { get; set; }

                    public class DeductMinOilUs80_IB_9_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    
                    //DeductUs80_IB_10_iJson
                    public DeductHousUs80_IB_10_UndJson DeductHousUs80_IB_10_Und { get; set; }

                    public class DeductHousUs80_IB_10_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    
                    //DeductUs80_IB_11A_iiJson
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductFruitVegUs80_IB_11A_UndJson DeductFruitVegUs80_IB_11A_Und { get; set; }

                    public class DeductFruitVegUs80_IB_11A_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    
                    //DeductUs80_IB_11A_iiiJson
                    public DeductFoodGrainUs80_IB_11A_UndJson DeductFoodGrainUs80_IB_11A_Und { get; set; }

                    public class DeductFoodGrainUs80_IB_11A_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    
                    //DeductUs80_IB_11_iJson
                    public class DeductRurHospUs80_IB_11B_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    
                    //DeductUs80_IB_11C_ivJson
                    public class DeductHospAnyAreaUs80IB_11C_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    /// <summary>
                    /// Stored, not computed from the nested deduction lists.
                    /// </summary>
                    public long TotSchedule80_IB { get; set; }
                }

                public partial class Schedule80_ICJson
                {
               
                    /// <summary>
                    /// Sch80SectionCode has no attribute, so unlike the three region wrappers below
                    /// it is not dropped when null.
                    /// </summary>
                    public string Sch80SectionCode { get; set; }



                    //DeductInSikkim_Und
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductInSikkim_UndJson DeductInSikkim_Und { get; set; }

                    /// <summary>
                    /// Same code-plus-list shape as the Schedule80_IA and Schedule80_IB wrappers,
                    /// declared as its own type although its members match theirs.
                    /// </summary>
                    public class DeductInSikkim_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    
                    //DeductInHimachalP_Und
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductInHimachalP_UndJson DeductInHimachalP_Und { get; set; }

                    public class DeductInHimachalP_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    
                    //DeductInUttaranchal_Und
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductInUttaranchal_UndJson DeductInUttaranchal_Und { get; set; }

                    public class DeductInUttaranchal_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    
                    //DeductInNorthEast
                    public DeductInNorthEastJson DeductInNorthEast { get; set; }

                    public partial class DeductInNorthEastJson
                    {
                        //DeductInAssam_Und
                        public Assam_UndJson Assam_Und { get; set; }

                        //DeductInArunachalPradesh_Und
                        public ArunachalPradesh_UndJson ArunachalPradesh_Und { get; set; }

                        //DeductInManipur_Und
                        public Manipur_UndJson Manipur_Und { get; set; }

                        //DeductInMizoram_Und
                        public Mizoram_UndJson Mizoram_Und { get; set; }
                    }
                    /// <summary>
                    /// Independent of DeductInNorthEast and the three wrappers above; no sum is
                    /// taken from them.
                    /// </summary>
                    public long TotSchedule80_IC { get; set; }
                }

            }


        }

    }
}
