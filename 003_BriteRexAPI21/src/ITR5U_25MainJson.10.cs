/*
 * Plain data classes that Newtonsoft.Json maps to and from nested JSON objects; they hold values
 * only and do no calculation or validation. Most schedule classes pair detail objects or lists
 * with long total fields, and nothing here derives a total from its rows, so the code that fills
 * them decides whether they agree. Output shape is set in two ways: JsonProperty with
 * NullValueHandling.Ignore drops a null reference from the written JSON, and ShouldSerialize
 * methods drop null or empty strings. Long fields have neither, so they are always written, as 0
 * when never set.
 */
using System.Collections.Generic;
// ReSharper disable InconsistentNaming

namespace BriteRex.API21
{
    public partial class ITR5U_25MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ITRScheduleUDJson
                {
                    /// <summary>
                    /// Set independently of any ScheduleUDJson row; no code in this class sums row
                    /// values into it, so changing rows leaves this total as it was.
                    /// </summary>
                    public long TotalBalCFNY { get; set; }

                    /// <summary>
                    /// One row of this schedule: a string key AssYr and seven long amounts. None of
                    /// the fields has an attribute or a ShouldSerialize method, so every field is
                    /// written, with a null AssYr appearing as JSON null and unset amounts as 0.
                    /// </summary>
                    public class ScheduleUDJson
                    {
                        /// <summary>
                        /// Free-form string with no format check here; any text the caller sets is
                        /// written verbatim.
                        /// </summary>
                        public string AssYr { get; set; }
                        public long AmtBFUD { get; set; }
                        public long AdjustAccTax115BADAmt { get; set; }
                        public long AmtDeprSOCY { get; set; }
                        /// <summary>
                        /// BalCFNY and AllowBalCFNY are stored values that the class does not
                        /// compute from the other amounts, so setting AmtBFUD to 1000 leaves
                        /// BalCFNY at 0 until the caller sets it too.
                        /// </summary>
                        public long BalCFNY { get; set; }
                        public long AmtBFUAllow { get; set; }
                        public long AmtAllowSOCY { get; set; }
                        public long AllowBalCFNY { get; set; }
                    }
                }

                /// <summary>
                /// Ten ICDSinfoJson slots share one type, and each is marked
                /// NullValueHandling.Ignore, so a slot left null is absent from the output rather
                /// than written as null. A JSON document that omits a slot deserializes with that
                /// property null.
                /// </summary>
                public class ScheduleICDSJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ICDSinfoJson AccPolicyAmtDetl { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ICDSinfoJson InventoriesValueDetl { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ICDSinfoJson ConstContractsAmtDetl { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ICDSinfoJson RevenueRcgAmtDetl { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ICDSinfoJson TangibleFixedAssetDetl { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ICDSinfoJson ForeignExgRatesDetl { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ICDSinfoJson GovtGrantsDetl { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ICDSinfoJson SecuritiesDetl { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ICDSinfoJson BorrowingCostsDetl { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ICDSinfoJson ProvAssetsDetl { get; set; }
                    /// <summary>
                    /// Unlike the ten slots above, this property has no Ignore attribute, so a null
                    /// value is written as "TotalNetAmtDetl": null. Nothing here adds the slot
                    /// amounts into it.
                    /// </summary>
                    public TotalNetAmtDetlJson TotalNetAmtDetl { get; set; }
                    /// <summary>
                    /// Kept as a separate type from ICDSinfoJson because it carries only the two
                    /// directional amounts and no NetEffect field.
                    /// </summary>
                    public class TotalNetAmtDetlJson
                    {
                        public long IncreaseInProfit { get; set; }
                        public long DecreaseInProfit { get; set; }
                    }
                }

