/*
 * Defines plain data classes that Newtonsoft.Json maps to and from nested JSON objects. The first
 * group is a carry-forward loss schedule of per-year wrappers and summary rows. The others are
 * summary rows paired with numbered detail types, a schedule with a list of per-year rows and
 * totals, a flat set of amounts, a chain of deduction wrappers ending in a list, and a donation
 * schedule that groups donee lists with totals. No class computes anything: callers fill the
 * properties and the serializer walks them one by one. Reference members marked
 * NullValueHandling.Ignore drop out when null, and under default settings every Int64 is written,
 * as 0 if unset.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Linq;

namespace BriteRex.API21
{
    public partial class ITR6U_22MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleCFLJson
            {
               
                /// <summary>
                /// Each per-year property holds a wrapper whose only member, CarryFwdLossDetail,
                /// carries the amounts. With Ignore, a null wrapper leaves its key out of the
                /// output. A missing or null key on reading leaves the property null, so code
                /// reading this schedule must null-check both the wrapper and its
                /// CarryFwdLossDetail before touching any amount.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev4thYearFromAYJson LossCFFromPrev4thYearFromAY { get; set; }
               
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev3rdYearFromAYJson LossCFFromPrev3rdYearFromAY { get; set; }
               
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev2ndYearFromAYJson LossCFFromPrev2ndYearFromAY { get; set; }
               
                /// <summary>
                /// The four earlier-year properties above carry CarryFwdLossWithoutSpecBusOSJson.
                /// This property and the three current-year properties below carry
                /// CarryFwdLossDetailJson instead, which adds the LossFrmSpecBusCF,
                /// LossFrmLifeInsBusUs115B and OthSrcLossRaceHorseCF keys.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrevYrToAYJson LossCFFromPrevYrToAY { get; set; }
               
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYearJson LossCFCurrentAssmntYear { get; set; }
               
                /// <summary>
                /// The 2021 and 2022 wrappers have the same shape as LossCFCurrentAssmntYearJson,
                /// but they are separate types under separate JSON keys. An instance of one cannot
                /// be assigned to another's property; its CarryFwdLossDetail object can be moved
                /// across, though.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021 { get; set; }
               
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYear2022Json LossCFCurrentAssmntYear2022 { get; set; }
               
                /// <summary>
                /// The summary properties here and below use wrappers around the shared
                /// LosssummarydetailJSon. That type has no DateOfFiling and none of the
                /// BroughtFrwrdBusLoss or AmtAdjAccOptTaxUs115BAA_115BA fields found in the
                /// per-year details.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }
               
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }
              
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentAYlossJson CurrentAYloss { get; set; }
             
                /// <summary>
                /// This is the one summary property whose wrapper uses its own nested four-field
                /// detail type rather than LosssummarydetailJSon. Its JSON therefore has only
                /// TotalHPPTILossCF, TotalSTCGPTILossCF, TotalLTCGPTILossCF and
                /// OthSrcLossRaceHorseCF.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentYearDistrUnitHolderJson CurrentYearDistrUnitHolder { get; set; }                
               
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentYearLossCFJson CurrentYearLossCF { get; set; }
               
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }

                /// <summary>
                /// Reuses LosssummarydetailJSon, so it serializes with the same eight keys as the
                /// other summary rows of this schedule.
                /// </summary>
                public class CurrentYearLossCFJson
                {                  
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }

                }

                /// <summary>
                /// Inside ScheduleCFLJson this unqualified name binds to this nested class, not to
                /// the ITRJSon-level CurrentYearDistrUnitHolderJSon. The two differ only in the
                /// letter case of the suffix, and C# treats them as unrelated types.
                /// </summary>
                public class CurrentYearDistrUnitHolderJson
                {                    
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossSummaryDetailJson LossSummaryDetail { get; set; }

                    /// <summary>
                    /// Being nested, it is reached from outside as
                    /// CurrentYearDistrUnitHolderJson.LossSummaryDetailJson. Its four fields match
                    /// Losssummarydetail1JSon and Losssummarydetail6JSonJSon, but the types are not
                    /// interchangeable.
                    /// </summary>
                    public class LossSummaryDetailJson
                    {
                        public Int64 TotalHPPTILossCF { get; set; }
                        public Int64 TotalSTCGPTILossCF { get; set; }
                        public Int64 TotalLTCGPTILossCF { get; set; }
                        public Int64 OthSrcLossRaceHorseCF { get; set; }
                    }
                }

                /// <summary>
                /// The wrappers from here through the 7th-year class carry
                /// CarryFwdLossDetailSpcfBusJson, a detail with only DateOfFiling and
                /// LossFrmSpecifiedBusCF.
                /// </summary>
                public class LossCFFromPrev9thYearFromAYJson
                {                   
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev8thYearFromAYJson
                {                   
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev7thYearFromAYJson
                {                  
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }

                /// <summary>
                /// The wrappers from the 6th-year class down to the 2nd-year class carry
                /// CarryFwdLossWithoutSpecBusOSJson instead, with a date and seven amounts.
                /// </summary>
                public class LossCFFromPrev6thYearFromAYJson
                {
                    
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev5thYearFromAYJson
                {
                   
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev4thYearFromAYJson
                {
                   
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev3rdYearFromAYJson
                {
                   
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev2ndYearFromAYJson
                {
                    
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                }

                /// <summary>
                /// This and the three current-year wrappers below carry CarryFwdLossDetailJson, the
                /// widest detail shape.
                /// </summary>
                public class LossCFFromPrevYrToAYJson
                {
                   
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFCurrentAssmntYearJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFCurrentAssmntYear2021Json
                {                    
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFCurrentAssmntYear2022Json
                {                    
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }

                /// <summary>
                /// Same as CarryFwdLossDetailJson minus LossFrmSpecBusCF, LossFrmLifeInsBusUs115B
                /// and OthSrcLossRaceHorseCF. Every Int64 defaults to 0, so a key absent from input
                /// JSON reads back as 0 and cannot be told apart from an explicit 0.
                /// </summary>
                public class CarryFwdLossWithoutSpecBusOSJson
                {
                    /// <summary>
                    /// Held as a string, so the serializer writes whatever text the caller stored,
                    /// without parsing or reformatting it as a date.
                    /// </summary>
                    public string DateOfFiling { get; set; }                    
                    /// <summary>
                    /// Newtonsoft.Json finds this method by its name, ShouldSerialize followed by
                    /// the property name, and omits the DateOfFiling key when it returns false.
                    /// Renaming the property without renaming this method silently disables the
                    /// check, and the key would then be written even when empty.
                    /// </summary>
                    public bool ShouldSerializeDateOfFiling()
                    {
                        // Both null and "" suppress the key. For example, DateOfFiling = ""
                        // returns false and no key is written, whereas a null-only rule would
                        // still emit an empty string. A value of " " is not empty, so it is
                        // written.
                        if (String.IsNullOrEmpty(DateOfFiling))
                            return false;
                        else
                            return true;
                    }
                    public Int64 TotalHPPTILossCF { get; set; }
                    public Int64 BroughtFrwrdBusLoss { get; set; }
                    public Int64 AmtAdjAccOptTaxUs115BAA_115BA { get; set; }
                    public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                    public Int64 LossFrmSpecifiedBusCF { get; set; }
                    public Int64 TotalSTCGPTILossCF { get; set; }
                    public Int64 TotalLTCGPTILossCF { get; set; }


                }

                /// <summary>
                /// Smallest detail shape: the guarded date and one amount.
                /// </summary>
                public class CarryFwdLossDetailSpcfBusJson
                {
                    public string DateOfFiling { get; set; }                    
                    /// <summary>
                    /// Uses the same naming convention and null-or-empty rule as the method in
                    /// CarryFwdLossWithoutSpecBusOSJson.
                    /// </summary>
                    public bool ShouldSerializeDateOfFiling()
                    {
                        if (String.IsNullOrEmpty(DateOfFiling))
                            return false;
                        else
                            return true;
                    }
                    public Int64 LossFrmSpecifiedBusCF { get; set; }

                }

                /// <summary>
                /// Widest detail shape, with a date and ten amounts. LossFrmSpecBusCF and
                /// LossFrmSpecifiedBusCF are separate properties and are written as two distinct
                /// keys.
                /// </summary>
                public class CarryFwdLossDetailJson
                {
                    public string DateOfFiling { get; set; }                    
                    /// <summary>
                    /// Same null-or-empty rule; e.g. a null DateOfFiling returns false, so the
                    /// object serializes with its ten amounts only.
                    /// </summary>
                    public bool ShouldSerializeDateOfFiling()
                    {
                        if (String.IsNullOrEmpty(DateOfFiling))
                            return false;
                        else
                            return true;
                    }
                    public Int64 TotalHPPTILossCF { get; set; }
                    public Int64 BroughtFrwrdBusLoss { get; set; }
                    public Int64 AmtAdjAccOptTaxUs115BAA_115BA { get; set; }
                    public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                    public Int64 LossFrmSpecBusCF { get; set; }
                    public Int64 LossFrmSpecifiedBusCF { get; set; }
                    public Int64 LossFrmLifeInsBusUs115B { get; set; }
                    public Int64 TotalSTCGPTILossCF { get; set; }
                    public Int64 TotalLTCGPTILossCF { get; set; }
                    public Int64 OthSrcLossRaceHorseCF { get; set; }

                }

                /// <summary>
                /// TotalOfBFLossesEarlierYrsJson, AdjTotBFLossInBFLAJson, TotalLossCFSummaryJson,
                /// CurrentAYlossJson and CurrentYearLossCFJson all wrap the same
                /// LosssummarydetailJSon. Each wrapper holds stored values only; nothing here sums
                /// the per-year details into them.
                /// </summary>
                public class TotalOfBFLossesEarlierYrsJson
                {                    
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }

                public class AdjTotBFLossInBFLAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }

                public class TotalLossCFSummaryJson
                {                    
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }

                /// <summary>
                /// Shared by five summary wrappers in ScheduleCFLJson, so adding, removing or
                /// renaming a property here changes the JSON of all five.
                /// </summary>
                public class LosssummarydetailJSon
                {
                    public Int64 TotalHPPTILossCF { get; set; }
                    public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                    public Int64 LossFrmSpecBusCF { get; set; }
                    public Int64 LossFrmSpecifiedBusCF { get; set; }
                    public Int64 LossFrmLifeInsBusUs115B { get; set; }
                    public Int64 TotalSTCGPTILossCF { get; set; }
                    public Int64 TotalLTCGPTILossCF { get; set; }
                    public Int64 OthSrcLossRaceHorseCF { get; set; }
                }

                /// <summary>
                /// Differs only in letter case from the ITRJSon-level CurrentAYlossJSon. Inside
                /// ScheduleCFLJson the unqualified name binds to this nested class.
                /// </summary>
                public class CurrentAYlossJson
                {                    
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }

            }

            /// <summary>
            /// The ITRJSon-level summary classes from here down mirror summary rows of
            /// ScheduleCFLJson. Each one pairs with its own numbered detail type,
            /// Losssummarydetail1JSon through Losssummarydetail6JSonJSon, and a null detail is
            /// omitted.
            /// </summary>
            public class LossDistributedUnitHolderJSon
            {                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail1JSon LossSummaryDetail { get; set; }
            }

            /// <summary>
            /// Same four fields as CurrentYearDistrUnitHolderJson.LossSummaryDetailJson. A value of
            /// one type cannot stand in for the other, so moving data between them means copying
            /// each field.
            /// </summary>
            public class Losssummarydetail1JSon
            {
                public Int64 TotalHPPTILossCF { get; set; }
                public Int64 TotalSTCGPTILossCF { get; set; }
                public Int64 TotalLTCGPTILossCF { get; set; }
                public Int64 OthSrcLossRaceHorseCF { get; set; }
            }

            public class BalanceAvlTotalOfEarlierYrJSon
            {                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail2JSon LossSummaryDetail { get; set; }
            }

            /// <summary>
            /// Field for field identical to LosssummarydetailJSon and to the 3, 4 and 5 variants.
            /// All of them produce the same eight JSON keys, but they remain distinct types for
            /// assignment.
            /// </summary>
            public class Losssummarydetail2JSon
            {
                public Int64 TotalHPPTILossCF { get; set; }
                public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                public Int64 LossFrmSpecBusCF { get; set; }
                public Int64 LossFrmSpecifiedBusCF { get; set; }
                public Int64 LossFrmLifeInsBusUs115B { get; set; }
                public Int64 TotalSTCGPTILossCF { get; set; }
                public Int64 TotalLTCGPTILossCF { get; set; }
                public Int64 OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// Differs from ScheduleCFLJson.AdjTotBFLossInBFLAJson only in the casing of its suffix
            /// and in its numbered detail type.
            /// </summary>
            public class AdjTotBFLossInBFLAJSon
            {                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail3JSon LossSummaryDetail { get; set; }
            }

            public class Losssummarydetail3JSon
            {
                public Int64 TotalHPPTILossCF { get; set; }
                public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                public Int64 LossFrmSpecBusCF { get; set; }
                public Int64 LossFrmSpecifiedBusCF { get; set; }
                public Int64 LossFrmLifeInsBusUs115B { get; set; }
                public Int64 TotalSTCGPTILossCF { get; set; }
                public Int64 TotalLTCGPTILossCF { get; set; }
                public Int64 OthSrcLossRaceHorseCF { get; set; }
            }

            public class CurrentAYlossJSon
            {                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail4JSon LossSummaryDetail { get; set; }
            }

            public class Losssummarydetail4JSon
            {
                public Int64 TotalHPPTILossCF { get; set; }
                public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                public Int64 LossFrmSpecBusCF { get; set; }
                public Int64 LossFrmSpecifiedBusCF { get; set; }
                public Int64 LossFrmLifeInsBusUs115B { get; set; }
                public Int64 TotalSTCGPTILossCF { get; set; }
                public Int64 TotalLTCGPTILossCF { get; set; }
                public Int64 OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// Differs from ScheduleCFLJson.TotalLossCFSummaryJson only in the casing of its suffix
            /// and in using Losssummarydetail5JSon.
            /// </summary>
            public class TotalLossCFSummaryJSon
            {                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail5JSon LossSummaryDetail { get; set; }
            }

            public class Losssummarydetail5JSon
            {
                public Int64 TotalHPPTILossCF { get; set; }
                public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                public Int64 LossFrmSpecBusCF { get; set; }
                public Int64 LossFrmSpecifiedBusCF { get; set; }
                public Int64 LossFrmLifeInsBusUs115B { get; set; }
                public Int64 TotalSTCGPTILossCF { get; set; }
                public Int64 TotalLTCGPTILossCF { get; set; }
                public Int64 OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// Differs from the nested ScheduleCFLJson.CurrentYearDistrUnitHolderJson only in the
            /// casing of its suffix and in its four-field detail type.
            /// </summary>
            public class CurrentYearDistrUnitHolderJSon
            {
                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail6JSonJSon LossSummaryDetail { get; set; }

            }

            public class Losssummarydetail6JSonJSon
            {
                public Int64 TotalHPPTILossCF { get; set; }
                public Int64 TotalSTCGPTILossCF { get; set; }
                public Int64 TotalLTCGPTILossCF { get; set; }
                public Int64 OthSrcLossRaceHorseCF { get; set; }
            }



            /// <summary>
            /// Holds a list of per-year rows plus totals. The Tot* properties and the two Cur*
            /// balances are plain stored values and are not derived from the ScheduleUD rows here,
            /// so the caller must keep them consistent.
            /// </summary>
            public class ITRScheduleUDJSon
            {
                
                /// <summary>
                /// Has no attribute or ShouldSerialize guard, so under default settings a null
                /// value is written as JSON null rather than being omitted.
                /// </summary>
                public string CurrAssYr { get; set; }  //data content                
                public Int64 CurBalCFNY { get; set; }
                public Int64 CurAllowBalCFNY { get; set; }

                /// <summary>
                /// A null list is omitted, while an empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleUDJSon> ScheduleUD { get; set; }
                public Int64 TotBFUDepritAmt { get; set; }
                public Int64 TotAmtAdjOptTaxUs115BAA { get; set; }
                public Int64 TotCurYrdepritSetoffInc { get; set; }
                public Int64 TotDepritBalCFNY { get; set; }
                public Int64 TotBFUAllowAmt { get; set; }
                public Int64 TotCurYrAllowSetoffInc { get; set; }
                public Int64 TotalBalCFNY { get; set; }
            }

            /// <summary>
            /// Describes one list row. Nothing here enforces unique or ordered AssYr values, so
            /// duplicates and any ordering pass through to the JSON as given.
            /// </summary>
            public class ScheduleUDJSon
            {               
                public string AssYr { get; set; } //data content
                public Int64 AmtBFUD { get; set; }
                public Int64 AmtAdjOptTaxUs115BAA { get; set; }
                public Int64 AmtDeprSOCY { get; set; }
                public Int64 BalCFNY { get; set; }
                public Int64 AmtBFUAllow { get; set; }
                public Int64 AmtAllowSOCY { get; set; }
                public Int64 AllowBalCFNY { get; set; }
            }

            /// <summary>
            /// Flat record of twelve Int64 amounts with no nested objects. TotalNetAmt and
            /// TotalNetAmtNegative are stored values, not computed from the other ten.
            /// </summary>
            public class ScheduleICDSJson
            {                
                public Int64 AccPolicyAmt { get; set; }
                public Int64 InventoriesValue { get; set; }
                public Int64 ConstContractsAmt { get; set; }
                public Int64 RevenueRcgAmt { get; set; }
                public Int64 TangibleFixedAsset { get; set; }
                public Int64 ForeignExgRates { get; set; }
                public Int64 GovtGrants { get; set; }
                public Int64 Securities { get; set; }
                public Int64 BorrowingCosts { get; set; }
                public Int64 ProvAssets { get; set; }
                public Int64 TotalNetAmt { get; set; }
                public Int64 TotalNetAmtNegative { get; set; }
            }

            /// <summary>
            /// Three single-member wrappers lead from Schedule10AAJSon through DeductSEZJSon to
            /// DedUs10DetailJSon. A null at either of the first two levels is omitted together with
            /// everything beneath it.
            /// </summary>
            public class Schedule10AAJSon
            {                                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSEZJSon DeductSEZ { get; set; }

            }

            public class DeductSEZJSon
            {                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DedUs10DetailJSon DedUs10Detail { get; set; }
            }

            public class DedUs10DetailJSon
            {
                /// <summary>
                /// Unlike its sibling wrappers, this property has no NullValueHandling attribute.
                /// Under default settings a null Undertaking is written as "Undertaking": null
                /// instead of being dropped.
                /// </summary>
                public UndertakingJSon Undertaking { get; set; }
                /// <summary>
                /// Stored independently of the DedUs10Sub values in the list; no code here sums
                /// them.
                /// </summary>
                public Int64 TotalDedUs10Sub { get; set; }

                public class UndertakingJSon
                {
                    /// <summary>
                    /// A null list is omitted, while an empty one is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DedFromUndertakingWithAyJSon> DedFromUndertakingWithAy { get; set; }

                    /// <summary>
                    /// One entry pairs an AssmtYrUnit text with its amount. Duplicate AssmtYrUnit
                    /// values are not rejected.
                    /// </summary>
                    public class DedFromUndertakingWithAyJSon
                    {                        
                        public string AssmtYrUnit { get; set; }  //data content
                        public Int64 DedUs10Sub { get; set; }
                    }
                }
            }

            /// <summary>
            /// Four optional donation groups, each dropped when null, followed by four grand
            /// totals. The totals are written even when every group is null, as 0 if unset, and are
            /// not summed from the groups here.
            /// </summary>
            public class Schedule80GJSon
            {                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentJSon Don100Percent { get; set; }
                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentNoApprReqdJSon Don50PercentNoApprReqd { get; set; }
                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentApprReqdJSon Don100PercentApprReqd { get; set; }
               
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentApprReqdJSon Don50PercentApprReqd { get; set; }

                public Int64 TotalDonationsUs80GCash { get; set; }
                public Int64 TotalDonationsUs80GOtherMode { get; set; }
                public Int64 TotalDonationsUs80G { get; set; }
                public Int64 TotalEligibleDonationsUs80G { get; set; }
            }

            /// <summary>
            /// Pairs a donee list with cash, other-mode, combined and eligible totals. All four
            /// totals are stored values that the caller sets.
            /// </summary>
            public class Don100PercentJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DoneeDetailJSon> DoneeDetail { get; set; }
                public Int64 TotDon100PercentCash { get; set; }
                public Int64 TotDon100PercentOtherMode { get; set; }
                public Int64 TotDon100Percent { get; set; }
                public Int64 TotElgDon100Percent { get; set; }
            }

            /// <summary>
            /// DoneeName and DoneePAN have no guard, so under default settings null values appear
            /// as JSON null, while a null AddressDetail is left out.
            /// </summary>
            public class DoneeDetailJSon
            {                
                public string DoneeName { get; set; }  //data content
                public string DoneePAN { get; set; } //data content

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AddressDetailJSon AddressDetail { get; set; }

                /// <summary>
                /// Four independent amounts. DonationAmt is not computed from DonationAmtCash and
                /// DonationAmtOtherMode here.
                /// </summary>
                public Int64 DonationAmtCash { get; set; }
                public Int64 DonationAmtOtherMode { get; set; }
                public Int64 DonationAmt { get; set; }
                public Int64 DonationElgAmt { get; set; }
            }

            public class AddressDetailJSon
            {
                public string AddrDetail { get; set; } //data content
                public string CityOrTownOrDistrict { get; set; } //data content
                public string StateCode { get; set; } //data content
                /// <summary>
                /// Held as an Int64, so it is written as a JSON number and any leading zero in the
                /// source value cannot be represented.
                /// </summary>
                public Int64 PinCode { get; set; } 
            }

            public class Don50PercentNoApprReqdJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Doneedetail1JSon> DoneeDetail { get; set; }
                public Int64 TotDon50PercentNoApprReqdCash { get; set; }
                public Int64 TotDon50PercentNoApprReqdOtherMode { get; set; }
                public Int64 TotDon50PercentNoApprReqd { get; set; }
                public Int64 TotElgDon50PercentNoApprReqd { get; set; }
            }

            /// <summary>
            /// Doneedetail1JSon and Addressdetail1JSon repeat DoneeDetailJSon and AddressDetailJSon
            /// field for field, giving this group its own element types. The resulting JSON keys
            /// are the same.
            /// </summary>
            public class Doneedetail1JSon
            {                
                public string DoneeName { get; set; }  //data content
                public string DoneePAN { get; set; } //data content
                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Addressdetail1JSon AddressDetail { get; set; }
                public Int64 DonationAmtCash { get; set; }
                public Int64 DonationAmtOtherMode { get; set; }
                public Int64 DonationAmt { get; set; }
                public Int64 DonationElgAmt { get; set; }
            }

            public class Addressdetail1JSon
            {
                public string AddrDetail { get; set; } //data content
                public string CityOrTownOrDistrict { get; set; } //data content
                public string StateCode { get; set; } //data content
                public Int64 PinCode { get; set; } 
            }

            public partial class Don100PercentApprReqdJSon
            {
                /// <summary>
                /// The donee list uses Doneedetail2JSon, a type separate from the element types of
                /// the two groups above, and it is omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Doneedetail2JSon> DoneeDetail { get; set; }
                /// <summary>
                /// Written even when the donee list is null or empty, as 0 if never set.
                /// </summary>
                public Int64 TotDon100PercentApprReqdCash { get; set; }
            }

        }
    }
}
