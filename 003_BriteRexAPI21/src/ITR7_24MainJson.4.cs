/*
 * Plain data classes that model a JSON document for the capital-gains and other-sources schedules,
 * nested inside ITR7_24MainJson.ITR7Json so that Newtonsoft.Json can write or read them by
 * property name. None of the types compute anything: totals, balances and set-off amounts are
 * plain Int64 or long properties that the caller fills before serialization. The output is trimmed
 * in two ways. Properties marked NullValueHandling.Ignore are left out when null. ShouldSerialize
 * methods, which Json.NET calls by naming convention, drop certain strings when null or empty and
 * certain amounts when zero. Amount properties without such a method are written even when unset,
 * as 0, and several small wrapper classes exist only to nest a DateRange object under a distinct
 * key.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

using System;
using System.Collections.Generic;
using System.Xml.Schema;

#pragma warning disable 1591

namespace BriteRex.API21
{
    public partial class ITR7_24MainJson
    {
        public partial class ITR7Json
        {
            public partial class ScheduleCGJson {
                public partial class CurrYrLossesJson {
				/// <summary>
				/// Seven amounts: four short-term buckets spelled Stcl...Setoff and three long-term
				/// buckets spelled Ltcl...SetOff. With no JsonProperty names, the JSON keys are the
				/// property names as written, so renaming either spelling, including the differing
				/// capital O, changes the keys.
				/// </summary>
				public class InLossSetOffJson {
				public Int64 StclSetoff15Per { get; set; }
				public Int64 StclSetoff30Per { get; set; }
				public Int64 StclSetoffAppRate { get; set; }
				public Int64 StclSetoffDTAARate { get; set; }
				public Int64 LtclSetOff10Per { get; set; }
				public Int64 LtclSetOff20Per { get; set; }
				public Int64 LtclSetOffDTAARate { get; set; }
						}
				/// <summary>
				/// Each In*Json row below lists the set-off columns of every other bucket but
				/// leaves out its own, so this 15Per row has no StclSetoff15Per. Short-term rows
				/// carry no Ltcl columns, while the long-term rows carry all four Stcl columns plus
				/// the two other Ltcl ones.
				/// </summary>
				public class InStcg15PerJson {
				public Int64 CurrYearIncome { get; set; }
				public Int64 StclSetoff30Per { get; set; }
				public Int64 StclSetoffAppRate { get; set; }
				public Int64 StclSetoffDTAARate { get; set; }
				/// <summary>
				/// Nothing here relates CurrYrCapGain to CurrYearIncome and the set-offs; the value
				/// is whatever the caller stores, so any arithmetic must happen before
				/// serialization.
				/// </summary>
				public Int64 CurrYrCapGain { get; set; }
						}
				/// <summary>
				/// Same shape as InStcg15PerJson with the roles swapped: StclSetoff15Per is present
				/// and StclSetoff30Per is absent.
				/// </summary>
				public class InStcg30PerJson {
				public Int64 CurrYearIncome { get; set; }
				public Int64 StclSetoff15Per { get; set; }
				public Int64 StclSetoffAppRate { get; set; }
				public Int64 StclSetoffDTAARate { get; set; }
				public Int64 CurrYrCapGain { get; set; }
						}
				public class InStcgAppRateJson {
				public Int64 CurrYearIncome { get; set; }
				public Int64 StclSetoff15Per { get; set; }
				public Int64 StclSetoff30Per { get; set; }
				public Int64 StclSetoffDTAARate { get; set; }
				public Int64 CurrYrCapGain { get; set; }
						}
				public class InStcgDTAARateJson {
				public Int64 CurrYearIncome { get; set; }
				public Int64 StclSetoff15Per { get; set; }
				public Int64 StclSetoff30Per { get; set; }
				public Int64 StclSetoffAppRate { get; set; }
				public Int64 CurrYrCapGain { get; set; }
						}
				/// <summary>
				/// Long-term row: all four short-term set-offs and the two long-term set-offs other
				/// than 10Per, eight fields in total with CurrYearIncome and CurrYrCapGain.
				/// </summary>
				public class InLtcg10PerJson {
				public Int64 CurrYearIncome { get; set; }
				public Int64 StclSetoff15Per { get; set; }
				public Int64 StclSetoff30Per { get; set; }
				public Int64 StclSetoffAppRate { get; set; }
				public Int64 StclSetoffDTAARate { get; set; }
				public Int64 LtclSetOff20Per { get; set; }
				public Int64 LtclSetOffDTAARate { get; set; }
				public Int64 CurrYrCapGain { get; set; }
						}
				public class InLtcg20PerJson {
				public Int64 CurrYearIncome { get; set; }
				public Int64 StclSetoff15Per { get; set; }
				public Int64 StclSetoff30Per { get; set; }
				public Int64 StclSetoffAppRate { get; set; }
				public Int64 StclSetoffDTAARate { get; set; }
				public Int64 LtclSetOff10Per { get; set; }
				public Int64 LtclSetOffDTAARate { get; set; }
				public Int64 CurrYrCapGain { get; set; }
						}
				public class InLtcgDTAARateJson {
				public Int64 CurrYearIncome { get; set; }
				public Int64 StclSetoff15Per { get; set; }
				public Int64 StclSetoff30Per { get; set; }
				public Int64 StclSetoffAppRate { get; set; }
				public Int64 StclSetoffDTAARate { get; set; }
				public Int64 LtclSetOff10Per { get; set; }
				public Int64 LtclSetOff20Per { get; set; }
				public Int64 CurrYrCapGain { get; set; }
						}
				/// <summary>
				/// Same seven fields, in the same order and spelling, as InLossSetOffJson; no code
				/// in these classes adds the row values into it.
				/// </summary>
				public class TotLossSetOffJson {
				public Int64 StclSetoff15Per { get; set; }
				public Int64 StclSetoff30Per { get; set; }
				public Int64 StclSetoffAppRate { get; set; }
				public Int64 StclSetoffDTAARate { get; set; }
				public Int64 LtclSetOff10Per { get; set; }
				public Int64 LtclSetOff20Per { get; set; }
				public Int64 LtclSetOffDTAARate { get; set; }
						}
				/// <summary>
				/// Also the same seven fields; the caller supplies each value, since nothing here
				/// subtracts set-offs from losses.
				/// </summary>
				public class LossRemainSetOffJson {
				public Int64 StclSetoff15Per { get; set; }
				public Int64 StclSetoff30Per { get; set; }
				public Int64 StclSetoffAppRate { get; set; }
				public Int64 StclSetoffDTAARate { get; set; }
				public Int64 LtclSetOff10Per { get; set; }
				public Int64 LtclSetOff20Per { get; set; }
				public Int64 LtclSetOffDTAARate { get; set; }
						}
					}
					
                /// <summary>
                /// Eight properties, each a separate wrapper type holding a single DateRange. None
                /// carries NullValueHandling.Ignore, so how a null wrapper is written depends on
                /// the serializer settings in use.
                /// </summary>
                public class AccruOrRecOfCGJson {
                    public ShortTermUnder15PerJson ShortTermUnder15Per { get; set;}
                    public ShortTermUnder30PerJson ShortTermUnder30Per { get; set;}
                    public ShortTermUnderAppRateJson ShortTermUnderAppRate { get; set;}
                    public ShortTermUnderDTAARateJson ShortTermUnderDTAARate { get; set;}
                    public LongTermUnder10PerJson LongTermUnder10Per { get; set;}
                    public LongTermUnder20PerJson LongTermUnder20Per { get; set;}
                    public LongTermUnderDTAARateJson LongTermUnderDTAARate { get; set;}
                    public VDATrnsfGainsUnder30PerJson VDATrnsfGainsUnder30Per { get; set;}
                    /// <summary>
                    /// The wrapper types have identical shape and differ only in name; each
                    /// produces an object with a lone DateRange key, and C# treats them as
                    /// unrelated types, so one cannot be assigned to another's property.
                    /// </summary>
                    public class ShortTermUnder15PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class ShortTermUnder30PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class ShortTermUnderAppRateJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class ShortTermUnderDTAARateJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class LongTermUnder10PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class LongTermUnder20PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class LongTermUnderDTAARateJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class VDATrnsfGainsUnder30PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    /// <summary>
                    /// Five Int64 buckets shared by every wrapper in AccruOrRecOfCGJson.
                    /// DateRangeTypeOSJson under ScheduleOSJson has the first four of these names
                    /// but not Up16Of3To31Of3, so the two types are not interchangeable.
                    /// </summary>
                    public class DateRangeTypeJson
                    {
                        public Int64 Upto15Of6 { get; set; }
                        public Int64 Up16Of6To15Of9 { get; set; }
                        public Int64 Up16Of9To15Of12 { get; set; }
                        public Int64 Up16Of12To15Of3 { get; set; }
                        public Int64 Up16Of3To31Of3 { get; set; }
                    }
                }
                /// <summary>
                /// When the list is null the TrnsfImmblPrprtyDtls key is omitted, while an empty
                /// list is still written as [].
                /// </summary>
                public class TrnsfImmblPrprtyJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
                    public class TrnsfImmblPrprtyDtlsJson
                    {
                        public string NameOfBuyer { get; set; }
                        public string PANofBuyer { get; set; }
                        /// <summary>
                        /// Json.NET calls ShouldSerialize plus the property name before writing
                        /// PANofBuyer; returning false for null or "" removes the key. A value of
                        /// only spaces is not empty, so it is still written.
                        /// </summary>
                        public bool ShouldSerializePANofBuyer()
                        {
                            if (!string.IsNullOrEmpty(PANofBuyer))
                                return true;
                            else
                                return false;
                        }
                        public string AaadhaarOfBuyer { get; set; }
                        /// <summary>
                        /// Same rule for AaadhaarOfBuyer. The method name must match the property
                        /// name letter for letter, including the tripled a, or Json.NET will not
                        /// find it and the key is always written.
                        /// </summary>
                        public bool ShouldSerializeAaadhaarOfBuyer()
                        {
                            if (!string.IsNullOrEmpty(AaadhaarOfBuyer))
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// A float, unlike the Int64 amounts around it, so fractional shares such
                        /// as 50.5 are kept.
                        /// </summary>
                        public float PercentageShare { get; set; }
                        public Int64 Amount { get; set; }
                        public string AddressOfProperty { get; set; }
                        public string StateCode { get; set; }
                        /// <summary>
                        /// Int64 with no ShouldSerialize method, so an unset pin code is written as
                        /// 0.
                        /// </summary>
                        public Int64 PinCode { get; set; }
                        /// <summary>
                        /// Set at construction, so the key is written with this value even when the
                        /// caller never assigns it; deserialization replaces it only when the JSON
                        /// carries CountryCode.
                        /// </summary>
                        public string CountryCode { get; set; } = "91";
                    }
                }
                /// <summary>
                /// FullConsideration, BalanceCG, LossSec94of7Or94of8 and CapgainonAssets are always
                /// written; only DeductSec48 can drop out, when null. No member relates BalanceCG
                /// to FullConsideration and the deductions.
                /// </summary>
                public class EquityOrUnitSec94TypeMFonSTTJson
                {
                    public Int64 FullConsideration { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductSec48Json DeductSec48 { get; set; }
                    public Int64 BalanceCG { get; set; }
                    public Int64 LossSec94of7Or94of8 { get; set; }
                    public Int64 CapgainonAssets { get; set; }
                }
				/// <summary>
				/// long is the C# alias for Int64, so these match the other amount fields.
				/// TotalDedn is a stored value, not the sum of the three costs above it.
				/// </summary>
				public class DeductSec48Json {
					public long AquisitCost { get; set; }
					public long ImproveCost { get; set; }
					public long ExpOnTrans { get; set; }
					public long TotalDedn { get; set; }
				}
				/// <summary>
				/// The list is skipped when null; each row keeps its year values as strings, so no
				/// date parsing or checking happens here.
				/// </summary>
				public class UnutilizedCgJson {
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
					public class UnutilizedCgPrvYrDtlsJson {
						public string PrvYrInWhichAsstTrnsfrd { get; set; }
						public string SectionClmd { get; set; }
						public string YrInWhichAssetAcq { get; set; }
						public long AmtUtilized { get; set; }
						public long AmtUnutilized { get; set; }
						}
					}
                /// <summary>
                /// Unlike TrnsfImmblPrprtyDtls, SaleofLandBuildDtls has no
                /// NullValueHandling.Ignore, so a null list follows the serializer's default null
                /// handling.
                /// </summary>
                public class SaleofLandBuildJson
                {
                    public List<SaleofLandBuildStcgTypeJson> SaleofLandBuildDtls { get; set; }
                    public class SaleofLandBuildStcgTypeJson
                    {
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// The if/else is inverted compared with the buyer checks but gives the
                        /// same result: DateofPurchase is written only when it is neither null nor
                        /// empty.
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
                        /// Same test for DateofSale.
                        /// </summary>
                        public bool ShouldSerializeDateofSale()
                        {
                            if (string.IsNullOrEmpty(DateofSale))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// FullConsideration, PropertyValuation and FullConsideration50C are three
                        /// separate inputs; no logic here picks between them.
                        /// </summary>
                        public Int64 FullConsideration { get; set; }
                        public Int64 PropertyValuation { get; set; }
                        public Int64 FullConsideration50C { get; set; }
                        public Int64 AquisitCost { get; set; }
                        public Int64 ImproveCost { get; set; }
                        public Int64 ExpOnTrans { get; set; }
                        /// <summary>
                        /// TotalDedn and Balance are stored as given: costs of 100, 20 and 5 do not
                        /// make TotalDedn 125 unless the caller sets it.
                        /// </summary>
                        public Int64 TotalDedn { get; set; }
                        public Int64 Balance { get; set; }
                        /// <summary>
                        /// Refers to ExemptionOrDednUs54Json, declared at the ScheduleCGJson level;
                        /// it has no Ignore attribute, unlike TrnsfImmblPrprty below it.
                        /// </summary>
                        public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        /// <summary>
                        /// Nested under the sale row type, so outside code must name it through
                        /// SaleofLandBuildJson.SaleofLandBuildStcgTypeJson. Its list is skipped
                        /// when null.
                        /// </summary>
                        public class CostOfImprovementsJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                            public class CostOfImprovementsDtlsJson
                            {
                                /// <summary>
                                /// The lowercase name becomes the JSON key slno as written; it is
                                /// an int, not an Int64 like the amounts.
                                /// </summary>
                                public int slno { get; set; }
                                public Int64 ImproveCost { get; set; }
                                public string ImproveDate { get; set; }
                                public Int64 CostOfImpIndex { get; set; }
                            }
                        }
                    }
                }
                /// <summary>
                /// Each DTAA row mixes Int64 amounts, string codes and float rates; the list has no
                /// Ignore attribute.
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
                        public float RateAsPerTreaty { get; set; }
                        public string TaxRescertifiedFlag { get; set; }
                        public string SecITAct { get; set; }
                        public float RateAsPerITAct { get; set; }
                        /// <summary>
                        /// ApplicableRate is a plain stored float; nothing here chooses between
                        /// RateAsPerTreaty and RateAsPerITAct.
                        /// </summary>
                        public float ApplicableRate { get; set; }
                    }
                }
                /// <summary>
                /// ExemptionGrandTotal is not summed from the rows; the list is omitted when null,
                /// but the total is always written, as 0 if unset.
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
            public partial class ScheduleOSJson {
                /// <summary>
                /// Mixes plain Int64 totals with nested objects. Of the object-typed properties,
                /// only IncFrmOnGames is marked to be skipped when null.
                /// </summary>
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                public Int64 TotOthSrcNoRaceHorse { get; set; }
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                public Int64 IncChargeableFrmOthSrc { get; set; }
                public IncFrmLotteryJson IncFrmLottery { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmOnGamesJson IncFrmOnGames { get; set; }
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                public DividendIncUs115A1aiJson DividendIncUs115A1ai { get; set; }
                public DividendIncUs115ACJson DividendIncUs115AC { get; set; }
                public DividendIncUs115A1aAJson DividendIncUs115A1aA { get; set; }
                public DividendIncUs115AD1iDivJson DividendIncUs115AD1iDiv { get; set; }
                public DividendDTAAJson DividendDTAA { get; set; }
                /// <summary>
                /// These dividend wrappers, like IncFrmLotteryJson and the others below, each hold
                /// a lone DateRange of DateRangeTypeOSJson, the four-bucket range type.
                /// </summary>
                public class DividendIncUs115ACJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public class DividendIncUs115A1aAJson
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
				/// A large block of Int64 amounts plus optional sub-objects. OthersInc,
				/// OthersGrossDtls, PTIOthersGrossDtls and IncChargblSplRateOS are dropped when
				/// null; Deductions is not.
				/// </summary>
				public class IncOthThanOwnRaceHorseJson {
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
					/// <summary>
					/// Tot562x sits beside its five component fields but is not computed from them.
					/// </summary>
					public Int64 Tot562x { get; set; }
					public Int64 Aggrtvaluewithoutcons562x { get; set; }
					public Int64 Immovpropwithoutcons562x { get; set; }
					public Int64 Immovpropinadeqcons562x { get; set; }
					public Int64 Anyotherpropwithoutcons562x { get; set; }
					public Int64 Anyotherpropinadeqcons562x { get; set; }
					public Int64 IncDisallwnExmpUs10 { get; set; }
					public Int64 SumRecdPrYrBusTRU562xii { get; set; }
					public Int64 AnyOtherIncome { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public OthersIncJson OthersInc { get; set; }
					public Int64 IncChargeableSpecialRates { get; set; }
					public Int64 LtryPzzlChrgblUs115BB { get; set; }
					public Int64 IncChrgblUs115BBJ { get; set; }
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
					/// OthersIncDtls carries no Ignore attribute, so only the outer OthersInc
					/// object can be left out.
					/// </summary>
					public class OthersIncJson {
						public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
						public class OthersIncDtlsJson {
							public string OthNatOfInc { get; set; }
							public Int64 OthAmount { get; set; }
						}
					}
					public class PTIOthersGrossDtlsJson {
						public string SourceDescription { get; set; }
						public Int64 SourceAmount { get; set; }
						/// <summary>
						/// SourceAmount is dropped only when it equals 0; a negative amount such as
						/// -500 is still written. The sibling OthersGrossDtlsJson has no such
						/// method and always writes its SourceAmount.
						/// </summary>
						public bool ShouldSerializeSourceAmount() {
						if (SourceAmount != 0) { return true; } else { return false; }
							}
						}
					public class IncChargblSplRateOSJson {
                    public Int64 TotalOSGrossChargblSplRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRIOsDTAAJson NRIOsDTAA { get; set; }
                    public class NRIOsDTAAJson {
                        public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }
                        public class NRIDTAADtlsSchOSJson {
							public Int64 DTAAamt { get; set; }
							public string NatureOfIncome { get; set; }
							/// <summary>
							/// Lowercase property name, so the JSON key is countryname, unlike the
							/// capitalized keys in the capital-gains DTAA row.
							/// </summary>
							public string countryname { get; set; }
							public string CountryCode { get; set; }
							public string DTAAarticle { get; set; }
							/// <summary>
							/// Rates here are Int64, while the capital-gains DTAA row uses float;
							/// moving a value such as 12.5 from there needs an explicit cast, which
							/// truncates it to 12.
							/// </summary>
							public Int64 RateAsPerTreaty { get; set; }
							public string TaxRescertifiedFlag { get; set; }
							/// <summary>
							/// TaxRescertifiedFlag is omitted when null or empty, the same test the
							/// sale-date checks use.
							/// </summary>
							public bool ShouldSerializeTaxRescertifiedFlag() {
								if (string.IsNullOrEmpty(TaxRescertifiedFlag))
									return false;
								else
									return true;
								}
							public string ItemNoincl { get; set; }
							public Int64 RateAsPerITAct { get; set; }
							public Int64 ApplicableRate { get; set; }
							/// <summary>
							/// ApplicableRate is left out when 0; any non-zero value, including a
							/// negative one, is written.
							/// </summary>
							public bool ShouldSerializeApplicableRate() {
								if (ApplicableRate != 0) { return true; } else { return false; }
								}
							}
						}
					}
					public class OthersGrossDtlsJson {
						public string SourceDescription { get; set; }
						public Int64 SourceAmount { get; set; }
						}
					/// <summary>
					/// TotDeductions is stored as given; Expenses, Depreciation, UsrIntExp57 and
					/// IntExp57 are not added into it here.
					/// </summary>
					public class DeductionsJson {
						public Int64 Expenses { get; set; }
						public Int64 Depreciation { get; set; }
						public Int64 UsrIntExp57 { get; set; }
						public Int64 IntExp57 { get; set; }
						public Int64 TotDeductions { get; set; }
						}
					}
					/// <summary>
					/// Receipts, deductions and the balance are independent fields;
					/// BalanceOwnRaceHorse is not derived from the others in this code.
					/// </summary>
					public class IncFromOwnHorseJson {
						public Int64 Receipts { get; set; }
						public Int64 DeductSec57 { get; set; }
						public Int64 AmtNotDeductibleUs58 { get; set; }
						public Int64 ProfitChargTaxUs59 { get; set; }
						public Int64 BalanceOwnRaceHorse { get; set; }
					}
                /// <summary>
                /// Same single-DateRange wrapper pattern as the dividend classes above.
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
                public partial class DateRangeTypeOSJson
                {
                    /// <summary>
                    /// Four buckets; it lacks the Up16Of3To31Of3 bucket of the capital-gains
                    /// DateRangeTypeJson, so an unset bucket here is written as 0 and there is no
                    /// fifth key.
                    /// </summary>
                    public Int64 Upto15Of6 { get; set; }
                    public Int64 Up16Of6To15Of9 { get; set; }
                    public Int64 Up16Of9To15Of12 { get; set; }
                    public Int64 Up16Of12To15Of3 { get; set; }
                }
            }
        }
    }
}
