/*
 * Defines nested classes that Newtonsoft.Json maps to and from a JSON document: each schedule
 * object holds sub-objects, lists of row objects and long amounts. No class here computes
 * anything. Values come in through property setters or deserialization and go out through the
 * serializer, which uses each C# property name as the JSON key, so renaming a property changes the
 * JSON format. Null and zero handling differs by member: properties marked
 * NullValueHandling.Ignore vanish when null, and a few ShouldSerialize methods drop zero or empty
 * values. With default serializer settings, every other property is written even when null or
 * zero.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR7_25MainJson
    {
        public partial class ITR7Json
        {
            public partial class CorpScheduleBPJson
            {
                public partial class SpecBusinessIncJson
                {
                    public long AdjustedPLFrmSpecuBus { get; set; }
                }
                /// <summary>
                /// Holds stored figures only; no property is derived from another, so whoever fills
                /// the object must keep values such as ProfitLossSpecifiedBusFinal consistent with
                /// the other amounts.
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
                    /// Omitted from the output when null. An empty list is not null, so it is still
                    /// written as []; leave the list null to drop the key entirely.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }

                    /// <summary>
                    /// Each entry wraps a single string, so the JSON array holds one-key objects
                    /// rather than bare strings.
                    /// </summary>
                    public class DedUs35ADSubSec5DtlsJson
                    {
                        public string DedUs35ADSubSec5 { get; set; }
                    }
                }
                public class IncChargbleUs11_4Json
                {
                    public long IncFromBusUndertaking { get; set; }
                    public long IncChargbleToTax { get; set; }
                }
            }
            /// <summary>
            /// Has one property per income head, and each wraps an IncCYLA object. Several heads
            /// reuse the same wrapper class, so they share one JSON shape under different keys. A
            /// head left null is written as null, except IncOSDTAA, which is dropped.
            /// </summary>
            public class ScheduleCYLAJson
            {
                public HPJson HP { get; set; }
                public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }
                public SpeculationIncomeJson SpeculationIncome { get; set; }
                public SpecifiedBusIncomeJson SpecifiedBusIncome { get; set; }
                /// <summary>
                /// All five short-term properties share STCGJson, and the four long-term ones share
                /// LTCGJson. Adding a field to either wrapper, or to IncCYLAJson beneath it,
                /// changes the JSON of every property that uses it.
                /// </summary>
                public STCGJson STCG15Per { get; set; }
                public STCGJson STCG20Per { get; set; }
                public STCGJson STCG30Per { get; set; }
                public STCGJson STCGAppRate { get; set; }
                public STCGJson STCGDTAARate { get; set; }
                public LTCGJson LTCG10Per { get; set; }
                public LTCGJson LTCG12_5Per { get; set; }
                public LTCGJson LTCG20Per { get; set; }
                public LTCGJson LTCGDTAARate { get; set; }
                public OthSrcExclRaceHorseLotteryJson OthSrcExclRaceHorseLottery { get; set; }
                public ProfitFrmRaceHorseJson ProfitFrmRaceHorse { get; set; }
                /// <summary>
                /// This is the only head marked to be omitted when null. The other heads appear as
                /// null keys when unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAAJson IncOSDTAA { get; set; }
                /// <summary>
                /// The three totals classes below use parallel fields, one per loss kind: house
                /// property, business, and other sources excluding race horses. Their relationships
                /// are not enforced here.
                /// </summary>
                public TotalCurYrJson TotalCurYr { get; set; }
                public TotalLossSetOffJson TotalLossSetOff { get; set; }
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }

                /// <summary>
                /// Uses HPIncCYLAJson, which has set-off columns for business and other-source
                /// losses but none for house-property loss. Each head-specific class leaves out the
                /// set-off column for its own loss kind.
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
                public class IncOSDTAAJson
                {
                    public OSIncCYLAJson IncCYLA { get; set; }
                }
                /// <summary>
                /// Uses the full IncCYLAJson with all three set-off columns, unlike
                /// OthSrcExclRaceHorseLottery, which uses OSIncCYLAJson.
                /// </summary>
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
                /// Lacks OthSrcLossNoRaceHorseSetoff, matching the pattern of leaving out the
                /// head's own loss column. It is shared by OthSrcExclRaceHorseLottery and
                /// IncOSDTAA.
                /// </summary>
                public class OSIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                /// <summary>
                /// Lacks BusLossSetoff and is shared by the three business heads.
                /// IncOfCurYrAfterSetOff is stored as given, not computed from the other three
                /// fields.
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
                /// Carries every set-off column and is used by the capital-gains wrappers and
                /// ProfitFrmRaceHorse. Any long left unset is serialized as 0.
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
            /// Holds one row object per entry in SchedulePTIDtls. No member here has an ignore-null
            /// attribute, so a null list or null sub-object is written as null under default
            /// settings.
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
                    /// Typed as SchedulePTITypeJson, so the JSON carries four amounts, including
                    /// CurrYrLossShareByInvstFund.
                    /// </summary>
                    public SchedulePTITypeJson IncFromHP { get; set; }
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                    /// <summary>
                    /// The three other-source properties share SchedulePTITypeOS23FBBJson, which
                    /// has no loss-share field. Swapping its type for SchedulePTITypeJson would add
                    /// that key to each of them.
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
                    /// Six capital-gains entries share SchedulePTITypeJson, so every one serializes
                    /// the same four amounts.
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
                    public class SchedulePTITypeJson
                    {
                        public long AmountOfInc { get; set; }
                        public long CurrYrLossShareByInvstFund { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    /// <summary>
                    /// Pairs a detail list with a TotalSec23FBB object that has the same three
                    /// amounts. The total is stored, not summed from the list.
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
            /// Each list row carries its own amounts beside two stored totals, TotSplRateInc and
            /// TotSplRateIncTax. Neither total is recomputed from the rows.
            /// </summary>
            public class ScheduleSIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                public long TotSplRateInc { get; set; }
                public long TotSplRateIncTax { get; set; }
                public class SplCodeRateTaxJson
                {
                    /// <summary>
                    /// Declared as object, so deserialization keeps whatever JSON token arrives.
                    /// Json.NET yields a string or a long for plain values and a JSON token object
                    /// for nested ones, and serialization writes it back in that form.
                    /// </summary>
                    public object SecCode { get; set; }
                    public double SplRatePercent { get; set; }
                    public long SplRateInc { get; set; }
                    public long SplTaxIncome { get; set; }
                    /// <summary>
                    /// Json.NET calls this ShouldSerialize method by name convention before writing
                    /// SplTaxIncome. For example, 0 gives false and the key is omitted, while 500
                    /// or -500 is written. On reading, a missing key leaves the property at its
                    /// default of 0, so a zero round-trips.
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
            /// <summary>
            /// Holds a flat set of stored amounts plus an optional deposit list. Fields such as
            /// FMVTotal and NetPaybleRefble are not derived from the others here.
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
                public string SpecifiedDateUs115TD { get; set; }
                /// <summary>
                /// Returns false for both null and "", so an unset or blank date never appears in
                /// the output. Any non-empty value, even whitespace, is written.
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
                /// The wrapper is dropped when null. Its inner DepositofTaxAccIncDtls list has no
                /// such attribute, so a wrapper holding a null list is written with a null value
                /// for that key.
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
                        public long BSRCode { get; set; }
                        public string SrlNoOfChaln { get; set; }
                        public long Amount { get; set; }
                    }
                }
            }
            /// <summary>
            /// Total is an ordinary stored property; changing any other amount does not update it.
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
            /// Holds one row per entry in ScheduleFSIDtls. The four head classes below have
            /// identical fields but are separate types, so a change to one does not reach the
            /// others.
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
                    /// Has the same four amounts as the head classes but no DTAAReliefUs90or90A
                    /// string. The four amounts are stored, not summed from the heads.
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
            /// Mixes a per-country list with overall totals. Two members are conditionally
            /// serialized, and all others are always written under default settings.
            /// </summary>
            public class ScheduleTR1Json
            {
                public List<ScheduleTRJson> ScheduleTR { get; set; }
                public long TotalTaxOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                public string TaxPaidOutsideIndFlg { get; set; }
                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// Returns true for any nonzero value. For example, 0 drops AmtTaxRefunded from the
                /// JSON, while 1200 and -1200 are both written.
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
                /// Uses the same null-or-empty test as SpecifiedDateUs115TD, so AssmtYrTaxRelief is
                /// present only when it holds at least one character.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (string.IsNullOrEmpty(AssmtYrTaxRelief))
                        return false;
                    else
                        return true;
                }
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
            /// <summary>
            /// Each of the ten lists is omitted when null. A list that is non-null but empty still
            /// produces an empty array, so callers choose between no key and [] by leaving the list
            /// null or assigning an empty one.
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
            /// These row classes are declared beside ScheduleFAJson, not inside it, so they are
            /// reached as ITR7Json members. Dates such as AccOpenDate stay plain strings, while
            /// balances are whole-number longs.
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
            /// Has no conditional serialization, so every amount is written, including zeros, and
            /// every string is written, including nulls.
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
            public partial class DtlsForeignCashValueInsuranceJson
            {
                /// <summary>
                /// Holds only location and institution fields; the serializer writes each one, null
                /// or not, under default settings.
                /// </summary>
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string FinancialInstName { get; set; }
                public string FinancialInstAddress { get; set; }
                public string ZipCode { get; set; }
            }
        }
    }
}
