/*
 * Newtonsoft.Json data classes, nested in ITR6_26MainJson.ITRJSon, that give the JSON shape of
 * several schedules: the business-income computation under CorpScheduleBPJSon, current-year
 * set-off of business loss, and the DPM, DOA and DEP depreciation schedules with their summaries.
 * Every member is an auto-property, mostly a long amount, and no member computes or checks
 * anything; totals, net figures and adjusted figures hold whatever the caller assigns. Property
 * names are used as the JSON keys, since no attribute renames them. Nested objects marked with
 * NullValueHandling.Ignore drop out of the output when null, so an unused section leaves no key at
 * all.
 */
using Newtonsoft.Json;
using System.Collections.Generic;


namespace BriteRex.API21
{
    public partial class ITR6_26MainJson
    {
        public partial class ITRJSon
        {         
            public partial class CorpScheduleBPJSon
            {
               

                public partial class BusinessIncOthThanSpecJSon
                {
                    /// <summary>
                    /// The type is reached through ITRJSon because this class sits inside
                    /// CorpScheduleBPJSon; this property has no JsonProperty attribute, so under
                    /// default serializer settings a null IncCredPL is written as a JSON null
                    /// instead of being left out.
                    /// </summary>
                    public ITRJSon.IncCredPLJSon IncCredPL { get; set; }
                    public long IncCredPLNotChargable { get; set; }
                    public long BalancePLOthThanSpecBus { get; set; }                  
                    /// <summary>
                    /// Uses the expense variant of the heads class, which has no Dividend or
                    /// OtherThanDividend members, so those two keys can never appear in this object
                    /// even though SchBpHeadsIncTypeJson has them.
                    /// </summary>
                    public SchBpHeadsIncTypeExpenseJson ExpDebToPLOthHeadDtls { get; set; }

                    public long ExpDebToPLExemptInc { get; set; }
                    public long ExpDebToPLExemptIncDisAllwUs14A { get; set; }

                    /// <summary>
                    /// TotExpDebPL, like the other Tot, Adjusted, Net and Bal fields in this class,
                    /// is stored as given; the caller must keep each total equal to its parts,
                    /// because nothing here adds them up.
                    /// </summary>
                    public long TotExpDebPL { get; set; }
                    public long AdjustedPLOthThanSpecBus { get; set; }
                    public long DepreciationDebPLCosAct { get; set; }

                    /// <summary>
                    /// This is a plain nested object with no ignore attribute, so leaving it null
                    /// puts "DepreciationAllowITAct32": null in the output rather than dropping the
                    /// key.
                    /// </summary>
                    public DepreciationAllowITAct32JSon DepreciationAllowITAct32 { get; set; }

                    public long AdjustPLAfterDeprOthSpecInc { get; set; }
                    public long AmtDebPLDisallowUs36 { get; set; }
                    public long AmtDebPLDisallowUs37 { get; set; }
                    public long AmtDebPLDisallowUs40 { get; set; }
                    public long AmtDebPLDisallowUs40A { get; set; }
                    public long AmtDebPLDisallowUs43B { get; set; }
                    public long InterestDisAllowUs23SMEAct { get; set; }

                    /// <summary>
                    /// The DeemInc fields and the disallowance fields above are independent longs
                    /// that default to 0, so a section that is never set is still written as 0.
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
                    public long OthItemDisallowUs28To44DA { get; set; }
                    public long AnyOthIncNotInclInExpDisallowPL { get; set; }
                    public long CommissionExpDisallowPL { get; set; }
                    public long InterestExpDisallowPL { get; set; }
                    public long OthersExpDisallowPL { get; set; }
                    public long IncProfDecLossAccICDSAdj { get; set; }
                    public long TotAfterAddToPLDeprOthSpecInc { get; set; }
                    /// <summary>
                    /// The fields from here to TotDeductionAmts are the deduction counterparts of
                    /// the additions above; TotDeductionAmts is stored rather than derived from
                    /// them.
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

                    /// <summary>
                    /// Holds the per-section deemed profits and their own total; the caller must
                    /// keep it consistent with the surrounding net figures.
                    /// </summary>
                    public DeemedProfitBusUsJSon DeemedProfitBusUs { get; set; }

                    public long NetPLAftAdjBusOthThanSpec { get; set; }
                    public long NetPLBusOthThanSpec7A7B7C { get; set; }
                    /// <summary>
                    /// The rule-suffixed fields here use the same five suffixes as
                    /// ProfitFrmActCvrdJSon (7, 7A, 7B1, 7B1A, 8), but the two classes are separate
                    /// and nothing copies values between them.
                    /// </summary>
                    public long ChrgblIncUndrRule7 { get; set; }
                    public long DeemedChrgblIncUndrRule7A { get; set; }
                    public long DeemedChrgblIncUndrRule7B1 { get; set; }
                    public long DeemedChrgblIncUndrRule7B1A { get; set; }
                    public long DeemedChrgblIncUndrRule8 { get; set; }
                    public long IncomeOtherThanRule { get; set; }
                    public long BalIncDeemedFrmAgri { get; set; }
                }

            }

