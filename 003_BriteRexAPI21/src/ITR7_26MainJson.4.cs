/*
 * Defines the objects that Newtonsoft.Json writes to, and reads back from, a nested JSON document.
 * ITR7Json holds schedule classes whose nested classes mirror the JSON nesting one to one, and
 * under the default contract resolver the property names are the keys. No class computes anything:
 * totals such as Tot562x, TotDeductions or IncOfCurYrAfterSetOff hold exactly what the filling
 * code assigns, so that code must keep them consistent with their parts. Output shape is
 * controlled only by NullValueHandling.Ignore attributes, which omit a null property, and three
 * ShouldSerialize methods, which drop a zero amount or an empty flag. Several small classes back
 * more than one property, so editing one changes every key that uses it.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR7_26MainJson
    {
        public partial class ITR7Json
        {

            public partial class ScheduleOSJson
            {
                public partial class IncOthThanOwnRaceHorseJson
                {
                    /// <summary>
                    /// These long amounts have no attribute and no ShouldSerialize method, so a
                    /// zero is written as 0 rather than omitted, unless the serializer's own
                    /// DefaultValueHandling setting drops defaults. When reading, a missing key
                    /// leaves the value at 0.
                    /// </summary>
                    public long IntrstFrmOthers { get; set; }
                    public long RentFromMachPlantBldgs { get; set; }
                    public long Tot562x { get; set; }
                    public long Aggrtvaluewithoutcons562x { get; set; }
                    public long Immovpropwithoutcons562x { get; set; }
                    public long Immovpropinadeqcons562x { get; set; }
                    public long Anyotherpropwithoutcons562x { get; set; }
                    public long Anyotherpropinadeqcons562x { get; set; }
                    public long IncDisallwnExmpUs10 { get; set; }
                    public long SumRecdPrYrBusTRU562xii { get; set; }
                    public long AnyOtherIncome { get; set; }
                    /// <summary>
                    /// With Ignore, a null OthersInc produces no OthersInc key at all instead of
                    /// "OthersInc": null, and a JSON null on input is skipped so the property stays
                    /// null. An attribute on the property takes precedence over the serializer-wide
                    /// null setting.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                    /// <summary>
                    /// IncChargeableSpecialRates is a plain stored value; nothing here sums the
                    /// LtryPzzlChrgblUs115BB, IncChrgblUs115BBJ or IncChrgblUs115BBE amounts into
                    /// it.
                    /// </summary>
                    public long IncChargeableSpecialRates { get; set; }
                    public long LtryPzzlChrgblUs115BB { get; set; }
                    public long IncChrgblUs115BBJ { get; set; }
                    public long IncChrgblUs115BBE { get; set; }
                    public long CashCreditsUs68 { get; set; }
                    public long UnExplndInvstmntsUs69 { get; set; }
                    public long UnExplndMoneyUs69A { get; set; }
                    public long UnDsclsdInvstmntsUs69B { get; set; }
                    public long UnExplndExpndtrUs69C { get; set; }
                    public long AmtBrwdRepaidOnHundiUs69D { get; set; }

                    public long OthersGross { get; set; }


                    /// <summary>
                    /// The list is left out only when the reference is null; an empty list is still
                    /// written as []. A caller that wants the key gone must leave it null rather
                    /// than assign a new empty list.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }

                    public long PassThrIncOSChrgblSplRate { get; set; }

                    /// <summary>
                    /// The same null rule as OthersGrossDtls applies, but its items use
                    /// PTIOthersGrossDtlsJson, which, unlike OthersGrossDtlsJson, drops a zero
                    /// SourceAmount.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }

                    /// <summary>
                    /// When null, the whole special-rate block, including any NRIOsDTAA entries, is
                    /// absent from the output.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }

                    /// <summary>
                    /// Deductions has no Ignore attribute, so under default settings a null
                    /// Deductions is written as an explicit null, while OthersInc, OthersGrossDtls,
                    /// PTIOthersGrossDtls and IncChargblSplRateOS disappear when null.
                    /// </summary>
                    public DeductionsJson Deductions { get; set; }
                    public long AmtNotDeductibleUs58 { get; set; }
                    public long ProfitChargTaxUs59 { get; set; }
                    public long BalanceNoRaceHorse { get; set; }

                    /// <summary>
                    /// The wrapper's only content is the list, so the JSON nests entries one level
                    /// deeper, as OthersInc.OthersIncDtls[...], not as a bare array. The inner list
                    /// has no Ignore attribute, so a wrapper holding a null list writes
                    /// OthersIncDtls: null.
                    /// </summary>
                    public class OthersIncJson
                    {
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                        /// <summary>
                        /// Each entry pairs a free-text nature with its amount, and both are always
                        /// written, including an amount of 0.
                        /// </summary>
                        public class OthersIncDtlsJson
                        {
                            public string OthNatOfInc { get; set; }
                            public long OthAmount { get; set; }
                        }
                    }

                    /// <summary>
                    /// This has the same two members as OthersGrossDtlsJson and differs only in the
                    /// SourceAmount rule below.
                    /// </summary>
                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }

                        public long SourceAmount { get; set; }

                        /// <summary>
                        /// Newtonsoft calls a public bool method named ShouldSerialize plus a
                        /// property name before writing that property. An entry with SourceAmount 0
                        /// is written with only SourceDescription, while 2500 gives both keys;
                        /// negative amounts are non-zero and are kept. Reading the shortened entry
                        /// back gives SourceAmount 0 again, so the round trip keeps the value.
                        /// </summary>
                        public bool ShouldSerializeSourceAmount()
                        {
                            if (SourceAmount != 0) return true; else return false;
                        }
                    }

                    /// <summary>
                    /// TotalOSGrossChargblSplRate is a stored value, not summed from the NRIOsDTAA
                    /// entries, so the filling code has to keep the two in step.
                    /// </summary>
                    public class IncChargblSplRateOSJson
                    {
                        public long TotalOSGrossChargblSplRate { get; set; }

                        /// <summary>
                        /// When this is null the block is written with only
                        /// TotalOSGrossChargblSplRate.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { get; set; }
                        public class NRIOsDTAAJson
                        {
                            /// <summary>
                            /// This list has no Ignore attribute, so an NRIOsDTAA object with a
                            /// null list writes NRIDTAADtlsSchOS: null.
                            /// </summary>
                            public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }

                            public class NRIDTAADtlsSchOSJson
                            {
                                public long DTAAamt { get; set; }
                                public string NatureOfIncome { get; set; }
                                /// <summary>
                                /// The key stays all lower-case as countryname because no
                                /// JsonProperty name is given and the default resolver uses the
                                /// property name as written.
                                /// </summary>
                                public string countryname { get; set; }
                                public string CountryCode { get; set; }
                                public string DTAAarticle { get; set; }
                                /// <summary>
                                /// Both rates are long, so only whole numbers can be held; a
                                /// fractional JSON value here would not read in as a whole-number
                                /// rate.
                                /// </summary>
                                public long RateAsPerTreaty { get; set; }

                                public string TaxRescertifiedFlag { get; set; }

                                /// <summary>
                                /// The key is dropped for both null and "" because of
                                /// string.IsNullOrEmpty, so an empty flag can never be emitted;
                                /// whitespace such as " " is not empty and is written. After a
                                /// round trip an omitted flag comes back as null, not "".
                                /// </summary>
                                public bool ShouldSerializeTaxRescertifiedFlag()
                                {
                                    if (string.IsNullOrEmpty(TaxRescertifiedFlag)) return false; else return true;
                                }
                                public string ItemNoincl { get; set; }
                                public long RateAsPerITAct { get; set; }


                                public long ApplicableRate { get; set; }

                                /// <summary>
                                /// ApplicableRate is omitted when it is 0. For example,
                                /// RateAsPerITAct 30 with ApplicableRate 0 is written without an
                                /// ApplicableRate key, while RateAsPerTreaty, RateAsPerITAct and
                                /// DTAAamt stay in the output even at 0 because they have no such
                                /// method.
                                /// </summary>
                                public bool ShouldSerializeApplicableRate()
                                {
                                    if (ApplicableRate != 0) return true; else return false;
                                }
                            }
                        }
                    }
                    /// <summary>
                    /// This has the same members as PTIOthersGrossDtlsJson but no ShouldSerialize
                    /// method, so a zero SourceAmount is written here as 0.
                    /// </summary>
                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }

                        public long SourceAmount { get; set; }
                    }

                    /// <summary>
                    /// TotDeductions is stored as given, not computed from Expenses, Depreciation,
                    /// UsrIntExp57 and IntExp57, and all five keys are written even when zero.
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
                /// BalanceOwnRaceHorse is a stored value; nothing here derives it from Receipts,
                /// DeductSec57 or the other amounts.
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
                /// DividendDTAAJson each wrap one DateRangeTypeOSJson without an Ignore attribute.
                /// Their JSON is therefore {"DateRange": {...}} with the same five keys, or
                /// "DateRange": null when unset.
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
                /// This class holds five amount buckets, each written under its field name. Nothing
                /// checks that they add up to any total held elsewhere.
                /// </summary>
                public class DateRangeTypeOSJson
                {
                    public long Upto15Of6 { get; set; }
                    public long Up16Of6To15Of9 { get; set; }
                    public long Up16Of9To15Of12 { get; set; }
                    public long Up16Of12To15Of3 { get; set; }
                    public long Up16Of3To31Of3 { get; set; }
                }

            }

            /// <summary>
            /// The flag and method fields are plain strings, so whatever value the caller sets is
            /// written unchanged, with no check against an allowed set.
            /// </summary>
            public class ScheduleOAJson
            {
                public string IncUnHeadBPFlag { get; set; }

                /// <summary>
                /// NatOfBus is a list of wrappers that each hold their own list, giving the nested
                /// shape NatOfBus[i].NatureOfBusiness[j]. The outer list is omitted when null, but
                /// a null inner list is written as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBusJson> NatOfBus { get; set; }

                /// <summary>
                /// Unlike the long amounts elsewhere this is an int, so reading a JSON number
                /// outside the int range throws during deserialization.
                /// </summary>
                public int NumberOfBranches { get; set; }
                public string MethodOfAcct { get; set; }
                public string ChangeInAcctMethFlg { get; set; }
                public long ProfDeviatDueAcctMeth { get; set; }

                /// <summary>
                /// MethodOfValClgStk is not marked Ignore, so a null here is written explicitly as
                /// null.
                /// </summary>
                public MethodOfValClgStkJson MethodOfValClgStk { get; set; }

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

            /// <summary>
            /// This holds three nested computation blocks, the final IncChrgUnHdProftGain amount
            /// and the current-year set-off. IncChrgUnHdProftGain is stored, not summed from the
            /// blocks.
            /// </summary>
            public class CorpScheduleBPJson
            {
                public BusinessIncOthThanSpecJson BusinessIncOthThanSpec { get; set; }

                public SpecBusinessIncJson SpecBusinessInc { get; set; }

                public IncSpecifiedBusinessJson IncSpecifiedBusiness { get; set; }

                public long IncChrgUnHdProftGain { get; set; }

                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }

                /// <summary>
                /// SpeculativeInc and SpecifiedInc have identical members but are separate nested
                /// types. Each is dropped when null, while LossSetOffOnBus, TotLossSetOffOnBus and
                /// LossRemainSetOffOnBus are always written.
                /// </summary>
                public class BusSetoffCurrYrJSon
                {
                    public long LossSetOffOnBusLoss { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SpeculativeIncJSon SpeculativeInc { get; set; }

                    public class SpeculativeIncJSon
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SpecifiedIncJSon SpecifiedInc { get; set; }

                    public class SpecifiedIncJSon
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    public long TotLossSetOffOnBus { get; set; }
                    public long LossRemainSetOffOnBus { get; set; }
                }


                /// <summary>
                /// This is a long run of stored amounts with a few nested blocks. Totals such as
                /// TotExpDebPL, TotDeductionAmts and NetPLAftAdjBusOthThanSpec have no logic behind
                /// them and hold whatever the filling code assigns.
                /// </summary>
                public class BusinessIncOthThanSpecJson
                {
                    public long ProfBfrTaxPL { get; set; }
                    public long NetPLFromSpecBus { get; set; }
                    public long NetProfLossSpecifiedBus { get; set; }

                    /// <summary>
                    /// The six amounts are independent keys; Dividend and OtherThanDividend are not
                    /// computed from OtherSources or from each other.
                    /// </summary>
                    public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }

                    public class SchBpHeadsIncTypeJson
                    {
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                        public long Dividend { get; set; }
                        public long OtherThanDividend { get; set; }
                        public long UnderSec115BBH { get; set; }
                    }
                    public long PLUs44sChapXIIG { get; set; }

                    /// <summary>
                    /// IncCredPL is always present (null if unset), and its OtherExmptIncDtl child
                    /// is the only optional part. TotExempInc is stored beside its parts rather
                    /// than summed from them.
                    /// </summary>
                    public IncCredPLJson IncCredPL { get; set; }
                    public class IncCredPLJson
                    {
                        public long FirmShareInc { get; set; }
                        public long AOPBOISharInc { get; set; }
                        public long OthExempInc { get; set; }
                        public long TotExempInc { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OtherExmptIncDtlJson OtherExmptIncDtl { get; set; }

                        /// <summary>
                        /// This pairs one dividend amount with a list of other named revenues, and
                        /// the list is dropped when null.
                        /// </summary>
                        public class OtherExmptIncDtlJson
                        {
                            public long OperatingDividendAmt { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }

                            /// <summary>
                            /// The initializer sets "Dividend" at construction, so a new instance
                            /// writes that text even if the caller never assigns it. Reading JSON
                            /// without the key keeps "Dividend", while an explicit JSON null
                            /// replaces it with null under default settings.
                            /// </summary>
                            public string OperatingDividendName { get; set; } = "Dividend";

                            public class OtherExmptIncDtlsJSon
                            {
                                public string OperatingRevenueName { get; set; }

                                public long OperatingRevenueAmt { get; set; }
                            }
                        }
                    }
                    public long BalancePLOthThanSpecBus { get; set; }

                    /// <summary>
                    /// ExpDebToPLOthHeads (three keys, optional) and ExpDebToPLOthHeadsInc (which
                    /// adds UnderSec115BBH and is always written) are independent objects, so
                    /// filling one leaves the other untouched.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ExpDebToPLOthHeadsJson ExpDebToPLOthHeads { get; set; }

                    public class ExpDebToPLOthHeadsJson
                    {
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                    }

                    public SchBpHeadsIncTypeExpenseJson ExpDebToPLOthHeadsInc { get; set; }

                    public class SchBpHeadsIncTypeExpenseJson
                    {
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                        public long UnderSec115BBH { get; set; }
                    }

                    public long TotExpDebPL { get; set; }
                    public long AdjustedPLOthThanSpecBus { get; set; }
                    public long DepreciationDebPLCosAct { get; set; }


                    /// <summary>
                    /// TotDeprAllowITAct is stored beside its two parts rather than computed from
                    /// them.
                    /// </summary>
                    public DepreciationAllowITAct32Json DepreciationAllowITAct32 { get; set; }

                    public class DepreciationAllowITAct32Json
                    {
                        public long DepreciationAllowUs32_1_ii { get; set; }
                        public long DepreciationAllowUs32_1_i { get; set; }
                        public long TotDeprAllowITAct { get; set; }
                    }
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

                    public DeemedProfitBusUsJson DeemedProfitBusUs { get; set; }
                    /// <summary>
                    /// No code ties TotDeemedProfitBusUs to Section44AE; both are written exactly
                    /// as set.
                    /// </summary>
                    public class DeemedProfitBusUsJson
                    {
                        public long Section44AE { get; set; }
                        public long TotDeemedProfitBusUs { get; set; }
                    }
                    public long NetPLAftAdjBusOthThanSpec { get; set; }
                    public long NetPLBusOthThanSpec7A7B7C { get; set; }
                }

                /// <summary>
                /// AdjustedPLFrmSpecuBus is stored, not derived from NetPLFrmSpecBus and the
                /// addition and deduction beside it.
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
                    /// The list is omitted when null. Each entry wraps a single string, so items
                    /// are written as objects {"DedUs35ADSubSec5": ...}, not as bare strings.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }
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
            /// Each head has its own wrapper with a single IncCYLA member, but the four row types
            /// carry different set-off columns. The row for a head has no key matching that head's
            /// own loss: the HP row lacks HPlossCurYrSetoff, the business rows lack BusLossSetoff
            /// and the OSIncCYLAJson rows lack OthSrcLossNoRaceHorseSetoff, so the chosen row type
            /// decides which keys appear.
            /// </summary>
            public class ScheduleCYLAJson
            {
                public HPJson HP { get; set; }

                public class HPJson
                {
                    public HPIncCYLAJson IncCYLA { get; set; }
                }
                public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }

                public class BusProfExclSpecProfJson
                {
                    public BusIncCYLAJson IncCYLA { get; set; }
                }

                public SpeculationIncomeJson SpeculationIncome { get; set; }
                public class SpeculationIncomeJson
                {
                    public BusIncCYLAJson IncCYLA { get; set; }
                }

                public SpecifiedBusIncomeJson SpecifiedBusIncome { get; set; }
                public class SpecifiedBusIncomeJson
                {
                    public BusIncCYLAJson IncCYLA { get; set; }
                }

                /// <summary>
                /// STCGJson backs four properties and LTCGJson backs two, so adding a member to
                /// either changes all of those objects. Both hold the full IncCYLAJson row with all
                /// three set-off columns.
                /// </summary>
                public STCGJson STCG20Per { get; set; }
                public class STCGJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public STCGJson STCG30Per { get; set; }
                public STCGJson STCGAppRate { get; set; }
                public STCGJson STCGDTAARate { get; set; }

                public LTCGJson LTCG12_5Per { get; set; }
                public class LTCGJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }
                public LTCGJson LTCGDTAARate { get; set; }

                /// <summary>
                /// This uses OSIncCYLAJson, as does IncOSDTAA, while ProfitFrmRaceHorse uses the
                /// full IncCYLAJson row.
                /// </summary>
                public OthSrcExclRaceHorseLotteryJson OthSrcExclRaceHorseLottery { get; set; }
                public class OthSrcExclRaceHorseLotteryJson
                {
                    public OSIncCYLAJson IncCYLA { get; set; }
                }

                public ProfitFrmRaceHorseJson ProfitFrmRaceHorse { get; set; }
                public class ProfitFrmRaceHorseJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                /// <summary>
                /// IncOSDTAA is the only property in this schedule marked Ignore, so it vanishes
                /// when null, whereas any other null head is written as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAAJson IncOSDTAA { get; set; }

                public class IncOSDTAAJson
                {
                    public OSIncCYLAJson IncCYLA { get; set; }
                }
                /// <summary>
                /// TotalCurYr, TotalLossSetOff and LossRemAftSetOff hold three matching triples of
                /// amounts. Nothing in these classes links them, so each value is written exactly
                /// as set.
                /// </summary>
                public TotalCurYrJson TotalCurYr { get; set; }

                public class TotalCurYrJson
                {
                    public long TotHPlossCurYr { get; set; }
                    public long TotBusLoss { get; set; }
                    public long TotOthSrcLossNoRaceHorse { get; set; }

                }

                public TotalLossSetOffJson TotalLossSetOff { get; set; }

                public class TotalLossSetOffJson
                {
                    public long TotHPlossCurYrSetoff { get; set; }
                    public long TotBusLossSetoff { get; set; }
                    public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                }

                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }

                public class LossRemAftSetOffJson
                {
                    public long BalHPlossCurYrAftSetoff { get; set; }
                    public long BalBusLossAftSetoff { get; set; }
                    public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                }

                /// <summary>
                /// IncOfCurYrAfterSetOff is stored, not computed from IncOfCurYrUnderThatHead minus
                /// the set-off columns, and the same holds for the other three row types.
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
                    public long IncOfCurYrAfterSetOff { get; set; }
                }

                public class HPIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }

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
                /// The list has no Ignore attribute, so a null list is written as SchedulePTIDtls:
                /// null rather than omitted, unlike the optional lists elsewhere.
                /// </summary>
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }

                public partial class SchedulePTIDtlsJson
                {
                    public string InvstmntCvrdUs115UA115UB { get; set; }
                    public long BusinessName { get; set; }
                    public string BusinessPAN { get; set; }
                }
            }
        }
    }
}
