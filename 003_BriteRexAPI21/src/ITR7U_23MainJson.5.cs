/*
 * Declares nested data classes that Newtonsoft.Json maps to and from JSON, grouped under
 * ITR7U_23MainJson.ITR7Json into schedules such as CorpScheduleBP, ScheduleCYLA, SchedulePTI,
 * ScheduleSI, Schedule115TD, Schedule115BBI, ScheduleFSI and ScheduleTR1. The classes hold only
 * auto-properties, with no constructors or calculations, so every amount, total and balance is
 * stored exactly as it was assigned or read. Property names become JSON keys, and the class
 * nesting matches the nesting of JSON objects. Output is trimmed in two ways: JsonProperty with
 * NullValueHandling.Ignore drops a null property, and ShouldSerialize methods drop a property that
 * is zero or an empty string.
 */
namespace BriteRex.API21 {
    using Newtonsoft.Json;
    using System.Collections.Generic;

    #pragma warning disable
    #region ITR7 Class Declarations
    public partial class ITR7U_23MainJson
    {
        public partial class ITR7Json
        {
            public partial class CorpScheduleBPJson
            {
                public partial class BusSetoffCurrYrJSon
                {
                    public partial class SpecifiedIncJSon
                    {
                        /// <summary>
                        /// As a long with no attribute and no ShouldSerialize method, this value
                        /// defaults to 0 and is always written, so an unset amount appears as 0
                        /// rather than being left out.
                        /// </summary>
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                }
                /// <summary>
                /// Mixes flat long amounts with nested groups. Under default serializer settings, a
                /// nested group that is left unassigned is written as a null key. The one exception
                /// is ExpDebToPLOthHeads, whose attribute drops it instead.
                /// </summary>
                public class BusinessIncOthThanSpecJson
                {
                    /// <summary>
                    /// Has the same three fields as the start of SchBpHeadsIncTypeExpenseJson but
                    /// is a separate type. Values must be copied field by field between the two,
                    /// because an instance of one cannot be assigned to a property of the other.
                    /// </summary>
                    public class ExpDebToPLOthHeadsJson
                    {
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                    }
                    /// <summary>
                    /// Adds UnderSec115BBH to the three fields of ExpDebToPLOthHeadsJson. It is the
                    /// type of ExpDebToPLOthHeadsInc, which, unlike ExpDebToPLOthHeads, is still
                    /// written when null.
                    /// </summary>
                    public class SchBpHeadsIncTypeExpenseJson
                    {
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                        public long UnderSec115BBH { get; set; }
                    }

                    /// <summary>
                    /// TotExempInc is stored as given. Nothing here adds FirmShareInc,
                    /// AOPBOISharInc and OthExempInc into it, so the code that fills the object
                    /// decides whether the total matches its parts.
                    /// </summary>
                    public class IncCredPLJson
                    {
                        public long FirmShareInc { get; set; }
                        public long AOPBOISharInc { get; set; }
                        public long OthExempInc { get; set; }
                        public long TotExempInc { get; set; }

                        /// <summary>
                        /// A null list drops the whole key, while an empty list is still written as
                        /// []. On reading, a missing key leaves the property null, so code that
                        /// loops over it has to check for null first.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OtherExmptIncDtlsJson> OtherExmptIncDtls { get; set; }
                        /// <summary>
                        /// Each entry becomes one JSON object with a name string and an amount, and
                        /// the list order is kept in the output.
                        /// </summary>
                        public class OtherExmptIncDtlsJson
                        {
                            public string OperatingRevenueName { get; set; }
                            public long OperatingRevenueAmt { get; set; }
                        }  
                    }
                    /// <summary>
                    /// TotDeemedProfitBusUs is an independent field and is not derived from
                    /// Section44AE. Both are always written, including when they are 0.
                    /// </summary>
                    public class DeemedProfitBusUsJson
                    {
                        public long Section44AE { get; set; }
                        public long TotDeemedProfitBusUs { get; set; }
                    }
                    /// <summary>
                    /// Extends the three-field pattern with Dividend, OtherThanDividend and
                    /// UnderSec115BBH. It is used only by IncRecCredPLOthHeadDtls.
                    /// </summary>
                    public class SchBpHeadsIncTypeJson
                    {
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                        public long Dividend { get; set; }
                        public long OtherThanDividend { get; set; }
                        public long UnderSec115BBH { get; set; }
                    }
                    /// <summary>
                    /// TotDeprAllowITAct is not the computed sum of the two fields above it.
                    /// Json.NET normally writes properties in declaration order, so the _ii key
                    /// comes before the _i key in the output.
                    /// </summary>
                    public class DepreciationAllowITAct32Json
                    {
                        public long DepreciationAllowUs32_1_ii { get; set; }
                        public long DepreciationAllowUs32_1_i { get; set; }
                        public long TotDeprAllowITAct { get; set; }
                    }

