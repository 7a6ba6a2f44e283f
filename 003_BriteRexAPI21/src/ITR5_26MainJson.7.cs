/*
 * Defines the object shapes that Newtonsoft.Json turns into JSON, and reads JSON back into, for
 * several schedules nested under ITR5Json: the ScheduleCFL loss carry-forward rows,
 * ITRScheduleUDJson, ScheduleICDSJson, Schedule10AAJson, the 80G, 80GGA, 80GGC and 80RA donation
 * schedules, Schedule80IACJSon, Schedule80LAJson and Schedule80_IAJson. The class nesting mirrors
 * the JSON object nesting, and each property name becomes a JSON key as written. No member
 * computes anything, so totals, net effects and balances are stored exactly as a caller assigns
 * them. The only behaviour is optional output. NullValueHandling.Ignore drops null objects and
 * lists, and ShouldSerialize methods, which Json.NET calls before writing the matching property,
 * drop null or empty strings.
 */
using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR5_26MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleCFLJson
                {
                    /// <summary>
                    /// Current-year carry-forward losses, held as one nested summary object that
                    /// wraps seven long amounts. LossSummaryDetail has no NullValueHandling
                    /// attribute, so under default settings a null value is written as JSON null
                    /// rather than omitted.
                    /// </summary>
                    public class CurrentYearLossCFJson
                    {
                        public LossSummaryDetailJson LossSummaryDetail { get; set; }

                        /// <summary>
                        /// This type is nested inside its class, so it is distinct from the
                        /// four-field LossSummaryDetailJson in CurrentYearDistrUnitHolderJson and
                        /// from LosssummarydetailJSon. Code must name the enclosing class to pick
                        /// the right one.
                        /// </summary>
                        public class LossSummaryDetailJson
                        {
                            public long TotalHPPTILossCF { get; set; }
                            public long BusLossOthThanSpecLossCF { get; set; }
                            public long LossFrmSpecBusCF { get; set; }
                            public long LossFrmSpecifiedBusCF { get; set; }
                            public long TotalSTCGPTILossCF { get; set; }
                            public long TotalLTCGPTILossCF { get; set; }
                            public long OthSrcLossRaceHorseCF { get; set; }
                        }
                    }

                    /// <summary>
                    /// Follows the same wrapper pattern as CurrentYearLossCFJson, but its summary
                    /// carries only four amounts, so no business-loss keys can appear in this
                    /// object's JSON.
                    /// </summary>
                    public class CurrentYearDistrUnitHolderJson
                    {
                        public LossSummaryDetailJson LossSummaryDetail { get; set; }

                        public class LossSummaryDetailJson
                        {
                            public long TotalHPPTILossCF { get; set; }
                            public long TotalSTCGPTILossCF { get; set; }
                            public long TotalLTCGPTILossCF { get; set; }
                            public long OthSrcLossRaceHorseCF { get; set; }
                        }
                    }

                    /// <summary>
                    /// LossCFFromPrev9thYearFromAYJson through LossCFFromPrev2ndYearFromAYJson are
                    /// eight wrappers that differ only in name. Each year's object gets its own
                    /// type while all eight share CarryFwdLossDetailSpcfBusJson, so they emit only
                    /// DateOfFiling and LossFrmSpecifiedBusCF.
                    /// </summary>
                    public class LossCFFromPrev9thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }

                    public class LossCFFromPrev8thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }

                    public class LossCFFromPrev7thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }

                    public class LossCFFromPrev6thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }

                    public class LossCFFromPrev5thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }
                    public class LossCFFromPrev4thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }
                    public class LossCFFromPrev3rdYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }

                    public class LossCFFromPrev2ndYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }

                    /// <summary>
                    /// LossCFFromPrevYrToAYJson, LossCFCurrentAssmntYearJson and the 2021 and 2022
                    /// wrappers share CarryFwdLossWithoutSpecBusOSJson. Its seven amounts include
                    /// BrtFwdBusLoss and AdjustAccTax115BADAmt but not LossFrmSpecBusCF or
                    /// OthSrcLossRaceHorseCF.
                    /// </summary>
                    public class LossCFFromPrevYrToAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    public class LossCFCurrentAssmntYearJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    public class LossCFCurrentAssmntYear2021Json
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    public class LossCFCurrentAssmntYear2022Json
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    /// <summary>
                    /// The 2023 to 2026 wrappers use the wider CarryFwdLossDetailJson, which has
                    /// all nine amounts. A change to any shared row shape changes the JSON of every
                    /// year wrapper that uses it.
                    /// </summary>
                    public class LossCFCurrentAssmntYear2023Json
                    {

                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    public class LossCFCurrentAssmntYear2024Json
                    {

                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    public class LossCFCurrentAssmntYear2025Json
                    {

                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    public class LossCFCurrentAssmntYear2026Json
                    {

                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    /// <summary>
                    /// Carry-forward row without the LossFrmSpecBusCF and OthSrcLossRaceHorseCF
                    /// keys. The amounts are long and have no skip check, so under default settings
                    /// an unset amount is written as 0, while the date key can vanish.
                    /// </summary>
                    public class CarryFwdLossWithoutSpecBusOSJson
                    {
                        public string DateOfFiling { get; set; }

                        /// <summary>
                        /// Json.NET looks for a public bool method named ShouldSerialize plus the
                        /// property name and skips the property when it returns false. For example,
                        /// a DateOfFiling of null or "" gives false and no key is written, but a
                        /// single space " " is not empty, so it gives true and the space is
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeDateOfFiling()
                        {
                            // don't serialize the DateOfFiling property if field is empty"
                            if (string.IsNullOrEmpty(DateOfFiling)) return false; else return true;
                        }
                        public long TotalHPPTILossCF { get; set; }
                        public long BrtFwdBusLoss { get; set; }
                        public long AdjustAccTax115BADAmt { get; set; }
                        public long BusLossOthThanSpecLossCF { get; set; }
                        public long LossFrmSpecifiedBusCF { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                    }
                    /// <summary>
                    /// Narrowest carry-forward row, used by the eight oldest-year wrappers: an
                    /// optional date plus one amount.
                    /// </summary>
                    public class CarryFwdLossDetailSpcfBusJson
                    {
                        public string DateOfFiling { get; set; }

                        /// <summary>
                        /// Applies the same empty-date rule as the other row shape. On reading, a
                        /// missing DateOfFiling key simply leaves the property null.
                        /// </summary>
                        public bool ShouldSerializeDateOfFiling()
                        {
                            // don't serialize the DateOfFiling property if field is empty"
                            if (string.IsNullOrEmpty(DateOfFiling)) return false; else return true;
                        }

                        public long LossFrmSpecifiedBusCF { get; set; }
                    }
                    /// <summary>
                    /// Widest carry-forward row. It holds every amount of
                    /// CarryFwdLossWithoutSpecBusOSJson plus LossFrmSpecBusCF and
                    /// OthSrcLossRaceHorseCF.
                    /// </summary>
                    public class CarryFwdLossDetailJson
                    {
                        /// <summary>
                        /// Unlike the other two row shapes, this DateOfFiling has no
                        /// ShouldSerialize method or attribute. Whether a null date is written as
                        /// null or dropped therefore depends only on the serializer settings in
                        /// use.
                        /// </summary>
                        public string DateOfFiling { get; set; }

                        public long TotalHPPTILossCF { get; set; }
                        public long BrtFwdBusLoss { get; set; }
                        public long AdjustAccTax115BADAmt { get; set; }
                        public long BusLossOthThanSpecLossCF { get; set; }
                        public long LossFrmSpecBusCF { get; set; }
                        public long LossFrmSpecifiedBusCF { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                        public long OthSrcLossRaceHorseCF { get; set; }
                    }

                    /// <summary>
                    /// TotalOfBFLossesEarlierYrsJson, AdjTotBFLossInBFLAJson,
                    /// TotalLossCFSummaryJson and CurrentAYlossJson all wrap LosssummarydetailJSon.
                    /// Nothing here adds the year rows into these totals, so the caller must fill
                    /// them to agree with the rows.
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
                    /// Shared seven-amount summary. Its fields match
                    /// CurrentYearLossCFJson.LossSummaryDetailJson exactly, but the two are
                    /// separate types, so one cannot be assigned to the other and values must be
                    /// copied field by field.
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
                    /// <summary>
                    /// Another wrapper around LosssummarydetailJSon. Its JSON has the same form as
                    /// the three total wrappers; only the type name differs.
                    /// </summary>
                    public class CurrentAYlossJson
                    {
                        public LosssummarydetailJSon LossSummaryDetail { get; set; }
                    }
                }

                /// <summary>
                /// Holds a year-wise list of ScheduleUDJson rows plus current-year and total
                /// fields. The totals are plain properties and nothing sums the rows, so
                /// TotBFUDepritAmt, for example, is not derived from the AmtBFUD values and must be
                /// set to agree with them.
                /// </summary>
                public class ITRScheduleUDJson
                {
                    /// <summary>
                    /// CurrAssYr is a free string with no format check here. CurBalCFNY and
                    /// CurAllowBalCFNY are separate from each row's BalCFNY and AllowBalCFNY and
                    /// are not derived from them.
                    /// </summary>
                    public string CurrAssYr { get; set; }  //UD CurrAssYr 
                    public long CurBalCFNY { get; set; }  //UD CurBalCFNY
                    public long CurAllowBalCFNY { get; set; }  //UD CurAllowBalCFNY
                    /// <summary>
                    /// Because of NullValueHandling.Ignore, a null list drops the ScheduleUD key
                    /// entirely, while an empty list is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleUDJson> ScheduleUD { get; set; }   //UD
                    public long TotBFUDepritAmt { get; set; }  //UD TotBFUDepritAmt

                    public long TotAdjustAccTax115BADAmt { get; set; }  //UD TotAdjustAccTax115BADAmt
                    public long TotCurYrdepritSetoffInc { get; set; }  //UD TotCurYrdepritSetoffInc
                    public long TotDepritBalCFNY { get; set; }  //UD TotDepritBalCFNY
                    public long TotBFUAllowAmt { get; set; }   //UD TotBFUAllowAmt

                    public long TotCurYrAllowSetoffInc { get; set; }  //UD TotCurYrAllowSetoffInc
                    public long TotalBalCFNY { get; set; }  //UD TotalBalCFNY

                    /// <summary>
                    /// One year's row. AssYr has no ShouldSerialize method, so it is written even
                    /// when null unless serializer settings drop nulls. Its six amounts are
                    /// independent longs that no code here reconciles.
                    /// </summary>
                    public class ScheduleUDJson
                    {
                        public string AssYr { get; set; }   //UD.ScheduleUD AssYr
                        public long AmtBFUD { get; set; }   //UD.ScheduleUD AmtBFUD
                        public long AdjustAccTax115BADAmt { get; set; }//UD.ScheduleUD AdjustAccTax115BADAmt
                        public long AmtDeprSOCY { get; set; }//UD.ScheduleUD AmtDeprSOCY
                        public long BalCFNY { get; set; }   //UD.ScheduleUD  BalCFNY 
                        public long AmtBFUAllow { get; set; }   //UD.ScheduleUD AmtBFUAllow
                        public long AmtAllowSOCY { get; set; }   //UD.ScheduleUD  AmtAllowSOCY
                        public long AllowBalCFNY { get; set; }  //UD.ScheduleUD AllowBalCFNY 
                    }
                }

                /// <summary>
                /// Each of the ten detail objects is dropped when null, so only the items a caller
                /// sets appear. TotalNetAmtDetl has no such attribute and is written even when null
                /// under default settings.
                /// </summary>
                public class ScheduleICDSJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson AccPolicyAmtDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson InventoriesValueDetl { get; set; }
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
                    /// Totals object with only increase and decrease fields and no net figure.
                    /// Nothing here sums it from the ten detail items.
                    /// </summary>
                    public TotalNetAmtDetlJson TotalNetAmtDetl { get; set; }

                    public class TotalNetAmtDetlJson
                    {
                        public long IncreaseInProfit { get; set; }
                        public long DecreaseInProfit { get; set; }
                    }
                }

                /// <summary>
                /// Declared beside ScheduleICDSJson rather than inside it, so it is referred to as
                /// a member of ITR5Json.
                /// </summary>
                public class ICDSinfoJson
                {
                    public long IncreaseInProfit { get; set; }
                    public long DecreaseInProfit { get; set; }
                    /// <summary>
                    /// NetEffect is stored, not derived. Setting IncreaseInProfit to 500 and
                    /// DecreaseInProfit to 200 leaves NetEffect at 0 until a caller assigns it.
                    /// </summary>
                    public long NetEffect { get; set; }
                }

                /// <summary>
                /// The four nested levels, DeductSEZ, DedUs10Detail, Undertaking and
                /// DedFromUndertakingWithAy, map one to one onto JSON objects. None carries
                /// NullValueHandling.Ignore, so under default settings a null at any level is
                /// written as null.
                /// </summary>
                public class Schedule10AAJson
                {
                    public DeductSEZJson DeductSEZ { get; set; }
                    public class DeductSEZJson
                    {
                        public DedUs10DetailJson DedUs10Detail { get; set; }
                        public class DedUs10DetailJson
                        {
                            public UndertakingJson Undertaking { get; set; }           // AY 24-25
                            public long TotalDedUs10Sub { get; set; }           // AY 24-25

                            public class UndertakingJson
                            {
                                /// <summary>
                                /// Each row pairs an AssmtYrUnit with a DedUs10Sub amount. The
                                /// sibling TotalDedUs10Sub is not summed from the rows here.
                                /// </summary>
                                public List<DedFromUndertakingWithAyJson> DedFromUndertakingWithAy { get; set; }

                                public class DedFromUndertakingWithAyJson
                                {
                                    public string AssmtYrUnit { get; set; }
                                    /// <summary>
                                    /// Drops the AssmtYrUnit key for null or empty text.
                                    /// DedUs10Sub, a long, has no such check and is written even
                                    /// when 0.
                                    /// </summary>
                                    public bool ShouldSerializeAssmtYrUnit()
                                    {
                                        // don't serialize the AssmtYrUnit property if field is empty"
                                        if (string.IsNullOrEmpty(AssmtYrUnit)) return false; else return true;
                                    }
                                    public long DedUs10Sub { get; set; }
                                }
                            }
                        }
                    }
                }
                /// <summary>
                /// Four donation categories, each optional and dropped when null, plus four grand
                /// totals. The totals are plain longs that are not derived from the categories.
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
                    /// <summary>
                    /// These totals are written even when every category is null, so under default
                    /// settings an empty schedule still serialises four zero amounts.
                    /// </summary>
                    public long TotalDonationsUs80GCash { get; set; }
                    public long TotalDonationsUs80GOtherMode { get; set; }
                    public long TotalDonationsUs80G { get; set; }
                    public long TotalEligibleDonationsUs80G { get; set; }

                    /// <summary>
                    /// Each category pairs a DoneeDetail list with cash, other-mode, total and
                    /// eligible totals. When the list is null its key vanishes, but the category's
                    /// totals are still written.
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

                    public class Don50PercentNoApprReqdJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon50PercentNoApprReqdCash { get; set; }
                        public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                        public long TotDon50PercentNoApprReqd { get; set; }
                        public long TotElgDon50PercentNoApprReqd { get; set; }
                    }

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
                    /// Donee row shared by all four 80G categories. Three optional strings use
                    /// ShouldSerialize methods; DoneeName and DoneePAN have none and are always
                    /// subject to the serializer settings.
                    /// </summary>
                    public class DoneeDetailJson
                    {
                        public string DoneeName { get; set; }
                        public string DoneePAN { get; set; }

                        public string ArnNbr { get; set; }
                        /// <summary>
                        /// Applies the same empty-string rule as elsewhere, written with the
                        /// negated test: a non-empty value returns true. For example, an ArnNbr of
                        /// "" gives false, so no ArnNbr key is written.
                        /// </summary>
                        public bool ShouldSerializeArnNbr()
                        {
                            // don't serialize the ArnNbr property if field is empty
                            if (!String.IsNullOrEmpty(ArnNbr)) return true; else return false;
                        }
                        /// <summary>
                        /// AddressDetail80GJson is also used by the 80GGA and 80RA rows, so a
                        /// change to it alters all three schedules.
                        /// </summary>
                        public AddressDetail80GJson AddressDetail { get; set; }
                        public long DonationAmtCash { get; set; }
                        public long DonationAmtOtherMode { get; set; }
                        public long DonationAmt { get; set; }
                        public long DonationElgAmt { get; set; }
                        public string TransactionRefNum { get; set; }
                        /// <summary>
                        /// TransactionRefNum and IFSCCode are checked independently, so a row may
                        /// carry one key without the other.
                        /// </summary>
                        public bool ShouldSerializeTransactionRefNum()
                        {
                            // don't serialize the TransactionRefNum property if field is empty
                            if (!String.IsNullOrEmpty(TransactionRefNum)) return true; else return false;
                        }
                        public string IFSCCode { get; set; }
                        public bool ShouldSerializeIFSCCode()
                        {
                            // don't serialize the IFSCCode property if field is empty
                            if (!String.IsNullOrEmpty(IFSCCode)) return true; else return false;
                        }
                    }
                }
                /// <summary>
                /// A flat list of donation rows with four totals. None of the totals is summed from
                /// the rows here.
                /// </summary>
                public class Schedule80GGAJson
                {
                    /// <summary>
                    /// Unlike the 80G lists, this list has no NullValueHandling attribute, so under
                    /// default settings a null list is written as null rather than omitted.
                    /// </summary>
                    public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                    public long TotalDonationAmtCash80GGA { get; set; }
                    public long TotalDonationAmtOtherMode80GGA { get; set; }
                    public long TotalDonationsUs80GGA { get; set; }
                    public long TotalEligibleDonationAmt80GGA { get; set; }

                    /// <summary>
                    /// The row has no ShouldSerialize checks, so every key is written whenever the
                    /// row is, including empty strings.
                    /// </summary>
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
                /// A list that is dropped when null, plus four long totals that are written
                /// regardless of the list.
                /// </summary>
                public class Schedule80GGCJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Schedule80GGCDetailsJson> Schedule80GGCDetails { get; set; }
                    public long TotalDonationAmtCash80GGC { get; set; }
                    public long TotalDonationAmtOtherMode80GGC { get; set; }
                    public long TotalDonationsUs80GGC { get; set; }
                    public long TotalEligibleDonationAmt80GGC { get; set; }

                    /// <summary>
                    /// DonationDate is a string, so no date format is enforced here. Unlike in
                    /// DoneeDetailJson, TransactionRefNum and IFSCCode have no ShouldSerialize
                    /// method and are written even when empty.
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
                        public string PoliticalPartyName { get; set; }
                        public string PoliticalPartyPAN { get; set; }
                    }
                }
                /// <summary>
                /// A single flat object rather than a list, so one instance holds only one set of
                /// these five values. DateIncrpStrup and FstAYDeduction are strings, and no year or
                /// date validation happens here.
                /// </summary>
                public class Schedule80IACJSon
                {
                    public string DateIncrpStrup { get; set; }
                    public string NatureOfBusiness { get; set; }
                    public string InterMnstBoardCertNum { get; set; }
                    public string FstAYDeduction { get; set; }
                    public long AmtDedCurAY { get; set; }
                }
                public class Schedule80LAJson
                {
                    /// <summary>
                    /// The list is dropped when null. Total is not summed from the rows'
                    /// AmtDedCurAY values here.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Schedule80LADtlsJSon> Schedule80LADtls { get; set; }
                    public long Total { get; set; }
                    /// <summary>
                    /// Each of the seven string fields has its own ShouldSerialize method, so each
                    /// empty one is dropped on its own. AmtDedCurAY has no check and is written
                    /// even when 0.
                    /// </summary>
                    public class Schedule80LADtlsJSon
                    {
                        public string SubSecDedClmd { get; set; }

                        /// <summary>
                        /// The checks never look at each other's fields. For example, with
                        /// SubSecDedClmd set to "" and EntityType filled in, only the EntityType
                        /// key appears.
                        /// </summary>
                        public bool ShouldSerializeSubSecDedClmd()
                        {
                            // don't serialize the SubSecDedClmd property if field is empty"
                            if (string.IsNullOrEmpty(SubSecDedClmd)) return false; else return true;
                        }

                        public string EntityType { get; set; }

                        public bool ShouldSerializeEntityType()
                        {
                            // don't serialize the EntityType property if field is empty"
                            if (string.IsNullOrEmpty(EntityType)) return false; else return true;
                        }

                        public string IncmTypeUnt { get; set; }

                        public bool ShouldSerializeIncmTypeUnt()
                        {
                            // don't serialize the IncmTypeUnt property if field is empty"
                            if (string.IsNullOrEmpty(IncmTypeUnt)) return false; else return true;
                        }

                        public string RegGNTAuth { get; set; }

                        public bool ShouldSerializeRegGNTAuth()
                        {
                            // don't serialize the RegGNTAuth property if field is empty"
                            if (string.IsNullOrEmpty(RegGNTAuth)) return false; else return true;
                        }

                        public string RegDate { get; set; }

                        public bool ShouldSerializeRegDate()
                        {
                            // don't serialize the RegDate property if field is empty"
                            if (string.IsNullOrEmpty(RegDate)) return false; else return true;
                        }

                        public string RegNumber { get; set; }

                        public bool ShouldSerializeRegNumber()
                        {
                            // don't serialize the RegNumber property if field is empty"
                            if (string.IsNullOrEmpty(RegNumber)) return false; else return true;
                        }

                        public string FstAYDeduction { get; set; }

                        public bool ShouldSerializeFstAYDeduction()
                        {
                            // don't serialize the FstAYDeduction property if field is empty"
                            if (string.IsNullOrEmpty(FstAYDeduction)) return false; else return true;
                        }

                        public long AmtDedCurAY { get; set; }
                    }
                }
                /// <summary>
                /// Follows the same flat pattern as Schedule80GGAJson: a row list with no
                /// null-handling attribute and four long totals that are not derived from the rows.
                /// </summary>
                public class Schedule80RAJson
                {
                    public List<DonationDtlsRsrchAssctnJson> DonationDtlsRsrchAssctn { get; set; }
                    public long TotalDonationAmtCash80RA { get; set; }
                    public long TotalDonationAmtOtherMode80RA { get; set; }
                    public long TotalDonationsUs80RA { get; set; }
                    public long TotalEligibleDonationAmt80RA { get; set; }

                    /// <summary>
                    /// The row has no ShouldSerialize checks, so every key is emitted whenever the
                    /// row is written.
                    /// </summary>
                    public class DonationDtlsRsrchAssctnJson
                    {
                        public string NameOfDonee { get; set; }
                        public AddressDetail80GJson AddressDetail { get; set; }
                        public string DoneePAN { get; set; }
                        public string DonationAmtCash { get; set; }
                        public string DonationAmtOtherMode { get; set; }
                        public string DonationAmt { get; set; }
                        public string EligibleDonationAmt { get; set; }
                    }
                }
                #region SCHEDULE80_IA for ITR5 JSON

                public partial class Schedule80_IAJson
                {

                    public string Sch80SectionCode { get; set; }          // AY 24-25 Sch80SectionCode  80 IA Eligible Business Section

                    /// <summary>
                    /// DeductUs80_IA_4_i has no NullValueHandling attribute, so leaving it null
                    /// writes a JSON null under default settings.
                    /// </summary>
                    public DeductUs80_IA_4_iJson DeductUs80_IA_4_i { get; set; }

                }

                #endregion SCHEDULE80_IA for ITR5 JSON

            }
        }

    }
}