                /// <summary>
                /// Shared shape for every slot of ScheduleICDSJson. NetEffect is a stored value,
                /// not a computed one: setting IncreaseInProfit to 500 and DecreaseInProfit to 200
                /// still leaves NetEffect at 0 until the caller assigns it.
                /// </summary>
                public class ICDSinfoJson
                {
                    public long IncreaseInProfit { get; set; }
                    public long DecreaseInProfit { get; set; }
                    public long NetEffect { get; set; }
                }

                /// <summary>
                /// Four levels of nesting run from DeductSEZ to DedUs10Detail to Undertaking to the
                /// DedFromUndertakingWithAy list. No level carries an Ignore attribute, so a null
                /// at any level is written as JSON null and nothing below it is written.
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
                            /// Stored beside Undertaking and not derived from the DedUs10Sub values
                            /// in its list.
                            /// </summary>
                            public long TotalDedUs10Sub { get; set; }

                            public class UndertakingJson
                            {
                                /// <summary>
                                /// A null list is written as null, while an empty list is written
                                /// as [], so a reader of the JSON sees two different results.
                                /// </summary>
                                public List<DedFromUndertakingWithAyJson> DedFromUndertakingWithAy { get; set; }

                                public class DedFromUndertakingWithAyJson
                                {
                                    public string  AssmtYrUnit { get; set; }
                                    /// <summary>
                                    /// Newtonsoft.Json finds this method by its name,
                                    /// ShouldSerialize plus the property name, and skips the key
                                    /// when it returns false. Null or "" gives false and the key is
                                    /// absent; a single space passes IsNullOrEmpty and is written.
                                    /// Renaming AssmtYrUnit without renaming this method silently
                                    /// drops the check, and the field is then always written.
                                    /// </summary>
                                    public bool ShouldSerializeAssmtYrUnit()
                                    {
                                        if (string.IsNullOrEmpty(AssmtYrUnit))
                                            return false;
                                        return true;
                                    }
                                    /// <summary>
                                    /// Long amount with no guard, so it is written even when it is
                                    /// 0.
                                    /// </summary>
                                    public long DedUs10Sub { get; set; }
                                }
                            }
                        }
                    }                  
                }

                /// <summary>
                /// Four donation categories, each made of a DoneeDetail list plus cash, other-mode,
                /// total and eligible sums. Each category is marked Ignore, so an unset category is
                /// left out of the JSON. The four overall totals below are plain longs that are
                /// always written, and nothing here sums the category totals into them.
                /// </summary>
                public class Schedule80GJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Don100PercentJson Don100Percent { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }
                    public long TotalDonationsUs80GCash { get; set; }
                    public long TotalDonationsUs80GOtherMode { get; set; }
                    /// <summary>
                    /// Not computed from the cash and other-mode totals above it: cash 300 and
                    /// other mode 700 leave it at 0 unless it is set.
                    /// </summary>
                    public long TotalDonationsUs80G { get; set; }
                    public long TotalEligibleDonationsUs80G { get; set; }

                    public class Don100PercentJson
                    {
                        /// <summary>
                        /// Ignore drops a null list from the output, but an empty list is not null
                        /// and is written as []. The same rule holds for the DoneeDetail list in
                        /// the other three categories.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        /// <summary>
                        /// The category totals are set independently of the DoneeDetail rows, so an
                        /// empty list with TotDon100Percent set to 500 serializes exactly as given.
                        /// </summary>
                        public long TotDon100PercentCash { get; set; }
                        public long TotDon100PercentOtherMode { get; set; }
                        public long TotDon100Percent { get; set; }
                        public long TotElgDon100Percent { get; set; }
                    }

                    public class Don50PercentNoApprReqdJson
                    {
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon50PercentNoApprReqdCash { get; set; }
                        public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                        public long TotDon50PercentNoApprReqd { get; set; }
                        public long TotElgDon50PercentNoApprReqd { get; set; }
                    }

