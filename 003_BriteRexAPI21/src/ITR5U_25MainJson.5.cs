/*
 * Declares nested data classes that Newtonsoft.Json writes to, or fills from, a nested JSON
 * document. The classes cover house property rent and loan interest, a business income
 * computation, depreciation schedules for plant and machinery and for other assets, and summaries
 * of those schedules. The nesting of the C# classes mirrors the nesting of the JSON objects, and
 * no JsonProperty gives a name, so each property name is used as its JSON key exactly as written.
 * Nothing here calculates or checks an amount: every total, balance or after-set-off field holds
 * whatever the caller assigns before serialization. Output is trimmed in two ways.
 * NullValueHandling.Ignore drops reference-typed members left null, and ShouldSerialize methods,
 * which Json.NET finds by naming convention, drop a few members when zero or empty.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5U_25MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                #region IncomeHP
                public partial class ScheduleHPJson
                {
                    public partial class PropertyDetailsJson
                    {
                        public partial class RentdetailsJson
                        {
                            /// <summary>
                            /// Json.NET calls this method by name when writing
                            /// ArrearsUnrealizedRentRcvd, and the key is emitted only for a
                            /// non-zero amount: 0 is left out, while 2500 or -2500 are written.
                            /// Reading JSON is not affected, so a document without the key simply
                            /// leaves the property at 0.
                            /// </summary>
                            public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                            {
                                if (ArrearsUnrealizedRentRcvd != 0)
                                    return true;
                                else
                                    return false;
                            }

                            /// <summary>
                            /// With default serializer settings this is written on every
                            /// serialization, including when it is 0, because it has neither a
                            /// ShouldSerialize method nor an ignore attribute.
                            /// </summary>
                            public long IncomeOfHP {
                                get;
                                set;
                            }
                        }

                    }
                }
                #endregion
                /// <summary>
                /// Holds one entry per loan together with a single total. TotalInterestUs24B is
                /// stored on its own and is not added up from the InterestUs24B values of the
                /// entries, so any agreement between the two depends on the caller.
                /// </summary>
                public class Section24BJSon
                {
                    /// <summary>
                    /// A null list is left out of the JSON, but an empty list is still written as
                    /// []. Reading a document without this key leaves the property null, so code
                    /// that iterates it must check for null first.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Section24BDtlsJson> Section24BDtls { get; set; }


                    public long TotalInterestUs24B { get; set; }
                    /// <summary>
                    /// Describes one loan. The lender details are free-form strings and the amounts
                    /// are whole numbers held in long.
                    /// </summary>
                    public class Section24BDtlsJson
                    {
                        public string LoanTknFrom { get; set; }
                        public string BankOrInstnName { get; set; }
                        public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                        /// <summary>
                        /// The date is kept as a string, so no format is enforced here and whatever
                        /// text is set is written unchanged.
                        /// </summary>
                        public string DateofLoan { get; set; }
                        /// <summary>
                        /// Json.NET calls this while writing DateofLoan. Null and "" both return
                        /// false, so the key is dropped, while any other text is written, even text
                        /// made only of spaces.
                        /// </summary>
                        public bool ShouldSerializeDateofLoan()
                        {
                            if (String.IsNullOrEmpty(DateofLoan))
                                return false;
                            else
                                return true;
                        }
                        public long TotalLoanAmt { get; set; }
                        public long LoanOutstndngAmt { get; set; }
                        public long InterestUs24B { get; set; }

                    }
                }
                #region IncomeBP
                /// <summary>
                /// Top-level container for the business income computation. Its four nested objects
                /// carry no ignore attribute, so any left unset are written as explicit nulls, and
                /// IncChrgUnHdProftGain is written even when it is 0.
                /// </summary>
                public class CorpScheduleBPJson
                {
                    public BusinessIncOthThanSpecJson BusinessIncOthThanSpec { get; set; }
                    public SpecBusinessIncJson SpecBusinessInc { get; set; }
                    public IncSpecifiedBusinessJson IncSpecifiedBusiness { get; set; }
                    public long IncChrgUnHdProftGain { get; set; }
                    public BusSetoffCurrYrJson BusSetoffCurrYr { get; set; }

                    /// <summary>
                    /// SpeculativeInc and SpecifiedInc share the BusLossCurrYearSetoffTypeJson
                    /// shape, so any change to that class changes both JSON objects at once.
                    /// </summary>
                    public class BusSetoffCurrYrJson
                    {
                        public long LossSetOffOnBusLoss { get; set; }
                        public BusLossCurrYearSetoffTypeJson SpeculativeInc { get; set; }
                        public BusLossCurrYearSetoffTypeJson SpecifiedInc { get; set; }
                        public long TotLossSetOffOnBus { get; set; }
                        public long LossRemainSetOffOnBus { get; set; }
                        /// <summary>
                        /// Holds three independent amounts. No code here ties IncOfCurYrAfterSetOff
                        /// to the other two, so the caller must fill all three.
                        /// </summary>
                        public class BusLossCurrYearSetoffTypeJson
                        {
                            public long IncOfCurYrUnderThatHead { get; set; }
                            public long BusLossSetoff { get; set; }
                            public long IncOfCurYrAfterSetOff { get; set; }
                        }
                    }

                    /// <summary>
                    /// A flat set of amounts with one stored field per line of the computation.
                    /// None of the long fields has a ShouldSerialize method, so each is written
                    /// even when it is 0.
                    /// </summary>
                    public class BusinessIncOthThanSpecJson
                    {
                        public long ProfBfrTaxPL { get; set; }
                        public long NetPLFromSpecBus { get; set; }
                        public long NetProfLossSpecifiedBus { get; set; }
                        /// <summary>
                        /// Unlike ExpDebToPLOthHeadDtls below, this member has no
                        /// NullValueHandling.Ignore, so when left null it is written as an explicit
                        /// null rather than omitted.
                        /// </summary>
                        public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }
                        public long PLUs44sChapXIIGOthrUs115B { get; set; }
                        public ProfitLossInclRefrdSecJson ProfitLossInclRefrdSec { get; set; }
                        public long TotalProfitFrmActCvrd { get; set; }
                        public ProfitFrmActCvrdJson ProfitFrmActCvrd { get; set; }
                        public IncCredPLJSon IncCredPL { get; set; }
                        public long BalancePLOthThanSpecBus { get; set; }
                        /// <summary>
                        /// Left out of the output when null. Its type lacks the Dividend and
                        /// OtherThanDividend members that SchBpHeadsIncTypeJson has, so the
                        /// income-side and expense-side JSON objects differ in shape.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchBpHeadsIncTypeExpenseJson ExpDebToPLOthHeadDtls { get; set; }
                        public long ExpDebToPLExemptInc { get; set; }
                        public long ExpDebToPLExemptIncDisAllwUs14A { get; set; }
                        public long TotExpDebPL { get; set; }
                        public long AdjustedPLOthThanSpecBus { get; set; }
                        public long DepreciationDebPLCosAct { get; set; }
                        /// <summary>
                        /// Without an ignore attribute, an unset depreciation object is written as
                        /// null.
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
                        /// <summary>
                        /// Underscores in names such as DeductUs32_1_iii pass straight into the
                        /// JSON keys, because the property names are used as keys. Renaming the
                        /// property therefore changes the key.
                        /// </summary>
                        public long DeductUs32_1_iii { get; set; }
                        public long DebPLUs35ExcessAmt { get; set; }
                        public long AmtDisallUs40NowAllow { get; set; }
                        public long AmtDisallUs43BNowAllow { get; set; }
                        public long AnyOthAmtAllDeduct { get; set; }
                        public long DecProfIncLossAccICDSAdj { get; set; }
                        public long TotDeductionAmts { get; set; }
                        public long PLAftAdjDedBusOthThanSpec { get; set; }
                        /// <summary>
                        /// Written as null when unset. Its total field is not computed from its
                        /// parts.
                        /// </summary>
                        public DeemedProfitBusUsJson DeemedProfitBusUs { get; set; }
                        public long NetPLAftAdjBusOthThanSpec { get; set; }
                        public long NetPLBusOthThanSpec7A7B7C { get; set; }
                        /// <summary>
                        /// These five rule-based amounts sit beside ProfitFrmActCvrd, which holds a
                        /// parallel set of five fields. The two sets are stored separately and
                        /// nothing here copies values between them.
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
                    /// Amounts for the specified business together with an optional list of text
                    /// entries. ProfitLossSpecifiedBusFinal is stored, not derived from the amounts
                    /// above it.
                    /// </summary>
                    public class IncSpecifiedBusinessJson
                    {
                        public long NetPLFrmSpecifiedBus { get; set; }
                        public long AddSec28to44DB { get; set; }
                        public long DedSec28to44DBOTDedSec35AD { get; set; }
                        public long ProfitLossSpecifiedBusiness { get; set; }
                        public long DedSec35AD { get; set; }
                        public long ProfitLossSpecifiedBusFinal { get; set; }
                        /// <summary>
                        /// A null list is omitted, while an empty list is written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }
                        /// <summary>
                        /// A wrapper holding one string, so each list element is written as an
                        /// object with a single DedUs35ADSubSec5 key rather than as a bare string.
                        /// </summary>
                        public class DedUs35ADSubSec5DtlsJson
                        {
                            public string DedUs35ADSubSec5 { get; set; }

                        }
                    }


                    /// <summary>
                    /// Four amounts, each written even when 0. AdjustedPLFrmSpecuBus is stored, not
                    /// derived from the other three.
                    /// </summary>
                    public class SpecBusinessIncJson
                    {
                        public long NetPLFrmSpecBus { get; set; }
                        public long AdditionUs28to44DB { get; set; }
                        public long DeductUs28to44DB { get; set; }
                        public long AdjustedPLFrmSpecuBus { get; set; }
                    }

                    /// <summary>
                    /// TotDeemedProfitBusUs is a plain stored value and is not computed from the
                    /// nine amounts above it. For example, setting Section44AD to 500 leaves the
                    /// total at 0 until the caller sets it.
                    /// </summary>
                    public class DeemedProfitBusUsJson
                    {
                        public long Section44AD { get; set; }
                        public long Section44ADA { get; set; }
                        public long Section44AE { get; set; }
                        public long Section44B { get; set; }
                        public long Section44BB { get; set; }
                        public long Section44BBA { get; set; }
                        public long Section44BBC { get; set; }
                        public long Section44DA { get; set; }
                        public long FirstSchTActOther { get; set; }
                        public long TotDeemedProfitBusUs { get; set; }
                    }

                    /// <summary>
                    /// TotDeprAllowITAct is stored separately from the two amounts above it, and
                    /// its value is whatever the caller assigns.
                    /// </summary>
                    public class DepreciationAllowITAct32Json
                    {
                        public long DepreciationAllowUs32_1_ii { get; set; }
                        public long DepreciationAllowUs32_1_i { get; set; }
                        public long TotDeprAllowITAct { get; set; }
                    }

                    /// <summary>
                    /// Income amounts split by head, used for IncRecCredPLOthHeadDtls. All eight
                    /// fields are written even when they are 0.
                    /// </summary>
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
                    /// The expense counterpart, with six of the eight income-side fields, used for
                    /// ExpDebToPLOthHeadDtls.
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

                    /// <summary>
                    /// Five amounts parallel to the rule-based fields of
                    /// BusinessIncOthThanSpecJson. They are held independently of those fields.
                    /// </summary>
                    public class ProfitFrmActCvrdJson
                    {
                        public long ProfitFrmActCvrdUndrRule7 { get; set; }
                        public long ProfitFrmActCvrdUndrRule7A { get; set; }
                        public long ProfitFrmActCvrdUndrRule7B1 { get; set; }
                        public long ProfitFrmActCvrdUndrRule7B1A { get; set; }
                        public long ProfitFrmActCvrdUndrRule8 { get; set; }
                    }

                    /// <summary>
                    /// Nine amounts, each written even when it is 0.
                    /// </summary>
                    public class ProfitLossInclRefrdSecJson
                    {
                        public long ProfitLossUs44AD { get; set; }
                        public long ProfitLossUs44ADA { get; set; }
                        public long ProfitLossUs44AE { get; set; }
                        public long ProfitLossUs44B { get; set; }
                        public long ProfitLossUs44BB { get; set; }
                        public long ProfitLossUs44BBA { get; set; }
                        public long ProfitLossUs44BBC { get; set; }
                        public long ProfitLossUs44DA { get; set; }
                        public long FirstSchITActOthr115B { get; set; }
                    }

                    /// <summary>
                    /// TotExempInc is stored, not summed from FirmShareInc, AOPBOISharInc and
                    /// OthExempInc.
                    /// </summary>
                    public class IncCredPLJSon
                    {
                        public long FirmShareInc { get; set; }
                        public long AOPBOISharInc { get; set; }
                        /// <summary>
                        /// Omitted from the JSON when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OtherExmptIncDtlJson OtherExmptIncDtl { get; set; }
                        public long OthExempInc { get; set; }
                        public long TotExempInc { get; set; }
                        /// <summary>
                        /// Pairs one named dividend amount with a list of named revenue amounts,
                        /// where the names are free text.
                        /// </summary>
                        public class OtherExmptIncDtlJson
                        {
                            public string OperatingDividendName { get; set; }
                            public long OperatingDividendAmt { get; set; }
                            /// <summary>
                            /// A null list is dropped from the output, and an empty list is written
                            /// as [].
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }
                            public class OtherExmptIncDtlsJSon
                            {
                                public string OperatingRevenueName { get; set; }
                                public long OperatingRevenueAmt { get; set; }

                            }

                        }

                    }

                }

                #endregion
                #region ScheduleDPM
                /// <summary>
                /// Holds the plant and machinery depreciation blocks, one per rate.
                /// </summary>
                public class ScheduleDPMJson
                {
                    public PlantMachineryJSon PlantMachinery { get; set; }

                    public class PlantMachineryJSon
                    {
                        /// <summary>
                        /// Rate15, Rate30 and Rate40 share RateDtlsJSon, whose DepreciationDetail
                        /// resolves to the PlantMachineryJSon-level DepreciationDetailDPMJson, the
                        /// shape with additions split by period and half-rate fields. Rate45 uses
                        /// Rate45DtlsJSon, whose member resolves to the smaller class of the same
                        /// name nested inside it. Renaming or moving either class changes which
                        /// shape a block gets.
                        /// </summary>
                        public RateDtlsJSon Rate15 { get; set; }
                        public RateDtlsJSon Rate30 { get; set; }
                        public RateDtlsJSon Rate40 { get; set; }
                        public Rate45DtlsJSon Rate45 { get; set; }
                        public class RateDtlsJSon
                        {
                            /// <summary>
                            /// When null, the detail is dropped and the block is written as {}. A
                            /// null Rate15 itself is written as null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                        }
                        public class Rate45DtlsJSon
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                            /// <summary>
                            /// The smaller detail shape used only by the 45 percent block. It has
                            /// no additions split by holding period and no half-rate or
                            /// additional-depreciation fields.
                            /// </summary>
                            public class DepreciationDetailDPMJson
                            {
                                public long WDVFirstDay { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public long AdjustmentSec115BAC { get; set; }
                                /// <summary>
                                /// Writes AdjustmentSec115BAC only when it is non-zero, so 0 is
                                /// dropped and -1200 is written. Because a long can never hold
                                /// null, this method is what removes the zero case.
                                /// </summary>
                                public bool ShouldSerializeAdjustmentSec115BAC()
                                {
                                    if (AdjustmentSec115BAC != 0)
                                        return true;
                                    else
                                        return false;
                                }
                                /// <summary>
                                /// With no ShouldSerializeTotal method, Total is written even when
                                /// it is 0.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public long Total { get; set; }
                                public long RealizationTotalPeriod { get; set; }
                                public long FullRateDeprAmt { get; set; }
                                public long DepreciationAtFullRate { get; set; }
                                public long TotalDepreciation { get; set; }
                                public long DepDisAllowUs38_2 { get; set; }
                                public long NetAggregateDepreciation { get; set; }
                                public long ProportionateAggDepreciation { get; set; }
                                public long ExpdrOnTrforSaleAsset { get; set; }
                                public long CapGainUs50 { get; set; }
                                public long WDVLastDay { get; set; }
                            }
                        }
                        /// <summary>
                        /// The full detail shape for the 15, 30 and 40 percent blocks. Additions
                        /// are split by holding period, each with its own full-rate or half-rate
                        /// base, plus three additional-depreciation amounts.
                        /// </summary>
                        public class DepreciationDetailDPMJson
                        {
                            public long WDVFirstDay { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public long AdjustmentSec115BAC { get; set; }
                            /// <summary>
                            /// Follows the same rule as the copy in Rate45DtlsJSon, but the two
                            /// classes are separate, so a change to one does not carry over to the
                            /// other.
                            /// </summary>
                            public bool ShouldSerializeAdjustmentSec115BAC()
                            {
                                if (AdjustmentSec115BAC != 0)
                                    return true;
                                else
                                    return false;
                            }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public long Total { get; set; }
                            public long AdditionsGrThan180Days { get; set; }
                            public long RealizationTotalPeriod { get; set; }
                            public long FullRateDeprAmt { get; set; }
                            public long AdditionsLessThan180Days { get; set; }
                            public long RealizationPeriodDuringYear { get; set; }
                            public long HalfRateDeprAmt { get; set; }
                            public long DepreciationAtFullRate { get; set; }
                            public long DepreciationAtHalfRate { get; set; }
                            public long AddlnDeprOnGT180DayAdditions { get; set; }
                            public long AddlnDeprDuringYearAdditions { get; set; }
                            public long AddlnDeprOnLessThan180DayAdditions { get; set; }
                            public long TotalDepreciation { get; set; }
                            public long DepDisAllowUs38_2 { get; set; }
                            public long NetAggregateDepreciation { get; set; }
                            public long ProportionateAggDepreciation { get; set; }
                            public long ExpdrOnTrforSaleAsset { get; set; }
                            public long CapGainUs50 { get; set; }
                            public long WDVLastDay { get; set; }
                        }
                    }
                }
                #endregion
                #region ScheduleDOA
                /// <summary>
                /// Holds five asset categories. Land keeps only WDVFirstDay and WDVLastDay, while
                /// every other category uses DepreciationDetailDOAJson through its rate classes.
                /// </summary>
                public class ScheduleDOAJson
                {
                    public LandJSon Land { get; set; }
                    public BuildingJSon Building { get; set; }
                    public FurniturefittingsJSon FurnitureFittings { get; set; }
                    public IntangibleassetsJSon IntangibleAssets { get; set; }
                    public ShipsJSon Ships { get; set; }
                    public class LandJSon
                    {
                        public DepreciationDetailForLandJSon DepreciationDetail { get; set; }
                        public class DepreciationDetailForLandJSon
                        {
                            public long WDVFirstDay { get; set; }
                            public long WDVLastDay { get; set; }
                        }

                    }
                    /// <summary>
                    /// The three rate classes are distinct types with the same shape, and each
                    /// points to the DepreciationDetailDOAJson declared on ScheduleDOAJson.
                    /// </summary>
                    public class BuildingJSon
                    {
                        public Rate5JSon Rate5 { get; set; }
                        public Rate10JSon Rate10 { get; set; }
                        public Rate40JSon Rate40 { get; set; }
                        public class Rate5JSon
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                        public class Rate10JSon
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                        public class Rate40JSon
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }

                    }
                    /// <summary>
                    /// This Rate10JSon is a different type from BuildingJSon.Rate10JSon despite
                    /// sharing the name, so outside code must qualify it by its enclosing class.
                    /// </summary>
                    public class FurniturefittingsJSon
                    {
                        public Rate10JSon Rate10 { get; set; }
                        public class Rate10JSon
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }

                    }
                    /// <summary>
                    /// Holds a single rate block. A null DepreciationDetail is written as {}.
                    /// </summary>
                    public class IntangibleassetsJSon
                    {
                        public Rate25JSon Rate25 { get; set; }
                        public class Rate25JSon
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }

                    }
                    /// <summary>
                    /// Holds a single rate block. A null DepreciationDetail is written as {}.
                    /// </summary>
                    public class ShipsJSon
                    {
                        public Rate20JSon Rate20 { get; set; }
                        public class Rate20JSon
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }

                    }
                    /// <summary>
                    /// Shared by every non-land block in this schedule. Unlike the plant and
                    /// machinery shapes it has no AdjustmentSec115BAC, Total or
                    /// additional-depreciation fields, so all of its amounts are written even when
                    /// they are 0.
                    /// </summary>
                    public class DepreciationDetailDOAJson
                    {
                        public long WDVFirstDay { get; set; }
                        public long AdditionsGrThan180Days { get; set; }
                        public long RealizationTotalPeriod { get; set; }
                        public long FullRateDeprAmt { get; set; }
                        public long AdditionsLessThan180Days { get; set; }
                        public long RealizationPeriodDuringYear { get; set; }
                        public long HalfRateDeprAmt { get; set; }
                        public long DepreciationAtFullRate { get; set; }
                        public long DepreciationAtHalfRate { get; set; }
                        public long TotalDepreciation { get; set; }
                        public long DepDisAllowUs38_2 { get; set; }
                        public long NetAggregateDepreciation { get; set; }
                        public long ProportionateAggDepreciation { get; set; }
                        public long ExpdrOnTrforSaleAsset { get; set; }
                        public long CapGainUs50 { get; set; }
                        public long WDVLastDay { get; set; }
                    }
                }
                #endregion
                #region ScheduleDEP
                /// <summary>
                /// Wraps the depreciation summary in a single member, which is written as null when
                /// unset.
                /// </summary>
                public class ScheduleDEPJson
                {
                    public SummaryfromdeprschJSon SummaryFromDeprSch { get; set; }
                }

                /// <summary>
                /// Declared directly under ITR5Json rather than inside ScheduleDEPJson. Furniture,
                /// intangible assets and ships are single amounts, while plant and machinery and
                /// buildings are broken out per rate. TotalDepreciation is stored, not summed from
                /// the others.
                /// </summary>
                public class SummaryfromdeprschJSon
                {
                    public PlantmachinerysummaryJSon PlantMachinerySummary { get; set; }
                    public BuildingsummaryJSon BuildingSummary { get; set; }
                    public long FurnitureSummary { get; set; }
                    public long IntangibleAssetSummary { get; set; }
                    public long ShipsSummary { get; set; }
                    public long TotalDepreciation { get; set; }
                }
                /// <summary>
                /// Holds one total per plant and machinery rate block. TotPlntMach is stored
                /// separately and is not added up here.
                /// </summary>
                public class PlantmachinerysummaryJSon
                {
                    public long DeprBlockTot15Percent { get; set; }
                    public long DeprBlockTot30Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long DeprBlockTot45Percent { get; set; }
                    public long TotPlntMach { get; set; }
                }
                /// <summary>
                /// Holds one total per building rate block. TotBuildng is stored, not computed from
                /// the three rates.
                /// </summary>
                public class BuildingsummaryJSon
                {
                    public long DeprBlockTot5Percent { get; set; }
                    public long DeprBlockTot10Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long TotBuildng { get; set; }
                }

                #endregion
                #region ScheduleDCG
                /// <summary>
                /// Wraps a single SummaryfromdeprschcgJSon member, which has no ignore attribute
                /// and is therefore written as null when unset.
                /// </summary>
                public class ScheduleDCGJson
                {
                    public SummaryfromdeprschcgJSon SummaryFromDeprSchCG { get; set; }
                }
                #endregion
            }
        }
    }
}
