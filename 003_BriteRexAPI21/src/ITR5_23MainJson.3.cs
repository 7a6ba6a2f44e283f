/*
 * Models the business-income schedule of the return as nested Json.NET data classes under
 * CorpScheduleBPJson, with one sub-object per income stream (BusinessIncOthThanSpec,
 * SpecBusinessInc, IncSpecifiedBusiness) plus BusSetoffCurrYr for set-off within the year. Every
 * amount is a long, so only whole values fit, and every total is a stored property rather than a
 * computed one: the caller fills both the line items and the totals and has to keep them
 * consistent. There are no ShouldSerialize methods here, so zero amounts are always emitted. Only
 * the three members marked NullValueHandling.Ignore are omitted when null; other unset sub-objects
 * are written as null under default settings.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                /// <summary>
                /// Root of the schedule; none of its four object properties is created by default,
                /// so a freshly constructed instance serializes each of them as null unless the
                /// caller assigns it.
                /// </summary>
                public class CorpScheduleBPJson
                {
                    public BusinessIncOthThanSpecJson BusinessIncOthThanSpec { get; set; }
                    public SpecBusinessIncJson SpecBusinessInc { get; set; }
                    public IncSpecifiedBusinessJson IncSpecifiedBusiness { get; set; }
                    /// <summary>
                    /// Head-level amount stored apart from the three stream objects above; nothing
                    /// here adds their final lines together, so the caller keeps this value
                    /// consistent with them.
                    /// </summary>
                    public long IncChrgUnHdProftGain { get; set; }
                    public BusSetoffCurrYrJson BusSetoffCurrYr { get; set; }
                    /// <summary>
                    /// Set-off block; the same BusLossCurrYearSetoffTypeJson shape serves both
                    /// SpeculativeInc and SpecifiedInc, so changing that class changes both JSON
                    /// objects at once.
                    /// </summary>
                    public class BusSetoffCurrYrJson
                    {
                        public long LossSetOffOnBusLoss { get; set; }
                        public BusLossCurrYearSetoffTypeJson SpeculativeInc { get; set; }
                        public BusLossCurrYearSetoffTypeJson SpecifiedInc { get; set; }
                        /// <summary>
                        /// TotLossSetOffOnBus and LossRemainSetOffOnBus are stored values, not
                        /// computed from LossSetOffOnBus or the per-stream BusLossSetoff amounts;
                        /// any relation among them is the caller's to maintain.
                        /// </summary>
                        public long TotLossSetOffOnBus { get; set; }
                        public long LossRemainSetOffOnBus { get; set; }

                        /// <summary>
                        /// IncOfCurYrAfterSetOff is assigned by the caller and is not derived here
                        /// from the other two members.
                        /// </summary>
                        public class BusLossCurrYearSetoffTypeJson
                        {
                            public long IncOfCurYrUnderThatHead { get; set; }
                            public long BusLossSetoff { get; set; }
                            public long IncOfCurYrAfterSetOff { get; set; }
                        }
                    }

                    public class BusinessIncOthThanSpecJson
                    {
                        public long ProfBfrTaxPL { get; set; }
                        public long NetPLFromSpecBus { get; set; }
                        public long NetProfLossSpecifiedBus { get; set; }
                        /// <summary>
                        /// Uses the income variant, which includes Dividend and OtherThanDividend;
                        /// the expense counterpart ExpDebToPLOthHeadDtls lacks those two members.
                        /// </summary>
                        public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }
                        public long PLUs44sChapXIIGOthrUs115B { get; set; }
                        public ProfitLossInclRefrdSecJson ProfitLossInclRefrdSec { get; set; }
                        public long TotalProfitFrmActCvrd { get; set; }
                        public ProfitFrmActCvrdJson ProfitFrmActCvrd { get; set; }
                        public IncCredPLJson IncCredPL { get; set; }
                        public long BalancePLOthThanSpecBus { get; set; }
                        /// <summary>
                        /// The only sub-object in this class dropped when null; the other nested
                        /// objects here (IncRecCredPLOthHeadDtls, ProfitLossInclRefrdSec,
                        /// ProfitFrmActCvrd, IncCredPL, DepreciationAllowITAct32,
                        /// DeemedProfitBusUs) are written as null if left unset.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchBpHeadsIncTypeExpenseJson ExpDebToPLOthHeadDtls { get; set; }
                        public long ExpDebToPLExemptInc { get; set; }
                        public long ExpDebToPLExemptIncDisAllwUs14A { get; set; }
                        /// <summary>
                        /// Subtotal and total lines in this class, such as TotExpDebPL,
                        /// TotAfterAddToPLDeprOthSpecInc and TotDeductionAmts, are plain values; no
                        /// member here sums the lines they follow.
                        /// </summary>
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
                        /// <summary>
                        /// Each DeemIncUs line is an independent long with no aggregate property of
                        /// its own in this class, and each is emitted even at 0.
                        /// </summary>
                        public long DeemIncUs41 { get; set; }
                        public long DeemIncUs3380HHD80IA { get; set; }
                        public long DeemIncUs32AC { get; set; }
                        public long DeemIncUs32AD { get; set; }
                        public long DeemIncUs33AB { get; set; }
                        public long DeemIncUs33ABA { get; set; }
                        public long DeemIncUs35ABA { get; set; }
                        public long DeemIncUs35ABB { get; set; }
                        public long DeemIncUs35AC { get; set; }
                        public long DeemIncUs40A3A { get; set; }
                        public long DeemIncUs33AC { get; set; }
                        public long DeemIncUs72A { get; set; }
                        public long DeemIncUs80HHD { get; set; }
                        public long DeemIncUs80IA { get; set; }
                        public long DeemIncUs43CA { get; set; }
                        public long OthItemDisallowUs28To44DB { get; set; }
                        public long AnyOthIncNotInclInExpDisallowPL { get; set; }
                        public long SalaryExpDisallowPL { get; set; }
                        public long BonusExpDisallowPL { get; set; }
                        public long CommissionExpDisallowPL { get; set; }
                        public long InterestExpDisallowPL { get; set; }
                        public long OthersExpDisallowPL { get; set; }
                        public long IncProfDecLossAccICDSAdj { get; set; }
                        public long TotAfterAddToPLDeprOthSpecInc { get; set; }
                        public long DeductUs32_1_iii { get; set; }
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
                        /// <summary>
                        /// These five rule-split lines, Rule7 through Rule8, parallel the five
                        /// members of ProfitFrmActCvrdJson; both sets are stored separately, and
                        /// nothing here checks that they agree.
                        /// </summary>
                        public long ChrgblIncUndrRule7 { get; set; }
                        public long DeemedChrgblIncUndrRule7A { get; set; }
                        public long DeemedChrgblIncUndrRule7B1 { get; set; }
                        public long DeemedChrgblIncUndrRule7B1A { get; set; }
                        public long DeemedChrgblIncUndrRule8 { get; set; }
                        public long IncomeOtherThanRule { get; set; }
                        public long BalIncDeemedFrmAgri { get; set; }
                    }

                    /// <summary>
                    /// Specified-business stream; its detail list is omitted from the JSON when
                    /// null, but an empty list is still written as [].
                    /// </summary>
                    public class IncSpecifiedBusinessJson
                    {
                        public long NetPLFrmSpecifiedBus { get; set; }
                        public long AddSec28to44DB { get; set; }
                        public long DedSec28to44DBOTDedSec35AD { get; set; }
                        public long ProfitLossSpecifiedBusiness { get; set; }
                        public long DedSec35AD { get; set; }
                        public long ProfitLossSpecifiedBusFinal { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }

                        /// <summary>
                        /// Each list item wraps one string, so items serialize as objects with a
                        /// single DedUs35ADSubSec5 key, not as bare strings.
                        /// </summary>
                        public class DedUs35ADSubSec5DtlsJson
                        {
                            public string DedUs35ADSubSec5 { get; set; }
                        }
                    }

                    public class SpecBusinessIncJson
                    {
                        public long NetPLFrmSpecBus { get; set; }
                        public long AdditionUs28to44DB { get; set; }
                        public long DeductUs28to44DB { get; set; }
                        public long AdjustedPLFrmSpecuBus { get; set; }
                    }

                    /// <summary>
                    /// Per-section amounts with a stored TotDeemedProfitBusUs: with 100 in
                    /// Section44AD and 50 in Section44ADA, the total still serializes as 0 unless
                    /// the caller sets it, since nothing sums the members.
                    /// </summary>
                    public class DeemedProfitBusUsJson
                    {
                        public long Section44AD { get; set; }
                        public long Section44ADA { get; set; }
                        public long Section44AE { get; set; }
                        public long Section44B { get; set; }
                        public long Section44BB { get; set; }
                        public long Section44BBA { get; set; }
                        public long Section44DA { get; set; }
                        public long FirstSchTActOther { get; set; }
                        public long TotDeemedProfitBusUs { get; set; }
                    }

                    /// <summary>
                    /// Two allowance lines and a stored total; TotDeprAllowITAct is not computed
                    /// from the two lines above it.
                    /// </summary>
                    public class DepreciationAllowITAct32Json
                    {
                        public long DepreciationAllowUs32_1_ii { get; set; }
                        public long DepreciationAllowUs32_1_i { get; set; }
                        public long TotDeprAllowITAct { get; set; }
                    }

                    public class SchBpHeadsIncTypeJson
                    {
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                        public long Dividend { get; set; }
                        public long OtherThanDividend { get; set; }
                        public long UnderSec115BBF { get; set; }
                        public long UnderSec115BBG { get; set; }
                        public long UnderSec115BBH { get; set; }
                    }


                    /// <summary>
                    /// Same keys as SchBpHeadsIncTypeJson minus Dividend and OtherThanDividend; the
                    /// two are unrelated types, so moving values between them means copying member
                    /// by member.
                    /// </summary>
                    public class SchBpHeadsIncTypeExpenseJson
                    {
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                        public long UnderSec115BBF { get; set; }
                        public long UnderSec115BBG { get; set; }
                        public long UnderSec115BBH { get; set; }
                    }

                    public class ProfitFrmActCvrdJson
                    {
                        public long ProfitFrmActCvrdUndrRule7 { get; set; }
                        public long ProfitFrmActCvrdUndrRule7A { get; set; }
                        public long ProfitFrmActCvrdUndrRule7B1 { get; set; }
                        public long ProfitFrmActCvrdUndrRule7B1A { get; set; }
                        public long ProfitFrmActCvrdUndrRule8 { get; set; }
                    }

                    /// <summary>
                    /// Members parallel the Section fields of DeemedProfitBusUsJson under
                    /// ProfitLossUs names; the last member is named FirstSchITActOthr115B here and
                    /// FirstSchTActOther there, so its JSON key differs as well.
                    /// </summary>
                    public class ProfitLossInclRefrdSecJson
                    {
                        public long ProfitLossUs44AD { get; set; }
                        public long ProfitLossUs44ADA { get; set; }
                        public long ProfitLossUs44AE { get; set; }
                        public long ProfitLossUs44B { get; set; }
                        public long ProfitLossUs44BB { get; set; }
                        public long ProfitLossUs44BBA { get; set; }
                        public long ProfitLossUs44DA { get; set; }
                        public long FirstSchITActOthr115B { get; set; }
                    }

                    public class IncCredPLJson
                    {
                        public long FirmShareInc { get; set; }
                        public long AOPBOISharInc { get; set; }

                        /// <summary>
                        /// Omitted when null; an empty list still serializes as []. OthExempInc and
                        /// TotExempInc below are stored separately and not summed from these items.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OtherExmptIncDtlsJson> OtherExmptIncDtls { get; set; }

                        public long OthExempInc { get; set; }
                        public long TotExempInc { get; set; }

                        /// <summary>
                        /// One named revenue amount per item; OperatingRevenueName is written as
                        /// given, null included under default settings.
                        /// </summary>
                        public class OtherExmptIncDtlsJson
                        {
                            public string OperatingRevenueName { get; set; }
                            public long OperatingRevenueAmt { get; set; }
                        }
                    }


                }
            }
        }
    }
}