                    /// <summary>
                    /// Its last two fields reuse the names TotDon100Percent and TotElgDon100Percent
                    /// from Don100PercentJson, so those are the JSON keys this object reads and
                    /// writes.
                    /// </summary>
                    public class Don100PercentApprReqdJson
                    {
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon100PercentApprReqdCash { get; set; }
                        public long TotDon100PercentApprReqdOtherMode { get; set; }
                        public long TotDon100Percent { get; set; }
                        public long TotElgDon100Percent { get; set; }
                    }

                    public class Don50PercentApprReqdJson
                    {
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon50PercentApprReqdCash { get; set; }
                        public long TotDon50PercentApprReqdOtherMode { get; set; }
                        public long TotDon50PercentApprReqd { get; set; }                       
                        public long TotElgDon50PercentApprReqd { get; set; }
                    }

                    /// <summary>
                    /// Row type shared by all four categories. Only ArnNbr is conditional;
                    /// DoneeName, DoneePAN and AddressDetail have no guard, so a null one is
                    /// written as JSON null.
                    /// </summary>
                    public class DoneeDetailJson
                    {
                        public string DoneeName { get; set; }
                        public string DoneePAN { get; set; }
                        public string ArnNbr { get; set; }
                        /// <summary>
                        /// Follows the same rule as the other ShouldSerialize methods in this file,
                        /// written as a negated test: a non-empty ArnNbr is written, while null or
                        /// "" removes the key from that donee's object.
                        /// </summary>
                        public bool ShouldSerializeArnNbr()
                        {
                            if (!string.IsNullOrEmpty(ArnNbr))
                                return true;
                            return false;
                        }
                        public AddressDetail80GJson AddressDetail { get; set; }
                        public long DonationAmtCash { get; set; }
                        public long DonationAmtOtherMode { get; set; }
                        /// <summary>
                        /// DonationAmt is stored, not summed: DonationAmtCash 1000 and
                        /// DonationAmtOtherMode 500 leave it at 0 until it is set. DonationElgAmt
                        /// is likewise independent of all three.
                        /// </summary>
                        public long DonationAmt { get; set; }
                        public long DonationElgAmt { get; set; }
                    }
                }

                /// <summary>
                /// Same row-plus-totals layout as the categories of Schedule80GJson, but the list
                /// has no Ignore attribute, so a null list is written as JSON null instead of being
                /// dropped.
                /// </summary>
                public class Schedule80GGAJson
                {
                    public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                    public long TotalDonationAmtCash80GGA { get; set; }
                    public long TotalDonationAmtOtherMode80GGA { get; set; }
                    public long TotalDonationsUs80GGA { get; set; }
                    public long TotalEligibleDonationAmt80GGA { get; set; }

                    public class DonationDtlsSciRsrchRuralDevJson
                    {
                        /// <summary>
                        /// Plain strings with no ShouldSerialize guard, so empty text is written as
                        /// "" and null as null.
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
                /// Here the list is marked Ignore and is dropped when null. Rows hold no donee
                /// identity, only a date, payment reference strings and four amounts.
                /// </summary>
                public class Schedule80GGCJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Schedule80GGCDetailsJson> Schedule80GGCDetails { get; set; }
                    public long TotalDonationAmtCash80GGC { get; set; }
                    public long TotalDonationAmtOtherMode80GGC { get; set; }
                    public long TotalDonationsUs80GGC { get; set; }
                    public long TotalEligibleDonationAmt80GGC { get; set; }

                    public class Schedule80GGCDetailsJson
                    {
                        /// <summary>
                        /// Held as a string and not parsed in this class, so the text is kept
                        /// exactly as set.
                        /// </summary>
                        public string DonationDate { get; set; }
                        public long DonationAmtCash { get; set; }
                        public long DonationAmtOtherMode { get; set; }
                        public string TransactionRefNum { get; set; }
                        public string IFSCCode { get; set; }
                        /// <summary>
                        /// DonationAmt and EligibleDonationAmt are stored values, independent of
                        /// the cash and other-mode amounts.
                        /// </summary>
                        public long DonationAmt { get; set; }
                        public long EligibleDonationAmt { get; set; }
                    }
                }