                    /// <summary>
                    /// From here down, every long is a flat member of BusinessIncOthThanSpecJson.
                    /// Running results such as AdjustedPLOthThanSpecBus,
                    /// TotAfterAddToPLDeprOthSpecInc and NetPLBusOthThanSpec7A7B7C are plain
                    /// settable values that are not calculated from the lines before them. Because
                    /// the type is long, negative amounts are accepted and fractions cannot be
                    /// held.
                    /// </summary>
                    public long ProfBfrTaxPL { get; set; }
                    public long NetPLFromSpecBus { get; set; }
                    public long NetProfLossSpecifiedBus { get; set; }
                    /// <summary>
                    /// Holds a SchBpHeadsIncTypeJson. When left null it is written as a null key
                    /// and not omitted.
                    /// </summary>
                    public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }
                    public long PLUs44sChapXIIG { get; set; }
                    public IncCredPLJson IncCredPL { get; set; }
                    public long BalancePLOthThanSpecBus { get; set; }


                    /// <summary>
                    /// This attribute applies only to ExpDebToPLOthHeads. If that property is null,
                    /// its key is absent from the output. ExpDebToPLOthHeadsInc on the next line
                    /// has no such attribute, so setting both writes both keys.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ExpDebToPLOthHeadsJson ExpDebToPLOthHeads { get; set; }
                    public SchBpHeadsIncTypeExpenseJson ExpDebToPLOthHeadsInc { get; set; }
                    public long TotExpDebPL { get; set; }
                    public long AdjustedPLOthThanSpecBus { get; set; }
                    public long DepreciationDebPLCosAct { get; set; }
                    /// <summary>
                    /// When unassigned, DepreciationAllowITAct32 is serialized as null, and a
                    /// missing key reads back as null. Callers therefore need to check it before
                    /// reading the nested depreciation amounts.
                    /// </summary>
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
                    public long TotDeductionAmts { get; set; }
                    public long PLAftAdjDedBusOthThanSpec { get; set; }
                    /// <summary>
                    /// Nested DeemedProfitBusUsJson object. Like the other groups without the
                    /// attribute, it is written as null when unset.
                    /// </summary>
                    public DeemedProfitBusUsJson DeemedProfitBusUs { get; set; }
                    public long NetPLAftAdjBusOthThanSpec { get; set; }
                    public long NetPLBusOthThanSpec7A7B7C { get; set; }
                }
                
                /// <summary>
                /// Holds the flat amounts for this section plus an optional list.
                /// ProfitLossSpecifiedBusFinal and the other results are stored values and are not
                /// computed from NetPLFrmSpecifiedBus and the adjustment fields.
                /// </summary>
                public class IncSpecifiedBusinessJson
                {
                    /// <summary>
                    /// Wraps a single string so that each list item is written as an object with
                    /// one key, for example [{"DedUs35ADSubSec5": "..."}], and not as a bare
                    /// string.
                    /// </summary>
                    public class DedUs35ADSubSec5DtlsJson
                    {
                        public string DedUs35ADSubSec5 { get; set; }
                    }

                    public long NetPLFrmSpecifiedBus { get; set; }
                    public long AddSec28to44DA { get; set; }
                    public long DedSec28to44DAOTDedSec35AD { get; set; }
                    public long ProfitLossSpecifiedBusiness { get; set; }
                    public long DedSec35AD { get; set; }
                    public long ProfitLossSpecifiedBusFinal { get; set; }

                    /// <summary>
                    /// The list key is left out when the list is null, but an empty list is written
                    /// as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }
                }
                
