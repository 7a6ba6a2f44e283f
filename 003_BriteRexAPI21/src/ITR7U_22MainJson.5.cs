/*
 * Defines the nested classes that Newtonsoft.Json maps to and from the JSON objects under
 * ScheduleCGJson, ScheduleOSJson, ScheduleOAJson and CorpScheduleBPJson. Each nested class mirrors
 * one JSON object, and each property is one key named exactly as the property under default
 * settings. The only logic is serialization control: JsonProperty attributes with
 * NullValueHandling.Ignore drop a key whose object or list is null, and ShouldSerialize methods
 * drop a key whose string is null or empty or whose amount is zero. Amounts are Int64, so a
 * missing key reads back as 0 and an unset amount is written as 0. No class computes totals, so
 * whatever fills the tree must keep fields such as TotalDedn or BalanceCG consistent with their
 * parts.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR7U_22MainJson
    {
        public partial class ITR7Json
        {
            public partial class ScheduleCGJson
            {
                public partial class EquityOrUnitSec94TypeMFonSTTJson
                {
                    /// <summary>
                    /// When DeductSec48 is null the key is left out of the output, and a missing
                    /// key leaves it null on reading, so readers must check for null before using
                    /// its amounts.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductSec48Json DeductSec48 { get; set; }
                    /// <summary>
                    /// These Int64 amounts carry no attribute, so they are always written, as 0
                    /// when never set.
                    /// </summary>
                    public Int64 BalanceCG { get; set; }
                    public Int64 LossSec94of7Or94of8 { get; set; }
                    /// <summary>
                    /// long is the C# alias of Int64, so CapgainonAssets serializes exactly like
                    /// its neighbours.
                    /// </summary>
                    public long CapgainonAssets { get; set; }
                }
                /// <summary>
                /// TotalDedn is stored as given and not derived from the other three amounts. For
                /// example, 100000, 5000 and 2000 yield a TotalDedn of 107000 only if the code that
                /// fills the object sets it.
                /// </summary>
                public class DeductSec48Json
                {
                    public Int64 AquisitCost { get; set; }
                    public Int64 ImproveCost { get; set; }
                    public Int64 ExpOnTrans { get; set; }
                    public Int64 TotalDedn { get; set; }
                }
                /// <summary>
                /// A null UnutilizedCgPrvYrDtls is dropped from the output, but an empty list is
                /// not null and is written as [].
                /// </summary>
                public class UnutilizedCgJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }

                    public class UnutilizedCgPrvYrDtlsJson
                    {
                        /// <summary>
                        /// The year and section values are plain strings written as given; no
                        /// format is checked here.
                        /// </summary>
                        public string PrvYrInWhichAsstTrnsfrd { get; set; }
                        public string SectionClmd { get; set; }
                        public string YrInWhichAssetAcq { get; set; }
                        public Int64 AmtUtilized { get; set; }
                        public Int64 AmtUnutilized { get; set; }
                    }
                }
                /// <summary>
                /// SaleofLandBuildDtls has no NullValueHandling attribute, so under default
                /// settings a null list is written as null rather than omitted.
                /// </summary>
                public class SaleofLandBuildJson
                {
                    public List<SaleofLandBuildStcgTypeJson> SaleofLandBuildDtls { get; set; }
                    public class SaleofLandBuildStcgTypeJson
                    {
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json calls a public bool method named ShouldSerialize plus
                        /// the property name before writing that property. This one returns false
                        /// for null or "", so the key is omitted. A value of " " is still written,
                        /// because IsNullOrEmpty does not treat whitespace as empty.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (string.IsNullOrEmpty(this.DateofPurchase)) return false; else return true;
                        }
                        public string DateofSale { get; set; }

                        /// <summary>
                        /// Works like the DateofPurchase check and independently of it, so a sale
                        /// date can be written while the purchase date is omitted.
                        /// </summary>
                        public bool ShouldSerializeDateofSale()
                        {
                            if (string.IsNullOrEmpty(this.DateofSale)) return false; else return true;
                        }
                        /// <summary>
                        /// These amounts are always written. Balance and TotalDedn below are stored
                        /// values, not computed from the cost fields.
                        /// </summary>
                        public Int64 FullConsideration { get; set; }
                        public Int64 PropertyValuation { get; set; }
                        public Int64 FullConsideration50C { get; set; }
                        public Int64 AquisitCost { get; set; }
                        public Int64 ImproveCost { get; set; }
                        public Int64 ExpOnTrans { get; set; }
                        public Int64 TotalDedn { get; set; }
                        public Int64 Balance { get; set; }
                        /// <summary>
                        /// ExemptionOrDednUs54 has no attribute, so an unset value is written as
                        /// null under default settings.
                        /// </summary>
                        public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }

                        public Int64 CapgainonAssets { get; set; }

                        /// <summary>
                        /// TrnsfImmblPrprty is omitted when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        /// <summary>
                        /// Inside this wrapper, CostOfImprovementsDtls is dropped when null. Each
                        /// entry's slno is an int that defaults to 0; nothing here numbers the
                        /// entries.
                        /// </summary>
                        public class CostOfImprovementsJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                            public class CostOfImprovementsDtlsJson
                            {
                                public int slno { get; set; }
                                public Int64 ImproveCost { get; set; }
                                public string ImproveDate { get; set; }
                                public Int64 CostOfImpIndex { get; set; }
                            }
                        }
                    }
                }

                /// <summary>
                /// NRIDTAADtls has no attribute, so a null list is written as null under default
                /// settings.
                /// </summary>
                public class NRICgDTAAJson
                {
                    public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                    public class NRIDTAADtlsJson
                    {

                        public Int64 DTAAamt { get; set; }
                        public string ItemNoincl { get; set; }
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string DTAAarticle { get; set; }
                        /// <summary>
                        /// The three rates here are Single, so a fractional value such as 12.5 is
                        /// held. Single keeps only about seven significant digits.
                        /// NRIDTAADtlsSchOSJson further down declares its rates as Int64, so code
                        /// handling both detail types cannot assume the same numeric type.
                        /// </summary>
                        public Single RateAsPerTreaty { get; set; }
                        /// <summary>
                        /// Unlike the matching field in NRIDTAADtlsSchOSJson, this flag has no
                        /// ShouldSerialize method, so an empty string is written as "".
                        /// </summary>
                        public string TaxRescertifiedFlag { get; set; }
                        public string SecITAct { get; set; }
                        public Single RateAsPerITAct { get; set; }
                        public Single ApplicableRate { get; set; }

                    }


                }
                /// <summary>
                /// The details list is dropped when null, while ExemptionGrandTotal is always
                /// written. The total is not summed from ExemptionAmount: entries of 30000 and
                /// 20000 give 50000 only if it is set that way.
                /// </summary>
                public class ExemptionOrDednUs54Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }

                    public Int64 ExemptionGrandTotal { get; set; }
                    public class ExemptionOrDednUs54DtlsJson
                    {
                        public string ExemptionSecCode { get; set; }
                        public Int64 ExemptionAmount { get; set; }
                    }
                }
            }

                /// <summary>
                /// None of the nested-object properties in this class carry attributes, so any left
                /// unset is written as null. Five of them share the same DateRangeTypeOSJson shape
                /// through thin wrapper classes.
                /// </summary>
                public class ScheduleOSJson
            {

                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }

                /// <summary>
                /// TotOthSrcNoRaceHorse and IncChargeableFrmOthSrc are declared long, the same type
                /// as the Int64 fields, and are always written.
                /// </summary>
                public long TotOthSrcNoRaceHorse { get; set; }

                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }

                public long IncChargeableFrmOthSrc { get; set; }

                public IncFrmLotteryJson IncFrmLottery { get; set; }

                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }

                public DividendIncUs115A1aiJson DividendIncUs115A1ai { get; set; }

                public DividendIncUs115ACJson DividendIncUs115AC { get; set; }

                public DividendIncUs115AD1iDivJson DividendIncUs115AD1iDiv { get; set; }

                public DividendDTAAJson DividendDTAA { get; set; }
                /// <summary>
                /// The wrapper classes DividendIncUs115ACJson, DividendIncUs115AD1iDivJson and
                /// DividendIncUs115A1aiJson each hold only a DateRange, so their JSON shapes are
                /// identical even though they are distinct C# types and cannot be assigned to one
                /// another.
                /// </summary>
                public class DividendIncUs115ACJson
                {

                    public DateRangeTypeOSJson DateRange { get; set; }

                }

                public class DividendIncUs115AD1iDivJson
                {

                    public DateRangeTypeOSJson DateRange { get; set; }

                }
                public class DividendIncUs115A1aiJson
                {


                    public DateRangeTypeOSJson DateRange { get; set; }

                }

                /// <summary>
                /// Grouping amounts such as DividendGross, InterestGross, Tot562x and OthersGross
                /// sit beside their component amounts as independent stored fields, and nothing
                /// here checks that the parts add up to them.
                /// </summary>
                public class IncOthThanOwnRaceHorseJson
                {

                    public Int64 GrossIncChrgblTaxAtAppRate { get; set; }

                    public Int64 DividendGross { get; set; }

                    public Int64 DividendOthThan22e { get; set; }

                    public Int64 Dividend22e { get; set; }

                    public Int64 InterestGross { get; set; }

                    public Int64 IntrstFrmSavingBank { get; set; }

                    public Int64 IntrstFrmTermDeposit { get; set; }

                    public Int64 IntrstFrmIncmTaxRefund { get; set; }

                    public Int64 NatofPassThrghIncome { get; set; }

                    public Int64 IntrstFrmOthers { get; set; }

                    public Int64 RentFromMachPlantBldgs { get; set; }

                    public Int64 Tot562x { get; set; }

                    public Int64 Aggrtvaluewithoutcons562x { get; set; }

                    public Int64 Immovpropwithoutcons562x { get; set; }

                    public Int64 Immovpropinadeqcons562x { get; set; }

                    public Int64 Anyotherpropwithoutcons562x { get; set; }

                    public Int64 Anyotherpropinadeqcons562x { get; set; }

                    public Int64 IncDisallwnExmpUs10 { get; set; }

                    public Int64 AnyOtherIncome { get; set; }

                    /// <summary>
                    /// OthersInc, OthersGrossDtls, PTIOthersGrossDtls and IncChargblSplRateOS are
                    /// each omitted when null. Deductions below has no attribute and is written as
                    /// null when unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                    public Int64 IncChargeableSpecialRates { get; set; }

                    public Int64 LtryPzzlChrgblUs115BB { get; set; }

                    public Int64 IncChrgblUs115BBE { get; set; }

                    public Int64 CashCreditsUs68 { get; set; }

                    public Int64 UnExplndInvstmntsUs69 { get; set; }

                    public Int64 UnExplndMoneyUs69A { get; set; }

                    public Int64 UnDsclsdInvstmntsUs69B { get; set; }

                    public Int64 UnExplndExpndtrUs69C { get; set; }

                    public Int64 AmtBrwdRepaidOnHundiUs69D { get; set; }

                    public Int64 OthersGross { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                    public Int64 PassThrIncOSChrgblSplRate { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }

                    public DeductionsJson Deductions { get; set; }

                    public Int64 AmtNotDeductibleUs58 { get; set; }

                    public Int64 ProfitChargTaxUs59 { get; set; }

                    public Int64 BalanceNoRaceHorse { get; set; }
                    /// <summary>
                    /// OthersIncDtls has no attribute, so inside a non-null OthersInc a null list
                    /// is written as null.
                    /// </summary>
                    public class OthersIncJson
                    {
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                        public class OthersIncDtlsJson
                        {
                            public string OthNatOfInc { get; set; }

                            public Int64 OthAmount { get; set; }

                        }
                    }
                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public Int64 SourceAmount { get; set; }

                        /// <summary>
                        /// Drops SourceAmount only when it is exactly 0; negative amounts are
                        /// written. The SourceAmount in OthersGrossDtlsJson has no such method and
                        /// is written even when 0.
                        /// </summary>
                        public bool ShouldSerializeSourceAmount()
                        {
                            if (SourceAmount != 0) return true; else return false;
                        }
                    }
                    public class IncChargblSplRateOSJson
                    {



                        /// <summary>
                        /// TotalOSGrossChargblSplRate is always written, while NRIOsDTAA is omitted
                        /// when null.
                        /// </summary>
                        public Int64 TotalOSGrossChargblSplRate { get; set; }


                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { get; set; }


                        public class NRIOsDTAAJson
                        {
                            /// <summary>
                            /// NRIDTAADtlsSchOS has no attribute, so a null list is written as null
                            /// when its parent exists.
                            /// </summary>
                            public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }

                            public class NRIDTAADtlsSchOSJson
                            {

                                public Int64 DTAAamt { get; set; }

                                public string NatureOfIncome { get; set; }

                                /// <summary>
                                /// The key is written as lower-case "countryname", because the
                                /// property name is used as it stands.
                                /// </summary>
                                public string countryname { get; set; }

                                public string CountryCode { get; set; }

                                public string DTAAarticle { get; set; }

                                /// <summary>
                                /// Rates in this class are Int64 and hold whole numbers only.
                                /// </summary>
                                public Int64 RateAsPerTreaty { get; set; }

                                public string TaxRescertifiedFlag { get; set; }
                                /// <summary>
                                /// Omits the flag when it is null or "", so an unset flag leaves no
                                /// key in the object.
                                /// </summary>
                                public bool ShouldSerializeTaxRescertifiedFlag()
                                {
                                    if (string.IsNullOrEmpty(this.TaxRescertifiedFlag)) return false; else return true;
                                }

                                public string ItemNoincl { get; set; }

                                public Int64 RateAsPerITAct { get; set; }

                                public Int64 ApplicableRate { get; set; }

                                /// <summary>
                                /// Omits ApplicableRate only when it is 0. RateAsPerTreaty and
                                /// RateAsPerITAct have no such method and are written as 0 when
                                /// unset.
                                /// </summary>
                                public bool ShouldSerializeApplicableRate()
                                {
                                    if (ApplicableRate != 0) return true; else return false;
                                }

                            }
                        }
                    }

                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public Int64 SourceAmount { get; set; }
                    }
                    /// <summary>
                    /// TotDeductions is stored independently of Expenses, Depreciation, UsrIntExp57
                    /// and IntExp57.
                    /// </summary>
                    public class DeductionsJson
                    {
                        public Int64 Expenses { get; set; }
                        public Int64 Depreciation { get; set; }
                        public Int64 UsrIntExp57 { get; set; }
                        public Int64 IntExp57 { get; set; }
                        public Int64 TotDeductions { get; set; }
                    }
                }
                /// <summary>
                /// All five amounts are always written; BalanceOwnRaceHorse is not computed from
                /// Receipts and the deductions.
                /// </summary>
                public class IncFromOwnHorseJson
                {

                    public Int64 Receipts { get; set; }

                    public Int64 DeductSec57 { get; set; }

                    public Int64 AmtNotDeductibleUs58 { get; set; }

                    public Int64 ProfitChargTaxUs59 { get; set; }

                    public Int64 BalanceOwnRaceHorse { get; set; }

                }
                public class DividendIncUs115BBDAJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public class IncFrmLotteryJson
                {

                    public DateRangeTypeOSJson DateRange { get; set; }

                }
                public class DividendDTAAJson
                {

                    public DateRangeTypeOSJson DateRange { get; set; }

                }

                /// <summary>
                /// Holds five period amounts and no total of them. Each is written even when 0, so
                /// every DateRange object in the output has all five keys.
                /// </summary>
                public class DateRangeTypeOSJson
                {


                    public Int64 Upto15Of6 { get; set; }

                    public Int64 Up16Of6To15Of9 { get; set; }

                    public Int64 Up16Of9To15Of12 { get; set; }

                    public Int64 Up16Of12To15Of3 { get; set; }

                    public Int64 Up16Of3To31Of3 { get; set; }
                }
            }
            /// <summary>
            /// NatOfBus is omitted when null. The flag and method fields are strings written as
            /// given, NumberOfBranches is an int defaulting to 0, and MethodOfValClgStk is written
            /// as null when unset.
            /// </summary>
            public class ScheduleOAJson
            {
                public string IncUnHeadBPFlag { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBusJson> NatOfBus { get; set; }

                public int NumberOfBranches { get; set; }
                public string MethodOfAcct { get; set; }
                public string ChangeInAcctMethFlg { get; set; }
                public Int64 ProfDeviatDueAcctMeth { get; set; }
                public MethodOfValClgStkJson MethodOfValClgStk { get; set; }

                /// <summary>
                /// Lists are nested two levels deep: NatOfBus is a list of these objects, and each
                /// holds its own NatureOfBusiness list, which is written as null when unset.
                /// </summary>
                public class NatOfBusJson
                {
                    public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }

                    public class NatureOfBusinessJson
                    {
                        public string Code { get; set; }
                        public string TradeName1 { get; set; }
                    }
                }
                /// <summary>
                /// The valuation and flag strings carry no ShouldSerialize method, so empty values
                /// are written as "".
                /// </summary>
                public class MethodOfValClgStkJson
                {
                    public string ValRawMaterial { get; set; }
                    public string ValFinishedGoods { get; set; }
                    public string ChngStockValMetFlg { get; set; }
                    public Int64 EffectOnPL { get; set; }
                }
            }
            public partial class CorpScheduleBPJson
            {

                /// <summary>
                /// The four child objects have no attributes, so an unset one appears as null.
                /// IncChrgUnHdProftGain is stored and not computed from them.
                /// </summary>
                public BusinessIncOthThanSpecJson BusinessIncOthThanSpec { get; set; }

                public SpecBusinessIncJson SpecBusinessInc { get; set; }

                public IncSpecifiedBusinessJson IncSpecifiedBusiness { get; set; }

                public Int64 IncChrgUnHdProftGain { get; set; }

                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }
                public class BusSetoffCurrYrJSon
                {
                    public Int64 LossSetOffOnBusLoss { get; set; }

                    /// <summary>
                    /// An attribute applies to the next declaration even across a blank line, so
                    /// SpeculativeInc and SpecifiedInc are both omitted when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public SpeculativeIncJSon SpeculativeInc { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public SpecifiedIncJSon SpecifiedInc { get; set; }

                    /// <summary>
                    /// TotLossSetOffOnBus and LossRemainSetOffOnBus are stored values; nothing here
                    /// derives them from LossSetOffOnBus or the set-off amounts in the child
                    /// objects.
                    /// </summary>
                    public Int64 TotLossSetOffOnBus { get; set; }

                    public Int64 LossRemainSetOffOnBus { get; set; }

                    /// <summary>
                    /// SpeculativeIncJSon and SpecifiedIncJSon have the same three members but are
                    /// separate types. In each, IncOfCurYrAfterSetOff is stored rather than
                    /// computed as income less BusLossSetoff.
                    /// </summary>
                    public class SpeculativeIncJSon
                    {
                        public Int64 IncOfCurYrUnderThatHead { get; set; }

                        public Int64 BusLossSetoff { get; set; }

                        public Int64 IncOfCurYrAfterSetOff { get; set; }


                    }
                    public class SpecifiedIncJSon
                    {
                        public Int64 IncOfCurYrUnderThatHead { get; set; }

                        public Int64 BusLossSetoff { get; set; }

                        public Int64 IncOfCurYrAfterSetOff { get; set; }


                    }
                }
                /// <summary>
                /// A long chain of intermediate figures is kept as separate stored fields, with no
                /// arithmetic performed, so changing one figure does not update later ones such as
                /// TotAfterAddToPLDeprOthSpecInc or NetPLAftAdjBusOthThanSpec.
                /// </summary>
                public class BusinessIncOthThanSpecJson
                {

                    public Int64 ProfBfrTaxPL { get; set; }

                    public Int64 NetPLFromSpecBus { get; set; }

                    public Int64 NetProfLossSpecifiedBus { get; set; }

                    /// <summary>
                    /// IncRecCredPLOthHeadDtls uses the five-amount SchBpHeadsIncTypeJson, which
                    /// adds Dividend and OtherThanDividend, and it is always written.
                    /// </summary>
                    public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }

                    public Int64 PLUs44sChapXIIG { get; set; }

                    public IncCredPLJson IncCredPL { get; set; }

                    public Int64 BalancePLOthThanSpecBus { get; set; }

                    /// <summary>
                    /// ExpDebToPLOthHeads is omitted when null, while ExpDebToPLOthHeadsInc has the
                    /// same three amounts in another type and is always written, as null when
                    /// unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ExpDebToPLOthHeadsJson ExpDebToPLOthHeads { get; set; }

                    public SchBpHeadsIncTypeExpenseJson ExpDebToPLOthHeadsInc { get; set; }
                    public Int64 TotExpDebPL { get; set; }

                    public Int64 AdjustedPLOthThanSpecBus { get; set; }

                    public Int64 DepreciationDebPLCosAct { get; set; }

                    public DepreciationAllowITAct32Json DepreciationAllowITAct32 { get; set; }

                    public Int64 AdjustPLAfterDeprOthSpecInc { get; set; }

                    public Int64 AmtDebPLDisallowUs36 { get; set; }

                    public Int64 AmtDebPLDisallowUs37 { get; set; }

                    public Int64 AmtDebPLDisallowUs40 { get; set; }

                    public Int64 AmtDebPLDisallowUs40A { get; set; }

                    public Int64 AmtDebPLDisallowUs43B { get; set; }

                    public Int64 InterestDisAllowUs23SMEAct { get; set; }

                    public Int64 DeemIncUs41 { get; set; }

                    public Int64 Total33ABto35ABB { get; set; }

                    public Int64 DeemIncUs43CA { get; set; }

                    public Int64 OthItemDisallowUs28To44DA { get; set; }

                    public Int64 AnyOthIncNotInclInExpDisallowPL { get; set; }

                    public Int64 TotAfterAddToPLDeprOthSpecInc { get; set; }

                    /// <summary>
                    /// Underscores in names such as DeductUs32_1_iii are carried into the JSON key
                    /// unchanged.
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

                    public DeemedProfitBusUsJson DeemedProfitBusUs { get; set; }

                    public Int64 NetPLAftAdjBusOthThanSpec { get; set; }

                    public Int64 NetPLBusOthThanSpec7A7B7C { get; set; }
                    public class ExpDebToPLOthHeadsJson
                    {
                        public Int64 HouseProperty { get; set; }
                        public Int64 CapitalGains { get; set; }
                        public Int64 OtherSources { get; set; }
                    }
                    public class SchBpHeadsIncTypeExpenseJson
                    {
                        public Int64 HouseProperty { get; set; }
                        public Int64 CapitalGains { get; set; }
                        public Int64 OtherSources { get; set; }
                    }
                    /// <summary>
                    /// TotExempInc is stored, not summed from the three amounts, and
                    /// OtherExmptIncDtls is omitted when null.
                    /// </summary>
                    public class IncCredPLJson
                    {
                        public Int64 FirmShareInc { get; set; }
                        public Int64 AOPBOISharInc { get; set; }
                        public Int64 OthExempInc { get; set; }
                        public Int64 TotExempInc { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OtherExmptIncDtlsJson> OtherExmptIncDtls { get; set; }
                        public class OtherExmptIncDtlsJson
                        {
                            public string OperatingRevenueName { get; set; }
                            public Int64 OperatingRevenueAmt { get; set; }
                        }
                    }
                    /// <summary>
                    /// TotDeemedProfitBusUs is stored alongside Section44AE rather than computed
                    /// from it.
                    /// </summary>
                    public class DeemedProfitBusUsJson
                    {
                        public Int64 Section44AE { get; set; }
                        public Int64 TotDeemedProfitBusUs { get; set; }

                    }

                    public class SchBpHeadsIncTypeJson
                    {
                        public Int64 HouseProperty { get; set; }
                        public Int64 CapitalGains { get; set; }
                        public Int64 OtherSources { get; set; }
                        public Int64 Dividend { get; set; }
                        public Int64 OtherThanDividend { get; set; }
                    }
                    /// <summary>
                    /// TotDeprAllowITAct is stored independently of the two depreciation amounts.
                    /// </summary>
                    public class DepreciationAllowITAct32Json
                    {
                        public Int64 DepreciationAllowUs32_1_ii { get; set; }
                        public Int64 DepreciationAllowUs32_1_i { get; set; }
                        public Int64 TotDeprAllowITAct { get; set; }

                    }

                }

                /// <summary>
                /// AdjustedPLFrmSpecuBus is stored and not computed from the net figure plus
                /// additions less deductions.
                /// </summary>
                public class SpecBusinessIncJson
                {

                    public Int64 NetPLFrmSpecBus { get; set; }

                    public Int64 AdditionUs28to44DA { get; set; }

                    public Int64 DeductUs28to44DA { get; set; }

                    public Int64 AdjustedPLFrmSpecuBus { get; set; }
                }

                /// <summary>
                /// ProfitLossSpecifiedBusiness and ProfitLossSpecifiedBusFinal are stored figures,
                /// not derived from the amounts before them.
                /// </summary>
                public class IncSpecifiedBusinessJson
                {
                    public Int64 NetPLFrmSpecifiedBus { get; set; }

                    public Int64 AddSec28to44DA { get; set; }

                    public Int64 DedSec28to44DAOTDedSec35AD { get; set; }

                    public Int64 ProfitLossSpecifiedBusiness { get; set; }

                    public Int64 DedSec35AD { get; set; }

                    public Int64 ProfitLossSpecifiedBusFinal { get; set; }

                    /// <summary>
                    /// DedUs35ADSubSec5Dtls is omitted when null. Each entry wraps a single string,
                    /// so the list serializes as an array of one-key objects.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }
                    public class DedUs35ADSubSec5DtlsJson
                    {
                        public string DedUs35ADSubSec5 { get; set; }
                    }
                }
            }

        }
    }
}
