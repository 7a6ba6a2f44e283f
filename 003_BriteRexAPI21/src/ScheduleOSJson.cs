/*
 * Declares the JSON shape for income from other sources: a main block of gross amounts, detail
 * lists and deductions; a second block with its own receipts and balance; and six wrappers that
 * each hold one DateRangeTypeOSJson of five amount buckets. Newtonsoft.Json maps properties by
 * name. Nothing here computes totals, so figures such as TotOthSrcNoRaceHorse, TotDeductions or
 * BalanceNoRaceHorse must be filled in consistently by callers. Null object and list properties
 * marked NullValueHandling.Ignore are left out. ShouldSerialize methods, which the serializer
 * calls by naming convention, drop a zero SourceAmount or ApplicableRate and an empty
 * TaxRescertifiedFlag.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR7_23MainJson
    {
        public partial class ITR7Json
        {
            public class ScheduleOSJson
            {
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                public long TotOthSrcNoRaceHorse { get; set; }
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                public long IncChargeableFrmOthSrc { get; set; }
                public IncFrmLotteryJson IncFrmLottery { get; set; }
                /// <summary>
                /// These dividend and lottery properties have no Ignore attribute, so a null
                /// wrapper is written as null; when set, each one wraps a DateRange object rather
                /// than holding amounts directly.
                /// </summary>
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                public DividendIncUs115A1aiJson DividendIncUs115A1ai { get; set; }
                public DividendIncUs115ACJson DividendIncUs115AC { get; set; }
                public DividendIncUs115AD1iDivJson DividendIncUs115AD1iDiv { get; set; }
                public DividendDTAAJson DividendDTAA { get; set; }
                /// <summary>
                /// Six wrapper types share the single DateRangeTypeOSJson layout, so a change to
                /// that class alters the JSON of every one of them.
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
                /// All amounts in this block are long, so any left unset are written as 0; the
                /// trailing type comments describe intended values, but the setters accept any
                /// long.
                /// </summary>
                public class IncOthThanOwnRaceHorseJson
                {
                    public long GrossIncChrgblTaxAtAppRate { get; set; }
                    public long DividendGross { get; set; }// Sch_OS_DividendGrossType
                    public long DividendOthThan22e { get; set; } // Sch_OS_Dividend22eGrossType
                    public long Dividend22e { get; set; }// Sch_OS_Dividend22eGrossType
                    public long InterestGross { get; set; }// Sch_OS_InterestGrossType
                    public long IntrstFrmSavingBank { get; set; }// AmountType
                    public long IntrstFrmTermDeposit { get; set; }// AmountType
                    public long IntrstFrmIncmTaxRefund { get; set; }// AmountType
                    public long NatofPassThrghIncome { get; set; }// AmountType
                    public long IntrstFrmOthers { get; set; }// AmountType
                    public long RentFromMachPlantBldgs { get; set; }// AmountType
                    /// <summary>
                    /// Tot562x is stored beside its five parts below and is not summed from them
                    /// here.
                    /// </summary>
                    public long Tot562x { get; set; }// AmountType
                    public long Aggrtvaluewithoutcons562x { get; set; }// AmountType
                    public long Immovpropwithoutcons562x { get; set; }// AmountType
                    public long Immovpropinadeqcons562x { get; set; }// AmountType
                    public long Anyotherpropwithoutcons562x { get; set; }// AmountType
                    public long Anyotherpropinadeqcons562x { get; set; }// AmountType
                    public long IncDisallwnExmpUs10 { get; set; }// AmountType
                    public long AnyOtherIncome { get; set; }// Sch_OS_AnyOtherIncomeType
                    /// <summary>
                    /// A null OthersInc is omitted. When it is present, its OthersIncDtls list has
                    /// no Ignore attribute and is written as null if unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }

                    public class OthersIncJson
                    {
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string OthNatOfInc { get; set; } // NatureOfOtherIncomeScheduleOSTypeEnum
                            public long OthAmount { get; set; }// AmountNotNullType
                        }
                    }
                    public long IncChargeableSpecialRates { get; set; }// Sch_OS_IncChargbleSpecialRatesType
                    public long LtryPzzlChrgblUs115BB { get; set; }// PositiveAmountType
                    public long IncChrgblUs115BBE { get; set; }// PositiveAmountType
                    public long CashCreditsUs68 { get; set; }// PositiveAmountType
                    public long UnExplndInvstmntsUs69 { get; set; }// PositiveAmountType
                    public long UnExplndMoneyUs69A { get; set; }// PositiveAmountType
                    public long UnDsclsdInvstmntsUs69B { get; set; }// PositiveAmountType
                    public long UnExplndExpndtrUs69C { get; set; }// PositiveAmountType
                    public long AmtBrwdRepaidOnHundiUs69D { get; set; }// PositiveAmountType
                    public long OthersGross { get; set; }// Sch_OS_OthersGrossType
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }// StringMaxLength50Type
                        public long SourceAmount { get; set; } // PositiveAmountType
                    }
                    public long PassThrIncOSChrgblSplRate { get; set; }// Sch_OS_PassThrIncOSChrgblSplRateType
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }// PassThrIncOthersGrossTypeEnum
                        public long SourceAmount { get; set; } // AmountNotNullType
                        /// <summary>
                        /// Returns false only for exactly 0, so any other value, negative ones
                        /// included, is written.
                        /// </summary>
                        public bool ShouldSerializeSourceAmount()
                        {
                            if (SourceAmount != 0)
                                return true;
                            else return false;
                        }
                    }
                    /// <summary>
                    /// Omitted when null, so output without a special-rate block has no key for it
                    /// at all.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                    public class IncChargblSplRateOSJson
                    {
                        public long TotalOSGrossChargblSplRate { get; set; }// Sch_OS_IncChargbleSpecialRateOSTotalType
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { get; set; }

                        public class NRIOsDTAAJson
                        {
                            public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }
                            public class NRIDTAADtlsSchOSJson
                            {
                                public long DTAAamt { get; set; }// PositiveAmountType
                                public string NatureOfIncome { get; set; } // NatureOfOtherIncomeScheduleOSTypeEnum
                                /// <summary>
                                /// With the default contract resolver the key is written in
                                /// lowercase as countryname, matching the property name exactly as
                                /// declared.
                                /// </summary>
                                public string countryname { get; set; } // CountryNameTypeEnum
                                public string CountryCode { get; set; } // CountryCodeUsingOECDExcludingIndiaCDType
                                public string DTAAarticle { get; set; }// StringMaxLength1000Type
                                public long RateAsPerTreaty { get; set; }// DecimalPercentageType
                                public string TaxRescertifiedFlag { get; set; }
                                /// <summary>
                                /// A null or empty flag is dropped from the output instead of being
                                /// written as null or as an empty string.
                                /// </summary>
                                public bool ShouldSerializeTaxRescertifiedFlag()
                                {
                                    if (string.IsNullOrEmpty(TaxRescertifiedFlag))
                                        return false;
                                    else return true;
                                }
                                public string ItemNoincl { get; set; } // ItemNumberIncomeOthSrcTypeEnum
                                /// <summary>
                                /// RateAsPerTreaty and RateAsPerITAct are always written, even when
                                /// 0, because only ApplicableRate has a ShouldSerialize check.
                                /// </summary>
                                public long RateAsPerITAct { get; set; }// DecimalPercentageType
                                public long ApplicableRate { get; set; }// DecimalPercentageType
                                /// <summary>
                                /// Returns false when the rate is 0, so the key is missing from the
                                /// JSON; reading such JSON back leaves the property at its default
                                /// of 0.
                                /// </summary>
                                public bool ShouldSerializeApplicableRate()
                                {
                                    if (ApplicableRate != 0)
                                        return true;
                                    else return false;
                                }
                            }
                        }
                    }
                    /// <summary>
                    /// No Ignore attribute, so a null deductions block is written as null;
                    /// TotDeductions is stored as given and not summed from the other four fields.
                    /// </summary>
                    public DeductionsJson Deductions { get; set; }
                    public class DeductionsJson
                    {
                        public long Expenses { get; set; }// PositiveAmountType
                        public long Depreciation { get; set; }// PositiveAmountType
                        public long UsrIntExp57 { get; set; }// PositiveAmountType
                        public long IntExp57 { get; set; }// PositiveAmountType
                        public long TotDeductions { get; set; }// PositiveAmountType
                    }
                    public long AmtNotDeductibleUs58 { get; set; }// PositiveAmountType
                    public long ProfitChargTaxUs59 { get; set; }// AmountType
                    public long BalanceNoRaceHorse { get; set; }
                }

                /// <summary>
                /// Keeps its own deductions and balance apart from the main block;
                /// BalanceOwnRaceHorse is stored as given and not derived from the other four
                /// fields here.
                /// </summary>
                public class IncFromOwnHorseJson
                {
                    public long Receipts { get; set; }// PositiveAmountType
                    public long DeductSec57 { get; set; }// PositiveAmountType
                    public long AmtNotDeductibleUs58 { get; set; }// PositiveAmountType
                    public long ProfitChargTaxUs59 { get; set; }// AmountType
                    public long BalanceOwnRaceHorse { get; set; }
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
                /// Five long buckets that are always written, as 0 when unset; nothing here checks
                /// that they add up to any other total.
                /// </summary>
                public class DateRangeTypeOSJson
                {
                    public long Upto15Of6 { get; set; }// PositiveAmountType
                    public long Up16Of6To15Of9 { get; set; }// PositiveAmountType
                    public long Up16Of9To15Of12 { get; set; }// PositiveAmountType
                    public long Up16Of12To15Of3 { get; set; }// PositiveAmountType
                    public long Up16Of3To31Of3 { get; set; }// PositiveAmountType
                }
            }
        }
    }
}
