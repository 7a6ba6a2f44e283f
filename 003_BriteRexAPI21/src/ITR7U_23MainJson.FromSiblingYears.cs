// Nested classes that ITR7U_23MainJson's own classes use but only sibling years declare; each is
// copied from the nearest year of the same return that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR7U_23MainJson
    {
        partial class ITR7Json
        {
            // Taken from ITR7_23MainJson (ScheduleOAJson.cs), the nearest year that declares it.
            public class ScheduleOAJson
            {
                /// <summary>
                /// Carries no NullValueHandling attribute, so a null string is written as JSON null
                /// unless the serializer settings say otherwise. NatOfBus just below behaves
                /// differently.
                /// </summary>
                public string IncUnHeadBPFlag { get; set; } // Optional : YesNoType
                /// <summary>
                /// NullValueHandling.Ignore leaves the NatOfBus key out of the output entirely when
                /// the list is null. An empty list is not null, so it is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBusJson> NatOfBus { get; set; }
                /// <summary>
                /// Each element of NatOfBus is itself a wrapper holding a list, so the JSON shape
                /// is an array of objects, each of which contains a NatureOfBusiness array.
                /// </summary>
                public class NatOfBusJson
                {
                    /// <summary>
                    /// Nothing in this class enforces the bounds in the trailing comment; the
                    /// setter accepts any list, and a null list is written as null because this
                    /// property has no Ignore attribute.
                    /// </summary>
                    public List<NatureOfBusinessJson> NatureOfBusiness { get; set; } // maxOccurs 5 minOccurs 1 
                    public class NatureOfBusinessJson
                    {
                        public string Code { get; set; } // NatureOfBusinessCodeType
                        public string TradeName1 { get; set; } // StringMaxLength100Type
                    }
                }
                /// <summary>
                /// NumberOfBranches is an int rather than a long. Like every value-type property
                /// here it can never be null, so an unset count is written as 0.
                /// </summary>
                public int NumberOfBranches { get; set; }// Optional : NumberOfBranchesType
                //Mode Of Acc Employed          
                public string MethodOfAcct { get; set; }// Mandatory : MethodOfAcctTypeEnum
                /// <summary>
                /// YesNoType flags are plain strings; no value check happens in this class, so
                /// whatever text the caller assigns is written as-is.
                /// </summary>
                public string ChangeInAcctMethFlg { get; set; }// Mandatory : YesNoType
                /// <summary>
                /// ProfDeviatDueAcctMeth has no ShouldSerialize method, so 0 is written when no
                /// value was set, even when ChangeInAcctMethFlg indicates no change.
                /// </summary>
                public long ProfDeviatDueAcctMeth { get; set; }// Optional : AmountType
                /// <summary>
                /// MethodOfValClgStk is an object reference without an Ignore attribute, so leaving
                /// it unset writes "MethodOfValClgStk": null rather than dropping the key.
                /// </summary>
                public MethodOfValClgStkJson MethodOfValClgStk { get; set; }// Optional : Sch_OA_ValuationOfClosingStockOfBusinessType
                public class MethodOfValClgStkJson
                {
                    public string ValRawMaterial { get; set; }// ValuationMethodTypeEnum
                    public string ValFinishedGoods { get; set; }// ValuationMethodTypeEnum
                    public string ChngStockValMetFlg { get; set; }// Sch_OA_ChngStockValMetFlgEnum
                    /// <summary>
                    /// EffectOnPL is a long with no ShouldSerialize method, so it appears as 0
                    /// whenever the caller does not set it, whatever ChngStockValMetFlg holds.
                    /// </summary>
                    public long EffectOnPL { get; set; }// PositiveAmountType
                }
            }
            // Taken from ITR7_23MainJson (ScheduleOSJson.cs), the nearest year that declares it.
            public class ScheduleOSJson
            {
                /// <summary>
                /// Totals such as TotOthSrcNoRaceHorse and IncChargeableFrmOthSrc are stored, not
                /// computed; nothing in this class adds up the nested parts, so the caller must
                /// keep each total consistent with the objects it summarises.
                /// </summary>
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                public long TotOthSrcNoRaceHorse { get; set; }
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                public long IncChargeableFrmOthSrc { get; set; }
                public IncFrmLotteryJson IncFrmLottery { get; set; }
                /// <summary>
                /// The lottery and dividend wrappers below each hold only a DateRange. They are
                /// separate types so that each JSON key carries the same five-bucket shape from
                /// DateRangeTypeOSJson.
                /// </summary>
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                public DividendIncUs115A1aiJson DividendIncUs115A1ai { get; set; }
                public DividendIncUs115ACJson DividendIncUs115AC { get; set; }
                public DividendIncUs115AD1iDivJson DividendIncUs115AD1iDiv { get; set; }
                public DividendDTAAJson DividendDTAA { get; set; }
                /// <summary>
                /// This wrapper, like the other five dividend and lottery wrappers, has no Ignore
                /// attribute. An unset wrapper is written as null, and an unset DateRange inside it
                /// is also written as null.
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

                public class IncOthThanOwnRaceHorseJson
                {
                    /// <summary>
                    /// Every amount in this class is a long. An unset amount is written as 0 rather
                    /// than omitted, except where a ShouldSerialize method or an Ignore attribute
                    /// on a reference type says otherwise.
                    /// </summary>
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
                    /// Tot562x and the five amounts after it are independent properties. The class
                    /// does not derive the total from the others, so changing one part will not
                    /// update Tot562x.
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
                    /// OthersInc is dropped from the output when null. An OthersInc object that is
                    /// present but holds a null list still writes "OthersIncDtls": null, because
                    /// that inner list has no Ignore attribute.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }

                    public class OthersIncJson
                    {
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string OthNatOfInc { get; set; } // NatureOfOtherIncomeScheduleOSTypeEnum
                            /// <summary>
                            /// OthAmount has no ShouldSerialize method, so a row with 0 still
                            /// writes "OthAmount": 0.
                            /// </summary>
                            public long OthAmount { get; set; }// AmountNotNullType
                        }
                    }
                    /// <summary>
                    /// IncChargeableSpecialRates is a stored figure; it is not summed from the
                    /// special-rate amounts that follow.
                    /// </summary>
                    public long IncChargeableSpecialRates { get; set; }// Sch_OS_IncChargbleSpecialRatesType
                    public long LtryPzzlChrgblUs115BB { get; set; }// PositiveAmountType
                    public long IncChrgblUs115BBE { get; set; }// PositiveAmountType
                    public long CashCreditsUs68 { get; set; }// PositiveAmountType
                    public long UnExplndInvstmntsUs69 { get; set; }// PositiveAmountType
                    public long UnExplndMoneyUs69A { get; set; }// PositiveAmountType
                    public long UnDsclsdInvstmntsUs69B { get; set; }// PositiveAmountType
                    public long UnExplndExpndtrUs69C { get; set; }// PositiveAmountType
                    public long AmtBrwdRepaidOnHundiUs69D { get; set; }// PositiveAmountType
                    /// <summary>
                    /// OthersGross is kept separately from OthersGrossDtls. The detail rows are not
                    /// summed into it, so the caller must keep the two in agreement.
                    /// </summary>
                    public long OthersGross { get; set; }// Sch_OS_OthersGrossType
                    /// <summary>
                    /// A null detail list removes the OthersGrossDtls key; an empty list is written
                    /// as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }// StringMaxLength50Type
                        public long SourceAmount { get; set; } // PositiveAmountType
                    }
                    public long PassThrIncOSChrgblSplRate { get; set; }// Sch_OS_PassThrIncOSChrgblSplRateType
                    /// <summary>
                    /// PTIOthersGrossDtls is omitted when null. Inside each row, a zero
                    /// SourceAmount is also omitted through the ShouldSerialize method below.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }// PassThrIncOthersGrossTypeEnum
                        public long SourceAmount { get; set; } // AmountNotNullType
                        /// <summary>
                        /// Json.NET calls a public bool method named ShouldSerialize plus the
                        /// property name before writing that property. Here 0 gives false, so the
                        /// key is absent; 2500 or -300 gives true, so "SourceAmount" is written
                        /// with its value.
                        /// </summary>
                        public bool ShouldSerializeSourceAmount()
                        {
                            if (SourceAmount != 0)
                                return true;
                            else return false;
                        }
                    }
                    /// <summary>
                    /// IncChargblSplRateOS is dropped when null, and the NRIOsDTAA object inside it
                    /// follows the same rule. A caller can therefore omit the whole DTAA branch
                    /// simply by not creating it.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                    public class IncChargblSplRateOSJson
                    {
                        /// <summary>
                        /// TotalOSGrossChargblSplRate is always written, even as 0, because it is a
                        /// long with no ShouldSerialize method.
                        /// </summary>
                        public long TotalOSGrossChargblSplRate { get; set; }// Sch_OS_IncChargbleSpecialRateOSTotalType
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { get; set; }

                        public class NRIOsDTAAJson
                        {
                            /// <summary>
                            /// NRIDTAADtlsSchOS has no Ignore attribute, so an NRIOsDTAA object
                            /// with a null list writes the key as null.
                            /// </summary>
                            public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }
                            public class NRIDTAADtlsSchOSJson
                            {
                                public long DTAAamt { get; set; }// PositiveAmountType
                                public string NatureOfIncome { get; set; } // NatureOfOtherIncomeScheduleOSTypeEnum
                                /// <summary>
                                /// With no JsonProperty name, the JSON key is the member name
                                /// exactly, "countryname" in lower case; the capital-gains DTAA row
                                /// below writes "CountryName" instead.
                                /// </summary>
                                public string countryname { get; set; } // CountryNameTypeEnum
                                public string CountryCode { get; set; } // CountryCodeUsingOECDExcludingIndiaCDType
                                public string DTAAarticle { get; set; }// StringMaxLength1000Type
                                /// <summary>
                                /// RateAsPerTreaty and the other rates in this row are longs, so
                                /// only whole numbers fit. The capital-gains DTAA row below
                                /// declares the same rate properties as float.
                                /// </summary>
                                public long RateAsPerTreaty { get; set; }// DecimalPercentageType
                                public string TaxRescertifiedFlag { get; set; }
                                /// <summary>
                                /// Returns false for both null and "", so an unset flag removes the
                                /// TaxRescertifiedFlag key rather than writing null or an empty
                                /// string.
                                /// </summary>
                                public bool ShouldSerializeTaxRescertifiedFlag()
                                {
                                    if (string.IsNullOrEmpty(TaxRescertifiedFlag))
                                        return false;
                                    else return true;
                                }
                                public string ItemNoincl { get; set; } // ItemNumberIncomeOthSrcTypeEnum
                                public long RateAsPerITAct { get; set; }// DecimalPercentageType
                                /// <summary>
                                /// ApplicableRate is written only when nonzero, through the method
                                /// below, while RateAsPerTreaty and RateAsPerITAct are always
                                /// written, even as 0.
                                /// </summary>
                                public long ApplicableRate { get; set; }// DecimalPercentageType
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
                    /// Deductions has no Ignore attribute, so leaving it unset writes "Deductions":
                    /// null.
                    /// </summary>
                    public DeductionsJson Deductions { get; set; }
                    public class DeductionsJson
                    {
                        public long Expenses { get; set; }// PositiveAmountType
                        public long Depreciation { get; set; }// PositiveAmountType
                        public long UsrIntExp57 { get; set; }// PositiveAmountType
                        public long IntExp57 { get; set; }// PositiveAmountType
                        /// <summary>
                        /// TotDeductions is stored on its own; it is not computed from Expenses,
                        /// Depreciation, UsrIntExp57 and IntExp57.
                        /// </summary>
                        public long TotDeductions { get; set; }// PositiveAmountType
                    }
                    public long AmtNotDeductibleUs58 { get; set; }// PositiveAmountType
                    public long ProfitChargTaxUs59 { get; set; }// AmountType
                    /// <summary>
                    /// BalanceNoRaceHorse, like ProfitChargTaxUs59 and AmtNotDeductibleUs58 above,
                    /// is a figure the caller supplies; no arithmetic on the other amounts happens
                    /// in this class.
                    /// </summary>
                    public long BalanceNoRaceHorse { get; set; }
                }

                /// <summary>
                /// Holds the same trailing pattern of amounts as the end of
                /// IncOthThanOwnRaceHorseJson, but as a separate type. A change to one class does
                /// not carry over to the other.
                /// </summary>
                public class IncFromOwnHorseJson
                {
                    public long Receipts { get; set; }// PositiveAmountType
                    public long DeductSec57 { get; set; }// PositiveAmountType
                    public long AmtNotDeductibleUs58 { get; set; }// PositiveAmountType
                    public long ProfitChargTaxUs59 { get; set; }// AmountType
                    /// <summary>
                    /// BalanceOwnRaceHorse is written as 0 when unset; it is not derived from
                    /// Receipts minus DeductSec57.
                    /// </summary>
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
                /// Shared by all six DateRange wrappers in ScheduleOSJson. Each bucket is an
                /// independent long written even when 0, and the class keeps no total across the
                /// buckets.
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
            partial class ScheduleCGJson
            {
                // Taken from ITR7_23MainJson (ScheduleCGJson.2.cs), the nearest year that declares it.
                public class DeductSec48Json
                {
                    /// <summary>
                    /// The same four-amount shape is reused by EquityOrUnitSec94TypeMFonSTTJson
                    /// below. TotalDedn is not computed from the other three amounts.
                    /// </summary>
                    public long AquisitCost { get; set; }// PositiveAmountType
                    public long ImproveCost { get; set; }// PositiveAmountType
                    public long ExpOnTrans { get; set; }// PositiveAmountType
                    public long TotalDedn { get; set; }// PositiveAmountType

                }
                // Taken from ITR7_23MainJson (ScheduleCGJson.2.cs), the nearest year that declares it.
                public class EquityOrUnitSec94TypeMFonSTTJson
                {
                    public long FullConsideration { get; set; }// PositiveAmountType
                    /// <summary>
                    /// DeductSec48 is dropped when null, but the amounts around it are longs and
                    /// are always written. A row with no deductions object still shows BalanceCG
                    /// and CapgainonAssets.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductSec48Json DeductSec48 { get; set; }
                    /// <summary>
                    /// BalanceCG and CapgainonAssets are stored as given; nothing here subtracts
                    /// DeductSec48 or LossSec94of7Or94of8 from FullConsideration.
                    /// </summary>
                    public long BalanceCG { get; set; }// AmountNullAllowedType
                    public long LossSec94of7Or94of8 { get; set; }// PositiveAmountType
                    public long CapgainonAssets { get; set; }// AmountNullAllowedType

                }
                // Taken from ITR7_23MainJson (ScheduleCGJson.2.cs), the nearest year that declares it.
                public class ExemptionOrDednUs54Json
                {
                    /// <summary>
                    /// A null list drops the ExemptionOrDednUs54Dtls key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                    public class ExemptionOrDednUs54DtlsJson
                    {
                        public string ExemptionSecCode { get; set; }// ExemptionSecCodeEnum
                        public long ExemptionAmount { get; set; }// PositiveAmountType
                    }
                    /// <summary>
                    /// ExemptionGrandTotal is still written, as 0 if unset, even when the detail
                    /// list is dropped. It is not summed from the rows.
                    /// </summary>
                    public long ExemptionGrandTotal { get; set; }
                }
                // Taken from ITR7_23MainJson (ScheduleCGJson.2.cs), the nearest year that declares it.
                public class NRICgDTAAJson
                {
                    /// <summary>
                    /// NRIDTAADtls has no Ignore attribute, so a null list writes "NRIDTAADtls":
                    /// null.
                    /// </summary>
                    public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                    public class NRIDTAADtlsJson
                    {
                        public long DTAAamt { get; set; }// PositiveAmountType
                        public string ItemNoincl { get; set; } // ItemNumberIncomeScheduleCGTypeEnum
                        public string CountryName { get; set; } // CountryNameTypeEnum
                        public string CountryCodeExcludingIndia { get; set; } // CountryCodeUsingOECDExcludingIndiaCDType
                        public string DTAAarticle { get; set; }// StringMaxLength1000Type
                        /// <summary>
                        /// float lets this rate carry a fractional percentage, which the long rates
                        /// in the other-sources DTAA row cannot hold.
                        /// </summary>
                        public float RateAsPerTreaty { get; set; }// DecimalPercentageType
                        /// <summary>
                        /// This row has no ShouldSerialize method for TaxRescertifiedFlag or
                        /// ApplicableRate. A null flag is therefore written as null, and a 0 rate
                        /// as 0, unlike the other-sources row above.
                        /// </summary>
                        public string TaxRescertifiedFlag { get; set; }// TaxRescertifiedFlagEnum
                        public string SecITAct { get; set; }// StringMaxLength20Type
                        public float RateAsPerITAct { get; set; }// DecimalPercentageType
                        public float ApplicableRate { get; set; }// DecimalPercentageType
                    }

                }
                // Taken from ITR7_23MainJson (ScheduleCGJson.2.cs), the nearest year that declares it.
                public class SaleofLandBuildJson
                {
                    /// <summary>
                    /// SaleofLandBuildDtls has no Ignore attribute, so a null list writes the key
                    /// as null.
                    /// </summary>
                    public List<SaleofLandBuildStcgTypeJson> SaleofLandBuildDtls { get; set; }
                    public class SaleofLandBuildStcgTypeJson
                    {
                        public string DateofPurchase { get; set; }// DateType
                        /// <summary>
                        /// Returns false for null or "". An empty purchase date removes the key
                        /// rather than writing "", and the same rule applies to DateofSale below.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (string.IsNullOrEmpty(DateofPurchase))
                                return false;
                            else return true;
                        }
                        public string DateofSale { get; set; }// DateType
                        public bool ShouldSerializeDateofSale()
                        {
                            if (string.IsNullOrEmpty(DateofSale))
                                return false;
                            else return true;
                        }
                        /// <summary>
                        /// The amounts from FullConsideration to CapgainonAssets are stored
                        /// independently. For example, TotalDedn is not computed from AquisitCost,
                        /// ImproveCost and ExpOnTrans, and Balance is not computed from the
                        /// considerations.
                        /// </summary>
                        public long FullConsideration { get; set; }// PositiveAmountType
                        public long PropertyValuation { get; set; }// PositiveAmountType
                        public long FullConsideration50C { get; set; }// PositiveAmountType
                        public long AquisitCost { get; set; }// PositiveAmountType
                        public long ImproveCost { get; set; }// PositiveAmountType
                        public long ExpOnTrans { get; set; }// PositiveAmountType
                        public long TotalDedn { get; set; }// PositiveAmountType
                        public long Balance { get; set; }// AmountType
                        /// <summary>
                        /// This type resolves to the ExemptionOrDednUs54Json declared directly in
                        /// ScheduleCGJson, because C# name lookup walks outward through the
                        /// enclosing classes. With no Ignore attribute, a null value is written as
                        /// null.
                        /// </summary>
                        public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }// AmountNullAllowedType
                        /// <summary>
                        /// TrnsfImmblPrprtyJson likewise resolves to the class declared further
                        /// down in ScheduleCGJson. This property is dropped from the row when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        public class CostOfImprovementsJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                            public class CostOfImprovementsDtlsJson
                            {
                                public int slno { get; set; } // SlNoType : PositiveNumberNonNegative
                                public long ImproveCost { get; set; }// PositiveAmountType
                                public string ImproveDate { get; set; }// DateType
                                public long CostOfImpIndex { get; set; }// AmountNullAllowedType
                            }
                        }
                    }
                }
                // Taken from ITR7_23MainJson (ScheduleCGJson.2.cs), the nearest year that declares it.
                public class TrnsfImmblPrprtyJson
                {
                    /// <summary>
                    /// A null buyer list drops the TrnsfImmblPrprtyDtls key; an empty list is
                    /// written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
                    public class TrnsfImmblPrprtyDtlsJson
                    {
                        public string NameOfBuyer { get; set; }// StringMaxLength100Type
                        public string PANofBuyer { get; set; } // PANType optional
                        /// <summary>
                        /// Returns true only for a non-empty string, so a buyer row without
                        /// PANofBuyer writes no such key. AaadhaarOfBuyer below follows the same
                        /// rule.
                        /// </summary>
                        public bool ShouldSerializePANofBuyer()
                        {
                            if (!string.IsNullOrEmpty(PANofBuyer))
                                return true;
                            else return false;
                        }
                        public string AaadhaarOfBuyer { get; set; }// UIDType
                        public bool ShouldSerializeAaadhaarOfBuyer()
                        {
                            if (!string.IsNullOrEmpty(AaadhaarOfBuyer))
                                return true;
                            else return false;
                        }
                        /// <summary>
                        /// PercentageShare is a float, so fractional shares such as 33.33 keep
                        /// their decimals.
                        /// </summary>
                        public float PercentageShare { get; set; }// IndividualDecimalFormatType
                        public long Amount { get; set; } // PositiveNonzeroAmountType
                        public string AddressOfProperty { get; set; }// StringMaxLength100Type
                        public string StateCode { get; set; } // StateCodeTypeEnum
                        /// <summary>
                        /// PinCode is a long, written as a JSON number and as 0 when unset.
                        /// </summary>
                        public long PinCode { get; set; }// PincodeType
                        /// <summary>
                        /// Each new row starts with "91" unless the caller assigns another value.
                        /// When JSON lacking the key is deserialised, the initializer's value
                        /// stays, because only keys present in the input are set.
                        /// </summary>
                        public string CountryCode { get; set; } = "91"; // CountryCodeCDType
                    }
                }
                // Taken from ITR7_23MainJson (ScheduleCGJson.2.cs), the nearest year that declares it.
                /// <summary>
                /// Only the list is dropped when null; each row's amounts are always written,
                /// including zeros.
                /// </summary>
                public class UnutilizedCgJson
                {
                    /// <summary>
                    /// Dropping a null list is the only omission in this class; ShouldSerialize
                    /// methods are not used in these rows.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
                    public class UnutilizedCgPrvYrDtlsJson
                    {
                        public string PrvYrInWhichAsstTrnsfrd { get; set; }// YearType
                        public string SectionClmd { get; set; }// DescriptionType
                        // YearOfAquistion
                        public string YrInWhichAssetAcq { get; set; }// YearType
                        /// <summary>
                        /// AmtUtilized and AmtUnutilized are independent; nothing here checks them
                        /// against each other or against a total.
                        /// </summary>
                        public long AmtUtilized { get; set; } // AmountNullAllowedType
                        public long AmtUnutilized { get; set; } // PositiveAmountType

                    }
                }
                partial class CurrYrLossesJson
                {
                    // Taken from ITR7_23MainJson (ITR7_23MainJson.4.cs), the nearest year that declares it.
                    public class InLossSetOffJson
                    {
                        /// <summary>
                        /// Seven separate set-off amounts. The class holds no total and computes no
                        /// set-off; the caller fills each column.
                        /// </summary>
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                    }
                    // Taken from ITR7_23MainJson (ITR7_23MainJson.4.cs), the nearest year that declares it.
                    /// <summary>
                    /// There is no StclSetoff15Per here, because a bucket does not set off against
                    /// itself. The same pattern holds in the other In... classes.
                    /// </summary>
                    public class InStcg15PerJson
                    {
                        /// <summary>
                        /// Nothing here derives CurrYrCapGain from CurrYearIncome and the set-off
                        /// columns; the caller sets each value, and any unset value is written as
                        /// 0.
                        /// </summary>
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    // Taken from ITR7_23MainJson (ITR7_23MainJson.4.cs), the nearest year that declares it.
                    public class InStcg30PerJson
                    {
                        /// <summary>
                        /// Same shape as InStcg15PerJson, with StclSetoff15Per in place of
                        /// StclSetoff30Per. As there, CurrYrCapGain is supplied rather than
                        /// computed.
                        /// </summary>
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                }
            }
        }
    }
}