                /// <summary>
                /// Four independent long amounts, each written even when 0. AdjustedPLFrmSpecuBus
                /// is not derived from the other three.
                /// </summary>
                public class SpecBusinessIncJson
                {
                    public long NetPLFrmSpecBus { get; set; }
                    public long AdditionUs28to44DA { get; set; }
                    public long DeductUs28to44DA { get; set; }
                    public long AdjustedPLFrmSpecuBus { get; set; }
                }
                
                /// <summary>
                /// Two long amounts, both always written. IncChargbleToTax is stored and not
                /// computed from IncFromBusUndertaking.
                /// </summary>
                public class IncChargbleUs11_4Json
                {
                    public long IncFromBusUndertaking { get; set; }
                    public long IncChargbleToTax { get; set; }
                }
            }
            /// <summary>
            /// Each head wrapper holds one property named IncCYLA, but the type of that property
            /// differs by wrapper. The set of keys written under "IncCYLA" therefore depends on
            /// which wrapper holds it.
            /// </summary>
            public class ScheduleCYLAJson
            {
                /// <summary>
                /// HPIncCYLAJson has no HPlossCurYrSetoff field, so the HP head never writes that
                /// key.
                /// </summary>
                public class HPJson
                {
                    public HPIncCYLAJson IncCYLA { get; set; }
                }
                /// <summary>
                /// BusProfExclSpecProfJson, SpeculationIncomeJson and SpecifiedBusIncomeJson all
                /// use BusIncCYLAJson, which has no BusLossSetoff field.
                /// </summary>
                public class BusProfExclSpecProfJson
                {
                    public BusIncCYLAJson IncCYLA { get; set; }
                }
                public class SpeculationIncomeJson
                {
                    public BusIncCYLAJson IncCYLA { get; set; }
                }
                public class SpecifiedBusIncomeJson
                {
                    public BusIncCYLAJson IncCYLA { get; set; }
                }
                /// <summary>
                /// STCGJson and LTCGJson have the same shape and both wrap the full IncCYLAJson.
                /// They are still distinct types, so one cannot be assigned where the other is
                /// expected.
                /// </summary>
                public class STCGJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }
                public class LTCGJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }
                /// <summary>
                /// The type of IncCYLA here is OSIncCYLAJson, which lacks
                /// OthSrcLossNoRaceHorseSetoff. ProfitFrmRaceHorseJson below uses the full
                /// IncCYLAJson instead.
                /// </summary>
                public class OthSrcExclRaceHorseLotteryJson
                {
                    public OSIncCYLAJson IncCYLA { get; set; }
                }
                public class ProfitFrmRaceHorseJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }
                /// <summary>
                /// TotalCurYrJson, TotalLossSetOffJson and LossRemAftSetOffJson each carry the same
                /// three categories. No code here links them, so each balance is stored as given
                /// and is not computed as a total minus a setoff.
                /// </summary>
                public class TotalCurYrJson
                {
                    public long TotHPlossCurYr { get; set; }
                    public long TotBusLoss { get; set; }
                    public long TotOthSrcLossNoRaceHorse { get; set; }
                }
                public class TotalLossSetOffJson
                {
                    public long TotHPlossCurYrSetoff { get; set; }
                    public long TotBusLossSetoff { get; set; }
                    public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                }
                public class LossRemAftSetOffJson
                {
                    public long BalHPlossCurYrAftSetoff { get; set; }
                    public long BalBusLossAftSetoff { get; set; }
                    public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                }
                public class OSIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                /// <summary>
                /// Has no BusLossSetoff field. Any value meant for that column has no place to go
                /// in the business-type heads.
                /// </summary>
                public class BusIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                public class HPIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                /// <summary>
                /// Is the only IncCYLA variant with all three setoff fields. It is shared by the
                /// STCG, LTCG and ProfitFrmRaceHorse wrappers.
                /// </summary>
                public class IncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }

                
                /// <summary>
                /// Head properties without the attribute are written as null keys when unset, so a
                /// reader sees "HP": null rather than a missing key.
                /// </summary>
                public HPJson HP { get; set; }
                public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }
                public SpeculationIncomeJson SpeculationIncome { get; set; }
                public SpecifiedBusIncomeJson SpecifiedBusIncome { get; set; }
                /// <summary>
                /// Four properties share STCGJson, and only the property name tells them apart in
                /// the JSON. Each one needs its own instance.
                /// </summary>
                public STCGJson STCG15Per { get; set; }
                public STCGJson STCG30Per { get; set; }
                public STCGJson STCGAppRate { get; set; }
                public STCGJson STCGDTAARate { get; set; }
                /// <summary>
                /// Three properties share LTCGJson and are told apart only by their key names.
                /// </summary>
                public LTCGJson LTCG10Per { get; set; }
                public LTCGJson LTCG20Per { get; set; }
                public LTCGJson LTCGDTAARate { get; set; }
                public OthSrcExclRaceHorseLotteryJson OthSrcExclRaceHorseLottery { get; set; }
                public ProfitFrmRaceHorseJson ProfitFrmRaceHorse { get; set; }

                /// <summary>
                /// Reuses OthSrcExclRaceHorseLotteryJson. Unlike OthSrcExclRaceHorseLottery, this
                /// property is omitted when null, so assigning it is what adds the IncOSDTAA key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseLotteryJson IncOSDTAA { get; set; }
                public TotalCurYrJson TotalCurYr { get; set; }
                public TotalLossSetOffJson TotalLossSetOff { get; set; }
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }
            }
            /// <summary>
            /// Holds a list of per-entry detail objects, each with its own income groups and TDS
            /// amounts.
            /// </summary>
            public class SchedulePTIJson
            {
                public class SchedulePTIDtlsJson
                {
                    /// <summary>
                    /// This IncFromHPJson is a different type from
                    /// ScheduleFSIDtlsJson.IncFromHPJson, even though the names match. Each
                    /// reference resolves to the class nested in its own enclosing scope.
                    /// </summary>
                    public class IncFromHPJson
                    {
                        public long AmountOfInc { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    /// <summary>
                    /// ShortTermCGJson and LongTermCGJson have identical fields but are separate
                    /// types. Either property left null is written as null.
                    /// </summary>
                    public class CapitalGainsPTIJson
                    {
                        public class ShortTermCGJson
                        {
                            public long AmountOfInc { get; set; }
                            public long TDSAmount { get; set; }
                        }

                        public class LongTermCGJson
                        {
                            public long AmountOfInc { get; set; }
                            public long TDSAmount { get; set; }
                        }

                        public ShortTermCGJson ShortTermCG { get; set; }
                        public LongTermCGJson LongTermCG { get; set; }
                    }
                    /// <summary>
                    /// TotalSec23FBB and Sec23FBB have the same three fields and are independent.
                    /// The total is not summed from Sec23FBB or from the section-code groups.
                    /// </summary>
                    public class IncClmdPTIJson
                    {
                        public class TotalSec23FBBJson
                        {
                            public long AmountOfInc { get; set; }
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }
                        }
                        public class Sec23FBBJson
                        {
                            public long AmountOfInc { get; set; }
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }
                        }
                        /// <summary>
                        /// SecBIncExmptDtlJson and SecCIncExmptDtlJson each declare their own
                        /// nested SecBCIncExmptDtlJson. These are two distinct types despite the
                        /// same name and fields, so data moves between them only by copying fields.
                        /// </summary>
                        public class SecBIncExmptDtlJson
                        {
                            public class SecBCIncExmptDtlJson
                            {
                               public long AmountOfInc { get; set; }
                               public long NetIncomeLoss { get; set; }
                               public long TDSAmount { get; set; }
                            }

                            /// <summary>
                            /// SectionCode is free text with no validation here, and it is written
                            /// as null when unset.
                            /// </summary>
                            public string SectionCode { get; set; }
                            public SecBCIncExmptDtlJson SecBCIncExmptDtl { get; set; }
                        }
                        public class SecCIncExmptDtlJson
                        {
                            public class SecBCIncExmptDtlJson
                            {
                                public long AmountOfInc { get; set; }
                                public long NetIncomeLoss { get; set; }
                                public long TDSAmount { get; set; }
                            }

                            public string SectionCode { get; set; }
                            public SecBCIncExmptDtlJson SecBCIncExmptDtl { get; set; }
                        }

                        public TotalSec23FBBJson TotalSec23FBB { get; set; }
                        public Sec23FBBJson Sec23FBB { get; set; }
                        public SecBIncExmptDtlJson SecBIncExmptDtl { get; set; }
                        public SecCIncExmptDtlJson SecCIncExmptDtl { get; set; }
                    }
                    public class IncOthSrcJson
                    {
                        public long AmountOfInc { get; set; }
                        public long TDSAmount { get; set; }
                    }

                   public long BusinessName { get; set; }
                   public string BusinessPAN { get; set; }
                   /// <summary>
                   /// Any of these nested groups left null is written as a null key.
                   /// </summary>
                   public IncFromHPJson IncFromHP { get; set; }
                   public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                   public IncClmdPTIJson IncClmdPTI { get; set; }
                   public IncOthSrcJson IncOthSrc { get; set; }
                }
                /// <summary>
                /// Under default settings, an unset list is written as "SchedulePTIDtls": null,
                /// while an empty list is written as [].
                /// </summary>
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
            }
            public class ScheduleSIJson
            {
                public class SplCodeRateTaxJson
                {
                    /// <summary>
                    /// Declared as object, so Json.NET writes whatever runtime value it holds. On
                    /// reading, a JSON string comes back as a string, an integer as a boxed long,
                    /// and an object as a JObject, so callers must check the type before using it.
                    /// </summary>
                    public object SecCode { get; set; }
                    /// <summary>
                    /// Stored as a double. Json.NET writes whole doubles with a trailing .0, so 30
                    /// is written as 30.0, while the neighbouring long fields write 30.
                    /// </summary>
                    public double SplRatePercent { get; set; }
                    public long SplRateInc { get; set; }
                    public long SplTaxIncome { get; set; }
                    /// <summary>
                    /// Json.NET finds this method by the name ShouldSerialize plus the property
                    /// name and calls it before writing. SplTaxIncome = 0 drops the key, while 5000
                    /// writes it. It has no effect on reading, where a missing key gives 0.
                    /// Renaming the property without renaming this method silently removes the
                    /// condition.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    {
                        if(SplTaxIncome != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Unlike SplTaxIncome, SplRateIncTax has no condition and is written even when
                    /// 0.
                    /// </summary>
                    public long SplRateIncTax { get; set; }
                }

                /// <summary>
                /// Omitted when null. TotSplRateInc and TotSplRateIncTax below are stored
                /// separately and are not summed from this list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                public long TotSplRateInc { get; set; }
                public long TotSplRateIncTax { get; set; }
            }
            public class Schedule115TDJson
            {
                public class DepositofTaxAccIncJson
                {
                    /// <summary>
                    /// Holds one deposit row. DateDep and SrlNoOfChaln are kept as plain strings
                    /// with no parsing, and BSRCode and Amount are longs.
                    /// </summary>
                    public class DepositofTaxAccIncDtlsJson
                    {
                        public string DateDep { get; set; }
                        public string NameBankBranch { get; set; }
                        public long BSRCode { get; set; }
                        public string SrlNoOfChaln { get; set; }
                        public long Amount { get; set; }
                    }

                    /// <summary>
                    /// This list has no attribute, so a null list inside a present
                    /// DepositofTaxAccInc is written as "DepositofTaxAccIncDtls": null.
                    /// </summary>
                    public List<DepositofTaxAccIncDtlsJson> DepositofTaxAccIncDtls { get; set; }
                }

                /// <summary>
                /// Running values such as NetValAsst, FMVTotal and NetPaybleRefble are independent
                /// fields. None is calculated here from the amounts before it.
                /// </summary>
                public long FMVTotTrustInst { get; set; }
                public long LessTotLiaTrustInst { get; set; }
                public long NetValAsst { get; set; }
                public long FMVAsstAcqrdRfrdSec101 { get; set; }
                public long FMVAsstAcqPeriodFromDateCrtn { get; set; }
                public long FMVAsstTrnfsrdSec115TD2 { get; set; }
                public long FMVTotal { get; set; }
                public long LiabilityRespectofAsset4Above { get; set; }
                public long AccretedIncomeSection115TD { get; set; }
                public long AddIncPay115TDMarginalRate { get; set; }
                public long InterestPayable115TE { get; set; }
                public string SpecifiedDateUs115TD { get; set; }
                /// <summary>
                /// Returns false for null or "", so the key is omitted in both cases. Any other
                /// text is written, including a single space: " " passes both checks and is
                /// serialized. Json.NET matches this method to the property by name.
                /// </summary>
                public bool ShouldSerializeSpecifiedDateUs115TD()
                {
                    if (this.SpecifiedDateUs115TD == null || this.SpecifiedDateUs115TD == "")
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// These three amounts have no condition and are always written, including when
                /// they are 0.
                /// </summary>
                public long AddIncIntstPayb { get; set; }
                public long TaxIntstPaid { get; set; }
                public long NetPaybleRefble { get; set; }

                /// <summary>
                /// The whole DepositofTaxAccInc object is dropped when null. Once assigned, it is
                /// written even if its inner list is null or empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DepositofTaxAccIncJson DepositofTaxAccInc { get; set; }
            }
            /// <summary>
            /// Total is stored on its own and is not summed from the six deemed-income fields above
            /// it. All seven longs are always written.
            /// </summary>
            public class Schedule115BBIJson
            {
                public long DeemedIncSec1023C_113 { get; set; }
                public long DeemedIncSec111B { get; set; }
                public long IncDeemedSec131c { get; set; }
                public long IncNotExemptSec131d { get; set; }
                public long IncNotExcludedSec111c { get; set; }
                public long IncAccInExcess { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// Holds a list of per-country entries, each splitting foreign income into four groups
            /// plus a country-wise total.
            /// </summary>
            public class ScheduleFSIJson
            {
                public class ScheduleFSIDtlsJson
                {
                    /// <summary>
                    /// IncFromHPJson, IncFromBusinessJson, IncCapGainJson and IncOthSrcJson have
                    /// identical fields but are separate types. Values cannot be assigned across
                    /// them, and a change to one shape has to be repeated in the others.
                    /// </summary>
                    public class IncFromHPJson
                    {                         
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        /// <summary>
                        /// DTAAReliefUs90or90A is free text and is written as null when unset.
                        /// </summary>
                        public string DTAAReliefUs90or90A { get; set; }                         
                    }
                    public class IncFromBusinessJson
                    {                         
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A { get; set; }                         
                    }
                    public class IncCapGainJson
                    {                         
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A { get; set; }                         
                    }
                    public class IncOthSrcJson
                    {                         
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A { get; set; }                         
                    }
                    /// <summary>
                    /// Has the four amounts of the income groups but no DTAAReliefUs90or90A key.
                    /// Its values are stored and not summed from the groups above.
                    /// </summary>
                    public class TotalCountryWiseJson
                    {                         
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }                        
                    }

                    /// <summary>
                    /// These three strings have no null handling and appear as null keys when
                    /// unset.
                    /// </summary>
                    public string CountryName { get; set; }
                    public string CountryCode { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    public IncFromHPJson IncFromHP { get; set; }
                    public IncFromBusinessJson IncFromBusiness { get; set; }
                    public IncCapGainJson IncCapGain { get; set; }
                    public IncOthSrcJson IncOthSrc { get; set; }
                    public TotalCountryWiseJson TotalCountryWise { get; set; }
                }
                /// <summary>
                /// Under default settings, an unset list is serialized as null rather than omitted.
                /// </summary>
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
            }
            public partial class ScheduleTR1Json
            {
                public partial class ScheduleTRJson
                {
                    public string CountryName { get; set; }
                }
                /// <summary>
                /// TotalTaxOutsideIndia and the relief totals below are stored values and are not
                /// computed from the ScheduleTR entries.
                /// </summary>
                public List<ScheduleTRJson> ScheduleTR { get; set; }
                public long TotalTaxOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                /// <summary>
                /// The flag is a free string with no checks or conditional serialization, so null
                /// is written as null.
                /// </summary>
                public string TaxPaidOutsideIndFlg { get; set; }
                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// Omits AmtTaxRefunded when it is 0 and writes it for any other value, including
                /// negatives. Reading a JSON document without the key also gives 0, so an omitted 0
                /// reads back unchanged.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                {
                    if (AmtTaxRefunded == 0)
                        return false;
                    else
                        return true;
                }
                public string AssmtYrTaxRelief { get; set; }
                /// <summary>
                /// Uses the same null-or-empty test as ShouldSerializeSpecifiedDateUs115TD, so
                /// AssmtYrTaxRelief appears only when it holds at least one character.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (this.AssmtYrTaxRelief == null || this.AssmtYrTaxRelief == "")
                        return false;
                    else
                        return true;
                }
            }
        }
    }
    #endregion
     
}