                /// <summary>
                /// Flat object with no list, attribute or ShouldSerialize method: all five fields
                /// are always written, with strings as null when unset and AmtDedCurAY as 0.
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
                /// An Ignore-marked list plus a Total that nothing here derives from the rows'
                /// AmtDedCurAY values.
                /// </summary>
                public class Schedule80LAJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Schedule80LADtlsJSon> Schedule80LADtls { get; set; }
                    public long Total { get; set; }
                    /// <summary>
                    /// In this row type each of the seven string fields is guarded by its own
                    /// ShouldSerialize method, and only AmtDedCurAY is unconditional. A row with
                    /// just AmtDedCurAY set to 100 and every string null or empty serializes as
                    /// {"AmtDedCurAY":100}.
                    /// </summary>
                    public class Schedule80LADtlsJSon
                    {
                        public string SubSecDedClmd { get; set; }

                        /// <summary>
                        /// Each guard below follows this pattern and is bound to its property only
                        /// by name, so a renamed property loses its guard without any compile
                        /// error.
                        /// </summary>
                        public bool ShouldSerializeSubSecDedClmd()
                        {
                            if (string.IsNullOrEmpty(SubSecDedClmd))
                                return false;
                            return true;
                        }

                        public string EntityType { get; set; }

                        public bool ShouldSerializeEntityType()
                        {
                            if (string.IsNullOrEmpty(EntityType))
                                return false;
                            return true;
                        }

                        public string IncmTypeUnt { get; set; }

                        public bool ShouldSerializeIncmTypeUnt()
                        {
                            if (string.IsNullOrEmpty(IncmTypeUnt))
                                return false;
                            return true;
                        }

                        public string RegGNTAuth { get; set; }

                        public bool ShouldSerializeRegGNTAuth()
                        {
                            if (string.IsNullOrEmpty(RegGNTAuth))
                                return false;
                            return true;
                        }

                        public string RegDate { get; set; }

                        public bool ShouldSerializeRegDate()
                        {
                            if (string.IsNullOrEmpty(RegDate))
                                return false;
                            return true;
                        }

                        public string RegNumber { get; set; }

                        public bool ShouldSerializeRegNumber()
                        {
                            if (string.IsNullOrEmpty(RegNumber))
                                return false;
                            return true;
                        }

                        public string FstAYDeduction { get; set; }

                        public bool ShouldSerializeFstAYDeduction()
                        {
                            if (string.IsNullOrEmpty(FstAYDeduction))
                                return false;
                            return true;
                        }
                        public long AmtDedCurAY { get; set; }
                    }
                }
                /// <summary>
                /// Totals here are long, but the row amounts are strings. Row values are therefore
                /// written as quoted JSON strings such as "100", and a null amount is written as
                /// null. Nothing here converts or sums them.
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
                        /// <summary>
                        /// Row layout matches DonationDtlsSciRsrchRuralDevJson except for the
                        /// amount types and the lack of a RelevantClauseUndrDedClaimed field.
                        /// </summary>
                        public string NameOfDonee { get; set; }
                        public AddressDetail80GJson AddressDetail { get; set; }
                        public string DoneePAN { get; set; }
                        public string DonationAmtCash { get; set; }
                        public string DonationAmtOtherMode { get; set; }
                        public string DonationAmt { get; set; }
                        public string EligibleDonationAmt { get; set; }
                    }
                }

                /// <summary>
                /// Holds a section code string, two sub-objects and a total. Neither the sub-object
                /// properties nor the lists inside those types carry an Ignore attribute, so nulls
                /// here are written as JSON null, unlike the Ignore-marked lists of
                /// Schedule80_IBJson.
                /// </summary>
                public class Schedule80_IAJson
                {
                    public string Sch80SectionCode { get; set; }
                    public DeductUs80_IA_4_iJson DeductUs80_IA_4_i { get; set; }
                    public DeductUs80_IA_4_ivJson DeductUs80_IA_4_iv { get; set; }                    
                    /// <summary>
                    /// Stored total, not derived from the Sch80DeductAmtDtls rows.
                    /// </summary>
                    public long TotSchedule80_IA { get; set; }