            /// <summary>
            /// Eight amounts by income head; compared with SchBpHeadsIncTypeExpenseJson it adds
            /// Dividend and OtherThanDividend, so the two types cannot be assigned to each other.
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
            /// Section suffixes match DeemedProfitBusUsJSon, but this class has no total field and
            /// names its last member FirstSchITActOthr115B, not FirstSchTActOther, so values cannot
            /// be matched between the two by property name alone.
            /// </summary>
            public class ProfitLossInclRefrdSecJSon
            {
                public long ProfitLossUs44AE { get; set; }
                public long ProfitLossUs44B { get; set; }
                public long ProfitLossUs44BB { get; set; }
                public long ProfitLossUs44BBA { get; set; }
                public long ProfitLossUs44BBB { get; set; }
                public long ProfitLossUs44BBC { get; set; }
                public long ProfitLossUs44BBD { get; set; }
                public long ProfitLossUs44D { get; set; }
                public long ProfitLossUs44DA { get; set; }
                public long ProfitChapterXIIG { get; set; }
                public long FirstSchITActOthr115B { get; set; }
              
            }

            /// <summary>
            /// Five per-rule profit amounts, all plain longs that are written as 0 when unset.
            /// </summary>
            public class ProfitFrmActCvrdJSon
            {
                public long ProfitFrmActCvrdUndrRule7 { get; set; }
                public long ProfitFrmActCvrdUndrRule7A { get; set; }
                public long ProfitFrmActCvrdUndrRule7B1 { get; set; }
                public long ProfitFrmActCvrdUndrRule7B1A { get; set; }
                public long ProfitFrmActCvrdUndrRule8 { get; set; }
            }

            /// <summary>
            /// Exempt-income figures credited to P&amp;L; TotExempInc is a stored value, and the
            /// caller must set it to agree with FirmShareInc, AOPBOISharInc and the other amounts.
            /// </summary>
            public class IncCredPLJSon
            {
                public long FirmShareInc { get; set; }
                /// <summary>
                /// A long can never be null, so on output this key is always written, even as 0. On
                /// input, a JSON null for it is skipped, and the property keeps 0 instead of
                /// failing to convert null to long.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long AOPBOISharInc { get; set; }
                /// <summary>
                /// When OtherExmptIncDtl is null, the whole "OtherExmptIncDtl" key is left out of
                /// the serialized IncCredPL object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OtherExmptIncDtlJson OtherExmptIncDtl { get; set; }

                public long OthExempInc { get; set; }

                public long TotExempInc { get; set; }

                /// <summary>
                /// Breakdown of other exempt income: one dividend line plus an optional list of
                /// named revenue lines.
                /// </summary>
                public class OtherExmptIncDtlJson
                {
                    /// <summary>
                    /// The initializer gives every new instance the name "Dividend", so it is
                    /// serialized with that text even if the caller never sets it. On
                    /// deserialization, the text is replaced only when the JSON carries this key.
                    /// </summary>
                    public string OperatingDividendName { get; set; } = "Dividend";
                    public long OperatingDividendAmt { get; set; }
                    /// <summary>
                    /// A null list drops the key, but an empty list is still written as [], so a
                    /// caller that wants the key absent must leave it null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }

                    /// <summary>
                    /// Each entry pairs a revenue name with its amount; nothing here requires the
                    /// names to be unique or non-null.
                    /// </summary>
                    public class OtherExmptIncDtlsJSon
                    {
                        public string OperatingRevenueName { get; set; }
                        public long OperatingRevenueAmt { get; set; }
                    }

                }
            }
            /// <summary>
            /// Expense amounts by head, with the same members as SchBpHeadsIncTypeJson minus the
            /// two dividend fields.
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
            /// TotDeprAllowITAct holds whatever is assigned; the caller must keep it equal to the
            /// two clause amounts.
            /// </summary>
            public class DepreciationAllowITAct32JSon
            {
                public long DepreciationAllowUs32_1_ii { get; set; }
                public long DepreciationAllowUs32_1_i { get; set; }
                public long TotDeprAllowITAct { get; set; }
            }

