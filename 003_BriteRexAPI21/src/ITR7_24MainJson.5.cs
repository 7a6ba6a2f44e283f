/*
 * Defines plain property classes that Newtonsoft.Json maps to and from nested JSON objects. They
 * are grouped as types nested inside ITR7_24MainJson.ITR7Json, with one class per JSON object and
 * one property per key. The classes hold data and compute nothing, so the serializer walks from
 * each schedule class into its nested classes and the C# nesting mirrors the JSON nesting. Amounts
 * are whole numbers held as long, and flags and codes are strings. Output is shaped by
 * JsonProperty attributes that drop null values, by two ShouldSerialize methods that
 * Newtonsoft.Json calls by name, and by one property initialiser.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR7_24MainJson
    {
        public partial class ITR7Json
        {
            public partial class ScheduleOSJson
            {
                
                public partial class DateRangeTypeOSJson
                {
                    /// <summary>
                    /// With default serializer settings the property name is the JSON key, so
                    /// renaming this or any property here changes the key that is read and written.
                    /// A long that is never set is written as 0, and a key missing on reading
                    /// leaves it at 0.
                    /// </summary>
                    public long Up16Of3To31Of3 { get; set; }
                }
            }
            public partial class ScheduleOAJson
            {
                /// <summary>
                /// Flags like this are free strings that nothing here checks. Whatever text the
                /// caller sets is written as is, and null is written as a JSON null because this
                /// property has no null-handling attribute.
                /// </summary>
                public string IncUnHeadBPFlag { get; set; }
                /// <summary>
                /// Ignore drops the key from the output while the list is null. On reading, a JSON
                /// null for this key is skipped, so the list stays null rather than empty, and code
                /// that walks it needs a null check.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBusJson> NatOfBus { get; set; }
                /// <summary>
                /// This is an int, unlike the long amounts, so a JSON number outside the Int32
                /// range makes reading fail.
                /// </summary>
                public int NumberOfBranches { get; set; }
                public string MethodOfAcct { get; set; }
                public string ChangeInAcctMethFlg { get; set; }
                public long ProfDeviatDueAcctMeth { get; set; }
                /// <summary>
                /// Reference-typed members without the Ignore attribute, such as this one, are
                /// written as null when unset under default settings, so the key still appears in
                /// the output.
                /// </summary>
                public MethodOfValClgStkJson MethodOfValClgStk { get; set; }
                
                public partial class NatOfBusJson
                {
                    /// <summary>
                    /// Unlike NatOfBus above, this has no Ignore attribute, so a NatOfBusJson whose
                    /// list is unset writes NatureOfBusiness as null.
                    /// </summary>
                    public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }
                    
                    public partial class NatureOfBusinessJson
                    {
                        public string Code { get; set; }
                        public string TradeName1 { get; set; }
                    }
                }
                public partial class MethodOfValClgStkJson
                {
                    public string ValRawMaterial { get; set; }
                    public string ValFinishedGoods { get; set; }
                    public string ChngStockValMetFlg { get; set; }
                    public long EffectOnPL { get; set; }
                }
            }
            public partial class CorpScheduleBPJson
            {
                /// <summary>
                /// None of these nested sections is initialised here and all start null. A caller
                /// must create each instance before setting its fields, or the section is written
                /// as null.
                /// </summary>
                public BusinessIncOthThanSpecJson BusinessIncOthThanSpec { get; set; }
                public SpecBusinessIncJson SpecBusinessInc { get; set; }
                public IncSpecifiedBusinessJson IncSpecifiedBusiness { get; set; }
                public long IncChrgUnHdProftGain { get; set; }
                /// <summary>
                /// With default settings, type names such as the JSon spelling never reach the
                /// JSON; only property names become keys.
                /// </summary>
                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }
                
                public partial class BusSetoffCurrYrJSon
                {
                    public long LossSetOffOnBusLoss { get; set; }
                    /// <summary>
                    /// SpeculativeInc and SpecifiedInc have identical fields but are separate
                    /// classes, and both are left out while null. For example, a set-off section
                    /// with neither filled writes only its three long amounts.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SpeculativeIncJSon SpeculativeInc { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SpecifiedIncJSon SpecifiedInc { get; set; }
                    /// <summary>
                    /// These totals are stored, not computed. Nothing here ties TotLossSetOffOnBus
                    /// or LossRemainSetOffOnBus to the parts, so the caller must keep them
                    /// consistent.
                    /// </summary>
                    public long TotLossSetOffOnBus { get; set; }
                    public long LossRemainSetOffOnBus { get; set; }
                    
                    public partial class SpeculativeIncJSon
                    {
                        /// <summary>
                        /// Nothing here derives IncOfCurYrAfterSetOff from the two fields before
                        /// it. Each of the three is written exactly as the caller set it.
                        /// </summary>
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    
                    public partial class SpecifiedIncJSon
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                }
                public partial class BusinessIncOthThanSpecJson
                {
                    /// <summary>
                    /// In this class only ExpDebToPLOthHeads is dropped when null. Under default
                    /// settings every other member is written on each serialization, with the longs
                    /// as 0 and the nested objects as null when unset.
                    /// </summary>
                    public long ProfBfrTaxPL { get; set; }
                    public long NetPLFromSpecBus { get; set; }
                    public long NetProfLossSpecifiedBus { get; set; }
                    /// <summary>
                    /// This uses SchBpHeadsIncTypeJson, which has Dividend and OtherThanDividend
                    /// keys that neither expense shape below has.
                    /// </summary>
                    public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }
                    public long PLUs44sChapXIIG { get; set; }
                    public IncCredPLJson IncCredPL { get; set; }
                    public long BalancePLOthThanSpecBus { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ExpDebToPLOthHeadsJson ExpDebToPLOthHeads { get; set; }
                    public SchBpHeadsIncTypeExpenseJson ExpDebToPLOthHeadsInc { get; set; }
                    public long TotExpDebPL { get; set; }
                    public long AdjustedPLOthThanSpecBus { get; set; }
                    public long DepreciationDebPLCosAct { get; set; }
                    public DepreciationAllowITAct32Json DepreciationAllowITAct32 { get; set; }
                    public long AdjustPLAfterDeprOthSpecInc { get; set; }
                    public long AmtDebPLDisallowUs36 { get; set; }
                    public long AmtDebPLDisallowUs37 { get; set; }
                    public long AmtDebPLDisallowUs40 { get; set; }
                    public long AmtDebPLDisallowUs40A { get; set; }
                    public long AmtDebPLDisallowUs43B { get; set; }
                    public long InterestDisAllowUs23SMEAct { get; set; }
                    public long DeemIncUs41 { get; set; }
                    public long Total33ABto35ABB { get; set; }
                    public long DeemIncUs43CA { get; set; }
                    public long OthItemDisallowUs28To44DA { get; set; }
                    public long AnyOthIncNotInclInExpDisallowPL { get; set; }
                    public long TotAfterAddToPLDeprOthSpecInc { get; set; }
                    public long DeductUs32_1_iii { get; set; }
                    public long Amt32AC { get; set; }
                    public long DebPLUs35ExcessAmt { get; set; }
                    public long AmtDisallUs40NowAllow { get; set; }
                    public long AmtDisallUs43BNowAllow { get; set; }
                    public long AnyOthAmtAllDeduct { get; set; }
                    public long DecProfIncLossAccICDSAdj { get; set; }
                    /// <summary>
                    /// TotDeductionAmts and the other totals in this class are not summed from the
                    /// fields above; whatever the caller sets is written.
                    /// </summary>
                    public long TotDeductionAmts { get; set; }
                    public long PLAftAdjDedBusOthThanSpec { get; set; }
                    public DeemedProfitBusUsJson DeemedProfitBusUs { get; set; }
                    public long NetPLAftAdjBusOthThanSpec { get; set; }
                    public long NetPLBusOthThanSpec7A7B7C { get; set; }
                    
                    public partial class ExpDebToPLOthHeadsJson
                    {
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                    }
                    
                    public partial class SchBpHeadsIncTypeExpenseJson
                    {
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                        public long UnderSec115BBH { get; set; }
                    }
                    
                    public partial class IncCredPLJson
                    {
                        /// <summary>
                        /// FirmShareInc, AOPBOISharInc, OthExempInc and TotExempInc are independent
                        /// stored values, so TotExempInc does not follow the other three.
                        /// </summary>
                        public long FirmShareInc { get; set; }
                        public long AOPBOISharInc { get; set; }
                        public long OthExempInc { get; set; }
                        public long TotExempInc { get; set; }
                        /// <summary>
                        /// OtherExmptIncDtl is dropped from the output while null. When present it
                        /// always carries OperatingDividendName, which has a preset value.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OtherExmptIncDtlJson OtherExmptIncDtl { get; set; }
                        
                        public partial class OtherExmptIncDtlJson
                        {
                             /// <summary>
                             /// OperatingDividendAmt has no initial value, so it writes 0 beside
                             /// the preset name unless set.
                             /// </summary>
                             public long OperatingDividendAmt { get; set; }

                            /// <summary>
                            /// The detail list is omitted while null, but an empty list is still
                            /// written as [].
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }
                            /// <summary>
                            /// The initialiser sets the text on construction, so a new instance
                            /// writes that name with no assignment. On reading, a key present in
                            /// the JSON overwrites it, and a missing key keeps the initial text.
                            /// Setting it to null writes a JSON null, because this property has no
                            /// Ignore attribute.
                            /// </summary>
                            public string OperatingDividendName { get; set; }= "Dividend";
                            
                            public partial class OtherExmptIncDtlsJSon
                            {
                                public string OperatingRevenueName { get; set; }
                                public long OperatingRevenueAmt { get; set; }
                            }
                        }
                    }
                    public partial class DeemedProfitBusUsJson
                    {
                        public long Section44AE { get; set; }
                        /// <summary>
                        /// TotDeemedProfitBusUs is stored on its own and is not taken from
                        /// Section44AE.
                        /// </summary>
                        public long TotDeemedProfitBusUs { get; set; }
                    }
                    public partial class SchBpHeadsIncTypeJson
                    {
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                        /// <summary>
                        /// Dividend and OtherThanDividend are stored separately from OtherSources,
                        /// and no relation among the three is enforced.
                        /// </summary>
                        public long Dividend { get; set; }
                        public long OtherThanDividend { get; set; }
                        public long UnderSec115BBH { get; set; }
                    }
                    public partial class DepreciationAllowITAct32Json
                    {
                        public long DepreciationAllowUs32_1_ii { get; set; }
                        public long DepreciationAllowUs32_1_i { get; set; }
                        public long TotDeprAllowITAct { get; set; }
                    }
                }
                public partial class SpecBusinessIncJson
                {
                    public long NetPLFrmSpecBus { get; set; }
                    public long AdditionUs28to44DA { get; set; }
                    public long DeductUs28to44DA { get; set; }
                    public long AdjustedPLFrmSpecuBus { get; set; }
                }
                public partial class IncSpecifiedBusinessJson
                {
                    public long NetPLFrmSpecifiedBus { get; set; }
                    public long AddSec28to44DA { get; set; }
                    public long DedSec28to44DAOTDedSec35AD { get; set; }
                    public long ProfitLossSpecifiedBusiness { get; set; }
                    public long DedSec35AD { get; set; }
                    public long ProfitLossSpecifiedBusFinal { get; set; }
                    /// <summary>
                    /// The list is omitted while null. Each element wraps one string, so a list of
                    /// three entries writes three objects, each with a single DedUs35ADSubSec5 key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }
                    
                    public partial class DedUs35ADSubSec5DtlsJson
                    {
                        public string DedUs35ADSubSec5 { get; set; }
                    }
                }
                public partial class IncChargbleUs11_4Json
                {
                    public long IncFromBusUndertaking { get; set; }
                    public long IncChargbleToTax { get; set; }
                }
            }

            public partial class ScheduleCYLAJson
            {
                /// <summary>
                /// Each row property in this class wraps a single IncCYLA member. A row is
                /// therefore written as a key whose object holds an IncCYLA object, for example
                /// STCG15Per becomes an object with one IncCYLA key.
                /// </summary>
                public HPJson HP { get; set; }
                public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }
                public SpeculationIncomeJson SpeculationIncome { get; set; }
                public SpecifiedBusIncomeJson SpecifiedBusIncome { get; set; }
                /// <summary>
                /// STCGJson is shared by four rows and LTCGJson below by three, so a change to
                /// either class changes every row that uses it. Each row needs its own instance,
                /// because one instance assigned to two rows writes the same values under both
                /// keys.
                /// </summary>
                public STCGJson STCG15Per { get; set; }
                public STCGJson STCG30Per { get; set; }
                public STCGJson STCGAppRate { get; set; }
                public STCGJson STCGDTAARate { get; set; }
                public LTCGJson LTCG10Per { get; set; }
                public LTCGJson LTCG20Per { get; set; }
                public LTCGJson LTCGDTAARate { get; set; }
                public OthSrcExclRaceHorseLotteryJson OthSrcExclRaceHorseLottery { get; set; }
                public ProfitFrmRaceHorseJson ProfitFrmRaceHorse { get; set; }
                /// <summary>
                /// IncOSDTAA reuses OthSrcExclRaceHorseLotteryJson but, unlike the other rows, is
                /// left out of the output while null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseLotteryJson IncOSDTAA { get; set; }
                /// <summary>
                /// TotalCurYr, TotalLossSetOff and LossRemAftSetOff each hold three stored amounts
                /// in matching positions. Nothing here keeps them consistent with the rows above or
                /// with each other.
                /// </summary>
                public TotalCurYrJson TotalCurYr { get; set; }
                public TotalLossSetOffJson TotalLossSetOff { get; set; }
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }

                public partial class HPJson
                {
                    /// <summary>
                    /// The inner IncCYLA type differs by row. The house-property shape has no
                    /// HPlossCurYrSetoff, the business shape has no BusLossSetoff and the
                    /// other-source shape has no OthSrcLossNoRaceHorseSetoff, so those keys never
                    /// appear in those rows.
                    /// </summary>
                    public HPIncCYLAJson IncCYLA { get; set; }
                }
                public partial class BusProfExclSpecProfJson
                {
                    public BusIncCYLAJson IncCYLA { get; set; }
                }
                public partial class SpeculationIncomeJson
                {
                    public BusIncCYLAJson IncCYLA { get; set; }
                }
                public partial class SpecifiedBusIncomeJson
                {
                    public BusIncCYLAJson IncCYLA { get; set; }
                }
                public partial class STCGJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }
                public partial class LTCGJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }
                public partial class OthSrcExclRaceHorseLotteryJson
                {
                    public OSIncCYLAJson IncCYLA { get; set; }
                }
                public partial class ProfitFrmRaceHorseJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }
                public partial class TotalCurYrJson
                {
                    public long TotHPlossCurYr { get; set; }
                    public long TotBusLoss { get; set; }
                    public long TotOthSrcLossNoRaceHorse { get; set; }
                }
                public partial class TotalLossSetOffJson
                {
                    public long TotHPlossCurYrSetoff { get; set; }
                    public long TotBusLossSetoff { get; set; }
                    public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                }
                public partial class LossRemAftSetOffJson
                {
                    public long BalHPlossCurYrAftSetoff { get; set; }
                    public long BalBusLossAftSetoff { get; set; }
                    public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                }
                public partial class OSIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                public partial class BusIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                public partial class HPIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                public partial class IncCYLAJson
                {
                    /// <summary>
                    /// This general shape carries all three set-off amounts and is used by the
                    /// capital-gain rows and by ProfitFrmRaceHorse.
                    /// </summary>
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
            }
            public partial class SchedulePTIJson
            {
                /// <summary>
                /// This list has no Ignore attribute, so a null list is written as null and an
                /// empty list as [].
                /// </summary>
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
                
                public partial class SchedulePTIDtlsJson
                {
                    public string InvstmntCvrdUs115UA115UB { get; set; }
                    public long BusinessName { get; set; }
                    public string BusinessPAN { get; set; }
                    /// <summary>
                    /// IncFromHP uses the four-field SchedulePTITypeJson, which includes
                    /// CurrYrLossShareByInvstFund. The three other-source members below use
                    /// SchedulePTITypeOS23FBBJson, which has only AmountOfInc, NetIncomeLoss and
                    /// TDSAmount.
                    /// </summary>
                    public SchedulePTITypeJson IncFromHP { get; set; }
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
                    /// <summary>
                    /// IncOthSrc, OS_Dividend and OS_Others each need their own instance, because
                    /// sharing one writes identical values under all three keys.
                    /// </summary>
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }
                    
                    public partial class SchedulePTITypeOS23FBBJson
                    {
                        public long AmountOfInc { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    
                    public partial class IncFromHPJson
                    {
                        public long AmountOfInc { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    
                    public partial class CapitalGainsPTIJson
                    {
                        /// <summary>
                        /// All six capital-gain members use SchedulePTITypeJson, so each is written
                        /// with the keys AmountOfInc, CurrYrLossShareByInvstFund, NetIncomeLoss and
                        /// TDSAmount.
                        /// </summary>
                        public SchedulePTITypeJson ShortTermCG { get; set; }
                        public SchedulePTITypeJson STCG_Sec111A { get; set; }
                        public SchedulePTITypeJson STCG_Others { get; set; }
                        public SchedulePTITypeJson LongTermCG { get; set; }
                        public SchedulePTITypeJson LTCG_Sec112A { get; set; }
                        public SchedulePTITypeJson LTCG_Others { get; set; }
                        
                        public partial class ShortTermCGJson
                        {
                            public long AmountOfInc { get; set; }
                            public long TDSAmount { get; set; }
                        }
                        
                        public partial class LongTermCGJson
                        {
                            public long AmountOfInc { get; set; }
                            public long TDSAmount { get; set; }
                        }
                    }
                    
                    public partial class SchedulePTITypeJson
                    {
                        /// <summary>
                        /// None of these four is derived from the others; NetIncomeLoss is written
                        /// as set, or as 0 if never assigned.
                        /// </summary>
                        public long AmountOfInc { get; set; }
                        public long CurrYrLossShareByInvstFund { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    /// <summary>
                    /// Although it is declared after the nested types, IncClmdPTI is still a
                    /// property of SchedulePTIDtlsJson. It has no Ignore attribute, so it is
                    /// written as null when unset.
                    /// </summary>
                    public IncClmdPTIJson IncClmdPTI { get; set; }
                    
                    public partial class IncClmdPTIJson
                    {
                        /// <summary>
                        /// The list and TotalSec23FBB are independent. For example, two entries
                        /// with AmountOfInc 100 and 200 leave TotalSec23FBB.AmountOfInc at 0 unless
                        /// the caller sets it to 300.
                        /// </summary>
                        public List<IncClmdExmptDtlsJson> IncClmdExmptDtls { get; set; }
                        public TotalSec23FBBJson TotalSec23FBB { get; set; }
                        
                        public partial class TotalSec23FBBJson
                        {
                            public long AmountOfInc { get; set; }
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }
                        }
                        
                        public partial class IncClmdExmptDtlsJson
                        {
                            /// <summary>
                            /// SectionCode is free text that nothing here checks against any set of
                            /// codes.
                            /// </summary>
                            public string SectionCode { get; set; }
                            public SecBCIncExmptDtlJson SecBCIncExmptDtl { get; set; }
                            
                            public partial class SecBCIncExmptDtlJson
                            {
                                public long AmountOfInc { get; set; }
                                public long NetIncomeLoss { get; set; }
                                public long TDSAmount { get; set; }
                            }
                        }
                    }
                    
                    public partial class IncOthSrcJson
                    {
                        public long AmountOfInc { get; set; }
                        public long TDSAmount { get; set; }
                    }
                }
            }
            
            public partial class ScheduleSIJson
            {
                /// <summary>
                /// The list is omitted while null. TotSplRateInc and TotSplRateIncTax below are
                /// always written and are not summed from it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                public long TotSplRateInc { get; set; }
                public long TotSplRateIncTax { get; set; }
                
                public partial class SplCodeRateTaxJson
                { 
                    /// <summary>
                    /// SecCode is typed as object, so it can hold any JSON value. On reading,
                    /// Newtonsoft.Json yields a string, a long, a double or a JToken depending on
                    /// the JSON, so code that uses it must test its runtime type.
                    /// </summary>
                    public object SecCode { get; set; }
                    /// <summary>
                    /// This is a double, so a rate keeps its decimals, whereas every amount in this
                    /// file is a long.
                    /// </summary>
                    public double SplRatePercent { get; set; }
                    public long SplRateInc { get; set; }
                    public long SplTaxIncome { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json finds this method by its name, ShouldSerialize plus the
                    /// property name, and calls it before writing SplTaxIncome. It returns false
                    /// only for 0, so a value of 0 leaves the key out while 1500 or -1500 writes
                    /// it. Reading is unaffected, and a missing key leaves 0.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    {
                        if (SplTaxIncome != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Although it is declared after the method, this is an ordinary property and
                    /// is written even when it is 0.
                    /// </summary>
                    public long SplRateIncTax { get; set; }
                }
            }
            public partial class Schedule115TDJson
            {
                public long FMVTotTrustInst { get; set; }
                public long LessTotLiaTrustInst { get; set; }
                public long NetValAsst { get; set; }
                public long FMVAsstAcqrdRfrdSec101 { get; set; }
                public long FMVAsstAcqPeriodFromDateCrtn { get; set; }
                public long FMVAsstTrnfsrdSec115TD2 { get; set; }
                /// <summary>
                /// FMVTotal, like NetValAsst above, is stored as set and not computed from the
                /// other values.
                /// </summary>
                public long FMVTotal { get; set; }
                public long LiabilityRespectofAsset4Above { get; set; }
                public long AccretedIncomeSection115TD { get; set; }
                public long AddIncPay115TDMarginalRate { get; set; }
                public long InterestPayable115TE { get; set; }
                /// <summary>
                /// The date is kept as a string, so no format is checked or converted here and the
                /// text is written exactly as set.
                /// </summary>
                public string SpecifiedDateUs115TD { get; set; }
                /// <summary>
                /// Newtonsoft.Json calls this by name before writing SpecifiedDateUs115TD. Null or
                /// empty text leaves the key out entirely, while any other text, even whitespace,
                /// is written.
                /// </summary>
                public bool ShouldSerializeSpecifiedDateUs115TD()
                {
                    if (string.IsNullOrEmpty(SpecifiedDateUs115TD))
                        return false;
                    else
                        return true;
                }
                public long AddIncIntstPayb { get; set; }
                public long TaxIntstPaid { get; set; }
                public long NetPaybleRefble { get; set; }
                /// <summary>
                /// The deposit section is omitted while null. When present, its detail list has no
                /// Ignore attribute, so a null list inside it is written as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DepositofTaxAccIncJson DepositofTaxAccInc { get; set; }
                
                public partial class DepositofTaxAccIncJson
                {
                    public List<DepositofTaxAccIncDtlsJson> DepositofTaxAccIncDtls { get; set; }
                    
                    public partial class DepositofTaxAccIncDtlsJson
                    {
                        /// <summary>
                        /// DateDep is text written as set, and no date parsing happens here.
                        /// </summary>
                        public string DateDep { get; set; }
                        public string NameBankBranch { get; set; }
                        public long BSRCode { get; set; }
                        public string SrlNoOfChaln { get; set; }
                        public long Amount { get; set; }
                    }
                }
            }
            public partial class Schedule115BBIJson
            {
                /// <summary>
                /// Both amounts are written on every serialization, as 0 when unset.
                /// </summary>
                public long DeemedIncSec1023C_113 { get; set; }
                public long DeemedIncSec111B { get; set; }
            }
        }
    }
}
