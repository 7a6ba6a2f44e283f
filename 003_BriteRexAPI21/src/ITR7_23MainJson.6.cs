/*
 * Declares nested classes that Newtonsoft.Json maps to and from JSON objects under ITR7Json, one
 * group per schedule. The classes only hold values; nothing here adds up totals or checks that
 * balances agree, so the code that fills them must set every total and after-set-off figure
 * itself. Two mechanisms decide what gets written. JsonProperty with NullValueHandling.Ignore
 * drops a property whose value is null, and ShouldSerialize methods, which the serializer finds by
 * name, drop a property that is zero or an empty string. Every other property is always written:
 * unset longs as 0 and unset objects or lists as JSON null.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR7_23MainJson
    {
        public partial class ITR7Json
        {
            public partial class CorpScheduleBPJson
            {
                public partial class BusinessIncOthThanSpecJson
                {
                    /// <summary>
                    /// When reading, a long that is missing from the input stays 0, so a missing
                    /// amount and a written 0 look the same to callers. When writing, every such
                    /// long is emitted.
                    /// </summary>
                    public long AnyOthAmtAllDeduct { get; set; }
                    public long DecProfIncLossAccICDSAdj { get; set; }
                    /// <summary>
                    /// Only stores the value; no code here derives TotDeductionAmts from the other
                    /// deduction fields, so callers must keep it consistent.
                    /// </summary>
                    public long TotDeductionAmts { get; set; }
                    public long PLAftAdjDedBusOthThanSpec { get; set; }
                    /// <summary>
                    /// Has no NullValueHandling attribute, so leaving it unset writes
                    /// "DeemedProfitBusUs": null instead of leaving the property out.
                    /// </summary>
                    public DeemedProfitBusUsJson DeemedProfitBusUs { get; set; }
                    public long NetPLAftAdjBusOthThanSpec { get; set; }
                    public long NetPLBusOthThanSpec7A7B7C { get; set; }

                    /// <summary>
                    /// Holds one amount for each of three other heads. It has the same first three
                    /// fields as SchBpHeadsIncTypeExpenseJson, but it is a separate type, so values
                    /// must be copied field by field.
                    /// </summary>
                    public class ExpDebToPLOthHeadsJson
                    {
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                    }

                    /// <summary>
                    /// Adds UnderSec115BBH to the three heads. SchBpHeadsIncTypeJson below also has
                    /// Dividend and OtherThanDividend, so the two shapes cannot be swapped.
                    /// </summary>
                    public class SchBpHeadsIncTypeExpenseJson
                    {
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                        public long UnderSec115BBH { get; set; }
                    }

                    public class IncCredPLJson
                    {
                        public long FirmShareInc { get; set; }
                        public long AOPBOISharInc { get; set; }
                        public long OthExempInc { get; set; }
                        /// <summary>
                        /// TotExempInc is stored rather than computed. Nothing here sums
                        /// FirmShareInc, AOPBOISharInc and OthExempInc into it.
                        /// </summary>
                        public long TotExempInc { get; set; }
                        /// <summary>
                        /// Ignore drops the list only when it is null. An empty list is still
                        /// written as [], so leave it null to omit the array.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OtherExmptIncDtlsJson> OtherExmptIncDtls { get; set; }

                        /// <summary>
                        /// Each entry pairs a free-text name with its amount. Duplicate names are
                        /// kept as separate entries.
                        /// </summary>
                        public class OtherExmptIncDtlsJson
                        {
                            public string OperatingRevenueName { get; set; }
                            public long OperatingRevenueAmt { get; set; }
                        }

                    }
                    /// <summary>
                    /// Holds a single section amount plus a total. The total is not derived from
                    /// Section44AE here.
                    /// </summary>
                    public class DeemedProfitBusUsJson
                    {
                        public long Section44AE { get; set; }
                        public long TotDeemedProfitBusUs { get; set; }
                    }
                    /// <summary>
                    /// Extends the three-head shape with Dividend, OtherThanDividend and
                    /// UnderSec115BBH. It is a distinct type from SchBpHeadsIncTypeExpenseJson even
                    /// though the fields overlap.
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
                    /// TotDeprAllowITAct is stored, not calculated from the two sub-amounts
                    /// declared above it.
                    /// </summary>
                    public class DepreciationAllowITAct32Json
                    {
                        public long DepreciationAllowUs32_1_ii { get; set; }
                        public long DepreciationAllowUs32_1_i { get; set; }
                        public long TotDeprAllowITAct { get; set; }
                    }

                }

                /// <summary>
                /// A separate type from IncSpecifiedBusinessJson, with different property names for
                /// similar columns. The two cannot be used in place of each other.
                /// </summary>
                public class SpecBusinessIncJson
                {
                    public long NetPLFrmSpecBus { get; set; }
                    public long AdditionUs28to44DA { get; set; }
                    public long DeductUs28to44DA { get; set; }
                    /// <summary>
                    /// Stored as given. Nothing here applies the additions and deductions to
                    /// NetPLFrmSpecBus.
                    /// </summary>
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
                    /// Omitted only when null. An empty list serializes as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }

                    /// <summary>
                    /// Each list entry wraps a single string in its own object, so the JSON is an
                    /// array of objects, not an array of strings.
                    /// </summary>
                    public class DedUs35ADSubSec5DtlsJson
                    {
                        public string DedUs35ADSubSec5 { get; set; }
                    }
                }

                /// <summary>
                /// Two plain amounts with no conditional serialization. Both are always written, as
                /// 0 when unset.
                /// </summary>
                public class IncChargbleUs11_4Json
                {
                    public long IncFromBusUndertaking { get; set; }
                    public long IncChargbleToTax { get; set; }
                }

            }

            /// <summary>
            /// Each income row wraps an IncCYLA object. The row type decides which set-off columns
            /// exist: HPJson uses HPIncCYLAJson, the three business rows use BusIncCYLAJson, the
            /// other-sources rows use OSIncCYLAJson, and the capital-gain and race-horse rows use
            /// IncCYLAJson.
            /// </summary>
            public class ScheduleCYLAJson
            {
                public HPJson HP { get; set; }
                public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }
                public SpeculationIncomeJson SpeculationIncome { get; set; }
                public SpecifiedBusIncomeJson SpecifiedBusIncome { get; set; }
                /// <summary>
                /// STCGJson is shared by the four short-term rows and LTCGJson by the three
                /// long-term rows. All of them serialize the same five-column IncCYLAJson shape.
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
                /// Only this row is dropped when null. Every other row in this class is written as
                /// null when unset. It reuses OthSrcExclRaceHorseLotteryJson, so it has the same
                /// four columns as OthSrcExclRaceHorseLottery.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseLotteryJson IncOSDTAA { get; set; }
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

                /// <summary>
                /// These three classes carry parallel triples: current-year total, amount set off,
                /// and remaining balance for the same three kinds. The code does not enforce total
                /// minus set-off equals balance, so callers must keep them in step.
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

                /// <summary>
                /// Each of the four IncCYLA shapes leaves out the set-off column named after its
                /// own kind. This one has no OthSrcLossNoRaceHorseSetoff, BusIncCYLAJson has no
                /// BusLossSetoff, and HPIncCYLAJson has no HPlossCurYrSetoff. Only IncCYLAJson
                /// carries all three.
                /// </summary>
                public class OSIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                public class BusIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    /// <summary>
                    /// Stored, not computed. Nothing here subtracts the set-off columns from
                    /// IncOfCurYrUnderThatHead.
                    /// </summary>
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
                /// The only shape with all three set-off columns. It is used by rows that match
                /// none of the three loss kinds.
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

            public class SchedulePTIJson
            {
                /// <summary>
                /// Has no NullValueHandling attribute, so an unset list is written as null and an
                /// empty one as [].
                /// </summary>
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }

                public class SchedulePTIDtlsJson
                {
                    /// <summary>
                    /// Typed as long, so it is read and written as a JSON number. A JSON string
                    /// value here would not bind to it.
                    /// </summary>
                    public long BusinessName { get; set; }
                    public string BusinessPAN { get; set; }
                    public IncFromHPJson IncFromHP { get; set; }
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                    public IncClmdPTIJson IncClmdPTI { get; set; }
                    public IncOthSrcJson IncOthSrc { get; set; }


                    /// <summary>
                    /// Shares its simple name with ScheduleFSIDtlsJson.IncFromHPJson, but the two
                    /// types are different and have different fields. Qualify the name when
                    /// referring to either from outside.
                    /// </summary>
                    public class IncFromHPJson
                    {
                        public long AmountOfInc { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    public class CapitalGainsPTIJson
                    {
                        public ShortTermCGJson ShortTermCG { get; set; }
                        public LongTermCGJson LongTermCG { get; set; }

                        /// <summary>
                        /// ShortTermCGJson and LongTermCGJson have identical fields but are
                        /// distinct types. A value of one cannot be assigned to the other's
                        /// property.
                        /// </summary>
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
                    public class IncClmdPTIJson
                    {
                        /// <summary>
                        /// TotalSec23FBBJson and Sec23FBBJson have the same three fields. The total
                        /// is not computed from Sec23FBB or the section details below.
                        /// </summary>
                        public TotalSec23FBBJson TotalSec23FBB { get; set; }
                        public Sec23FBBJson Sec23FBB { get; set; }
                        public SecBIncExmptDtlJson SecBIncExmptDtl { get; set; }
                        public SecCIncExmptDtlJson SecCIncExmptDtl { get; set; }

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
                        /// nested SecBCIncExmptDtlJson. These are two separate types with identical
                        /// fields, so moving a detail between them needs a field-by-field copy.
                        /// </summary>
                        public class SecBIncExmptDtlJson
                        {
                            public string SectionCode { get; set; }
                            public SecBCIncExmptDtlJson SecBCIncExmptDtl { get; set; }

                            public class SecBCIncExmptDtlJson
                            {
                                public long AmountOfInc { get; set; }
                                public long NetIncomeLoss { get; set; }
                                public long TDSAmount { get; set; }
                            }
                        }

                        public class SecCIncExmptDtlJson
                        {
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
            public class ScheduleSIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                public long TotSplRateInc { get; set; }
                public long TotSplRateIncTax { get; set; }

                public class SplCodeRateTaxJson
                {
                    /// <summary>
                    /// Declared as object, so the serializer writes whatever runtime value is
                    /// assigned. When read, a JSON number or string comes back as a boxed
                    /// primitive, while an object or array becomes a JToken.
                    /// </summary>
                    public object SecCode { get; set; }
                    /// <summary>
                    /// A double, so a whole-number rate is written as a JSON number with a
                    /// fractional part (30 becomes 30.0).
                    /// </summary>
                    public double SplRatePercent { get; set; }
                    public long SplRateInc { get; set; }
                    public long SplTaxIncome { get; set; }
                    /// <summary>
                    /// Newtonsoft calls this before writing SplTaxIncome. With SplTaxIncome 0 the
                    /// property is left out of the entry. With 150, or a negative value such as
                    /// -20, it is written. Reading is unaffected: an absent value stays 0.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    {
                        if (SplTaxIncome != 0)
                            return true;
                        else
                            return false;
                    }
                    public long SplRateIncTax { get; set; }
                }
            }

            public class Schedule115TDJson
            {
                /// <summary>
                /// All amounts here are stored as given. NetValAsst, FMVTotal and NetPaybleRefble
                /// are not computed from the fields around them.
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
                /// <summary>
                /// Kept as a string, so the date format in the JSON is exactly what the caller
                /// assigns. No parsing or validation happens here.
                /// </summary>
                public string SpecifiedDateUs115TD { get; set; }

                /// <summary>
                /// Drops SpecifiedDateUs115TD when it is null or "". A whitespace-only string such
                /// as " " still passes the check and is written.
                /// </summary>
                public bool ShouldSerializeSpecifiedDateUs115TD()
                {
                    if (String.IsNullOrEmpty(SpecifiedDateUs115TD))
                        return false;
                    else
                        return true;
                }

                public long AddIncIntstPayb { get; set; }
                public long TaxIntstPaid { get; set; }
                public long NetPaybleRefble { get; set; }
                /// <summary>
                /// The whole deposit block is omitted when null. Once it exists, its inner list has
                /// no attribute and is written as null if left unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DepositofTaxAccIncJson DepositofTaxAccInc { get; set; }

                public class DepositofTaxAccIncJson
                {
                    public List<DepositofTaxAccIncDtlsJson> DepositofTaxAccIncDtls { get; set; }
                    public class DepositofTaxAccIncDtlsJson
                    {
                        public string DateDep { get; set; }
                        public string NameBankBranch { get; set; }
                        /// <summary>
                        /// A long, so it is read and written as a JSON number. SrlNoOfChaln beside
                        /// it is a string and keeps its text as given.
                        /// </summary>
                        public long BSRCode { get; set; }
                        public string SrlNoOfChaln { get; set; }
                        public long Amount { get; set; }
                    }
                }
            }

           
            
            /// <summary>
            /// Plain amounts. Total is stored, not summed from the six fields above it.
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

            public class ScheduleFSIJson
            {
                /// <summary>
                /// Written as null when unset, since there is no NullValueHandling attribute.
                /// </summary>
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

                    /// <summary>
                    /// IncFromHPJson, IncFromBusinessJson, IncCapGainJson and IncOthSrcJson share
                    /// one five-field shape but are four distinct types. TotalCountryWiseJson has
                    /// the four amounts without the DTAAReliefUs90or90A string.
                    /// </summary>
                    public class IncFromHPJson
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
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
                    /// Its amounts are stored, not summed from the four income objects of the same
                    /// entry.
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

            public class ScheduleTR1Json
            {
                /// <summary>
                /// Written as null when unset. The four totals below are not computed from the list
                /// entries.
                /// </summary>
                public List<ScheduleTRJson> ScheduleTR { get; set; }
                public long TotalTaxOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                /// <summary>
                /// A free string with no conditional serialization. Null is written as JSON null.
                /// </summary>
                public string TaxPaidOutsideIndFlg { get; set; }
                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// Drops AmtTaxRefunded only when it is exactly 0. Any non-zero value, negative
                /// included, is written.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                {
                    if (AmtTaxRefunded != 0)
                        return true;
                    else
                        return false;
                }
                public string AssmtYrTaxRelief { get; set; }

                /// <summary>
                /// Same null-or-empty rule as ShouldSerializeAmtTaxRefunded's string counterpart.
                /// AssmtYrTaxRelief = null or "" is omitted, while any other text, including
                /// whitespace, is written.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (String.IsNullOrEmpty(AssmtYrTaxRelief))
                        return false;
                    else
                        return true;
                }


                /// <summary>
                /// One row per country. TaxPaidOutsideIndia and TaxReliefOutsideIndia here are not
                /// checked against the totals on ScheduleTR1Json.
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
                /// Every list declared here is omitted when null, so an unset list produces no
                /// property at all. An empty list still serializes as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsForiegnBankJson> DetailsForiegnBank { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCustodialAccJson> DtlsForeignCustodialAcc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignEquityDebtInterestJson> DtlsForeignEquityDebtInterest { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCashValueInsuranceJson> DtlsForeignCashValueInsurance { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsFinancialInterestJson> DetailsFinancialInterest { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsImmovablePropertyJson> DetailsImmovableProperty { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOthAssetsJson> DetailsOthAssets { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfAccntsHvngSigningAuthJson> DetailsOfAccntsHvngSigningAuth { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfTrustOutIndiaTrusteeJson> DetailsOfTrustOutIndiaTrustee { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }
            }
        }
    }
}
