/*
 * Declares plain property-bag types that Newtonsoft.Json maps to and from nested JSON objects for
 * several schedules, nested inside the partial classes ITR7U_22MainJson and ITR7Json. Nothing here
 * computes a value: the caller assigns every amount, and each type only fixes the JSON shape and
 * key names. All amounts are long except one double rate. Output is trimmed in two ways.
 * Properties marked NullValueHandling.Ignore are left out when null. ShouldSerialize methods,
 * which Newtonsoft.Json finds by name and calls while writing, leave out a property that is zero
 * or an empty string. Many nested types repeat the same fields under different names, so each JSON
 * path keeps its own C# type even where shapes match.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR7U_22MainJson
    {
        public partial class ITR7Json
        {
            public partial class CorpScheduleBPJson
            {
                /// <summary>
                /// Holds two independent long figures with no relation enforced between them. Both
                /// default to 0 and are written even when 0, because no ShouldSerialize method or
                /// ignore attribute covers them.
                /// </summary>
                public class IncChargbleUs11_4Json
                {
                    public long IncFromBusUndertaking { get; set; }
                    public long IncChargbleToTax { get; set; }
                }
            }
            /// <summary>
            /// Holds one row object per income category, then three summary rows. Every row is a
            /// reference that stays null until assigned. Only IncOSDTAA carries an ignore
            /// attribute, so whether the other rows are written as null when unset follows the
            /// serializer settings in use.
            /// </summary>
            public class ScheduleCYLAJson
            {
                public HPJson HP { get; set; }
                public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }
                public SpeculationIncomeJson SpeculationIncome { get; set; }
                public SpecifiedBusIncomeJson SpecifiedBusIncome { get; set; }
                /// <summary>
                /// The four STCG rows share STCGJson and the three LTCG rows share LTCGJson. Both
                /// wrap the five-column IncCYLAJson, so in the JSON only the key name tells these
                /// seven rows apart.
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
                /// Uses the same type as OthSrcExclRaceHorseLottery. When null, this key is left
                /// out of the output rather than written as null, and a JSON null on input leaves
                /// the property unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseLotteryJson IncOSDTAA { get; set; }
                /// <summary>
                /// Each of the three summary rows has one column per loss kind: HPloss, BusLoss and
                /// OthSrcLossNoRaceHorse. The Bal values are not derived from the Tot and Setoff
                /// values anywhere in this code; they hold whatever the caller assigns.
                /// </summary>
                public TotalCurYrJson TotalCurYr { get; set; }
                public TotalLossSetOffJson TotalLossSetOff { get; set; }
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }
                /// <summary>
                /// Each wrapper below holds just one IncCYLA object, which adds a nesting level to
                /// the JSON path, for example HP.IncCYLA.IncOfCurYrUnderThatHead. Swapping a
                /// wrapper for a different one changes which set-off keys appear under that row.
                /// </summary>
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
                /// The four IncCYLA shapes differ only in which set-off columns they carry.
                /// IncCYLAJson has all three, and each of the others drops one that matches the row
                /// using it. OSIncCYLAJson lacks OthSrcLossNoRaceHorseSetoff and serves the OthSrc
                /// rows. BusIncCYLAJson lacks BusLossSetoff and serves the business rows.
                /// HPIncCYLAJson, below, lacks HPlossCurYrSetoff and serves HP.
                /// </summary>
                public class OSIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    public long BusLossSetoff { get; set; }
                    /// <summary>
                    /// IncOfCurYrAfterSetOff is not calculated here. For head income 500 with
                    /// set-offs of 100 and 50, the JSON shows 350 only if the caller stores 350.
                    /// </summary>
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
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
                /// This is the full five-column shape, used by the STCG, LTCG and
                /// ProfitFrmRaceHorse rows. Adding or removing a field here changes all of those
                /// rows at once.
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
            /// Holds one detail entry per element of the list. No attribute is set, so a null list
            /// is handled per the serializer settings, while an empty list is written as [].
            /// </summary>
            public class SchedulePTIJson
            {
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
                public class SchedulePTIDtlsJson
                {
                    public long BusinessName { get; set; }
                    public string BusinessPAN { get; set; }
                    /// <summary>
                    /// Each detail entry holds four nested groups, each null until assigned.
                    /// IncFromHPJson and IncOthSrcJson have the same two long fields but are
                    /// distinct nested types.
                    /// </summary>
                    public IncFromHPJson IncFromHP { get; set; }
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                    public IncClmdPTIJson IncClmdPTI { get; set; }
                    public IncOthSrcJson IncOthSrc { get; set; }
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
                        /// ShortTermCGJson and LongTermCGJson have identical fields. They are kept
                        /// as separate types so each key has its own class.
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
                    /// <summary>
                    /// Holds a total block, a plain block and two section-detail blocks.
                    /// TotalSec23FBB is not summed from the other blocks by this code.
                    /// </summary>
                    public class IncClmdPTIJson
                    {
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
                        /// nested SecBCIncExmptDtlJson. These share a name and fields but are
                        /// different C# types, so an instance of one cannot be assigned to the
                        /// other, and code must qualify the name through its outer class.
                        /// </summary>
                        public class SecBIncExmptDtlJson
                        {
                            /// <summary>
                            /// SectionCode is a free string with no check on its value before it is
                            /// written.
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

            /// <summary>
            /// Holds a list of per-code rows plus two grand totals. The totals are not summed from
            /// the list here, so they can disagree with it if the caller lets them.
            /// </summary>
            public class ScheduleSIJson
            {
                public class SplCodeRateTaxJson
                {
                    /// <summary>
                    /// Typed as object, so any JSON value is accepted. On reading, a number or
                    /// string becomes a primitive and an object or array becomes a JToken. On
                    /// writing, the runtime value is emitted as it is.
                    /// </summary>
                    public object SecCode { get; set; }
                    /// <summary>
                    /// This is the only double in the file, so a fractional rate such as 7.5 is
                    /// kept. Every other amount is a whole long.
                    /// </summary>
                    public double SplRatePercent { get; set; }
                    public long SplRateInc { get; set; }
                    public long SplTaxIncome { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json calls this while writing because the name matches
                    /// ShouldSerialize plus the property name. SplTaxIncome is written only when
                    /// nonzero: 0 drops the key and -5 is still written. On reading, a missing key
                    /// leaves the default 0, so a round trip returns the same value.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome() { if (SplTaxIncome != 0) return true; else return false; }
                    public long SplRateIncTax { get; set; }
                }

                /// <summary>
                /// Left out when null, so a schedule with no rows can omit the key. An empty list
                /// is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                public long TotSplRateInc { get; set; }
                public long TotSplRateIncTax { get; set; }
            }
            /// <summary>
            /// Holds independent long figures, one date string and an optional deposit block.
            /// FMVTotal, NetValAsst and NetPaybleRefble are stored values, not computed from the
            /// other fields.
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
                /// Kept as a raw string with no date parsing or format check, so the JSON carries
                /// exactly what the caller supplies.
                /// </summary>
                public string SpecifiedDateUs115TD { get; set; }
                /// <summary>
                /// Drops the key when the string is null or empty. A string of spaces is still
                /// written, because IsNullOrEmpty does not trim.
                /// </summary>
                public bool ShouldSerializeSpecifiedDateUs115TD() { if (string.IsNullOrEmpty(SpecifiedDateUs115TD)) return false; else return true; }
                public long AddIncIntstPayb { get; set; }
                public long TaxIntstPaid { get; set; }
                public long NetPaybleRefble { get; set; }
                /// <summary>
                /// The deposit block is omitted when null. Its inner list has no attribute, so once
                /// the block exists, a null list inside it follows the serializer settings.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DepositofTaxAccIncJson DepositofTaxAccInc { get; set; }

                public class DepositofTaxAccIncJson
                {

                    public List<DepositofTaxAccIncDtlsJson> DepositofTaxAccIncDtls { get; set; }

                    /// <summary>
                    /// Holds one entry per deposit. DateDep and SrlNoOfChaln are strings written
                    /// verbatim; BSRCode and Amount are longs and are written as JSON numbers.
                    /// </summary>
                    public class DepositofTaxAccIncDtlsJson
                    {
                        public string DateDep { get; set; }
                        public string NameBankBranch { get; set; }
                        public long BSRCode { get; set; }
                        public string SrlNoOfChaln { get; set; }
                        public long Amount { get; set; }
                    }
                }
            }
            /// <summary>
            /// Holds one entry per country, identified by name, code and TaxIdentificationNo
            /// strings. Nothing checks that two entries carry different countries.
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
                    /// <summary>
                    /// The four per-category classes (IncFromHP, IncFromBusiness, IncCapGain,
                    /// IncOthSrc) have identical fields but are distinct types.
                    /// TotalCountryWiseJson repeats the four long columns without
                    /// DTAAReliefUs90or90A, and it is not summed from the four groups here.
                    /// </summary>
                    public class IncFromHPJson
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        /// <summary>
                        /// DTAAReliefUs90or90A is a plain string; no allowed values are checked
                        /// before writing.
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
            /// Holds per-country rows plus totals and two optional values. The totals, including
            /// the DTAA and NotDTAA split, are assigned by the caller and not derived from the
            /// ScheduleTR list.
            /// </summary>
            public class ScheduleTR1Json
            {
                public List<ScheduleTRJson> ScheduleTR { get; set; }
                public long TotalTaxOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                /// <summary>
                /// TaxPaidOutsideIndFlg is a string with no value check, and it is always written.
                /// </summary>
                public string TaxPaidOutsideIndFlg { get; set; }
                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// Omits AmtTaxRefunded when it is zero. Because a long defaults to 0, a newly
                /// created object writes no such key until the caller sets a nonzero amount.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded() { if (AmtTaxRefunded != 0) return true; else return false; }
                public string AssmtYrTaxRelief { get; set; }
                /// <summary>
                /// Omits AssmtYrTaxRelief when it is null or empty. This keeps the key out whenever
                /// AmtTaxRefunded is also left unset, though the two are checked independently.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief() { if (string.IsNullOrEmpty(AssmtYrTaxRelief)) return false; else return true; }
                /// <summary>
                /// Holds one entry per country. ReliefClaimedUsSection is a free string, and
                /// TaxReliefOutsideIndia is not bounded by TaxPaidOutsideIndia here.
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
        }
        /// <summary>
        /// Declared directly in ITR7U_22MainJson rather than inside ITR7Json, and its row types are
        /// siblings rather than nested members. They are reached as
        /// ITR7U_22MainJson.DetailsForiegnBankJson and so on. Every list here is left out when
        /// null, so a section without entries can stay null to keep its key out, while an empty
        /// list still writes [].
        /// </summary>
        public class ScheduleFAJson
        {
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
        /// <summary>
        /// Holds one foreign bank account entry. Dates and ZipCode are strings passed through
        /// unparsed. PeakBalanceDuringYear, ClosingBalance and IntrstAccured are independent longs
        /// with no ordering check.
        /// </summary>
        public class DetailsForiegnBankJson
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string Bankname { get; set; }
            public string AddressOfBank { get; set; }
            public string ZipCode { get; set; }
            public string ForeignAccountNumber { get; set; }
            public string OwnerStatus { get; set; }
            public string AccOpenDate { get; set; }
            public long PeakBalanceDuringYear { get; set; }
            public long ClosingBalance { get; set; }
            public long IntrstAccured { get; set; }
        }

        /// <summary>
        /// Holds one custodial account entry. It follows the bank entry pattern but adds
        /// GrossAmtPaidCredited with a free-text NatureOfAmount.
        /// </summary>
        public class DtlsForeignCustodialAccJson
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string FinancialInstName { get; set; }
            public string FinancialInstAddress { get; set; }
            public string ZipCode { get; set; }
            public string AccountNumber { get; set; }
            public string Status { get; set; }
            public string AccOpenDate { get; set; }
            public long PeakBalanceDuringPeriod { get; set; }
            public long ClosingBalance { get; set; }
            public long GrossAmtPaidCredited { get; set; }
            public string NatureOfAmount { get; set; }
        }
        /// <summary>
        /// Holds one equity or debt interest entry. The investment, peak, closing, paid and
        /// proceeds amounts are separate longs, none computed from another.
        /// </summary>
        public class DtlsForeignEquityDebtInterestJson
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string NameOfEntity { get; set; }
            public string AddressOfEntity { get; set; }
            public string ZipCode { get; set; }
            public string NatureOfEntity { get; set; }
            public string InterestAcquiringDate { get; set; }
            public long InitialValOfInvstmnt { get; set; }
            public long PeakBalanceDuringPeriod { get; set; }
            public long ClosingBalance { get; set; }
            public long TotGrossAmtPaidCredited { get; set; }
            public long TotGrossProceeds { get; set; }
        }

        /// <summary>
        /// Holds one cash-value insurance entry. ContractDate is an unparsed string, and both money
        /// values are longs.
        /// </summary>
        public class DtlsForeignCashValueInsuranceJson
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string FinancialInstName { get; set; }
            public string FinancialInstAddress { get; set; }
            public string ZipCode { get; set; }
            public string ContractDate { get; set; }
            public long CashValOrSurrenderVal { get; set; }
            public long TotGrossAmtPaidCredited { get; set; }
        }

        /// <summary>
        /// Holds one financial-interest entry. IncTaxAmt, IncTaxSch and IncTaxSchNo are set
        /// independently, so nothing ties a nonzero amount to a filled schedule reference.
        /// </summary>
        public class DetailsFinancialInterestJson
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string ZipCode { get; set; }
            public string NatureOfEntity { get; set; }
            public string NameOfEntity { get; set; }
            public string AddressOfEntity { get; set; }
            public string NatureOfInt { get; set; }
            public string DateHeld { get; set; }
            public long TotalInvestment { get; set; }
            public long IncFromInt { get; set; }
            public string NatureOfInc { get; set; }
            public long IncTaxAmt { get; set; }
            public string IncTaxSch { get; set; }
            public string IncTaxSchNo { get; set; }

        }

        /// <summary>
        /// Holds one immovable property entry. It has the same layout as the financial-interest
        /// entry, except it uses AddressOfProperty, Ownership and IncDrvProperty in place of the
        /// entity fields.
        /// </summary>
        public class DetailsImmovablePropertyJson
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string ZipCode { get; set; }
            public string AddressOfProperty { get; set; }
            public string Ownership { get; set; }
            public string DateOfAcq { get; set; }
            public long TotalInvestment { get; set; }
            public long IncDrvProperty { get; set; }
            public string NatureOfInc { get; set; }
            public long IncTaxAmt { get; set; }
            public string IncTaxSch { get; set; }
            public string IncTaxSchNo { get; set; }

        }
        /// <summary>
        /// Holds one other-asset entry. It mirrors the property entry, with NatureOfAsset and
        /// IncDrvAsset in place of the address and property income.
        /// </summary>
        public class DetailsOthAssetsJson
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string ZipCode { get; set; }
            public string NatureOfAsset { get; set; }
            public string Ownership { get; set; }
            public string DateOfAcq { get; set; }
            public long TotalInvestment { get; set; }
            public long IncDrvAsset { get; set; }
            public string NatureOfInc { get; set; }
            public long IncTaxAmt { get; set; }
            public string IncTaxSch { get; set; }
            public string IncTaxSchNo { get; set; }
        }
        public partial class DetailsOfAccntsHvngSigningAuthJson
        {
            /// <summary>
            /// Holds one entry for an account with signing authority. PeakBalanceOrInvestment is
            /// the only amount, and IncAccuredTaxFlag is a free string with no value check.
            /// </summary>
            public string NameOfInstitution { get; set; }
            public string AddressOfInstitution { get; set; }
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string ZipCode { get; set; }
            public string NameMentionedInAccnt { get; set; }
            public string InstitutionAccountNumber { get; set; }
            public long PeakBalanceOrInvestment { get; set; }
            public string IncAccuredTaxFlag { get; set; }
        }
    }
}