                    /// <summary>
                    /// A location or description code plus a list of amount rows. With no
                    /// attribute, a null list is written as "Sch80DeductAmtDtls": null.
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
                /// Holds five sub-object properties and a total. Only DeductFruitVegUs80_IB_11A_Und
                /// is marked Ignore and dropped when null; the other four are written as JSON null
                /// when unset.
                /// </summary>
                public class Schedule80_IBJson
                {
                    public string Sch80SectionCode { get; set; }
                    public DeductJKLocUs80_IB_4_UndJson DeductJKLocUs80_IB_4_Und { get; set; }
                    public DeductMinOilUs80_IB_9_UndJson DeductMinOilUs80_IB_9_Und { get; set; }
                    public DeductHousUs80_IB_10_UndJson DeductHousUs80_IB_10_Und { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DeductFruitVegUs80_IB_11A_UndJson DeductFruitVegUs80_IB_11A_Und { get; set; }
                    public DeductFoodGrainUs80_IB_11A_UndJson DeductFoodGrainUs80_IB_11A_Und { get; set; }
                    /// <summary>
                    /// Stored total, independent of the rows in the sub-objects.
                    /// </summary>
                    public long TotSchedule80_IB { get; set; }

                    /// <summary>
                    /// Each sub-object type in this class pairs a code string with an Ignore-marked
                    /// list, so a null list is dropped while a null Sch80LocOrDescCode is still
                    /// written as null.
                    /// </summary>
                    public class DeductJKLocUs80_IB_4_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }                       
                    }
                    public class DeductMultiplexUs80_IB_7A_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }                       
                    }
                    public class DeductConvCentUs80_IB_7B_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                    }
                    public class DeductMinOilUs80_IB_9_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                    }
                    public class DeductHousUs80_IB_10_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                    }
                    public class DeductFruitVegUs80_IB_11A_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductFoodGrainUs80_IB_11A_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                    }
                    public class DeductRurHospUs80_IB_11B_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                    }
                    public class DeductHospAnyAreaUs80IB_11C_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                }

                public partial class Schedule80_ICJson
                {
                    /// <summary>
                    /// Written even when null, since it has no attribute.
                    /// </summary>
                    public string Sch80SectionCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DeductInSikkim_UndJson DeductInSikkim_Und { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DeductInHimachalP_UndJson DeductInHimachalP_Und { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DeductInUttaranchal_UndJson DeductInUttaranchal_Und { get; set; }
                    /// <summary>
                    /// The three sub-objects above are Ignore-marked and dropped when null, but
                    /// DeductInNorthEast has no attribute and is written as JSON null when unset.
                    /// </summary>
                    public DeductInNorthEastJson DeductInNorthEast { get; set; }
                    /// <summary>
                    /// Stored total, not computed from the rows of any sub-object.
                    /// </summary>
                    public long TotSchedule80_IC { get; set; }
                    /// <summary>
                    /// This type and the next two share the code-plus-list shape of the
                    /// Schedule80_IBJson sub-objects, with the list dropped when null.
                    /// </summary>
                    public class DeductInSikkim_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductInHimachalP_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductInUttaranchal_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public partial class DeductInNorthEastJson
                    {
                        /// <summary>
                        /// These three sub-object properties carry no Ignore attribute, so each one
                        /// is written as JSON null when unset.
                        /// </summary>
                        public Assam_UndJson Assam_Und { get; set; }
                        public ArunachalPradesh_UndJson ArunachalPradesh_Und { get; set; }
                        public Manipur_UndJson Manipur_Und { get; set; }
                    }
                }
            }
        }
    }
}