            /// <summary>
            /// Per-section deemed profits with a stored total, TotDeemedProfitBusUs, that the
            /// caller must keep consistent with the eleven section fields.
            /// </summary>
            public class DeemedProfitBusUsJSon
            {
                public long Section44AE { get; set; }
                public long Section44B { get; set; }
                public long Section44BB { get; set; }
                public long Section44BBA { get; set; }
                public long Section44BBC { get; set; }
                public long Section44BBB { get; set; }
                public long Section44BBD { get; set; }
                public long Section44D { get; set; }
                public long Section44DA { get; set; }
                public long ChapterXIIG { get; set; }
                public long FirstSchTActOther { get; set; }
                public long TotDeemedProfitBusUs { get; set; }
            }

            /// <summary>
            /// Adjustments to speculative business profit; AdjustedPLFrmSpecuBus is stored rather
            /// than computed from the three fields above it.
            /// </summary>
            public class SpecBusinessIncJSon
            {
                public long NetPLFrmSpecBus { get; set; }
                public long AdditionUs28to44DA { get; set; }
                public long DeductUs28to44DA { get; set; }
                public long AdjustedPLFrmSpecuBus { get; set; }
            }

            /// <summary>
            /// Specified-business profit before and after the DedSec35AD1 deduction; both result
            /// fields are stored values.
            /// </summary>
            public class IncSpecifiedBusinessJSon
            {
                public long NetPLFrmSpecifiedBus { get; set; }
                public long AddSec28to44DA { get; set; }
                public long DedSec28to44DAOTDedSec35AD { get; set; }
                public long ProfitLossSpecifiedBusiness { get; set; }
                public long DedSec35AD1 { get; set; }
                public long ProfitLossSpecifiedBusFinal { get; set; }
                /// <summary>
                /// A null list omits the key; each entry carries only a single string and no
                /// amount.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }

                public class DedUs35ADSubSec5DtlsJson
                {
                    public string DedUs35ADSubSec5 { get; set; }
                }
            }

            /// <summary>
            /// Set-off of current-year business loss. The four optional sub-objects vanish from the
            /// JSON when null, while LossSetOffOnBusLoss, TotLossSetOffOnBus and
            /// LossRemainSetOffOnBus are always written.
            /// </summary>
            public class BusSetoffCurrYrJSon
            {
                public long LossSetOffOnBusLoss { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncJSon SpeculativeInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncJSon SpecifiedInc { get; set; }
                /// <summary>
                /// ProfGainUs115BJSon is nested in this class, so other code must name it as
                /// BusSetoffCurrYrJSon.ProfGainUs115BJSon, while the three sibling types are direct
                /// members of ITRJSon.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfGainUs115BJSon ProfGainUs115B { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncmForeignCompRule10TIAJSon IncmForeignCompRule10TIA { get; set; }
                public long TotLossSetOffOnBus { get; set; }
                public long LossRemainSetOffOnBus { get; set; }

                /// <summary>
                /// Same three fields as SpeculativeIncJSon, SpecifiedIncJSon and
                /// IncmForeignCompRule10TIAJSon, but a distinct type, so one cannot be assigned
                /// where another is expected.
                /// </summary>
                public class ProfGainUs115BJSon
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
            }

            /// <summary>
            /// IncOfCurYrAfterSetOff is stored, not derived from the two fields before it.
            /// </summary>
            public class SpeculativeIncJSon
            {
                public long IncOfCurYrUnderThatHead { get; set; }
                public long BusLossSetoff { get; set; }
                public long IncOfCurYrAfterSetOff { get; set; }
            }

            public class IncmForeignCompRule10TIAJSon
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


            //Schedule DPM
            public class ScheduleDPMJSon
            {
                /// <summary>
                /// If PlantMachinery is null, the serialized schedule is just {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PlantMachineryJSon PlantMachinery { get; set; }

                public class PlantMachineryJSon
                {
                    /// <summary>
                    /// Rate15, Rate30 and Rate40 share RateDtlsJSon, but Rate45 has its own type,
                    /// whose detail has fewer fields. For example, a Rate45 instance with a null
                    /// DepreciationDetail is written as "Rate45": {}.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate15 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate30 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate40 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate45DtlsJSon Rate45 { get; set; }

                    /// <summary>
                    /// Inside this class, DepreciationDetailDPMJson resolves to the class declared
                    /// directly in PlantMachineryJSon, the one with the addition and half-rate
                    /// fields.
                    /// </summary>
                    public class RateDtlsJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                    }


                    /// <summary>
                    /// The DepreciationDetailDPMJson nested here hides the one in
                    /// PlantMachineryJSon, so the property below uses the shorter class. Moving or
                    /// renaming either class changes which one this property binds to.
                    /// </summary>
                    public class Rate45DtlsJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                        /// <summary>
                        /// Reduced detail for the 45 percent block: it has no additions, half-rate
                        /// or additional-depreciation fields, so those keys never appear under
                        /// Rate45.
                        /// </summary>
                        public class DepreciationDetailDPMJson
                        {
                            public long WDVFirstDay { get; set; }
                         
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
                    /// Full detail used by Rate15, Rate30 and Rate40, with separate fields for
                    /// additions held more or less than 180 days and the depreciation at full and
                    /// half rate. No relation among these fields is enforced here.
                    /// </summary>
                    public class DepreciationDetailDPMJson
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

