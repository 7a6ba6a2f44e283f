/*
 * Defines plain data classes, nested inside the partial ITR6U_25MainJson and ITRJSon classes, that
 * Json.NET writes to and reads from JSON: each property name becomes a key and each nested object
 * becomes a nested JSON object. The only logic is one ShouldSerialize method. Every amount is a
 * settable Int64, and every total is stored as given rather than computed, so the code that fills
 * these objects must work out the totals itself. Optional child objects and lists carry
 * NullValueHandling.Ignore, so leaving them null drops their key from the output, while unmarked
 * child objects are written as null under default serializer settings.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6U_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class Section24BJSon
            {
                public partial class Section24BDtlsJson
                {
                    /// <summary>
                    /// Holds one loan row: the strings are written as given, and the three Int64
                    /// amounts default to 0 and can hold only whole numbers.
                    /// </summary>
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                     public string DateofLoan { get; set; }
                     /// <summary>
                     /// Json.NET calls a public bool method named ShouldSerialize plus a property
                     /// name before writing that property, so this method decides whether the
                     /// DateofLoan key appears at all. Null and "" both return false and the key is
                     /// dropped; any other text, even a single space, returns true and is written
                     /// unchanged.
                     /// </summary>
                     public bool ShouldSerializeDateofLoan()
                     {
                         if (string.IsNullOrEmpty(DateofLoan)) return false;
                         else return true;
                     }
                    /// <summary>
                    /// The three amounts are stored independently, and nothing here checks the
                    /// outstanding or interest figure against the total loan.
                    /// </summary>
                    public Int64 TotalLoanAmt { get; set; }
                    public Int64 LoanOutstndngAmt { get; set; }
                    public Int64 InterestUs24B { get; set; }
                }
            }
            /// <summary>
            /// Groups three income blocks, one Int64 figure and an optional set-off block for the
            /// business-income schedule.
            /// </summary>
            public class CorpScheduleBPJSon
            {
                /// <summary>
                /// BusinessIncOthThanSpec, SpecBusinessInc and IncSpecifiedBusiness have no null
                /// rule of their own, so if left unset they are written as null keys instead of
                /// being omitted, unlike BusSetoffCurrYr below.
                /// </summary>
                public BusinessIncOthThanSpecJSon BusinessIncOthThanSpec { get; set; }
                public SpecBusinessIncJSon SpecBusinessInc { get; set; }
                public IncSpecifiedBusinessJSon IncSpecifiedBusiness { get; set; }
                public Int64 IncChrgUnHdProftGain { get; set; }
                /// <summary>
                /// A null value here removes the whole BusSetoffCurrYr key, so a caller with no
                /// set-off data can leave it unassigned.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }
                /// <summary>
                /// A long run of adjustment amounts followed by running subtotals. Json.NET
                /// normally writes properties in declaration order, so moving these lines changes
                /// the key order in the output.
                /// </summary>
                public class BusinessIncOthThanSpecJSon
                {
                    public Int64 ProfBfrTaxPL { get; set; }
                    public Int64 NetPLFromSpecBus { get; set; }
                    public Int64 NetProfLossSpecifiedBus { get; set; }
                    /// <summary>
                    /// Only this detail object and ProfitLossInclRefrdSec are dropped when null.
                    /// The other nested objects in this class (ProfitFrmActCvrd, IncCredPL,
                    /// ExpDebToPLOthHeadDtls, DepreciationAllowITAct32 and DeemedProfitBusUs) are
                    /// written as null when unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }
                    public Int64 PLUs44sChapXIIGOthrUs115B { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ProfitLossInclRefrdSecJSon ProfitLossInclRefrdSec { get; set; }
                    public Int64 PLUs44sChapXIIGUs115B { get; set; }
                    public ProfitFrmActCvrdJSon ProfitFrmActCvrd { get; set; }
                    /// <summary>
                    /// TotalProfitFrmActCvrd is a plain stored field, not computed from the five
                    /// parts in ProfitFrmActCvrd, so update it whenever those parts change.
                    /// </summary>
                    public Int64 TotalProfitFrmActCvrd { get; set; }
                    public Int64 ProfitFrmEligBus10TIA { get; set; }
                    public IncCredPLJSon IncCredPL { get; set; }
                    public Int64 BalancePLOthThanSpecBus { get; set; }
                    public SchBpHeadsIncTypeExpenseJson ExpDebToPLOthHeadDtls { get; set; }
                    public Int64 ExpDebToPLExemptInc { get; set; }
                    public Int64 ExpDebToPLExemptIncDisAllwUs14A { get; set; }
                    /// <summary>
                    /// TotExpDebPL, like every Tot, Adjusted and Bal figure in this class, is
                    /// stored rather than derived, so a caller that changes an expense line must
                    /// also update any total it wants to reflect that change.
                    /// </summary>
                    public Int64 TotExpDebPL { get; set; }
                    public Int64 AdjustedPLOthThanSpecBus { get; set; }
                    public Int64 DepreciationDebPLCosAct { get; set; }
                    public DepreciationAllowITAct32JSon DepreciationAllowITAct32 { get; set; }
                    public Int64 AdjustPLAfterDeprOthSpecInc { get; set; }
                    public Int64 AmtDebPLDisallowUs36 { get; set; }
                    public Int64 AmtDebPLDisallowUs37 { get; set; }
                    public Int64 AmtDebPLDisallowUs40 { get; set; }
                    public Int64 AmtDebPLDisallowUs40A { get; set; }
                    public Int64 AmtDebPLDisallowUs43B { get; set; }
                    public Int64 InterestDisAllowUs23SMEAct { get; set; }
                    public Int64 DeemIncUs41 { get; set; }
                    public Int64 DeemIncUs3380HHD80IA { get; set; }
                    public Int64 DeemIncUs32AC { get; set; }
                    public Int64 DeemIncUs32AD { get; set; }
                    public Int64 DeemIncUs33AB { get; set; }
                    public Int64 DeemIncUs33ABA { get; set; }
                    public Int64 DeemIncUs35ABA { get; set; }
                    public Int64 DeemIncUs35ABB { get; set; }
                    public Int64 DeemIncUs35AC { get; set; }
                    public Int64 DeemIncUs40A3A { get; set; }
                    public Int64 DeemIncUs33AC { get; set; }
                    public Int64 DeemIncUs72A { get; set; }
                    public Int64 DeemIncUs80HHD { get; set; }
                    public Int64 DeemIncUs80IA { get; set; }
                    public Int64 DeemIncUs43CA { get; set; }
                    public Int64 OthItemDisallowUs28To44DA { get; set; }
                    public Int64 AnyOthIncNotInclInExpDisallowPL { get; set; }
                    public Int64 SalaryExpDisallowPL { get; set; }
                    public Int64 BonusExpDisallowPL { get; set; }
                    public Int64 CommissionExpDisallowPL { get; set; }
                    public Int64 InterestExpDisallowPL { get; set; }
                    public Int64 OthersExpDisallowPL { get; set; }
                    public Int64 IncProfDecLossAccICDSAdj { get; set; }
                    public Int64 TotAfterAddToPLDeprOthSpecInc { get; set; }
                    /// <summary>
                    /// Names with underscores, such as DeductUs32_1_iii, become JSON keys spelled
                    /// exactly the same, underscores included, because no JsonProperty name
                    /// overrides them.
                    /// </summary>
                    public Int64 DeductUs32_1_iii { get; set; }
                    public Int64 Amt32AC { get; set; }
                    public Int64 DebPLUs35ExcessAmt { get; set; }
                    public Int64 AmtDisallUs40NowAllow { get; set; }
                    public Int64 AmtDisallUs43BNowAllow { get; set; }
                    public Int64 AnyOthAmtAllDeduct { get; set; }
                    public Int64 DecProfIncLossAccICDSAdj { get; set; }
                    public Int64 TotDeductionAmts { get; set; }
                    public Int64 PLAftAdjDedBusOthThanSpec { get; set; }
                    public DeemedProfitBusUsJSon DeemedProfitBusUs { get; set; }
                    public Int64 NetPLAftAdjBusOthThanSpec { get; set; }
                    public Int64 NetPLBusOthThanSpec7A7B7C { get; set; }
                    /// <summary>
                    /// ChrgblIncUndrRule7 through DeemedChrgblIncUndrRule8 sit beside the rule
                    /// split held in ProfitFrmActCvrd, and no code here ties the two sets of
                    /// figures together.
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
            /// Splits one amount across income heads. The expense variant below has the same fields
            /// except Dividend and OtherThanDividend, so the two types are not interchangeable.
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
            /// Each field holds its own amount, and no member of this class adds them up.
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
            public class ProfitFrmActCvrdJSon
            {
                public Int64 ProfitFrmActCvrdUndrRule7 { get; set; }
                public Int64 ProfitFrmActCvrdUndrRule7A { get; set; }
                public Int64 ProfitFrmActCvrdUndrRule7B1 { get; set; }
                public Int64 ProfitFrmActCvrdUndrRule7B1A { get; set; }
                public Int64 ProfitFrmActCvrdUndrRule8 { get; set; }
            }
            /// <summary>
            /// Groups the exempt-income amounts. OthExempInc and TotExempInc are stored values, and
            /// nothing here adds FirmShareInc, AOPBOISharInc or the detail rows into them.
            /// </summary>
            public class IncCredPLJSon
            {
                public Int64 FirmShareInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Int64 AOPBOISharInc { get; set; }
                /// <summary>
                /// The whole detail object is dropped when null. When present, it carries
                /// OperatingDividendName and OperatingDividendAmt, with the amount at 0 if never
                /// set.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OtherExmptIncDtlJson OtherExmptIncDtl { get; set; }
                public Int64 OthExempInc { get; set; }
                public Int64 TotExempInc { get; set; }
                public class OtherExmptIncDtlJson
                {
                    /// <summary>
                    /// Starts as "Dividend" when the object is constructed, so a new detail object
                    /// writes that name even if the caller sets only the amount. Deserialising JSON
                    /// that holds a different name replaces it.
                    /// </summary>
                    public string OperatingDividendName { get; set; } = "Dividend";
                    public Int64 OperatingDividendAmt { get; set; }
                    /// <summary>
                    /// A null list drops the key, but an empty list is still written as []. To omit
                    /// the key, set the list to null rather than clearing it.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }
                    public class OtherExmptIncDtlsJSon
                    {
                        /// <summary>
                        /// One free-text revenue name with its whole-number amount, written as a
                        /// JSON object inside the OtherExmptIncDtls array.
                        /// </summary>
                        public string OperatingRevenueName { get; set; }
                        public Int64 OperatingRevenueAmt { get; set; }
                    }
                }
            }
            /// <summary>
            /// The type of ExpDebToPLOthHeadDtls, which has no null rule in its parent, so leaving
            /// it unset writes a null key rather than omitting it.
            /// </summary>
            public  class SchBpHeadsIncTypeExpenseJson
            {
                public Int64 HouseProperty { get; set; }
                public Int64 CapitalGains { get; set; }
                public Int64 OtherSources { get; set; }
                public Int64 UnderSec115BBF { get; set; }
                public Int64 UnderSec115BBG { get; set; }
                public Int64 UnderSec115BBH { get; set; }
            }
            /// <summary>
            /// Two depreciation amounts plus TotDeprAllowITAct, a stored total that nothing here
            /// computes from them.
            /// </summary>
            public  class DepreciationAllowITAct32JSon
            {
                public Int64 DepreciationAllowUs32_1_ii { get; set; }
                public Int64 DepreciationAllowUs32_1_i { get; set; }
                public Int64 TotDeprAllowITAct { get; set; }
            }
            /// <summary>
            /// Has the same section set as ProfitLossInclRefrdSecJSon plus a TotDeemedProfitBusUs
            /// total, but with different key names (Section44AE versus ProfitLossUs44AE).
            /// Section44BBC is declared before Section44BBB here, which sets their order in the
            /// output.
            /// </summary>
            public  class DeemedProfitBusUsJSon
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
            /// Stores the net figure, additions, deductions and adjusted result side by side.
            /// AdjustedPLFrmSpecuBus is not derived from the other three.
            /// </summary>
            public  class SpecBusinessIncJSon
            {
                public Int64 NetPLFrmSpecBus { get; set; }
                public Int64 AdditionUs28to44DA { get; set; }
                public Int64 DeductUs28to44DA { get; set; }
                public Int64 AdjustedPLFrmSpecuBus { get; set; }
            }
            public  class IncSpecifiedBusinessJSon
            {
                /// <summary>
                /// The profit figures after each step are stored separately, and
                /// ProfitLossSpecifiedBusFinal is not worked out from DedSec35AD1 or the earlier
                /// fields.
                /// </summary>
                public Int64 NetPLFrmSpecifiedBus { get; set; }
                public Int64 AddSec28to44DA { get; set; }
                public Int64 DedSec28to44DAOTDedSec35AD { get; set; }
                public Int64 ProfitLossSpecifiedBusiness { get; set; }
                public Int64 DedSec35AD1 { get; set; }
                public Int64 ProfitLossSpecifiedBusFinal { get; set; }
                /// <summary>
                /// Dropped when null. Each entry wraps a single string, so the output is an array
                /// of objects, each with one DedUs35ADSubSec5 key, not an array of plain strings.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }
                public class DedUs35ADSubSec5DtlsJson
                {
                    public string DedUs35ADSubSec5 { get; set; }
                }
            }
            /// <summary>
            /// Four optional income blocks, each dropped when null, sit between LossSetOffOnBusLoss
            /// and the two trailing totals, and those totals are not computed from the blocks.
            /// </summary>
            public class BusSetoffCurrYrJSon
            {
                public Int64 LossSetOffOnBusLoss { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncJSon SpeculativeInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncJSon SpecifiedInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfGainUs115BJSon ProfGainUs115B { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncmForeignCompRule10TIAJSon IncmForeignCompRule10TIA { get; set; }
                public Int64 TotLossSetOffOnBus { get; set; }
                public Int64 LossRemainSetOffOnBus { get; set; }
                /// <summary>
                /// Nested here, while its three look-alike siblings are declared at ITRJSon level.
                /// All four share the same three fields but are distinct types, so an instance of
                /// one cannot be assigned to another's property without copying.
                /// </summary>
                public class ProfGainUs115BJSon
                {
                    /// <summary>
                    /// IncOfCurYrAfterSetOff is not computed from the other two fields; the caller
                    /// supplies all three, in this class and in the three sibling classes below.
                    /// </summary>
                    public Int64 IncOfCurYrUnderThatHead { get; set; }
                    public Int64 BusLossSetoff { get; set; }
                    public Int64 IncOfCurYrAfterSetOff { get; set; }
                }
               
            }
            public  class SpeculativeIncJSon
            {
                public Int64 IncOfCurYrUnderThatHead { get; set; }
                public Int64 BusLossSetoff { get; set; }
                public Int64 IncOfCurYrAfterSetOff { get; set; }
            }
            public  class IncmForeignCompRule10TIAJSon
            {
                public Int64 IncOfCurYrUnderThatHead { get; set; }
                public Int64 BusLossSetoff { get; set; }
                public Int64 IncOfCurYrAfterSetOff { get; set; }
            }
            public  class SpecifiedIncJSon
            {
                public Int64 IncOfCurYrUnderThatHead { get; set; }
                public Int64 BusLossSetoff { get; set; }
                public Int64 IncOfCurYrAfterSetOff { get; set; }
            }
            /// <summary>
            /// Holds only PlantMachinery, which in turn has four optional rate slots. Any slot left
            /// null is omitted, so an object with just Rate15 set writes only that key.
            /// </summary>
            public class ScheduleDPMJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PlantMachineryJSon PlantMachinery { get; set; }

                public class PlantMachineryJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate15 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate30 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate40 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate45DtlsJSon Rate45 { get; set; }
                    /// <summary>
                    /// The DepreciationDetailDPMJson named here resolves to the full class declared
                    /// directly in PlantMachineryJSon, because C# searches each enclosing class in
                    /// turn and RateDtlsJSon declares none of that name. Rate15, Rate30 and Rate40
                    /// therefore share the longer field set.
                    /// </summary>
                    public class RateDtlsJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                    }
                    /// <summary>
                    /// Declares its own nested DepreciationDetailDPMJson, which hides the sibling
                    /// class of the same name, so Rate45 gets the shorter field set without
                    /// additions, half-rate or additional-depreciation fields. Adding a field to
                    /// either class leaves the other unchanged.
                    /// </summary>
                    public class Rate45DtlsJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }

                        public class DepreciationDetailDPMJson
                        {
                            /// <summary>
                            /// Opening value, each adjustment step and closing value are separate
                            /// stored fields, and no arithmetic links WDVFirstDay to WDVLastDay.
                            /// </summary>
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
                    /// Used by Rate15, Rate30 and Rate40. Compared with Depreciationdetail5JSon it
                    /// has three extra fields, AddlnDeprOnGT180DayAdditions,
                    /// AddlnDeprDuringYearAdditions and AddlnDeprOnLessThan180DayAdditions.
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
            public partial class ScheduleDOAJSon
            {
                /// <summary>
                /// Five optional asset groups, each dropped when null. Land uses a two-field
                /// detail, while Building, FurnitureFittings and IntangibleAssets all point to
                /// Depreciationdetail5JSon.
                /// </summary>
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
                public class LandJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DepreciationDetailForLandJson DepreciationDetail { get; set; }
                    /// <summary>
                    /// Carries only the opening and closing values, with no additions, realisations
                    /// or depreciation fields.
                    /// </summary>
                    public class DepreciationDetailForLandJson
                    {
                        public Int64 WDVFirstDay { get; set; }
                        public Int64 WDVLastDay { get; set; }
                    }
                }
                
                /// <summary>
                /// Shared detail shape for the three building rates, the furniture rate and the
                /// intangible rate, so a field added here appears under all five of those keys.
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
                /// Class names differ from the JSON keys. Rate40 is typed Rate401JSon, but the
                /// output uses the property name Rate40. The three rate wrapper classes have the
                /// same shape yet are separate types.
                /// </summary>
                public class BuildingJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate5JSon Rate5 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate10JSon Rate10 { get; set; }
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
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate101 Rate10 { get; set; }
                    /// <summary>
                    /// Written under the key Rate10, because Json.NET names keys after properties,
                    /// not after their types.
                    /// </summary>
                    public class Rate101
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                }

                public class IntangibleAssetsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IntanRate25Json Rate25 { get; set; }
                    /// <summary>
                    /// Written under the key Rate25. Like the other wrappers, it holds one optional
                    /// DepreciationDetail that is dropped when null.
                    /// </summary>
                    public class IntanRate25Json
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                }

                /// <summary>
                /// Has the same sixteen fields as Depreciationdetail5JSon but is a separate type,
                /// so values cannot be assigned from one to the other without copying field by
                /// field.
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

                public partial class ShipsJSon
                {
                    /// <summary>
                    /// Dropped from the output when null, like the other rate slots in this
                    /// schedule.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ShopRate20Json Rate20 { get; set; }
                }
            }
        }


    }
}
