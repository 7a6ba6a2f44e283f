/*
 * Declares plain data classes that Newtonsoft.Json maps to and from a nested JSON document whose
 * sections are named after ITR7 schedules: business-income parts, current-year loss set-off,
 * pass-through income, special-rate income, 115TD, 115BBI, foreign-source income, tax relief and
 * foreign assets. The classes only hold values. No total or balance is computed or checked here,
 * so every derived figure is whatever the caller assigns. Nesting mirrors the JSON tree: a
 * property of a nested type becomes a child object, and a List becomes an array. Output is trimmed
 * by JsonProperty with NullValueHandling.Ignore, which drops null properties, and by public
 * ShouldSerializeX methods, which the serializer calls per property to drop zero or empty values.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Serialization;
using System;
using System.Collections.Generic;
using System.Web;

namespace BriteRex.API21
{
    public partial class ITR7U_25MainJson
    {
        public partial class ITR7Json
        {
            public partial class CorpScheduleBPJson
            {
                public partial class BusinessIncOthThanSpecJson
                {
                    /// <summary>
                    /// One whole-number amount per named head. Unlike SchBpHeadsIncTypeJson below,
                    /// it has no Dividend and OtherThanDividend split.
                    /// </summary>
                    public class SchBpHeadsIncTypeExpenseJson
                    {

                        public long HouseProperty { get; set; }

                        public long CapitalGains { get; set; }

                        public long OtherSources { get; set; }

                        public long UnderSec115BBH { get; set; }

                    }
                    /// <summary>
                    /// TotExempInc is a stored field, not a sum. Changing FirmShareInc,
                    /// AOPBOISharInc or OthExempInc never updates it.
                    /// </summary>
                    public class IncCredPLJson
                    {

                        public long FirmShareInc { get; set; }

                        public long AOPBOISharInc { get; set; }

                        public long OthExempInc { get; set; }

                        public long TotExempInc { get; set; }

                        /// <summary>
                        /// Detail block holding one dividend amount under a fixed label, plus an
                        /// open list of named revenue lines.
                        /// </summary>
                        public class OtherExmptIncDtlJson
                        {
                            public long OperatingDividendAmt { get; set; }

                            /// <summary>
                            /// Ignore only affects null: an unassigned list writes no key at all,
                            /// while an empty list is still written as [].
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }
                            /// <summary>
                            /// The initializer gives every new instance this label, so it is
                            /// written even if never set. When reading JSON that lacks the key, the
                            /// label stays, because Newtonsoft assigns only the properties present
                            /// in the input.
                            /// </summary>
                            public string OperatingDividendName { get; set; } = "Dividend";
                            public class OtherExmptIncDtlsJSon
                            {

                                /// <summary>
                                /// Each entry pairs a free-text name with a whole-number amount.
                                /// Nothing checks for duplicate names.
                                /// </summary>
                                public string OperatingRevenueName { get; set; }
                                public long OperatingRevenueAmt { get; set; }
                            }
                        }

                        /// <summary>
                        /// If the detail block was never assigned, the OtherExmptIncDtl key is left
                        /// out instead of being written as null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OtherExmptIncDtlJson OtherExmptIncDtl { get; set; }
                    }

                    /// <summary>
                    /// TotDeemedProfitBusUs is set independently of Section44AE. Nothing here
                    /// copies or adds one into the other.
                    /// </summary>
                    public class DeemedProfitBusUsJson
                    {
                        public long Section44AE { get; set; }

                        public long TotDeemedProfitBusUs { get; set; }
                    }

                    /// <summary>
                    /// Same heads as SchBpHeadsIncTypeExpenseJson plus Dividend and
                    /// OtherThanDividend, so this variant can carry a dividend split that the
                    /// expense variant cannot.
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
                    /// Two subsection amounts and a stored total. For example, 40000 and 10000 pair
                    /// with a TotDeprAllowITAct of 50000 only if the caller assigns 50000, since no
                    /// code here adds them.
                    /// </summary>
                    public class DepreciationAllowITAct32Json
                    {
                        public long DepreciationAllowUs32_1_ii { get; set; }
                        public long DepreciationAllowUs32_1_i { get; set; }
                        public long TotDeprAllowITAct { get; set; }
                    }
                }

                /// <summary>
                /// A four-step chain of net result, additions, deductions and adjusted result. All
                /// four are independent longs, and the adjusted figure is not computed from the
                /// other three.
                /// </summary>
                public class SpecBusinessIncJson
                {
                    public long NetPLFrmSpecBus { get; set; }

                    public long AdditionUs28to44DA { get; set; }

                    public long DeductUs28to44DA { get; set; }

                    public long AdjustedPLFrmSpecuBus { get; set; }
                }

                /// <summary>
                /// Like SpecBusinessIncJson but with deductions in two stages.
                /// DedSec28to44DAOTDedSec35AD precedes the intermediate
                /// ProfitLossSpecifiedBusiness, then DedSec35AD precedes
                /// ProfitLossSpecifiedBusFinal. Each value is stored, not derived.
                /// </summary>
                public class IncSpecifiedBusinessJson
                {
                    public long NetPLFrmSpecifiedBus { get; set; }

                    public long AddSec28to44DA { get; set; }

                    public long DedSec28to44DAOTDedSec35AD { get; set; }

                    public long ProfitLossSpecifiedBusiness { get; set; }

                    public long DedSec35AD { get; set; }

                    public long ProfitLossSpecifiedBusFinal { get; set; }

                    /// <summary>
                    /// Omitted when null. Each element carries a single string.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }

                    public class DedUs35ADSubSec5DtlsJson
                    {
                        public string DedUs35ADSubSec5 { get; set; }
                    }
                }

                /// <summary>
                /// Two stored amounts with no relation between them enforced here.
                /// </summary>
                public class IncChargbleUs11_4Json
                {
                    public long IncFromBusUndertaking { get; set; }

                    public long IncChargbleToTax { get; set; }
                }
            }

            /// <summary>
            /// A grid of income heads against three kinds of current-year loss: house property,
            /// business, and other sources excluding race horses. Each head wraps an IncCYLA row,
            /// and the row type decides which loss columns exist. House property, business and
            /// other-source rows have no column for their own kind of loss, while capital-gain and
            /// race-horse rows carry all three. The last three properties hold per-loss-kind
            /// totals.
            /// </summary>
            public class ScheduleCYLAJson
            {
                public HPJson HP { get; set; }

                public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }

                public SpeculationIncomeJson SpeculationIncome { get; set; }

                public SpecifiedBusIncomeJson SpecifiedBusIncome { get; set; }

                /// <summary>
                /// STCGJson serves all five short-term buckets, so each serializes to the same
                /// shape and differs only by key.
                /// </summary>
                public STCGJson STCG15Per { get; set; }

                public STCGJson STCG20Per { get; set; }

                public STCGJson STCG30Per { get; set; }

                public STCGJson STCGAppRate { get; set; }

                public STCGJson STCGDTAARate { get; set; }

                /// <summary>
                /// LTCGJson likewise serves all four long-term buckets.
                /// </summary>
                public LTCGJson LTCG10Per { get; set; }

                public LTCGJson LTCG12_5Per { get; set; }

                public LTCGJson LTCG20Per { get; set; }

                public LTCGJson LTCGDTAARate { get; set; }

                public OthSrcExclRaceHorseLotteryJson OthSrcExclRaceHorseLottery { get; set; }

                public ProfitFrmRaceHorseJson ProfitFrmRaceHorse { get; set; }

                /// <summary>
                /// Only this head is marked Ignore, so a null here drops the key. The other null
                /// heads follow the serializer's own null handling.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAAJson IncOSDTAA { get; set; }

                /// <summary>
                /// Each of these three objects holds one value per loss kind. For example, a
                /// business loss of 500 with 300 set off leaves 200 in BalBusLossAftSetoff only if
                /// the caller stores 200, since nothing here subtracts.
                /// </summary>
                public TotalCurYrJson TotalCurYr { get; set; }

                public TotalLossSetOffJson TotalLossSetOff { get; set; }

                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }


                /// <summary>
                /// House property wraps HPIncCYLAJson, which has business and other-source loss
                /// columns but none for house property loss.
                /// </summary>
                public class HPJson
                {
                    public HPIncCYLAJson IncCYLA { get; set; }
                }
                /// <summary>
                /// The three business heads share BusIncCYLAJson, which has no column for business
                /// loss.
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
                public class STCGJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }
                public class LTCGJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                /// <summary>
                /// The other-source head and IncOSDTAA share OSIncCYLAJson, which has no column for
                /// other-source loss.
                /// </summary>
                public class OthSrcExclRaceHorseLotteryJson
                {
                    public OSIncCYLAJson IncCYLA { get; set; }
                }

                public class IncOSDTAAJson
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
                /// Row for other-source heads: it can absorb house property and business losses.
                /// IncOfCurYrAfterSetOff is stored, not worked out from the columns before it.
                /// </summary>
                public class OSIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }

                }

                /// <summary>
                /// Row for business heads: it can absorb house property and other-source losses,
                /// but not business loss.
                /// </summary>
                public class BusIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }

               
                /// <summary>
                /// Row for the house property head: it can absorb business and other-source losses.
                /// </summary>
                public class HPIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                /// <summary>
                /// Full row with all three loss columns, used by the capital-gain and race-horse
                /// heads. The after-set-off figure is stored by the caller.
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

            /// <summary>
            /// One entry per business. This list has no Ignore, so a null list follows the
            /// serializer's default null handling rather than being dropped.
            /// </summary>
            public class SchedulePTIJson
            {
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }

                public class SchedulePTIDtlsJson
                {
                    public string InvstmntCvrdUs115UA115UB { get; set; }

                    public long BusinessName { get; set; }

                    public string BusinessPAN { get; set; }

                    /// <summary>
                    /// House property uses the four-field SchedulePTITypeJson, which adds
                    /// CurrYrLossShareByInvstFund. The other-source rows below use a three-field
                    /// type without that field.
                    /// </summary>
                    public SchedulePTITypeJson IncFromHP { get; set; }

                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }

                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }

                    /// <summary>
                    /// One three-field type serves IncOthSrc, OS_Dividend and OS_Others, so all
                    /// three have identical JSON shapes.
                    /// </summary>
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
                    /// Every gain bucket here, short and long term alike, is a SchedulePTITypeJson.
                    /// Each therefore carries a loss-share field next to the amount, net result and
                    /// tax deducted.
                    /// </summary>
                    public class CapitalGainsPTIJson
                    {
                        public SchedulePTITypeJson ShortTermCG { get; set; }

                        public SchedulePTITypeJson STCG_Sec111A { get; set; }

                        public SchedulePTITypeJson STCG_Others { get; set; }

                        public class ShortTermCGJson
                        {
                            public long AmountOfInc { get; set; }
                            public long TDSAmount { get; set; }
                        }

                        
                        public SchedulePTITypeJson LongTermCG { get; set; }

                        public SchedulePTITypeJson LTCG_Sec112A { get; set; }

                        public SchedulePTITypeJson LTCG_Others { get; set; }

                        public class LongTermCGJson
                        {
                            public long AmountOfInc { get; set; }
                            public long TDSAmount { get; set; }
                        }
                    }

                    /// <summary>
                    /// NetIncomeLoss sits beside AmountOfInc and CurrYrLossShareByInvstFund as a
                    /// separate stored value, not one derived from them.
                    /// </summary>
                    public class SchedulePTITypeJson
                    {
                        public long AmountOfInc { get; set; }

                        public long CurrYrLossShareByInvstFund { get; set; }

                        public long NetIncomeLoss { get; set; }

                        public long TDSAmount { get; set; }
                    }

                    /// <summary>
                    /// Per-section claims are held in a list, plus one totals object with the same
                    /// three amount fields as each entry's SecBCIncExmptDtl. The totals are not
                    /// summed from the list here.
                    /// </summary>
                    public class IncClmdPTIJson
                    {
                        public List<IncClmdExmptDtlsJson> IncClmdExmptDtls { get; set; }

                        public TotalSec23FBBJson TotalSec23FBB { get; set; }

                        public class TotalSec23FBBJson
                        {
                            public long AmountOfInc { get; set; }

                            public long NetIncomeLoss { get; set; }

                            public long TDSAmount { get; set; }
                        }


                        public class IncClmdExmptDtlsJson
                        {
                            /// <summary>
                            /// SectionCode is free text. No set of accepted codes is enforced, and
                            /// duplicates are not rejected.
                            /// </summary>
                            public string SectionCode { get; set; }
                            public SecBCIncExmptDtlJson SecBCIncExmptDtl { get; set; }

                            public class SecBCIncExmptDtlJson
                            {
                                public long AmountOfInc { get; set; }
                                public long NetIncomeLoss { get; set; }
                                public long TDSAmount { get; set; }
                            }
                        }
                    }

                    public class IncOthSrcJson
                    {
                        public long AmountOfInc { get; set; }

                        public long TDSAmount { get; set; }
                    }
                }
            }

            /// <summary>
            /// A list of rate rows plus two stored totals. The class never sums the rows into
            /// TotSplRateInc or TotSplRateIncTax.
            /// </summary>
            public class ScheduleSIJson
            {

                /// <summary>
                /// A null list is omitted, but an empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }

                public long TotSplRateInc { get; set; }

                public long TotSplRateIncTax { get; set; }

                public class SplCodeRateTaxJson
                {
                    /// <summary>
                    /// Typed as object, so it accepts any value. On writing, Newtonsoft serializes
                    /// the runtime value as it is. On reading, it stores whatever primitive or JSON
                    /// token appears at this key.
                    /// </summary>
                    public object SecCode { get; set; }

                    /// <summary>
                    /// A Double rather than a long, so a rate with a fractional part such as 12.5
                    /// survives. The amount fields around it remain whole numbers.
                    /// </summary>
                    public Double SplRatePercent { get; set; }

                    public long SplRateInc { get; set; }

                    public long SplTaxIncome { get; set; }

                    /// <summary>
                    /// Newtonsoft finds this method by naming convention and calls it before
                    /// writing SplTaxIncome. A value of 0 leaves the key out entirely, and any
                    /// other value, such as 250 or -10, is written. It has no effect when reading
                    /// JSON.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    {
                        return (this.SplTaxIncome != 0) ? true : false;
                    }

                    /// <summary>
                    /// There is no ShouldSerialize method for this property, so it is written even
                    /// when 0.
                    /// </summary>
                    public long SplRateIncTax { get; set; }

                }
            }

            /// <summary>
            /// A flat set of stored amounts with no arithmetic between them. FMVTotal, NetValAsst
            /// and NetPaybleRefble are set by the caller like every other field.
            /// </summary>
            public class Schedule115TDJson
            {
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

                /// <summary>
                /// Kept as a string, so no date format is parsed or checked here.
                /// </summary>
                public string SpecifiedDateUs115TD { get; set; }
                /// <summary>
                /// Both null and an empty string return false and omit the key. Any other text,
                /// even whitespace, is written.
                /// </summary>
                public bool ShouldSerializeSpecifiedDateUs115TD()
                {
                    return string.IsNullOrEmpty(this.SpecifiedDateUs115TD) ? false : true;
                }

                public long AddIncIntstPayb { get; set; }

                public long TaxIntstPaid { get; set; }

                public long NetPaybleRefble { get; set; }

                /// <summary>
                /// When no deposit block is assigned, the key is left out of the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DepositofTaxAccIncJson DepositofTaxAccInc { get; set; }

                public class DepositofTaxAccIncJson
                {
                    public List<DepositofTaxAccIncDtlsJson> DepositofTaxAccIncDtls { get; set; }

                    public class DepositofTaxAccIncDtlsJson
                    {
                        /// <summary>
                        /// Deposit date kept as unparsed text. Each row's Amount is not totalled
                        /// anywhere in this class.
                        /// </summary>
                        public string DateDep { get; set; }

                        public string NameBankBranch { get; set; }

                        public long BSRCode { get; set; }

                        public string SrlNoOfChaln { get; set; }

                        public long Amount { get; set; }
                    }
                }
            }

            /// <summary>
            /// Total is a stored field. The six components above are never added into it here.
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
            /// One entry per country. Each of the four income heads has its own class, but all
            /// share the same five fields. TotalCountryWise repeats the four amounts without the
            /// relief text.
            /// </summary>
            public class ScheduleFSIJson
            {
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }

                public class ScheduleFSIDtlsJson
                {

                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

                    public string TaxIdentificationNo { get; set; }

                    public IncFromHPJson IncFromHP { get; set; }

                    public IncFromBusinessJson IncFromBusiness { get; set; }

                    public IncCapGainJson IncCapGain { get; set; }

                    public IncOthSrcJson IncOthSrc { get; set; }

                    public TotalCountryWiseJson TotalCountryWise { get; set; }


                    public class IncFromHPJson
                    {
                        public long IncFrmOutsideInd { get; set; }

                        public long TaxPaidOutsideInd { get; set; }

                        public long TaxPayableinInd { get; set; }

                        public long TaxReliefinInd { get; set; }

                        /// <summary>
                        /// The relief basis is stored as free text and is not validated against any
                        /// list.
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
                    /// These totals are stored values. They are not summed from the four heads of
                    /// the same entry.
                    /// </summary>
                    public class TotalCountryWiseJson
                    {
                        public long IncFrmOutsideInd { get; set; }

                        public long TaxPaidOutsideInd { get; set; }

                        public long TaxPayableinInd { get; set; }

                        public long TaxReliefinInd { get; set; }
                    }
                }
            }

            /// <summary>
            /// Country rows in ScheduleTR plus stored totals. The totals, including the DTAA and
            /// non-DTAA split, are not summed from the rows.
            /// </summary>
            public class ScheduleTR1Json
            {
                public List<ScheduleTRJson> ScheduleTR { get; set; }

                public long TotalTaxOutsideIndia { get; set; }

                public long TotalTaxReliefOutsideIndia { get; set; }

                public long TaxReliefOutsideIndiaDTAA { get; set; }

                public long TaxReliefOutsideIndiaNotDTAA { get; set; }

                /// <summary>
                /// The flag is held as a string, so no fixed set of values is checked here.
                /// </summary>
                public string TaxPaidOutsideIndFlg { get; set; }

                public long AmtTaxRefunded { get; set; }

                /// <summary>
                /// Zero omits the key, so output with no refund has no AmtTaxRefunded at all. Any
                /// non-zero amount is written.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                {
                    return (this.AmtTaxRefunded != 0) ? true : false;
                }
                public string AssmtYrTaxRelief { get; set; }

                /// <summary>
                /// Null or empty leaves the key out. The two ShouldSerialize checks are
                /// independent, so either key can be written without the other.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    return string.IsNullOrEmpty(this.AssmtYrTaxRelief) ? false : true;
                }


                /// <summary>
                /// One row per country with the tax paid there and the relief claimed.
                /// ReliefClaimedUsSection is free text.
                /// </summary>
                public class ScheduleTRJson
                {
                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

                    public string TaxIdentificationNo { get; set; }

                    public long TaxPaidOutsideIndia { get; set; }

                    public long TaxReliefOutsideIndia { get; set; }

                    public string ReliefClaimedUsSection { get; set; }
                }
            }

            public partial class ScheduleFAJson
            {

                /// <summary>
                /// Each element type is declared directly under ITR7Json and referenced by its full
                /// path. All seven lists here are marked Ignore, so any list left null is absent
                /// from the output, while an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITR7U_25MainJson.ITR7Json.DetailsForiegnBankJson> DetailsForiegnBank { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITR7U_25MainJson.ITR7Json.DtlsForeignCustodialAccJson> DtlsForeignCustodialAcc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITR7U_25MainJson.ITR7Json.DtlsForeignEquityDebtInterestJson> DtlsForeignEquityDebtInterest { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITR7U_25MainJson.ITR7Json.DtlsForeignCashValueInsuranceJson> DtlsForeignCashValueInsurance { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITR7U_25MainJson.ITR7Json.DetailsFinancialInterestJson> DetailsFinancialInterest { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITR7U_25MainJson.ITR7Json.DetailsImmovablePropertyJson> DetailsImmovableProperty { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITR7U_25MainJson.ITR7Json.DetailsOthAssetsJson> DetailsOthAssets { get; set; }
            }
        }
    }
}
