/*
 * Declares plain data classes, nested inside ITR6_25MainJson.ITRJSon, that Newtonsoft.Json maps to
 * and from keys of a return document: business-income adjustments, exempt-income credits,
 * depreciation blocks by asset class and rate, their summaries, and current-year business-loss
 * set-off. The classes hold no logic, and every amount is an Int64 property, so an amount absent
 * from input stays 0 and default settings write it back as 0. Most reference-typed sections carry
 * NullValueHandling.Ignore, so a section left null is dropped from the written JSON rather than
 * emitted as null, and a null in input leaves the property unset. Types are often named by their
 * full nested path, and the same leaf shape recurs under several separately declared types that
 * cannot be assigned to one another.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6_25MainJson
    {
        public partial class ITRJSon
        {

            public partial class CorpScheduleBPJSon
            {

                public partial class BusinessIncOthThanSpecJSon
                {
                    /// <summary>
                    /// Amounts deemed as income or added back under the named sections. Like every
                    /// amount in this file, each is a whole-number Int64 with no fractional part,
                    /// and nothing here checks its sign or range.
                    /// </summary>
                    public Int64 DeemIncUs80HHD { get; set; }
                    public Int64 DeemIncUs80IA { get; set; }
                    public Int64 DeemIncUs43CA { get; set; }
                    /// <summary>
                    /// Disallowed items split by kind (salary, bonus, commission, interest, others)
                    /// follow as separate keys; the class does not tie them to any stored total.
                    /// </summary>
                    public Int64 OthItemDisallowUs28To44DA { get; set; }
                    public Int64 AnyOthIncNotInclInExpDisallowPL { get; set; }
                    public Int64 SalaryExpDisallowPL { get; set; }
                    public Int64 BonusExpDisallowPL { get; set; }
                    public Int64 CommissionExpDisallowPL { get; set; }
                    public Int64 InterestExpDisallowPL { get; set; }
                    public Int64 OthersExpDisallowPL { get; set; }
                    /// <summary>
                    /// Pairs with DecProfIncLossAccICDSAdj further down. One holds the ICDS
                    /// adjustment that raises profit and the other the one that lowers it, so a
                    /// maintainer must put a value into the matching field rather than sign it.
                    /// </summary>
                    public Int64 IncProfDecLossAccICDSAdj { get; set; }
                    /// <summary>
                    /// Stored total of the additions. Nothing in this class recalculates it from
                    /// the fields above, so whatever fills the object must keep it consistent with
                    /// them.
                    /// </summary>
                    public Int64 TotAfterAddToPLDeprOthSpecInc { get; set; }
                    /// <summary>
                    /// Deductions follow here, mirroring the additions block; each is a separate
                    /// key and none is derived from another.
                    /// </summary>
                    public Int64 DeductUs32_1_iii { get; set; }
                    public Int64 Amt32AC { get; set; }
                    public Int64 DebPLUs35ExcessAmt { get; set; }
                    public Int64 AmtDisallUs40NowAllow { get; set; }
                    public Int64 AmtDisallUs43BNowAllow { get; set; }
                    public Int64 AnyOthAmtAllDeduct { get; set; }
                    public Int64 DecProfIncLossAccICDSAdj { get; set; }
                    /// <summary>
                    /// Stored total of the deductions; like the additions total it is only carried,
                    /// never computed here.
                    /// </summary>
                    public Int64 TotDeductionAmts { get; set; }
                    public Int64 PLAftAdjDedBusOthThanSpec { get; set; }
                    /// <summary>
                    /// The only reference-typed member of this class, and it has no
                    /// NullValueHandling.Ignore. With default serializer settings a null value is
                    /// therefore written as an explicit JSON null instead of being left out.
                    /// </summary>
                    public ITR6_25MainJson.ITRJSon.DeemedProfitBusUsJSon DeemedProfitBusUs { get; set; }
                    public Int64 NetPLAftAdjBusOthThanSpec { get; set; }
                    public Int64 NetPLBusOthThanSpec7A7B7C { get; set; }
                    /// <summary>
                    /// Income split by rule 7, 7A, 7B(1), 7B(1A) and 8, in the same order as the
                    /// rule fields of ProfitFrmActCvrdJSon.
                    /// </summary>
                    public Int64 ChrgblIncUndrRule7 { get; set; }
                    public Int64 DeemedChrgblIncUndrRule7A { get; set; }
                    public Int64 DeemedChrgblIncUndrRule7B1 { get; set; }
                    public Int64 DeemedChrgblIncUndrRule7B1A { get; set; }
                    public Int64 DeemedChrgblIncUndrRule8 { get; set; }
                    public Int64 IncomeOtherThanRule { get; set; }
                    public Int64 BalIncDeemedFrmAgri { get; set; }
                }
            }

            /// <summary>
            /// Amounts per income head. SchBpHeadsIncTypeExpenseJson repeats these names but has no
            /// Dividend or OtherThanDividend, so the two types are not interchangeable.
            /// </summary>
            public class SchBpHeadsIncTypeJson
            {
                public Int64 HouseProperty { get; set; }
                public Int64 CapitalGains { get; set; }
                public Int64 OtherSources { get; set; }
                public Int64 Dividend { get; set; }
                public Int64 OtherThanDividend { get; set; }
                public Int64 UnderSec115BBF { get; set; }
                public Int64 UnderSec115BBG { get; set; }
                public Int64 UnderSec115BBH { get; set; }
            }


            /// <summary>
            /// Covers the same sections as DeemedProfitBusUsJSon, but with different property names
            /// (for example ProfitLossUs44AE against Section44AE) and without a total. The JSON
            /// keys of the two therefore differ even where the section matches.
            /// </summary>
            public class ProfitLossInclRefrdSecJSon
            {
                public Int64 ProfitLossUs44AE { get; set; }
                public Int64 ProfitLossUs44B { get; set; }
                public Int64 ProfitLossUs44BB { get; set; }
                public Int64 ProfitLossUs44BBA { get; set; }
                public Int64 ProfitLossUs44BBB { get; set; }
                public Int64 ProfitLossUs44BBC { get; set; }
                public Int64 ProfitLossUs44D { get; set; }
                public Int64 ProfitLossUs44DA { get; set; }
                public Int64 ProfitChapterXIIG { get; set; }
                public Int64 FirstSchITActOthr115B { get; set; }
            }

            /// <summary>
            /// One amount per rule, named in parallel with the rule fields of
            /// BusinessIncOthThanSpecJSon.
            /// </summary>
            public class ProfitFrmActCvrdJSon
            {
                public Int64 ProfitFrmActCvrdUndrRule7 { get; set; }
                public Int64 ProfitFrmActCvrdUndrRule7A { get; set; }
                public Int64 ProfitFrmActCvrdUndrRule7B1 { get; set; }
                public Int64 ProfitFrmActCvrdUndrRule7B1A { get; set; }
                public Int64 ProfitFrmActCvrdUndrRule8 { get; set; }
            }

            /// <summary>
            /// Income credited to profit and loss. The exempt-income breakdown sits in a nested
            /// object, while OthExempInc and TotExempInc are stored side by side as separate
            /// figures.
            /// </summary>
            public class IncCredPLJSon
            {
                public Int64 FirmShareInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Int64 AOPBOISharInc { get; set; }

                /// <summary>
                /// Omitted from output when null, so a return with no itemised exempt income
                /// carries no key for it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCredPLJSon.OtherExmptIncDtlJson OtherExmptIncDtl { get; set; }
                public Int64 OthExempInc { get; set; }
                public Int64 TotExempInc { get; set; }

                /// <summary>
                /// Itemised exempt income: a named dividend amount followed by an optional list of
                /// further named amounts.
                /// </summary>
                public class OtherExmptIncDtlJson
                {
                    /// <summary>
                    /// The initializer gives each new instance the name "Dividend" even when input
                    /// omits the key. Because this property lacks NullValueHandling.Ignore, an
                    /// explicit null in input replaces it.
                    /// </summary>
                    public String OperatingDividendName { get; set; } = "Dividend";
                    public Int64 OperatingDividendAmt { get; set; }
                    /// <summary>
                    /// Ignore acts only on null: a null list is dropped from output, but an empty
                    /// list is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }
                    /// <summary>
                    /// One named amount per list entry; the name is free text and nothing checks it
                    /// for duplicates.
                    /// </summary>
                    public class OtherExmptIncDtlsJSon 
                    {
                        public String OperatingRevenueName { get; set; }
                        public Int64 OperatingRevenueAmt { get; set; }
                    }

                }

            }

            /// <summary>
            /// Expense counterpart of SchBpHeadsIncTypeJson, with the heads other than the two
            /// dividend fields.
            /// </summary>
            public class SchBpHeadsIncTypeExpenseJson
            {
                public Int64 HouseProperty { get; set; }
                public Int64 CapitalGains { get; set; }
                public Int64 OtherSources { get; set; }
                public Int64 UnderSec115BBF { get; set; }
                public Int64 UnderSec115BBG { get; set; }
                public Int64 UnderSec115BBH { get; set; }
            }

            /// <summary>
            /// Depreciation allowed under section 32; TotDeprAllowITAct is a stored figure, not a
            /// sum this class computes.
            /// </summary>
            public class DepreciationAllowITAct32JSon
            {
                public Int64 DepreciationAllowUs32_1_ii { get; set; }
                public Int64 DepreciationAllowUs32_1_i { get; set; }
                public Int64 TotDeprAllowITAct { get; set; }
            }




            /// <summary>
            /// Deemed profit per section plus a stored total. Section44BBC is declared before
            /// Section44BBB, the reverse of ProfitLossInclRefrdSecJSon.
            /// </summary>
            public class DeemedProfitBusUsJSon
            {
                public Int64 Section44AE { get; set; }
                public Int64 Section44B { get; set; }
                public Int64 Section44BB { get; set; }
                public Int64 Section44BBA { get; set; }
                public Int64 Section44BBC { get; set; }
                public Int64 Section44BBB { get; set; }
                public Int64 Section44D { get; set; }
                public Int64 Section44DA { get; set; }
                public Int64 ChapterXIIG { get; set; }
                public Int64 FirstSchTActOther { get; set; }
                public Int64 TotDeemedProfitBusUs { get; set; }
            }

            /// <summary>
            /// Speculative business: net result, additions, deductions and the adjusted result, all
            /// carried as given.
            /// </summary>
            public class SpecBusinessIncJSon
            {
                public Int64 NetPLFrmSpecBus { get; set; }
                public Int64 AdditionUs28to44DA { get; set; }
                public Int64 DeductUs28to44DA { get; set; }
                public Int64 AdjustedPLFrmSpecuBus { get; set; }
            }

            /// <summary>
            /// Specified business: the result before the section 35AD(1) deduction, that deduction,
            /// and the final result. Each is stored separately.
            /// </summary>
            public class IncSpecifiedBusinessJSon
            {
                public Int64 NetPLFrmSpecifiedBus { get; set; }
                public Int64 AddSec28to44DA { get; set; }
                public Int64 DedSec28to44DAOTDedSec35AD { get; set; }
                public Int64 ProfitLossSpecifiedBusiness { get; set; }
                public Int64 DedSec35AD1 { get; set; }
                public Int64 ProfitLossSpecifiedBusFinal { get; set; }
                /// <summary>
                /// Omitted from output when null; an empty list is still written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }
                /// <summary>
                /// Each entry holds a single string, not an amount.
                /// </summary>
                public class DedUs35ADSubSec5DtlsJson
                {
                    public String DedUs35ADSubSec5 { get; set; }

                }
            }

            /// <summary>
            /// Set-off of current-year business loss. The optional sub-objects give, for each
            /// income type, the income before set-off, the loss set off and the remainder; totals
            /// sit alongside them.
            /// </summary>
            public class BusSetoffCurrYrJSon
            {
                public Int64 LossSetOffOnBusLoss { get; set; }
                /// <summary>
                /// Each of these four sub-objects is dropped from output when null, so only the
                /// income types actually filled in appear.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncJSon SpeculativeInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncJSon SpecifiedInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusSetoffCurrYrJSon.ProfGainUs115BJSon ProfGainUs115B { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_25MainJson.ITRJSon.IncmForeignCompRule10TIAJSon IncmForeignCompRule10TIA { get; set; }
                public Int64 TotLossSetOffOnBus { get; set; }
                public Int64 LossRemainSetOffOnBus { get; set; }


                /// <summary>
                /// Declared inside BusSetoffCurrYrJSon, while its three siblings are declared
                /// directly under ITRJSon. All four share the same three fields, but they are
                /// distinct types.
                /// </summary>
                public class ProfGainUs115BJSon
                {
                    public Int64 IncOfCurYrUnderThatHead { get; set; }
                    public Int64 BusLossSetoff { get; set; }
                    public Int64 IncOfCurYrAfterSetOff { get; set; }
                }
            }

            /// <summary>
            /// Income before set-off, business loss set off against it, and income remaining; the
            /// class does not derive the third from the first two.
            /// </summary>
            public class SpeculativeIncJSon
            {
                public Int64 IncOfCurYrUnderThatHead { get; set; }
                public Int64 BusLossSetoff { get; set; }
                public Int64 IncOfCurYrAfterSetOff { get; set; }
            }

            /// <summary>
            /// Same three-field shape as SpeculativeIncJSon, kept as its own type for its own JSON
            /// key.
            /// </summary>
            public class IncmForeignCompRule10TIAJSon
            {
                public Int64 IncOfCurYrUnderThatHead { get; set; }
                public Int64 BusLossSetoff { get; set; }
                public Int64 IncOfCurYrAfterSetOff { get; set; }
            }

            /// <summary>
            /// Same three-field shape again, used for the SpecifiedInc key of BusSetoffCurrYrJSon.
            /// </summary>
            public class SpecifiedIncJSon
            {
                public Int64 IncOfCurYrUnderThatHead { get; set; }
                public Int64 BusLossSetoff { get; set; }
                public Int64 IncOfCurYrAfterSetOff { get; set; }
            }

            /// <summary>
            /// Depreciation schedule for plant and machinery; the single section is omitted when
            /// null.
            /// </summary>
            public class ScheduleDPMJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_25MainJson.ITRJSon.ScheduleDPMJSon.PlantMachineryJSon PlantMachinery { get; set; }

                /// <summary>
                /// Rate15, Rate30 and Rate40 share RateDtlsJSon, while Rate45 has its own type with
                /// a smaller detail shape. Any of the four may be null and is then left out.
                /// </summary>
                public class PlantMachineryJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR6_25MainJson.ITRJSon.ScheduleDPMJSon.PlantMachineryJSon.RateDtlsJSon Rate15 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR6_25MainJson.ITRJSon.ScheduleDPMJSon.PlantMachineryJSon.RateDtlsJSon Rate30 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR6_25MainJson.ITRJSon.ScheduleDPMJSon.PlantMachineryJSon.RateDtlsJSon Rate40 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR6_25MainJson.ITRJSon.ScheduleDPMJSon.PlantMachineryJSon.Rate45DtlsJSon Rate45 { get; set; }

                    /// <summary>
                    /// Its DepreciationDetail resolves to
                    /// PlantMachineryJSon.DepreciationDetailDPMJson, the fuller shape that includes
                    /// additions, half-rate and additional-depreciation fields.
                    /// </summary>
                    public class RateDtlsJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITR6_25MainJson.ITRJSon.ScheduleDPMJSon.PlantMachineryJSon.DepreciationDetailDPMJson DepreciationDetail { get; set; }
                    }

                    /// <summary>
                    /// Declares a nested class with the same name as the one in PlantMachineryJSon.
                    /// The property type is written out in full, so it binds to this inner one.
                    /// </summary>
                    public class Rate45DtlsJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITR6_25MainJson.ITRJSon.ScheduleDPMJSon.PlantMachineryJSon.Rate45DtlsJSon.DepreciationDetailDPMJson DepreciationDetail { get; set; }

                        /// <summary>
                        /// Reduced detail for the 45 rate block: it has no additions, half-rate or
                        /// additional-depreciation fields. Under default settings, input keys for
                        /// those are ignored when read into this type.
                        /// </summary>
                        public class DepreciationDetailDPMJson
                        {
                            public Int64 WDVFirstDay { get; set; }
                            public Int64 RealizationTotalPeriod { get; set; }
                            public Int64 FullRateDeprAmt { get; set; }
                            public Int64 DepreciationAtFullRate { get; set; }
                            public Int64 TotalDepreciation { get; set; }
                            public Int64 DepDisAllowUs38_2 { get; set; }
                            public Int64 NetAggregateDepreciation { get; set; }
                            public Int64 ProportionateAggDepreciation { get; set; }
                            public Int64 ExpdrOnTrforSaleAsset { get; set; }
                            public Int64 CapGainUs50 { get; set; }
                            public Int64 WDVLastDay { get; set; }
                        }
                    }

                    /// <summary>
                    /// Full detail for the 15, 30 and 40 rate blocks. Each value is stored as
                    /// supplied; nothing here computes depreciation or closing WDV from the others.
                    /// </summary>
                    public class DepreciationDetailDPMJson
                    {
                        public Int64 WDVFirstDay { get; set; }
                        public Int64 AdditionsGrThan180Days { get; set; }
                        public Int64 RealizationTotalPeriod { get; set; }
                        public Int64 FullRateDeprAmt { get; set; }
                        public Int64 AdditionsLessThan180Days { get; set; }
                        public Int64 RealizationPeriodDuringYear { get; set; }
                        public Int64 HalfRateDeprAmt { get; set; }
                        public Int64 DepreciationAtFullRate { get; set; }
                        public Int64 DepreciationAtHalfRate { get; set; }
                        public Int64 AddlnDeprOnGT180DayAdditions { get; set; }
                        public Int64 AddlnDeprDuringYearAdditions { get; set; }
                        public Int64 AddlnDeprOnLessThan180DayAdditions { get; set; }
                        public Int64 TotalDepreciation { get; set; }
                        public Int64 DepDisAllowUs38_2 { get; set; }
                        public Int64 NetAggregateDepreciation { get; set; }
                        public Int64 ProportionateAggDepreciation { get; set; }
                        public Int64 ExpdrOnTrforSaleAsset { get; set; }
                        public Int64 CapGainUs50 { get; set; }
                        public Int64 WDVLastDay { get; set; }
                    }
                }


            }

            /// <summary>
            /// Depreciation schedule for other asset classes. Each class is optional and omitted
            /// when null, and each holds one detail object per rate block.
            /// </summary>
            public class ScheduleDOAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_25MainJson.ITRJSon.ScheduleDOAJSon.LandJSon Land { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_25MainJson.ITRJSon.ScheduleDOAJSon.BuildingJSon Building { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_25MainJson.ITRJSon.ScheduleDOAJSon.FurnitureFittingsJSon FurnitureFittings { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_25MainJson.ITRJSon.ScheduleDOAJSon.IntangibleAssetsJSon IntangibleAssets { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_25MainJson.ITRJSon.ScheduleDOAJSon.ShipsJSon Ships { get; set; }

                /// <summary>
                /// Land carries only opening and closing WDV, with no depreciation fields.
                /// </summary>
                public class LandJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR6_25MainJson.ITRJSon.ScheduleDOAJSon.LandJSon.DepreciationDetailForLandJson DepreciationDetail { get; set; }

                    public class DepreciationDetailForLandJson
                    {
                        public Int64 WDVFirstDay { get; set; }
                        public Int64 WDVLastDay { get; set; }
                    }

                }

                /// <summary>
                /// Shared detail shape for every non-land block in this schedule (Building Rate5,
                /// Rate10 and Rate40, FurnitureFittings Rate10, IntangibleAssets Rate25, Ships
                /// Rate20), despite the 5 in its name. The rate itself is not stored; it is implied
                /// by the property under which the object sits. It lacks the three
                /// additional-depreciation fields of the plant detail.
                /// </summary>
                public class Depreciationdetail5JSon
                {
                    public Int64 WDVFirstDay { get; set; }
                    public Int64 AdditionsGrThan180Days { get; set; }
                    public Int64 RealizationTotalPeriod { get; set; }
                    public Int64 FullRateDeprAmt { get; set; }
                    public Int64 AdditionsLessThan180Days { get; set; }
                    public Int64 RealizationPeriodDuringYear { get; set; }
                    public Int64 HalfRateDeprAmt { get; set; }
                    public Int64 DepreciationAtFullRate { get; set; }
                    public Int64 DepreciationAtHalfRate { get; set; }
                    public Int64 TotalDepreciation { get; set; }
                    public Int64 DepDisAllowUs38_2 { get; set; }
                    public Int64 NetAggregateDepreciation { get; set; }
                    public Int64 ProportionateAggDepreciation { get; set; }
                    public Int64 ExpdrOnTrforSaleAsset { get; set; }
                    public Int64 CapGainUs50 { get; set; }
                    public Int64 WDVLastDay { get; set; }
                }
                /// <summary>
                /// Three rate blocks, each wrapping Depreciationdetail5JSon. The Rate40 property is
                /// typed Rate401JSon.
                /// </summary>
                public class BuildingJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR6_25MainJson.ITRJSon.ScheduleDOAJSon.BuildingJSon.Rate5JSon Rate5 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR6_25MainJson.ITRJSon.ScheduleDOAJSon.BuildingJSon.Rate10JSon Rate10 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR6_25MainJson.ITRJSon.ScheduleDOAJSon.BuildingJSon.Rate401JSon Rate40 { get; set; }

                    /// <summary>
                    /// Rate5JSon, Rate10JSon and Rate401JSon have identical shapes but are distinct
                    /// types.
                    /// </summary>
                    public class Rate5JSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITR6_25MainJson.ITRJSon.ScheduleDOAJSon.Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                    public class Rate10JSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITR6_25MainJson.ITRJSon.ScheduleDOAJSon.Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                    public class Rate401JSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITR6_25MainJson.ITRJSon.ScheduleDOAJSon.Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }

                }
                /// <summary>
                /// Single rate block; the Rate10 property is typed Rate101.
                /// </summary>
                public class FurnitureFittingsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR6_25MainJson.ITRJSon.ScheduleDOAJSon.FurnitureFittingsJSon.Rate101 Rate10 { get; set; }

                    public class Rate101
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITR6_25MainJson.ITRJSon.ScheduleDOAJSon.Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                }

                /// <summary>
                /// Single rate block, Rate25, wrapping the shared detail shape.
                /// </summary>
                public class IntangibleAssetsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR6_25MainJson.ITRJSon.ScheduleDOAJSon.IntangibleAssetsJSon.IntanRate25Json Rate25 { get; set; }

                    public class IntanRate25Json
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITR6_25MainJson.ITRJSon.ScheduleDOAJSon.Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                }
                /// <summary>
                /// Has the same member set as Depreciationdetail5JSon but is a separate type, so an
                /// instance of one cannot be assigned where the other is expected.
                /// </summary>
                public class Depreciationdetail10
                {
                    public Int64 WDVFirstDay { get; set; }
                    public Int64 AdditionsGrThan180Days { get; set; }
                    public Int64 RealizationTotalPeriod { get; set; }
                    public Int64 FullRateDeprAmt { get; set; }
                    public Int64 AdditionsLessThan180Days { get; set; }
                    public Int64 RealizationPeriodDuringYear { get; set; }
                    public Int64 HalfRateDeprAmt { get; set; }
                    public Int64 DepreciationAtFullRate { get; set; }
                    public Int64 DepreciationAtHalfRate { get; set; }
                    public Int64 TotalDepreciation { get; set; }
                    public Int64 DepDisAllowUs38_2 { get; set; }
                    public Int64 NetAggregateDepreciation { get; set; }
                    public Int64 ProportionateAggDepreciation { get; set; }
                    public Int64 ExpdrOnTrforSaleAsset { get; set; }
                    public Int64 CapGainUs50 { get; set; }
                    public Int64 WDVLastDay { get; set; }
                }
                /// <summary>
                /// Single rate block; the Rate20 property is typed ShopRate20Json.
                /// </summary>
                public class ShipsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR6_25MainJson.ITRJSon.ScheduleDOAJSon.ShipsJSon.ShopRate20Json Rate20 { get; set; }

                    public class ShopRate20Json
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITR6_25MainJson.ITRJSon.ScheduleDOAJSon.Depreciationdetail5JSon DepreciationDetail { get; set; }

                    }
                }

            }

            /// <summary>
            /// Wraps the depreciation summary; it is omitted from output when null.
            /// </summary>
            public class ScheduleDEPJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_25MainJson.ITRJSon.SummaryFromDeprSchJSon SummaryFromDeprSch { get; set; }


            }

            /// <summary>
            /// Plant, machinery and buildings are summarised per rate block as objects. Furniture,
            /// intangibles and ships are single amounts, matching the single rate block each has in
            /// ScheduleDOAJSon.
            /// </summary>
            public class SummaryFromDeprSchJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_25MainJson.ITRJSon.PlantMachinerySummaryJSon PlantMachinerySummary { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_25MainJson.ITRJSon.BuildingSummaryJSon BuildingSummary { get; set; }
                public Int64 FurnitureSummary { get; set; }
                public Int64 IntangibleAssetSummary { get; set; }
                public Int64 ShipsSummary { get; set; }
                /// <summary>
                /// Stored overall total; nothing here adds up the summaries above.
                /// </summary>
                public Int64 TotalDepreciation { get; set; }

            }

            /// <summary>
            /// One total per plant rate block (15, 30, 40, 45), as in PlantMachineryJSon, plus a
            /// stored overall figure.
            /// </summary>
            public class PlantMachinerySummaryJSon
            {
                public Int64 DeprBlockTot15Percent { get; set; }
                public Int64 DeprBlockTot30Percent { get; set; }
                public Int64 DeprBlockTot40Percent { get; set; }
                public Int64 DeprBlockTot45Percent { get; set; }
                public Int64 TotPlntMach { get; set; }
            }

            /// <summary>
            /// One total per building rate block (5, 10, 40), as in BuildingJSon, plus a stored
            /// overall figure.
            /// </summary>
            public class BuildingSummaryJSon
            {
                public Int64 DeprBlockTot5Percent { get; set; }
                public Int64 DeprBlockTot10Percent { get; set; }
                public Int64 DeprBlockTot40Percent { get; set; }
                public Int64 TotBuildng { get; set; }
            }

            /// <summary>
            /// Wraps the summary that mirrors SummaryFromDeprSchJSon for the capital-gains side; it
            /// is omitted when null.
            /// </summary>
            public class ScheduleDCGJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_25MainJson.ITRJSon.SummaryFromDeprSchCGJSon SummaryFromDeprSchCG { get; set; }
            }

            /// <summary>
            /// Same layout as SummaryFromDeprSchJSon, but it points to the CG summary types, so the
            /// two summaries cannot share instances.
            /// </summary>
            public class SummaryFromDeprSchCGJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_25MainJson.ITRJSon.PlantMachinerySummaryCGJSon PlantMachinerySummaryCG { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_25MainJson.ITRJSon.BuildingSummaryCGHSon BuildingSummaryCG { get; set; }
                public Int64 FurnitureSummary { get; set; }
                public Int64 IntangibleAssetSummary { get; set; }
                public Int64 ShipsSummary { get; set; }
                public Int64 TotalDepreciation { get; set; }
            }


            /// <summary>
            /// Field-for-field the same as PlantMachinerySummaryJSon, yet a distinct type.
            /// </summary>
            public class PlantMachinerySummaryCGJSon
            {
                public Int64 DeprBlockTot15Percent { get; set; }
                public Int64 DeprBlockTot30Percent { get; set; }
                public Int64 DeprBlockTot40Percent { get; set; }
                public Int64 DeprBlockTot45Percent { get; set; }
                public Int64 TotPlntMach { get; set; }

            }
            /// <summary>
            /// Field-for-field the same as BuildingSummaryJSon, under the name
            /// BuildingSummaryCGHSon.
            /// </summary>
            public class BuildingSummaryCGHSon
            {
                public Int64 DeprBlockTot5Percent { get; set; }
                public Int64 DeprBlockTot10Percent { get; set; }
                public Int64 DeprBlockTot40Percent { get; set; }
                public Int64 TotBuildng { get; set; }

            }

            /// <summary>
            /// Holds the section 35 deduction block, which is omitted from output when null.
            /// </summary>
            public class ScheduleESRJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_25MainJson.ITRJSon.DeductionUs35JSon DeductionUs35 { get; set; }
            }

            public partial class DeductionUs35JSon
            {
                /// <summary>
                /// Dropped from output when null, in line with the other optional sections.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_25MainJson.ITRJSon.Section35_1_iJSon Section35_1_i { get; set; }
            }
        }
    }
}