            /// <summary>
            /// Each asset class is optional, and a null one is left out, so a schedule with only
            /// Land set serializes to a single "Land" key.
            /// </summary>
            public class ScheduleDOAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LandJSon Land { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BuildingJSon Building { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public FurnitureFittingsJSon FurnitureFittings { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IntangibleAssetsJSon IntangibleAssets { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShipsJSon Ships { get; set; }
                /// <summary>
                /// Land detail carries only the opening and closing WDV amounts, with no
                /// depreciation fields.
                /// </summary>
                public class LandJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DepreciationDetailForLandJson DepreciationDetail { get; set; }

                    public class DepreciationDetailForLandJson
                    {
                        public long WDVFirstDay { get; set; }

                        public long WDVLastDay { get; set; }
                    }
                }

                /// <summary>
                /// Despite the 5 in its name, this detail type is shared by every building rate,
                /// furniture, intangible assets and ships. It lacks the three
                /// additional-depreciation fields of the DPM detail.
                /// </summary>
                public class Depreciationdetail5JSon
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

                public class BuildingJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate5JSon Rate5 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate10JSon Rate10 { get; set; }

                    /// <summary>
                    /// The JSON key comes from the property name, so this is written as "Rate40";
                    /// the class name Rate401JSon never appears in the output.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate401JSon Rate40 { get; set; }

                    public class Rate5JSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }

                    public class Rate10JSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }

                    public class Rate401JSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                }

                public class FurnitureFittingsJSon
                {
                    /// <summary>
                    /// Serialized under the key "Rate10"; the class name Rate101 does not appear in
                    /// the JSON.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate101 Rate10 { get; set; }

                    public class Rate101
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                }

                public class IntangibleAssetsJSon
                {
                    /// <summary>
                    /// A null Rate25 leaves IntangibleAssets as {}.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IntanRate25Json Rate25 { get; set; }

                    public class IntanRate25Json
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                }

                /// <summary>
                /// Has the same members as Depreciationdetail5JSon but is a separate type, so
                /// values cannot be assigned between the two without copying field by field.
                /// </summary>
                public class Depreciationdetail10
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

                public class ShipsJSon
                {
                    /// <summary>
                    /// Written under the key "Rate20" whatever the class is called; a null value
                    /// drops the key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ShopRate20Json Rate20 { get; set; }

                    public class ShopRate20Json
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                }

            }

            //schedule Depreciation
            public class ScheduleDEPJSon
            {
                /// <summary>
                /// A null SummaryFromDeprSchJSon makes this schedule serialize as {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SummaryFromDeprSchJSon SummaryFromDeprSch { get; set; }
            }


            /// <summary>
            /// Plant-and-machinery and building totals are nested objects that can be omitted,
            /// while the furniture, intangible, ships and overall totals are longs that are always
            /// written, even as 0.
            /// </summary>
            public class SummaryFromDeprSchJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PlantMachinerySummaryJSon PlantMachinerySummary { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BuildingSummaryJSon BuildingSummary { get; set; }
                public long FurnitureSummary { get; set; }
                public long IntangibleAssetSummary { get; set; }
                public long ShipsSummary { get; set; }
                public long TotalDepreciation { get; set; }
            }





            /// <summary>
            /// The four rate fields line up with Rate15 to Rate45 of PlantMachineryJSon.
            /// TotPlntMach is stored, so the caller must keep it equal to their sum.
            /// </summary>
            public class PlantMachinerySummaryJSon
            {
                public long DeprBlockTot15Percent { get; set; }

                public long DeprBlockTot30Percent { get; set; }

                public long DeprBlockTot40Percent { get; set; }

                public long DeprBlockTot45Percent { get; set; }
                public long TotPlntMach { get; set; }



            }

            /// <summary>
            /// The three rate fields line up with Rate5, Rate10 and Rate40 of the DOA building
            /// class; TotBuildng is a stored value.
            /// </summary>
            public class BuildingSummaryJSon
            {
                public long DeprBlockTot5Percent { get; set; }

                public long DeprBlockTot10Percent { get; set; }

                public long DeprBlockTot40Percent { get; set; }
                public long TotBuildng { get; set; }
                
            }

            public class ScheduleDCGJSon
            {
                /// <summary>
                /// A null summary is dropped from the output, so an unused schedule serializes as
                /// {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SummaryFromDeprSchCGJSon SummaryFromDeprSchCG { get; set; }
            }
        }

    }
}
