/*
 * Plain data classes, nested inside ITR7_25MainJson.ITR7Json, for the ScheduleCGJson,
 * ScheduleOSJson, ScheduleOAJson and CorpScheduleBPJson sections; Newtonsoft.Json maps them to and
 * from JSON. The classes hold no logic except Json.NET's conditional-serialization hooks. Every
 * total, balance and grand total is an ordinary settable field, so whatever fills the model must
 * keep it consistent with its detail rows. Two mechanisms decide which keys appear in the output:
 * a property marked NullValueHandling.Ignore is left out when null, and a ShouldSerializeX method,
 * which Json.NET finds by its name, drops a string when it is null or empty or a number when it is
 * zero. Under default settings everything else is written as it stands, including long fields left
 * at 0 and null objects or lists without the attribute.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR7_25MainJson
    {
        public partial class ITR7Json
        {
            public partial class ScheduleCGJson
            {
                public partial class UnutilizedCgJson
                {
                    /// <summary>
                    /// Each instance is one row. Its strings are free text with no format checked
                    /// here, and YrInWhichAssetAcq is the only member of the row that can be left
                    /// out of the output.
                    /// </summary>
                    public class UnutilizedCgPrvYrDtlsJson
                    {
                        public string PrvYrInWhichAsstTrnsfrd { get; set; }

                        public string SectionClmd { get; set; }

                        public string YrInWhichAssetAcq { get; set; }

                        /// <summary>
                        /// Json.NET calls this method because its name is ShouldSerialize plus the
                        /// exact property name. It returns false for null or "", so
                        /// YrInWhichAssetAcq is omitted rather than written as null or "". If the
                        /// property is renamed and this method is not, the check silently stops and
                        /// the key is always written.
                        /// </summary>
                        public bool ShouldSerializeYrInWhichAssetAcq()
                        {
                            if (!string.IsNullOrEmpty(YrInWhichAssetAcq))
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// AmtUtilized and AmtUnutilized have no hook, so an untouched instance
                        /// still writes both as 0.
                        /// </summary>
                        public long AmtUtilized { get; set; }

                        public long AmtUnutilized { get; set; }

                        /// <summary>
                        /// This property has no ShouldSerialize method, so unlike YrInWhichAssetAcq
                        /// a null value here is written as null.
                        /// </summary>
                        public string DateofWithdrawalBE { get; set; }
                    }
                }
                /// <summary>
                /// SaleofLandBuildDtls carries no NullValueHandling attribute, so an unset list is
                /// written as null and an empty list as [].
                /// </summary>
                public class SaleofLandBuildJson
                {
                    public List<SaleofLandBuildStcgTypeJson> SaleofLandBuildDtls { get; set; }

                    /// <summary>
                    /// One record in SaleofLandBuildDtls. Its amounts are plain longs that are
                    /// always written, and its two dates are the only members that a hook can drop.
                    /// </summary>
                    public class SaleofLandBuildStcgTypeJson
                    {
                        public string DateofPurchase { get; set; }

                        /// <summary>
                        /// Returns false for null or empty, so a record without a purchase date
                        /// carries no DateofPurchase key at all. Reading is unaffected, because
                        /// Json.NET consults ShouldSerialize methods only when writing.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (string.IsNullOrEmpty(DateofPurchase))
                                return false;
                            else
                                return true;
                        }
                        public string DateofSale { get; set; }

                        /// <summary>
                        /// Same rule as DateofPurchase: null or "" removes the DateofSale key, and
                        /// any other text is written unchanged.
                        /// </summary>
                        public bool ShouldSerializeDateofSale()
                        {
                            if (string.IsNullOrEmpty(DateofSale))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// FullConsideration, PropertyValuation and FullConsideration50C are
                        /// independent stored values; nothing in this class compares them or picks
                        /// one.
                        /// </summary>
                        public long FullConsideration { get; set; }

                        public long PropertyValuation { get; set; }

                        public long FullConsideration50C { get; set; }

                        public long AquisitCost { get; set; }

                        /// <summary>
                        /// Declares a nested type for improvement rows. The record's own
                        /// improvement figure is the separate long ImproveCost declared further
                        /// down.
                        /// </summary>
                        public class CostOfImprovementsJson
                        {
                            /// <summary>
                            /// An unset list is left out of the JSON instead of being written as
                            /// null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }

                            public class CostOfImprovementsDtlsJson
                            {
                                /// <summary>
                                /// Json.NET uses the C# name as the key, so this is read and
                                /// written as the lowercase "slno" with no attribute. Renaming the
                                /// property changes the JSON key.
                                /// </summary>
                                public int slno { get; set; }

                                public long ImproveCost { get; set; }

                                public string ImproveDate { get; set; }

                                public long CostOfImpIndex { get; set; }
                            }
                        }
                        public long ImproveCost { get; set; }

                        public long ExpOnTrans { get; set; }

                        /// <summary>
                        /// TotalDedn and Balance are stored as given; no code here derives them
                        /// from AquisitCost, ImproveCost or ExpOnTrans.
                        /// </summary>
                        public long TotalDedn { get; set; }

                        public long Balance { get; set; }

                        /// <summary>
                        /// This property has no Ignore attribute, so a null value is written as
                        /// null, unlike TrnsfImmblPrprty below.
                        /// </summary>
                        public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }

                        public long CapgainonAssets { get; set; }

                        /// <summary>
                        /// Omitted from the output when null, so records without this block carry
                        /// no key for it.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                    }
                }
                /// <summary>
                /// A single list of treaty rows. Without an Ignore attribute, an unset list is
                /// written as null.
                /// </summary>
                public class NRICgDTAAJson
                {
                    public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }

                    public class NRIDTAADtlsJson
                    {
                        public long DTAAamt { get; set; }

                        public string ItemNoincl { get; set; }

                        public string CountryName { get; set; }

                        public string CountryCodeExcludingIndia { get; set; }

                        public string DTAAarticle { get; set; }

                        /// <summary>
                        /// Rates in this row are float, so a fractional value such as 12.5
                        /// round-trips. The matching rates in NRIDTAADtlsSchOSJson are long and
                        /// hold whole numbers only.
                        /// </summary>
                        public float RateAsPerTreaty { get; set; }

                        /// <summary>
                        /// This class has no hook, so a null flag is written as null.
                        /// NRIDTAADtlsSchOSJson drops the same-named flag instead.
                        /// </summary>
                        public string TaxRescertifiedFlag { get; set; }

                        public string SecITAct { get; set; }

                        public float RateAsPerITAct { get; set; }

                        public float ApplicableRate { get; set; }
                    }
                }
                /// <summary>
                /// The detail list is omitted when null, but ExemptionGrandTotal is always written.
                /// It is not summed from the list, so a caller adding rows of 100000 and 50000 must
                /// set 150000 itself.
                /// </summary>
                public class ExemptionOrDednUs54Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }

                    public class ExemptionOrDednUs54DtlsJson
                    {
                        public string ExemptionSecCode { get; set; }

                        public long ExemptionAmount { get; set; }
                    }

                    public long ExemptionGrandTotal { get; set; }
                }
            }
            /// <summary>
            /// Holds the ScheduleOSJson section: one nested block of detailed amounts, a block for
            /// IncFromOwnHorse, and several wrappers that each carry a DateRange split.
            /// </summary>
            public class ScheduleOSJson
            {
                /// <summary>
                /// This property has no Ignore attribute, so an unset block is written as null.
                /// </summary>
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }

                public class IncOthThanOwnRaceHorseJson
                {
                    /// <summary>
                    /// Every plain long in this class is always written, 0 included. Gross and
                    /// total fields such as DividendGross, InterestGross, Tot562x and OthersGross
                    /// are stored values and are not computed from their parts.
                    /// </summary>
                    public long GrossIncChrgblTaxAtAppRate { get; set; }

                    public long DividendGross { get; set; }

                    public long DividendOthThan22e { get; set; }

                    public long Dividend22e { get; set; }

                    public long Dividend22f { get; set; }

                    public long InterestGross { get; set; }

                    public long IntrstFrmSavingBank { get; set; }

                    public long IntrstFrmTermDeposit { get; set; }

                    public long IntrstFrmIncmTaxRefund { get; set; }

                    public long NatofPassThrghIncome { get; set; }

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
                    /// Omitted when null. Once present, its inner OthersIncDtls list is written
                    /// even when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }

                    public class OthersIncJson
                    {
                        /// <summary>
                        /// This list has no attribute, so inside a present OthersInc object a null
                        /// list appears as null.
                        /// </summary>
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                        public class OthersIncDtlsJson
                        {
                            public string OthNatOfInc { get; set; }

                            public long OthAmount { get; set; }
                        }
                    }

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
                    /// Left out when null, so an empty schedule section carries no OthersGrossDtls
                    /// key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }

                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }

                        public long SourceAmount { get; set; }
                    }

                    public long PassThrIncOSChrgblSplRate { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }

                    /// <summary>
                    /// Same shape as OthersGrossDtlsJson, but here SourceAmount is conditional
                    /// while in that class it is always written.
                    /// </summary>
                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }

                        /// <summary>
                        /// Drops SourceAmount only when it is exactly 0. A row with 0 keeps just
                        /// SourceDescription, while 2500 or a negative amount is written.
                        /// </summary>
                        public bool ShouldSerializeSourceAmount()
                        {
                            if (SourceAmount != 0)
                                return true;
                            else
                                return false;
                        }
                        public long SourceAmount { get; set; }
                    }
                    /// <summary>
                    /// Omitted when null; when present, TotalOSGrossChargblSplRate is always
                    /// written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }

                    public class IncChargblSplRateOSJson
                    {
                        public long TotalOSGrossChargblSplRate { get; set; }

                        /// <summary>
                        /// Omitted when null, so the nested treaty rows appear only once the block
                        /// is assigned.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { get; set; }

                        public class NRIOsDTAAJson
                        {
                            public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }

                            /// <summary>
                            /// One treaty row for this section. Its rates are long, unlike the
                            /// float rates in NRIDTAADtlsJson.
                            /// </summary>
                            public class NRIDTAADtlsSchOSJson
                            {
                                public long DTAAamt { get; set; }

                                public string NatureOfIncome { get; set; }

                                /// <summary>
                                /// The key is written and read exactly as "countryname", all
                                /// lowercase, because the C# name is used as the key as it stands.
                                /// </summary>
                                public string countryname { get; set; }

                                public string CountryCode { get; set; }

                                public string DTAAarticle { get; set; }

                                /// <summary>
                                /// RateAsPerTreaty and RateAsPerITAct have no hook and are written
                                /// even when 0.
                                /// </summary>
                                public long RateAsPerTreaty { get; set; }

                                /// <summary>
                                /// Returns false for null or "", so a row without the flag omits
                                /// TaxRescertifiedFlag entirely.
                                /// </summary>
                                public bool ShouldSerializeTaxRescertifiedFlag()
                                {
                                    if (string.IsNullOrEmpty(TaxRescertifiedFlag))
                                        return false;
                                    else
                                        return true;
                                }
                                public string TaxRescertifiedFlag { get; set; }

                                public string ItemNoincl { get; set; }

                                public long RateAsPerITAct { get; set; }

                                /// <summary>
                                /// Leaves ApplicableRate out when it is 0, so a row with no rate
                                /// set has no ApplicableRate key. Any nonzero value, including a
                                /// negative one, is written.
                                /// </summary>
                                public bool ShouldSerializeApplicableRate()
                                {
                                    if (ApplicableRate != 0)
                                        return true;
                                    else
                                        return false;
                                }
                                public long ApplicableRate { get; set; }
                            }
                        }
                    }

                    /// <summary>
                    /// Written as null when unset, because the property has no Ignore attribute.
                    /// </summary>
                    public DeductionsJson Deductions { get; set; }

                    public class DeductionsJson
                    {
                        public long Expenses { get; set; }

                        public long Depreciation { get; set; }

                        public long UsrIntExp57 { get; set; }

                        public long IntExp57 { get; set; }

                        /// <summary>
                        /// TotDeductions is stored as given and is not summed from Expenses,
                        /// Depreciation, UsrIntExp57 and IntExp57.
                        /// </summary>
                        public long TotDeductions { get; set; }
                    }

                    public long AmtNotDeductibleUs58 { get; set; }

                    public long ProfitChargTaxUs59 { get; set; }

                    /// <summary>
                    /// A stored balance; nothing here subtracts Deductions or AmtNotDeductibleUs58
                    /// to produce it.
                    /// </summary>
                    public long BalanceNoRaceHorse { get; set; }
                }

                /// <summary>
                /// A schedule-level total kept separate from BalanceNoRaceHorse inside
                /// IncOthThanOwnRaceHorse. Nothing links the two values.
                /// </summary>
                public long TotOthSrcNoRaceHorse { get; set; }

                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }

                public class IncFromOwnHorseJson
                {
                    public long Receipts { get; set; }

                    public long DeductSec57 { get; set; }

                    public long AmtNotDeductibleUs58 { get; set; }

                    public long ProfitChargTaxUs59 { get; set; }

                    public long BalanceOwnRaceHorse { get; set; }
                }

                public long IncChargeableFrmOthSrc { get; set; }

                public IncFrmLotteryJson IncFrmLottery { get; set; }

                public class IncFrmLotteryJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                /// <summary>
                /// Shared by every wrapper below. Each wrapper holds one DateRange of five long
                /// amounts, all written even when zero, and no schedule total here is derived from
                /// them.
                /// </summary>
                public class DateRangeTypeOSJson
                {
                    public long Upto15Of6 { get; set; }

                    public long Up16Of6To15Of9 { get; set; }

                    public long Up16Of9To15Of12 { get; set; }

                    public long Up16Of12To15Of3 { get; set; }

                    public long Up16Of3To31Of3 { get; set; }
                }
                /// <summary>
                /// Omitted when null, whereas IncFrmLottery and most dividend wrappers are written
                /// as null when unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmOnGamesJson IncFrmOnGames { get; set; }

                public class IncFrmOnGamesJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }

                public class DividendIncUs115BBDAJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                /// <summary>
                /// Its type is declared further down. Nested declaration order has no effect in C#,
                /// and it does not alter the serialized shape.
                /// </summary>
                public DividendIncUs115A1aiJson DividendIncUs115A1ai { get; set; }

                /// <summary>
                /// Omitted when null, like IncFrmOnGames.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115BBDAaiiiJson DividendIncUs115BBDAaiii { get; set; }

                public class DividendIncUs115BBDAaiiiJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public DividendIncUs115ACJson DividendIncUs115AC { get; set; }

                public class DividendIncUs115ACJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public DividendIncUs115A1aAJson DividendIncUs115A1aA { get; set; }

                public class DividendIncUs115A1aAJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public DividendIncUs115AD1iDivJson DividendIncUs115AD1iDiv { get; set; }

                public class DividendIncUs115AD1iDivJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115A1aiJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public DividendDTAAJson DividendDTAA { get; set; }

                public class DividendDTAAJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
            }
            /// <summary>
            /// Holds the ScheduleOAJson details. All flags and methods are plain strings whose
            /// values are not checked here.
            /// </summary>
            public class ScheduleOAJson
            {
                public string IncUnHeadBPFlag { get; set; }

                /// <summary>
                /// Omitted when null. Each entry holds its own list of code and trade-name pairs,
                /// giving two levels of lists.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBusJson> NatOfBus { get; set; }

                public class NatOfBusJson
                {
                    /// <summary>
                    /// This inner list has no attribute, so an entry with a null list is written
                    /// with null.
                    /// </summary>
                    public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }

                    public class NatureOfBusinessJson
                    {
                        public string Code { get; set; }

                        public string TradeName1 { get; set; }
                    }
                }
                /// <summary>
                /// An int that defaults to 0 and is written as 0 when never set.
                /// </summary>
                public int NumberOfBranches { get; set; }

                public string MethodOfAcct { get; set; }

                public string ChangeInAcctMethFlg { get; set; }

                public long ProfDeviatDueAcctMeth { get; set; }

                public MethodOfValClgStkJson MethodOfValClgStk { get; set; }

                public class MethodOfValClgStkJson
                {
                    public string ValRawMaterial { get; set; }

                    public string ValFinishedGoods { get; set; }

                    public string ChngStockValMetFlg { get; set; }

                    public long EffectOnPL { get; set; }
                }
            }
            public partial class CorpScheduleBPJson
            {
                /// <summary>
                /// Written as null when unset; there is no Ignore attribute on it.
                /// </summary>
                public BusinessIncOthThanSpecJson BusinessIncOthThanSpec { get; set; }

                public class BusinessIncOthThanSpecJson
                {
                    public long ProfBfrTaxPL { get; set; }

                    public long NetPLFromSpecBus { get; set; }

                    public long NetProfLossSpecifiedBus { get; set; }

                    /// <summary>
                    /// Its type has the same three head fields as the expense classes, plus
                    /// Dividend, OtherThanDividend and UnderSec115BBH.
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

                    public IncCredPLJson IncCredPL { get; set; }

                    public class IncCredPLJson
                    {
                        public long FirmShareInc { get; set; }

                        public long AOPBOISharInc { get; set; }

                        public long OthExempInc { get; set; }

                        public long TotExempInc { get; set; }

                        /// <summary>
                        /// Omitted when null, so TotExempInc and the other amounts can be sent
                        /// without any breakdown.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OtherExmptIncDtlJson OtherExmptIncDtl { get; set; }

                        public class OtherExmptIncDtlJson
                        {
                            public long OperatingDividendAmt { get; set; }

                            /// <summary>
                            /// An unset list is left out instead of being written as null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }

                            /// <summary>
                            /// Every new instance starts as "Dividend", so the name is written even
                            /// if code never sets it. Reading JSON without this key keeps
                            /// "Dividend", but an explicit null in the JSON replaces it with null.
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
                    /// Omitted when null, while ExpDebToPLOthHeadsInc below is written as null. The
                    /// second type repeats these three fields and adds UnderSec115BBH.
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

                    /// <summary>
                    /// TotExpDebPL is a stored total, not computed from either expense block.
                    /// </summary>
                    public long TotExpDebPL { get; set; }

                    public long AdjustedPLOthThanSpecBus { get; set; }

                    public long DepreciationDebPLCosAct { get; set; }

                    /// <summary>
                    /// Written as null when unset. Inside it, TotDeprAllowITAct is stored and not
                    /// summed from the two depreciation fields.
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

                    /// <summary>
                    /// Like the other running totals in this class, it is set by the caller; no
                    /// member adds the disallowed amounts.
                    /// </summary>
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

                    /// <summary>
                    /// Its TotDeemedProfitBusUs is stored independently of Section44AE.
                    /// </summary>
                    public DeemedProfitBusUsJson DeemedProfitBusUs { get; set; }

                    public class DeemedProfitBusUsJson
                    {
                        public long Section44AE { get; set; }

                        public long TotDeemedProfitBusUs { get; set; }
                    }

                    public long NetPLAftAdjBusOthThanSpec { get; set; }

                    public long NetPLBusOthThanSpec7A7B7C { get; set; }
                }

                /// <summary>
                /// Written as null when unset.
                /// </summary>
                public SpecBusinessIncJson SpecBusinessInc { get; set; }

                public partial class SpecBusinessIncJson
                {
                    public long NetPLFrmSpecBus { get; set; }

                    public long AdditionUs28to44DA { get; set; }

                    public long DeductUs28to44DA { get; set; }
                }

                public IncSpecifiedBusinessJson IncSpecifiedBusiness { get; set; }

                public long IncChrgUnHdProftGain { get; set; }

                /// <summary>
                /// Written as null when unset; of its members, only the nested blocks can be
                /// omitted.
                /// </summary>
                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }

                public class BusSetoffCurrYrJSon
                {
                    public long LossSetOffOnBusLoss { get; set; }

                    /// <summary>
                    /// Omitted when null, so a year without this block carries no SpeculativeInc
                    /// key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SpeculativeIncJSon SpeculativeInc { get; set; }

                    /// <summary>
                    /// This class and SpecifiedIncJSon have identical fields but are separate
                    /// types, so a change to one does not carry over to the other.
                    /// </summary>
                    public class SpeculativeIncJSon
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }

                        public long BusLossSetoff { get; set; }

                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    /// <summary>
                    /// Omitted when null, matching SpeculativeInc.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SpecifiedIncJSon SpecifiedInc { get; set; }

                    public class SpecifiedIncJSon
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }

                        public long BusLossSetoff { get; set; }

                        public long IncOfCurYrAfterSetOff { get; set; }
                    }

                    /// <summary>
                    /// TotLossSetOffOnBus and LossRemainSetOffOnBus are stored values and are not
                    /// derived from the set-off blocks above.
                    /// </summary>
                    public long TotLossSetOffOnBus { get; set; }

                    public long LossRemainSetOffOnBus { get; set; }
                }
            }
        }
    }
}
