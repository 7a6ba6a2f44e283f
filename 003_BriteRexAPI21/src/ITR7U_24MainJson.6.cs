/*
 * Declares nested data classes that Newtonsoft.Json turns to and from JSON, with no logic beyond
 * two ShouldSerialize checks and one default string. Most object properties are typed by classes
 * nested in the owning or an enclosing class, so the nesting of types mirrors the nesting of JSON
 * objects, and each property name is used as its JSON key exactly as spelled. Amounts are long
 * values, which are never null and default to 0, so they are written even when zero unless a
 * ShouldSerialize method says otherwise. Selected object and list properties carry
 * NullValueHandling.Ignore, so a null value leaves that key out of the output entirely.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR7U_24MainJson
    {
        public partial class ITR7Json
        {
            public partial class ScheduleOSJson
            {

                public partial class IncOthThanOwnRaceHorseJson
                {
                    public partial class IncChargblSplRateOSJson
                    {
                        /// <summary>
                        /// When NRIOsDTAA is null its key is left out of the JSON. Without this
                        /// attribute the serializer's own settings would decide whether a null is
                        /// written. On reading, a missing or null key leaves the property null, so
                        /// callers must check it before walking into NRIDTAADtlsSchOS.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { get; set; }

                        /// <summary>
                        /// A wrapper whose only content is the detail list, so the list appears
                        /// under its own key inside the NRIOsDTAA object rather than directly as an
                        /// array.
                        /// </summary>
                        public class NRIOsDTAAJson
                        {
                            /// <summary>
                            /// There is no null-ignore attribute here, so a null list is handled by
                            /// the serializer settings rather than dropped. An empty list is
                            /// written as an empty JSON array.
                            /// </summary>
                            public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }
                            /// <summary>
                            /// One detail row. Keys match property names exactly, including the
                            /// lower-case countryname, so renaming a property changes the key that
                            /// is produced and read.
                            /// </summary>
                            public class NRIDTAADtlsSchOSJson
                            {
                                /// <summary>
                                /// DTAAamt, RateAsPerTreaty and RateAsPerITAct are long, so they
                                /// hold whole numbers only. An unset value is written as 0 rather
                                /// than omitted.
                                /// </summary>
                                public long DTAAamt { get; set; }
                                public string NatureOfIncome { get; set; }
                                public string countryname { get; set; }
                                public string CountryCode { get; set; }
                                public string DTAAarticle { get; set; }
                                public long RateAsPerTreaty { get; set; }
                                public string TaxRescertifiedFlag { get; set; }
                                /// <summary>
                                /// Json.NET finds this method by the ShouldSerialize prefix plus
                                /// the property name, and calls it before writing
                                /// TaxRescertifiedFlag. For null or an empty string it returns
                                /// false and the key is omitted. Any other string is written, even
                                /// a single space, because IsNullOrEmpty does not trim. The method
                                /// affects output only, so reading still sets the property from the
                                /// JSON.
                                /// </summary>
                                public bool ShouldSerializeTaxRescertifiedFlag()
                                {
                                    if (String.IsNullOrEmpty(TaxRescertifiedFlag))
                                        return false;
                                    return true;
                                }
                                /// <summary>
                                /// String and string are the same type, so this declaration
                                /// serializes like its neighbours. Unlike TaxRescertifiedFlag it
                                /// has no ShouldSerialize check, so a null value is left to the
                                /// serializer settings.
                                /// </summary>
                                public String ItemNoincl { get; set; }
                                public long RateAsPerITAct { get; set; }

                                
                                public long ApplicableRate { get; set; }


                                
                                /// <summary>
                                /// Drops ApplicableRate from the output when it equals 0 and writes
                                /// it otherwise. For example, ApplicableRate 0 produces no key, 5
                                /// produces "ApplicableRate": 5, and -1 is still written because
                                /// only exact zero is tested. As a result, input holding
                                /// ApplicableRate 0 and input without the key deserialize to the
                                /// same object.
                                /// </summary>
                                public bool ShouldSerializeApplicableRate()
                                {
                                    if (ApplicableRate == 0)
                                        return false;
                                    return true;
                                }

                            }

                        }
                    }

                    /// <summary>
                    /// A single named source with its amount. It has no null handling, so a null
                    /// SourceDescription is written or skipped according to the serializer
                    /// settings.
                    /// </summary>
                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }

                    }
                    /// <summary>
                    /// TotDeductions is stored, not computed from Expenses, Depreciation,
                    /// UsrIntExp57 and IntExp57. It only matches them if the code filling the
                    /// object sets it that way.
                    /// </summary>
                    public class DeductionsJson
                    {
                        public long Expenses { get; set; }
                        public long Depreciation { get; set; }
                        public long UsrIntExp57 { get; set; }
                        public long IntExp57 { get; set; }
                        public long TotDeductions { get; set; }
                    }
                }
                /// <summary>
                /// All five amounts are independent stored values. BalanceOwnRaceHorse is not
                /// derived here from Receipts and the deductions, and every field is written even
                /// when 0.
                /// </summary>
                public class IncFromOwnHorseJson
                {
                    public long Receipts { get; set; }
                    public long DeductSec57 { get; set; }
                    public long AmtNotDeductibleUs58 { get; set; }
                    public long ProfitChargTaxUs59 { get; set; }
                    public long BalanceOwnRaceHorse { get; set; }
                }
                /// <summary>
                /// IncFrmLotteryJson, IncFrmOnGamesJson, DividendIncUs115BBDAJson and
                /// DividendDTAAJson each wrap one DateRange of the shared DateRangeTypeOSJson
                /// shape, so a change to that class changes the JSON of all four.
                /// </summary>
                public class IncFrmLotteryJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }

                }
                public class IncFrmOnGamesJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public class DividendIncUs115BBDAJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public class DividendDTAAJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                /// <summary>
                /// Holds five long amounts, one per named period. All five are always written, zero
                /// included, and no total is stored or checked against them.
                /// </summary>
                public class DateRangeTypeOSJson
                {
                    public long Upto15Of6 { get; set; }
                    public long Up16Of6To15Of9 { get; set; }
                    public long Up16Of9To15Of12 { get; set; }
                    public long Up16Of12To15Of3 { get; set; }
                    public long Up16Of3To31Of3 { get; set; }
                }
                //Sch OS
            }


            /// <summary>
            /// Flags and method descriptions are plain strings with no validation or
            /// ShouldSerialize check, so whatever text is assigned is written unchanged.
            /// </summary>
            public class ScheduleOAJson
            //Schedule OA
            {
                public string IncUnHeadBPFlag { get; set; }
                /// <summary>
                /// NatOfBus is omitted when null. A caller with no entries can leave it null, which
                /// writes no key, or assign an empty list, which writes an empty array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBusJson> NatOfBus { get; set; }
                /// <summary>
                /// The only int in these classes. Like the longs it defaults to 0 and is always
                /// written.
                /// </summary>
                public int NumberOfBranches { get; set; }
                public string MethodOfAcct { get; set; }
                public string ChangeInAcctMethFlg { get; set; }
                public long ProfDeviatDueAcctMeth { get; set; }
                /// <summary>
                /// This sub-object has no ignore attribute, so if it is left null the serializer
                /// settings decide whether a null key appears.
                /// </summary>
                public MethodOfValClgStkJson MethodOfValClgStk { get; set; }
                /// <summary>
                /// NatOfBus is a list of these wrappers, each holding its own NatureOfBusiness
                /// array. The JSON is therefore an array of objects that contain arrays, not a flat
                /// list of codes.
                /// </summary>
                public class NatOfBusJson
                {
                    public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }
                    public class NatureOfBusinessJson
                    {
                        public string Code { get; set; }
                        public string TradeName1 { get; set; }
                    }
                }
                public class MethodOfValClgStkJson
                {
                    public string ValRawMaterial { get; set; }
                    public string ValFinishedGoods { get; set; }
                    public string ChngStockValMetFlg { get; set; }
                    public long EffectOnPL { get; set; }
                }
            }
            //Sch OA
            public class CorpScheduleBPJson
            {
                /// <summary>
                /// The three business-income blocks, the single total IncChrgUnHdProftGain and the
                /// set-off block are filled independently. Nothing here keeps the total consistent
                /// with the blocks.
                /// </summary>
                public BusinessIncOthThanSpecJson BusinessIncOthThanSpec { get; set; }
                public SpecBusinessIncJson SpecBusinessInc { get; set; }
                public IncSpecifiedBusinessJson IncSpecifiedBusiness { get; set; }
                public long IncChrgUnHdProftGain { get; set; }
                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }

                /// <summary>
                /// SpeculativeInc and SpecifiedInc are optional: a null value omits the key, while
                /// the three long totals are always written. The two nested classes have identical
                /// fields but are separate types, so editing one does not change the other's JSON.
                /// </summary>
                public class BusSetoffCurrYrJSon
                {
                    public long LossSetOffOnBusLoss { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SpeculativeIncJSon SpeculativeInc { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SpecifiedIncJSon SpecifiedInc { get; set; }

                    public long TotLossSetOffOnBus { get; set; }
                    public long LossRemainSetOffOnBus { get; set; }
                    public class SpeculativeIncJSon
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    public class SpecifiedIncJSon
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                }


                /// <summary>
                /// Each long here is written, zero included, since none has a ShouldSerialize
                /// method or ignore setting. Only ExpDebToPLOthHeads drops out, and only when it is
                /// null. Running figures such as TotExpDebPL, TotAfterAddToPLDeprOthSpecInc and
                /// TotDeductionAmts are stored values, not sums worked out from neighbouring
                /// fields.
                /// </summary>
                public class BusinessIncOthThanSpecJson
                {
                    public long ProfBfrTaxPL { get; set; }
                    public long NetPLFromSpecBus { get; set; }
                    public long NetProfLossSpecifiedBus { get; set; }
                    public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }
                    public long PLUs44sChapXIIG { get; set; }
                    public IncCredPLJson IncCredPL { get; set; }
                    public long BalancePLOthThanSpecBus { get; set; }
                    /// <summary>
                    /// ExpDebToPLOthHeads is skipped when null, but ExpDebToPLOthHeadsInc below has
                    /// no such attribute and adds an UnderSec115BBH field. Filling only one of them
                    /// leaves the other null, or at its defaults, in the output.
                    /// </summary>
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
                    /// <summary>
                    /// Underscores in names such as DeductUs32_1_iii are kept verbatim in the JSON
                    /// key, because no JsonProperty name overrides them.
                    /// </summary>
                    public long DeductUs32_1_iii { get; set; }
                    public long Amt32AC { get; set; }
                    public long DebPLUs35ExcessAmt { get; set; }
                    public long AmtDisallUs40NowAllow { get; set; }
                    public long AmtDisallUs43BNowAllow { get; set; }
                    public long AnyOthAmtAllDeduct { get; set; }
                    public long DecProfIncLossAccICDSAdj { get; set; }
                    public long TotDeductionAmts { get; set; }
                    public long PLAftAdjDedBusOthThanSpec { get; set; }
                    public DeemedProfitBusUsJson DeemedProfitBusUs { get; set; }
                    public long NetPLAftAdjBusOthThanSpec { get; set; }
                    public long NetPLBusOthThanSpec7A7B7C { get; set; }
                    public class ExpDebToPLOthHeadsJson
                    {
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                    }
                    /// <summary>
                    /// Carries the same three head amounts as ExpDebToPLOthHeadsJson plus
                    /// UnderSec115BBH. The two are distinct types, so a value set on one is not
                    /// seen by the other.
                    /// </summary>
                    public class SchBpHeadsIncTypeExpenseJson
                    {
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                        public long UnderSec115BBH { get; set; }
                    }

                    /// <summary>
                    /// TotExempInc is stored alongside FirmShareInc, AOPBOISharInc and OthExempInc
                    /// rather than computed from them.
                    /// </summary>
                    public class IncCredPLJson
                    {
                        public long FirmShareInc { get; set; }
                        public long AOPBOISharInc { get; set; }
                        public long OthExempInc { get; set; }
                        public long TotExempInc { get; set; }
                        /// <summary>
                        /// OtherExmptIncDtl is omitted when null, so the breakdown is optional
                        /// while the four long amounts above are always present.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OtherExmptIncDtlJson OtherExmptIncDtl { get; set; }
                        public class OtherExmptIncDtlJson
                        {
                            public long OperatingDividendAmt { get; set; }
                            /// <summary>
                            /// The per-item list is omitted when null. Entries each pair a revenue
                            /// name with an amount.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }
                            /// <summary>
                            /// Every new instance starts with "Dividend". Json.NET builds the
                            /// object with the default constructor and overwrites this only when
                            /// the key is present, so input without the key keeps "Dividend", and
                            /// output writes it unless code assigns another value.
                            /// </summary>
                            public string OperatingDividendName { get; set; } = "Dividend";
                            public class OtherExmptIncDtlsJSon
                            {
                                public string OperatingRevenueName { get; set; }
                                public long OperatingRevenueAmt { get; set; }
                            }
                        }
                    }
                    /// <summary>
                    /// TotDeemedProfitBusUs is a stored total beside Section44AE. It is not derived
                    /// from it here.
                    /// </summary>
                    public class DeemedProfitBusUsJson
                    {
                        public long Section44AE { get; set; }
                        public long TotDeemedProfitBusUs { get; set; }
                    }

                    /// <summary>
                    /// Compared with the expense variant, this type adds Dividend and
                    /// OtherThanDividend beside OtherSources. All six amounts are always written.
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
                    /// Both sub-clause amounts and TotDeprAllowITAct are kept separately. The total
                    /// is not checked against its parts.
                    /// </summary>
                    public class DepreciationAllowITAct32Json
                    {
                        public long DepreciationAllowUs32_1_ii { get; set; }
                        public long DepreciationAllowUs32_1_i { get; set; }
                        public long TotDeprAllowITAct { get; set; }
                    }


                }
                /// <summary>
                /// The adjusted figure is stored beside its additions and deductions, not
                /// calculated from them.
                /// </summary>
                public class SpecBusinessIncJson
                {
                    public long NetPLFrmSpecBus { get; set; }
                    public long AdditionUs28to44DA { get; set; }
                    public long DeductUs28to44DA { get; set; }
                    public long AdjustedPLFrmSpecuBus { get; set; }
                }
                public class IncSpecifiedBusinessJson
                {
                    public long NetPLFrmSpecifiedBus { get; set; }
                    public long AddSec28to44DA { get; set; }
                    public long DedSec28to44DAOTDedSec35AD { get; set; }
                    public long ProfitLossSpecifiedBusiness { get; set; }
                    public long DedSec35AD { get; set; }
                    public long ProfitLossSpecifiedBusFinal { get; set; }
                    /// <summary>
                    /// DedUs35ADSubSec5Dtls is omitted when null. Each entry is an object holding
                    /// one string, so the JSON is an array of objects rather than an array of
                    /// strings.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }
                    public class DedUs35ADSubSec5DtlsJson
                    {
                        public string DedUs35ADSubSec5 { get; set; }
                    }
                }

                /// <summary>
                /// Two stored amounts. The underscore in the type name has no effect on keys, which
                /// come from the property names only.
                /// </summary>
                public class IncChargbleUs11_4Json
                {
                    public long IncFromBusUndertaking { get; set; }
                    public long IncChargbleToTax { get; set; }
                }

            }

            //Sch CYLA
            public class ScheduleCYLAJson
            {
                /// <summary>
                /// Each head wraps one IncCYLA object, and its type decides which set-off columns
                /// exist. HP uses HPIncCYLAJson, which has no HPlossCurYrSetoff. The business heads
                /// use BusIncCYLAJson, which has no BusLossSetoff. Other sources use OSIncCYLAJson,
                /// which has no OthSrcLossNoRaceHorseSetoff. Capital-gain and race-horse heads use
                /// IncCYLAJson with all three columns. So a head never carries a column for its own
                /// category's loss.
                /// </summary>
                public HPJson HP { get; set; }
                public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }
                public SpeculationIncomeJson SpeculationIncome { get; set; }
                public SpecifiedBusIncomeJson SpecifiedBusIncome { get; set; }

                /// <summary>
                /// The four STCG and three LTCG properties share the STCGJson and LTCGJson types
                /// and differ only in key name, so each must be filled separately.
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
                /// IncOSDTAA reuses the other-sources wrapper type. It is the only head here that
                /// is omitted when null; the others are written according to the serializer
                /// settings.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseLotteryJson IncOSDTAA { get; set; }
                /// <summary>
                /// The three summary blocks share the HP, business and other-sources columns.
                /// Balances after set-off are stored values and are not computed from the
                /// current-year and set-off totals.
                /// </summary>
                public TotalCurYrJson TotalCurYr { get; set; }
                public TotalLossSetOffJson TotalLossSetOff { get; set; }
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }

                public class HPJson
                {
                    public HPIncCYLAJson IncCYLA { get; set; }
                }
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
                public class STCGJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }
                public class LTCGJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }
                public class OthSrcExclRaceHorseLotteryJson
                {
                    public OSIncCYLAJson IncCYLA { get; set; }
                }
                public class ProfitFrmRaceHorseJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }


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

                /// <summary>
                /// Used for other-sources heads. It can absorb HP and business losses, so it has no
                /// column for an other-sources loss.
                /// </summary>
                public class OSIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                /// <summary>
                /// Used for the three business heads. Its set-off columns come from HP and
                /// other-sources losses only.
                /// </summary>
                public class BusIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                /// <summary>
                /// Used for HP. Its set-off columns come from business and other-sources losses
                /// only.
                /// </summary>
                public class HPIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }

                /// <summary>
                /// The only CYLA row type that carries all three loss columns, shared by the
                /// capital-gain and race-horse heads.
                /// </summary>
                public class IncCYLAJson
                {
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
                /// There is no ignore attribute, so a null list is left to the serializer settings,
                /// and an empty list writes an empty array.
                /// </summary>
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
                public partial class SchedulePTIDtlsJson
                {
                    public string InvstmntCvrdUs115UA115UB { get; set; }
                    public long BusinessName { get; set; }
                    public string BusinessPAN { get; set; }
                    /// <summary>
                    /// IncFromHP is typed as the four-field SchedulePTITypeJson. It therefore
                    /// carries CurrYrLossShareByInvstFund and NetIncomeLoss besides the amount and
                    /// TDS.
                    /// </summary>
                    public SchedulePTITypeJson IncFromHP { get; set; }

                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                    /// <summary>
                    /// IncOthSrc, OS_Dividend and OS_Others share a three-field type that has no
                    /// CurrYrLossShareByInvstFund column, unlike the HP and capital-gain entries.
                    /// </summary>
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }
                    public IncClmdPTIJson IncClmdPTI { get; set; }
                    public class SchedulePTITypeOS23FBBJson
                    {
                        public long AmountOfInc { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }

                    public class IncFromHPJson
                    {
                        public long AmountOfInc { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    /// <summary>
                    /// All six properties use SchedulePTITypeJson, and underscored names such as
                    /// STCG_Sec111A become the JSON keys exactly as written.
                    /// </summary>
                    public class CapitalGainsPTIJson
                    {
                        public SchedulePTITypeJson ShortTermCG { get; set; }
                        public SchedulePTITypeJson STCG_Sec111A { get; set; }
                        public SchedulePTITypeJson STCG_Others { get; set; }
                        public SchedulePTITypeJson LongTermCG { get; set; }
                        public SchedulePTITypeJson LTCG_Sec112A { get; set; }
                        public SchedulePTITypeJson LTCG_Others { get; set; }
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
                    }
                    /// <summary>
                    /// NetIncomeLoss is stored beside AmountOfInc and CurrYrLossShareByInvstFund,
                    /// not derived from them here.
                    /// </summary>
                    public class SchedulePTITypeJson
                    {
                        public long AmountOfInc { get; set; }
                        public long CurrYrLossShareByInvstFund { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    public partial class IncClmdPTIJson
                    {
                        /// <summary>
                        /// IncClmdExmptDtls lists one SectionCode per entry. TotalSec23FBB holds
                        /// totals that are stored, not summed from the list.
                        /// </summary>
                        public List<IncClmdExmptDtlsJson> IncClmdExmptDtls { get; set; }
                        public TotalSec23FBBJson TotalSec23FBB { get; set; }
                        public class TotalSec23FBBJson
                        {
                            public long AmountOfInc { get; set; }
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }
                        }
                        public partial class IncClmdExmptDtlsJson
                        {
                            public string SectionCode { get; set; }
                        }
                    }
                }
            }
        }
    }
}
