/*
 * Declares the nested Json.NET data classes for a set of schedules inside
 * ITR5U_24MainJson.ITRJson.ITR5Json, covering carried-forward losses, the UD schedule, ICDS, 10AA,
 * 80G, 80GGA, 80GGC, 80IAC, 80LA, 80RA, 80-IA and 80-IB. The classes are plain property bags that
 * the serializer reads and writes through public getters and setters, and nothing here computes or
 * checks any total. Output is shaped in only two ways. The first is ShouldSerializeX methods,
 * which drop empty strings. The second is JsonProperty(NullValueHandling.Include) attributes,
 * which force a null reference to be written as an explicit null. Several leaf types, such as
 * CarryFwdLossDetailJson, LosssummarydetailJSon, ICDSinfoJson and DoneeDetailJson, are shared by
 * many parent classes, so changing one of them changes the JSON under every parent.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using static BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleCFLJson;
using static System.Net.Mime.MediaTypeNames;
using static BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ITRScheduleUDJson;
using Microsoft.Win32;

namespace BriteRex.API21
{
    public partial class ITR5U_24MainJson
    {

        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleCFLJson
                {
                    public partial class LossCFCurrentAssmntYear2021Json
                    {
                    }
                    /// <summary>
                    /// This class and the 2023 and 2024 classes below are shaped the same way: each
                    /// wraps one CarryFwdLossDetail. Under default settings Json.NET writes no
                    /// class names, so only the property name holding one of these objects tells
                    /// the years apart in the JSON.
                    /// </summary>
                    public class LossCFCurrentAssmntYear2022Json
                    {
                        /// <summary>
                        /// When this is null it is written as null, or skipped if the serializer
                        /// settings ignore nulls, because this property has no attribute of its
                        /// own.
                        /// </summary>
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    public class LossCFCurrentAssmntYear2023Json
                    {
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    public class LossCFCurrentAssmntYear2024Json
                    {
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    /// <summary>
                    /// Unlike CarryFwdLossDetailJson, this class and CarryFwdLossDetailSpcfBusJson
                    /// leave DateOfFiling out of the output when it is empty.
                    /// </summary>
                    public class CarryFwdLossWithoutSpecBusOSJson
                    {
                        public string DateOfFiling { get; set; }

                        /// <summary>
                        /// Json.NET finds this method by its name, ShouldSerialize plus the
                        /// property name. If DateOfFiling is renamed and this method is not, the
                        /// pairing is lost and the property is always written.
                        /// </summary>
                        public bool ShouldSerializeDateOfFiling()
                        {
                            // The check is the same as returning the negation of IsNullOrEmpty.
                            // Null or "" drops the key entirely, but a single space is not empty,
                            // so " " is still written.
                            if (string.IsNullOrEmpty(DateOfFiling)) return false;
                            else return true;
                        }

                        /// <summary>
                        /// The long amounts cannot be null, so each is always written, and an unset
                        /// one appears as 0. On reading, a missing key leaves the value at 0.
                        /// </summary>
                        public long TotalHPPTILossCF { get; set; }
                        public long BrtFwdBusLoss { get; set; }
                        public long AdjustAccTax115BADAmt { get; set; }
                        public long BusLossOthThanSpecLossCF { get; set; }
                        /// <summary>
                        /// The JSON key here is LossFrmSpecifiedBusCF, not the LossFrmSpecBusCF
                        /// spelling that CarryFwdLossDetailJson also carries.
                        /// </summary>
                        public long LossFrmSpecifiedBusCF { get; set; }

                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                    }
                    /// <summary>
                    /// This class holds only DateOfFiling, which is suppressed when empty, and one
                    /// loss amount, so an unset instance serializes as just
                    /// {"LossFrmSpecifiedBusCF":0}.
                    /// </summary>
                    public class CarryFwdLossDetailSpcfBusJson
                    {
                        public string DateOfFiling { get; set; }

                        public bool ShouldSerializeDateOfFiling()
                        {
                            if (string.IsNullOrEmpty(DateOfFiling)) return false;
                            else return true;
                        }

                        public long LossFrmSpecifiedBusCF { get; set; }
                    }
                    /// <summary>
                    /// This class has no ShouldSerializeDateOfFiling, so an empty DateOfFiling is
                    /// written as "". A null one is written as null unless the serializer settings
                    /// ignore nulls.
                    /// </summary>
                    public class CarryFwdLossDetailJson
                    {
                        public string DateOfFiling { get; set; }
                        public long TotalHPPTILossCF { get; set; }
                        public long BrtFwdBusLoss { get; set; }
                        public long AdjustAccTax115BADAmt { get; set; }
                        public long BusLossOthThanSpecLossCF { get; set; }
                        /// <summary>
                        /// LossFrmSpecBusCF and LossFrmSpecifiedBusCF are separate properties with
                        /// separate JSON keys, so setting one leaves the other at 0.
                        /// </summary>
                        public long LossFrmSpecBusCF { get; set; }
                        public long LossFrmSpecifiedBusCF { get; set; }

                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                        /// <summary>
                        /// Only this class and LosssummarydetailJSon carry OthSrcLossRaceHorseCF.
                        /// CarryFwdLossWithoutSpecBusOSJson does not, so that key never appears
                        /// under it.
                        /// </summary>
                        public long OthSrcLossRaceHorseCF { get; set; }

                    }
                    /// <summary>
                    /// This class, AdjTotBFLossInBFLAJson, TotalLossCFSummaryJson and
                    /// CurrentAYlossJson are each a single LossSummaryDetail wrapper. A change to
                    /// LosssummarydetailJSon therefore reshapes all four.
                    /// </summary>
                    public class TotalOfBFLossesEarlierYrsJson
                    {
                        public LosssummarydetailJSon LossSummaryDetail { get; set; }
                    }
                    public class AdjTotBFLossInBFLAJson
                    {
                        public LosssummarydetailJSon LossSummaryDetail { get; set; }
                    }
                    public class TotalLossCFSummaryJson
                    {
                        public LosssummarydetailJSon LossSummaryDetail { get; set; }
                    }
                    /// <summary>
                    /// This class has no DateOfFiling and none of the 115BAD or BrtFwdBusLoss
                    /// amounts that the detail classes carry. Every member is a long, so every key
                    /// is always written.
                    /// </summary>
                    public class LosssummarydetailJSon
                    {
                        public long TotalHPPTILossCF { get; set; }
                        public long BusLossOthThanSpecLossCF { get; set; }
                        public long LossFrmSpecBusCF { get; set; }
                        public long LossFrmSpecifiedBusCF { get; set; }

                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                        public long OthSrcLossRaceHorseCF { get; set; }
                    }
                    public class CurrentAYlossJson
                    {
                        public LosssummarydetailJSon LossSummaryDetail { get; set; }
                    }
                }
                /// <summary>
                /// One summary row of current-year balances and column totals sits beside the
                /// ScheduleUD list of per-year rows. The totals are stored values and are not
                /// summed from the list here.
                /// </summary>
                public class ITRScheduleUDJson
                {
                    /// <summary>
                    /// CurrAssYr is a plain string with no ShouldSerialize method, so an empty
                    /// value is still written as "".
                    /// </summary>
                    public string CurrAssYr { get; set; }
                    public long CurBalCFNY { get; set; }
                    public long CurAllowBalCFNY { get; set; }

                    /// <summary>
                    /// With Include, a null list is written as "ScheduleUD": null even when the
                    /// serializer settings ignore nulls. An empty list is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                    public List<ScheduleUDJson> ScheduleUD { get; set; }
                    /// <summary>
                    /// If these totals are meant to equal the column sums of ScheduleUD, the code
                    /// that fills this object has to set them, because nothing here links them. For
                    /// example, rows with AmtBFUD 100 and 50 leave TotBFUDepritAmt at 0 unless it
                    /// is set to 150.
                    /// </summary>
                    public long TotBFUDepritAmt { get; set; }
                    public long TotAdjustAccTax115BADAmt { get; set; }
                    public long TotCurYrdepritSetoffInc { get; set; }
                    public long TotDepritBalCFNY { get; set; }
                    public long TotBFUAllowAmt { get; set; }
                    public long TotCurYrAllowSetoffInc { get; set; }
                    public long TotalBalCFNY { get; set; }

                    /// <summary>
                    /// Each row pairs a depreciation column set (AmtBFUD, AmtDeprSOCY, BalCFNY)
                    /// with an allowance column set (AmtBFUAllow, AmtAllowSOCY, AllowBalCFNY), and
                    /// tags the row with an AssYr string.
                    /// </summary>
                    public class ScheduleUDJson
                    {
                        public string AssYr { get; set; }
                        public long AmtBFUD { get; set; }
                        public long AdjustAccTax115BADAmt { get; set; }
                        public long AmtDeprSOCY { get; set; }
                        public long BalCFNY { get; set; }
                        public long AmtBFUAllow { get; set; }
                        public long AmtAllowSOCY { get; set; }
                        public long AllowBalCFNY { get; set; }

                    }
                }
                /// <summary>
                /// Ten detail slots share the ICDSinfoJson shape. Every slot is marked Include, so
                /// an unset slot is written as an explicit null rather than left out.
                /// </summary>
                public class ScheduleICDSJson
                {

                    /// <summary>
                    /// The Include on each slot overrides a serializer-wide
                    /// NullValueHandling.Ignore for this property only.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                    public ICDSinfoJson AccPolicyAmtDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                    public ICDSinfoJson InventoriesValueDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                    public ICDSinfoJson ConstContractsAmtDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                    public ICDSinfoJson RevenueRcgAmtDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                    public ICDSinfoJson TangibleFixedAssetDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                    public ICDSinfoJson ForeignExgRatesDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                    public ICDSinfoJson GovtGrantsDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                    public ICDSinfoJson SecuritiesDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                    public ICDSinfoJson BorrowingCostsDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                    public ICDSinfoJson ProvAssetsDetl { get; set; }
                    /// <summary>
                    /// TotalNetAmtDetl has no Include and no NetEffect member. When it is null it
                    /// follows the serializer-level null handling, unlike the ten slots above.
                    /// </summary>
                    public TotalNetAmtDetlJson TotalNetAmtDetl { get; set; }
                    public class TotalNetAmtDetlJson
                    {
                        public long IncreaseInProfit { get; set; }
                        public long DecreaseInProfit { get; set; }
                    }
                }
                /// <summary>
                /// NetEffect is stored on its own and is not derived from the other two fields.
                /// With Increase 500 and Decrease 200, NetEffect stays 0 unless it is set to 300.
                /// </summary>
                public class ICDSinfoJson
                {
                    public long IncreaseInProfit { get; set; }
                    public long DecreaseInProfit { get; set; }
                    public long NetEffect { get; set; }
                }
                /// <summary>
                /// The path to the amounts runs through four levels: DeductSEZ, then DedUs10Detail,
                /// then Undertaking, then the DedFromUndertakingWithAy list. A null at any level
                /// ends the JSON branch there.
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
                            /// TotalDedUs10Sub sits beside Undertaking rather than inside it, and
                            /// it is not computed from the DedUs10Sub values in the list.
                            /// </summary>
                            public long TotalDedUs10Sub { get; set; }
                            public class UndertakingJson
                            {
                                /// <summary>
                                /// The list has no Include attribute, so when it is null it obeys
                                /// the serializer-level null setting.
                                /// </summary>
                                public List<DedFromUndertakingWithAyJson> DedFromUndertakingWithAy { get; set; }

                                public class DedFromUndertakingWithAyJson
                                {
                                    public string AssmtYrUnit { get; set; }

                                    /// <summary>
                                    /// An empty or null AssmtYrUnit drops that key from the row,
                                    /// while DedUs10Sub is always written, so an unset row
                                    /// serializes as {"DedUs10Sub":0}.
                                    /// </summary>
                                    public bool ShouldSerializeAssmtYrUnit()
                                    {
                                        if (string.IsNullOrEmpty(AssmtYrUnit)) return false;
                                        else return true;
                                    }

                                    public long DedUs10Sub { get; set; }

                                }
                            }


                        }
                    }
                }
                /// <summary>
                /// Four donation categories each hold a DoneeDetail list and their own totals, and
                /// the four grand totals sit below them. None of these totals is computed from the
                /// lists in this code.
                /// </summary>
                public class Schedule80GJson
                {

                    /// <summary>
                    /// All four category properties are marked Include, so a category left null
                    /// appears as an explicit null key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                    public Don100PercentJson Don100Percent { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                    public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                    public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                    public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }
                    public long TotalDonationsUs80GCash { get; set; }
                    public long TotalDonationsUs80GOtherMode { get; set; }
                    public long TotalDonationsUs80G { get; set; }
                    public long TotalEligibleDonationsUs80G { get; set; }
                    /// <summary>
                    /// Each category splits its totals into cash, other mode, total and eligible,
                    /// mirroring the four amount fields on each DoneeDetailJson row.
                    /// </summary>
                    public class Don100PercentJson
                    {
                        /// <summary>
                        /// A null DoneeDetail list is written as null because of the Include
                        /// attribute, and an empty list is written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon100PercentCash { get; set; }
                        public long TotDon100PercentOtherMode { get; set; }
                        public long TotDon100Percent { get; set; }
                        public long TotElgDon100Percent { get; set; }
                    }
                    public class Don50PercentNoApprReqdJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon50PercentNoApprReqdCash { get; set; }
                        public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                        public long TotDon50PercentNoApprReqd { get; set; }
                        public long TotElgDon50PercentNoApprReqd { get; set; }
                    }
                    /// <summary>
                    /// This category reuses the key names TotDon100Percent and TotElgDon100Percent
                    /// from Don100PercentJson. The keys do not clash because each category is its
                    /// own JSON object.
                    /// </summary>
                    public class Don100PercentApprReqdJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon100PercentApprReqdCash { get; set; }
                        public long TotDon100PercentApprReqdOtherMode { get; set; }
                        public long TotDon100Percent { get; set; }
                        public long TotElgDon100Percent { get; set; }
                    }
                    public class Don50PercentApprReqdJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon50PercentApprReqdCash { get; set; }
                        public long TotDon50PercentApprReqdOtherMode { get; set; }
                        public long TotDon50PercentApprReqd { get; set; }
                        public long TotElgDon50PercentApprReqd { get; set; }
                    }
                    /// <summary>
                    /// One row type is shared by all four categories. ArnNbr is the only member
                    /// that is dropped when empty.
                    /// </summary>
                    public class DoneeDetailJson
                    {
                        public string DoneeName { get; set; }
                        public string DoneePAN { get; set; }
                        public string ArnNbr { get; set; }
                        /// <summary>
                        /// The condition is written the other way round from the other
                        /// ShouldSerialize methods in this file, but the rule is the same: a
                        /// non-empty ArnNbr is written, and a null or "" one is omitted.
                        /// </summary>
                        public bool ShouldSerializeArnNbr()
                        {
                            if (!string.IsNullOrEmpty(ArnNbr)) return true;
                            else return false;
                        }
                        /// <summary>
                        /// AddressDetail uses AddressDetail80GJson, and Schedule80GGAJson and
                        /// Schedule80RAJson share that type, so a change to it reshapes the
                        /// addresses in all three schedules.
                        /// </summary>
                        public AddressDetail80GJson AddressDetail { get; set; }

                        public long DonationAmtCash { get; set; }
                        public long DonationAmtOtherMode { get; set; }
                        public long DonationAmt { get; set; }
                        public long DonationElgAmt { get; set; }
                    }
                }
                /// <summary>
                /// Rows go in DonationDtlsSciRsrchRuralDev, and four totals sit beside them. The
                /// totals are set independently of the rows.
                /// </summary>
                public class Schedule80GGAJson
                {
                    /// <summary>
                    /// This list has no Include attribute, unlike the matching list in
                    /// Schedule80GGCJson. When it is null it follows the serializer-level null
                    /// setting.
                    /// </summary>
                    public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                    public long TotalDonationAmtCash80GGA { get; set; }
                    public long TotalDonationAmtOtherMode80GGA { get; set; }
                    public long TotalDonationsUs80GGA { get; set; }
                    public long TotalEligibleDonationAmt80GGA { get; set; }

                    public class DonationDtlsSciRsrchRuralDevJson
                    {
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
                /// Rows carry payment references and a date instead of donee details, and the
                /// totals at this level are set independently.
                /// </summary>
                public class Schedule80GGCJson
                {

                    /// <summary>
                    /// Include makes a null list appear as "Schedule80GGCDetails": null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                    public List<Schedule80GGCDetailsJson> Schedule80GGCDetails { get; set; }
                    public long TotalDonationAmtCash80GGC { get; set; }
                    public long TotalDonationAmtOtherMode80GGC { get; set; }
                    public long TotalDonationsUs80GGC { get; set; }
                    public long TotalEligibleDonationAmt80GGC { get; set; }

                    public class Schedule80GGCDetailsJson
                    {
                        /// <summary>
                        /// DonationDate is a string, so whatever text is assigned is written
                        /// unchanged, with no date formatting by the serializer.
                        /// </summary>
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
                /// This class has a flat shape with no list. Its string fields have no
                /// ShouldSerialize methods, so empty values are written as "".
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
                /// Rows go in Schedule80LADtls, and a single Total sits beside them. Total is not
                /// computed from the AmtDedCurAY values of the rows.
                /// </summary>
                public class Schedule80LAJson
                {

                    /// <summary>
                    /// Include makes a null list appear as an explicit null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                    public List<Schedule80LADtlsJSon> Schedule80LADtls { get; set; }
                    public long Total { get; set; }
                    /// <summary>
                    /// Each of the seven string fields has its own ShouldSerialize method, so an
                    /// all-empty row serializes as just {"AmtDedCurAY":0}.
                    /// </summary>
                    public class Schedule80LADtlsJSon
                    {
                        public string SubSecDedClmd { get; set; }
                        /// <summary>
                        /// Each method in this row follows the same rule: null or "" omits the key,
                        /// and any other text, including whitespace, keeps it.
                        /// </summary>
                        public bool ShouldSerializeSubSecDedClmd()
                        {
                            if (string.IsNullOrEmpty(SubSecDedClmd)) return false;
                            else return true;
                        }
                        public string EntityType { get; set; }
                        public bool ShouldSerializeEntityType()
                        {
                            if (string.IsNullOrEmpty(EntityType)) return false;
                            else return true;
                        }
                        public string IncmTypeUnt { get; set; }
                        public bool ShouldSerializeIncmTypeUnt()
                        {
                            if (string.IsNullOrEmpty(IncmTypeUnt)) return false;
                            else return true;
                        }
                        public string RegGNTAuth { get; set; }
                        public bool ShouldSerializeRegGNTAuth()
                        {
                            if (string.IsNullOrEmpty(RegGNTAuth)) return false;
                            else return true;
                        }
                        public string RegDate { get; set; }
                        public bool ShouldSerializeRegDate()
                        {
                            if (string.IsNullOrEmpty(RegDate)) return false;
                            else return true;
                        }
                        public string RegNumber { get; set; }
                        public bool ShouldSerializeRegNumber()
                        {
                            if (string.IsNullOrEmpty(RegNumber)) return false;
                            else return true;
                        }
                        public string FstAYDeduction { get; set; }
                        public bool ShouldSerializeFstAYDeduction()
                        {
                            if (string.IsNullOrEmpty(FstAYDeduction)) return false;
                            else return true;
                        }
                        /// <summary>
                        /// AmtDedCurAY is the only member that is always written.
                        /// </summary>
                        public long AmtDedCurAY { get; set; }
                    }
                }
                /// <summary>
                /// The rows hold the donee name, the address and the amounts. The totals here are
                /// longs, but the amounts in each row are strings.
                /// </summary>
                public class Schedule80RAJson
                {

                    /// <summary>
                    /// This list has no Include attribute, so when it is null it obeys the
                    /// serializer-level null setting.
                    /// </summary>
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
                        /// Because these four amounts are strings, Json.NET writes them as JSON
                        /// strings, so 100 is written as "100", and a null one is written as null
                        /// rather than 0.
                        /// </summary>
                        public string DonationAmtCash { get; set; }
                        public string DonationAmtOtherMode { get; set; }
                        public string DonationAmt { get; set; }

                        public string EligibleDonationAmt { get; set; }
                    }
                }
                /// <summary>
                /// Sch80SectionCode and TotSchedule80_IA sit beside two deduction blocks, each
                /// holding a location or description code and a list of amount details.
                /// </summary>
                public class Schedule80_IAJson
                {
                    public string Sch80SectionCode { get; set; }
                    public DeductUs80_IA_4_iJson DeductUs80_IA_4_i { get; set; }
                    public DeductUs80_IA_4_ivJson DeductUs80_IA_4_iv { get; set; }
                    /// <summary>
                    /// TotSchedule80_IA is set on its own and is not summed from the lists in the
                    /// deduction blocks.
                    /// </summary>
                    public long TotSchedule80_IA { get; set; }

                    /// <summary>
                    /// The five DeductUs80_IA_4_* classes have the same two members. The class name
                    /// does not reach the JSON, so only the property that holds an instance decides
                    /// its key.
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
                public partial class Schedule80_IBJson
                {
                    /// <summary>
                    /// Five deduction blocks sit under one section code, and TotSchedule80_IB is
                    /// stored independently of their lists.
                    /// </summary>
                    public string Sch80SectionCode { get; set; }
                    public DeductJKLocUs80_IB_4_UndJson DeductJKLocUs80_IB_4_Und { get; set; }
                    public DeductMinOilUs80_IB_9_UndJson DeductMinOilUs80_IB_9_Und { get; set; }
                    public DeductHousUs80_IB_10_UndJson DeductHousUs80_IB_10_Und { get; set; }
                    /// <summary>
                    /// Of the block properties on this class, only this one is marked Include, so
                    /// it alone is written as an explicit null when unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                    public DeductFruitVegUs80_IB_11A_UndJson DeductFruitVegUs80_IB_11A_Und { get; set; }
                    public DeductFoodGrainUs80_IB_11A_UndJson DeductFoodGrainUs80_IB_11A_Und { get; set; }
                    public long TotSchedule80_IB { get; set; }

                    /// <summary>
                    /// In every 80-IB block below, the Sch80DeductAmtDtls list carries Include, so
                    /// a null list inside a present block is written as null.
                    /// </summary>
                    public class DeductJKLocUs80_IB_4_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    /// <summary>
                    /// The 7A and 7B blocks have the same shape as the other blocks in this class.
                    /// </summary>
                    public class DeductMultiplexUs80_IB_7A_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductConvCentUs80_IB_7B_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductMinOilUs80_IB_9_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public partial class DeductHousUs80_IB_10_UndJson
                    {
                        /// <summary>
                        /// Sch80LocOrDescCode has no ShouldSerialize method, so an empty code is
                        /// written as "".
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                    }
                }
            }
        }

    }
}
