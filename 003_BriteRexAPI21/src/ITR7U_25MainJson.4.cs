/*
 * Defines nested data classes that Newtonsoft.Json turns into JSON and back; the classes hold no
 * logic beyond deciding which members get written. The serializer walks the object graph from the
 * outer classes down through the nested ones. Each key is the exact C# property name, because no
 * attribute renames it. Members marked NullValueHandling.Ignore and the ShouldSerialize methods
 * decide which keys are left out. Totals and balances are never computed from their parts. They
 * hold whatever the caller assigns, so callers must fill them in consistently. Some shapes are
 * shared: DateRangeTypeOSJson is the date-range type for nine classes, and DeductSec48Json,
 * TrnsfImmblPrprtyJson and ExemptionOrDednUs54Json are used as member types elsewhere in the
 * schedule.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR7U_25MainJson
    {
        public partial class ITR7Json
        {
            public partial class ScheduleCGJson
            {
                public partial class AccruOrRecOfCGJson
                {
                    public partial class DateRangeTypeJson
                    {

                        /// <summary>
                        /// Because this is a long, it always has a value (0 by default), and
                        /// nothing here stops it from being written, so a zero amount still appears
                        /// in the output.
                        /// </summary>
                        public long Up16Of3To31Of3 { get; set; }
                    }
                }
                /// <summary>
                /// Wraps the buyer list for one property transfer; SaleofLandBuildStcgTypeJson uses
                /// it through its TrnsfImmblPrprty member.
                /// </summary>
                public class TrnsfImmblPrprtyJson
                {
                    /// <summary>
                    /// With Ignore, a null list leaves out the whole TrnsfImmblPrprtyDtls key, but
                    /// an empty list is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
                    

                    /// <summary>
                    /// One buyer entry; the identity strings are optional on output, while the
                    /// numeric and address members are always present.
                    /// </summary>
                    public class TrnsfImmblPrprtyDtlsJson
                    {
                        /// <summary>
                        /// Has no ShouldSerialize method and no attribute, so whether a null name
                        /// is written depends on the serializer settings in use.
                        /// </summary>
                        public string NameOfBuyer { get; set; }

                        public string PANofBuyer { get; set; }
                        /// <summary>
                        /// Newtonsoft finds this method by its ShouldSerialize prefix plus the
                        /// property name and calls it before writing PANofBuyer; returning false
                        /// drops the key.
                        /// </summary>
                        public bool ShouldSerializePANofBuyer()
                        {
                            // Null and "" both skip the key, so an empty string never reaches the
                            // output; whitespace such as " " is still written.
                            if (!string.IsNullOrEmpty(PANofBuyer))
                                return true;
                            else
                                return false;
                        }

                        public string AaadhaarOfBuyer { get; set; }
                        /// <summary>
                        /// Follows the same rule as ShouldSerializePANofBuyer: AaadhaarOfBuyer is
                        /// written only when it is neither null nor empty. Renaming the property
                        /// without also renaming this method would stop the check from running.
                        /// </summary>
                        public bool ShouldSerializeAaadhaarOfBuyer()
                        {
                            if (!string.IsNullOrEmpty(AaadhaarOfBuyer))
                                return true;
                            else
                                return false;
                        }

                        /// <summary>
                        /// A float, so it can hold fractional shares such as 33.33, unlike the long
                        /// amounts around it; float precision means a value like 33.33 may not
                        /// round-trip digit for digit.
                        /// </summary>
                        public float PercentageShare { get; set; }

                        /// <summary>
                        /// A whole number that defaults to 0 and is always written, because nothing
                        /// here suppresses it.
                        /// </summary>
                        public long Amount { get; set; }
                        
                        public string AddressOfProperty { get; set; }
                        public string StateCode { get; set; }
                       
                        /// <summary>
                        /// A long, so any leading zeros in a pin code are lost, and an unset value
                        /// is written as 0.
                        /// </summary>
                        public long PinCode { get; set; }
                        /// <summary>
                        /// The initializer runs in the constructor, so a new object writes "91"
                        /// unless a caller or the incoming JSON replaces it. Setting it to null
                        /// removes the default.
                        /// </summary>
                        public string CountryCode { get; set; } = "91";
                        
                    }
                }

                /// <summary>
                /// Groups the consideration, the deductions and the resulting gain for one asset
                /// type. Only DeductSec48 can be left out of the output.
                /// </summary>
                public class EquityOrUnitSec94TypeMFonSTTJson
                {
                    public long FullConsideration { get; set; }
                    /// <summary>
                    /// A null DeductSec48 drops the key entirely rather than writing zeroed
                    /// deduction figures.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductSec48Json DeductSec48 { get; set; }
                    /// <summary>
                    /// None of these long values is derived here. For example, the class does not
                    /// subtract DeductSec48.TotalDedn from FullConsideration to get BalanceCG; the
                    /// caller must do that.
                    /// </summary>
                    public long BalanceCG { get; set; }
                    public long LossSec94of7Or94of8 { get; set; }
                    public long CapgainonAssets { get; set; }
                   
                }

                /// <summary>
                /// Holds the cost breakdown. TotalDedn is stored independently, so nothing keeps it
                /// equal to AquisitCost + ImproveCost + ExpOnTrans; for example, 100, 20 and 5 do
                /// not set it to 125.
                /// </summary>
                public class DeductSec48Json
                {
                    public long AquisitCost { get; set; }
                    
                    public long ImproveCost { get; set; }
                    
                    public long ExpOnTrans { get; set; }
                    public long TotalDedn { get; set; }
                }
                /// <summary>
                /// Wraps the per-year rows of unused amounts. When the list is null, the key is
                /// left out.
                /// </summary>
                public class UnutilizedCgJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }

                    /// <summary>
                    /// One row; only YrInWhichAssetAcq can be left out of the output, and the other
                    /// strings and amounts always follow the general null and zero handling.
                    /// </summary>
                    public class UnutilizedCgPrvYrDtlsJson
                    {
                        public string PrvYrInWhichAsstTrnsfrd { get; set; }
                        public string SectionClmd { get; set; }
                        public string YrInWhichAssetAcq { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so an unknown acquisition year is left out
                        /// rather than written as an empty value.
                        /// </summary>
                        public bool ShouldSerializeYrInWhichAssetAcq()
                        {
                            if (!string.IsNullOrEmpty(YrInWhichAssetAcq))
                                return true;
                            else
                                return false;
                        }

                        /// <summary>
                        /// Both amounts are always written. The class does not relate AmtUtilized
                        /// to AmtUnutilized, so any sum rule between them is up to the caller.
                        /// </summary>
                        public long AmtUtilized { get; set; }
                        public long AmtUnutilized { get; set; }
                        /// <summary>
                        /// A plain string with no format check; the text is written as given, or
                        /// handled as a null under the serializer settings.
                        /// </summary>
                        public string DateofWithdrawalBE { get; set; }  
                    }
                }
                /// <summary>
                /// Unlike most lists in this file, SaleofLandBuildDtls has no Ignore attribute, so
                /// a null list follows the serializer settings instead of always being dropped.
                /// </summary>
                public class SaleofLandBuildJson
                {
                    public List<SaleofLandBuildStcgTypeJson> SaleofLandBuildDtls { get; set; }
                    /// <summary>
                    /// One sale entry. The two dates are optional on output, and the amounts are
                    /// always written.
                    /// </summary>
                    public class SaleofLandBuildStcgTypeJson
                    {
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// The check is written in the opposite order from the buyer checks, but
                        /// the effect is the same: the date is written only when it is neither null
                        /// nor empty.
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
                        /// Gives DateofSale the same null-or-empty rule as DateofPurchase, so
                        /// either date can be missing on its own without affecting the other.
                        /// </summary>
                        public bool ShouldSerializeDateofSale()
                        {
                            if (string.IsNullOrEmpty(DateofSale))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// These long amounts are independent stored values. For example, Balance
                        /// is not computed as FullConsideration50C minus TotalDedn, and
                        /// CapgainonAssets is not derived from Balance and the exemptions.
                        /// </summary>
                        public long FullConsideration { get; set; }
                        public long PropertyValuation { get; set; }
                        public long FullConsideration50C { get; set; }
                        public long AquisitCost { get; set; }
                        public long ImproveCost { get; set; }
                        public long ExpOnTrans { get; set; }
                        public long TotalDedn { get; set; }
                        public long Balance { get; set; }
                        /// <summary>
                        /// This member has no Ignore attribute, unlike TrnsfImmblPrprty below, so a
                        /// null exemption block follows the serializer settings.
                        /// </summary>
                        public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }                        
                        public long CapgainonAssets { get; set; }
                        /// <summary>
                        /// A null transfer block leaves out the key, so a sale with no buyer data
                        /// produces no TrnsfImmblPrprty entry.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        /// <summary>
                        /// A nested container for the per-improvement rows. Its list is dropped
                        /// from the output when null.
                        /// </summary>
                        public class CostOfImprovementsJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }

                            public class CostOfImprovementsDtlsJson
                            {

                                /// <summary>
                                /// The lowercase name is written exactly as "slno", because output
                                /// keys copy the property names.
                                /// </summary>
                                public int slno { get; set; }
                                public long ImproveCost { get; set; }
                                /// <summary>
                                /// The improvement date is a free string that is always handled as
                                /// a normal string member, with no emptiness check.
                                /// </summary>
                                public string ImproveDate { get; set; }

                                public long CostOfImpIndex { get; set; }
                            }
                        }
                    }
                }
                /// <summary>
                /// Wraps the treaty rows for this schedule. NRIDTAADtls has no Ignore attribute, so
                /// a null list follows the serializer settings.
                /// </summary>
                public class NRICgDTAAJson
                {
                    public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }

                    /// <summary>
                    /// One treaty row. Its three rates are floats, unlike the long rates in
                    /// NRIDTAADtlsSchOSJson below, so fractional rates are kept here.
                    /// </summary>
                    public class NRIDTAADtlsJson
                    {
                        public long DTAAamt { get; set; }
                        public string ItemNoincl { get; set; }
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string DTAAarticle { get; set; }
                        /// <summary>
                        /// Rates are stored as given. ApplicableRate is not chosen here from
                        /// RateAsPerTreaty and RateAsPerITAct; the caller sets it.
                        /// </summary>
                        public float RateAsPerTreaty { get; set; }
                        public string TaxRescertifiedFlag { get; set; }
                        public string SecITAct { get; set; }

                        public float RateAsPerITAct { get; set; }

                        public float ApplicableRate { get; set; }
                    }
                }
                /// <summary>
                /// Holds the exemption rows together with a grand total;
                /// SaleofLandBuildStcgTypeJson uses it.
                /// </summary>
                public class ExemptionOrDednUs54Json
                {
                    /// <summary>
                    /// A null list is left out, but ExemptionGrandTotal is still written, as 0 if
                    /// unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                    /// <summary>
                    /// Not recalculated from the rows. For example, two rows of 50 and 30 do not
                    /// set this to 80; the caller must keep the two in step.
                    /// </summary>
                    public long ExemptionGrandTotal { get; set; }
                    public class ExemptionOrDednUs54DtlsJson
                    {
                        /// <summary>
                        /// Section code text paired with its amount; the amount is always written,
                        /// even when it is 0.
                        /// </summary>
                        public string ExemptionSecCode { get; set; }

                        public long ExemptionAmount { get; set; }
                    }
                    
                }
            }

            /// <summary>
            /// Collects the income blocks for this schedule and their totals. Only IncFrmOnGames
            /// and DividendIncUs115BBDAaiii can be dropped when null; the other object members
            /// follow the serializer settings.
            /// </summary>
            public class ScheduleOSJson
            {
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                /// <summary>
                /// The totals here are stored values; the class does not add up the block amounts
                /// to produce them.
                /// </summary>
                public long TotOthSrcNoRaceHorse { get; set; }

                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                public long IncChargeableFrmOthSrc { get; set; }


                public IncFrmLotteryJson IncFrmLottery { get; set; }

                /// <summary>
                /// With Ignore, leaving IncFrmOnGames null produces no key for it, so consumers
                /// must accept its absence.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmOnGamesJson IncFrmOnGames { get; set; }
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }

                public DividendIncUs115A1aiJson DividendIncUs115A1ai { get; set; }

                /// <summary>
                /// Treats DividendIncUs115BBDAaiii the same way as IncFrmOnGames: it is dropped
                /// when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115BBDAaiiiJson DividendIncUs115BBDAaiii { get; set; }

                public DividendIncUs115ACJson DividendIncUs115AC { get; set; }
                public DividendIncUs115A1aAJson DividendIncUs115A1aA { get; set; }
                public DividendIncUs115AD1iDivJson DividendIncUs115AD1iDiv { get; set; }
                public DividendDTAAJson DividendDTAA { get; set; }

                /// <summary>
                /// This class and the four after it each wrap just one DateRangeTypeOSJson. This
                /// gives each kind of dividend its own key while they all share the same five range
                /// fields.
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

                public class DividendIncUs115BBDAaiiiJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                /// <summary>
                /// The large breakdown of income other than from the horse block. Most members are
                /// long values that are always written; the lists and nested blocks marked Ignore
                /// are dropped when null.
                /// </summary>
                public class IncOthThanOwnRaceHorseJson
                {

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
                    /// <summary>
                    /// Tot562x is not summed from the five 562x parts that follow; it holds
                    /// whatever the caller assigns.
                    /// </summary>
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
                    /// A null OthersInc is dropped; a non-null one always writes its OthersIncDtls
                    /// list, even when that list is null or empty, subject to the serializer
                    /// settings.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }

                    public long IncChargeableSpecialRates { get; set; }
                    public long LtryPzzlChrgblUs115BB { get; set; }
                    public long IncChrgblUs115BBJ { get; set; }
                    public long IncChrgblUs115BBE { get; set; }

                    /// <summary>
                    /// The unexplained-amount values run from CashCreditsUs68 to
                    /// AmtBrwdRepaidOnHundiUs69D. Each is a separate long; the class computes no
                    /// combined value from them.
                    /// </summary>
                    public long CashCreditsUs68 { get; set; }
                    public long UnExplndInvstmntsUs69 { get; set; }
                    public long UnExplndMoneyUs69A { get; set; }
                    public long UnDsclsdInvstmntsUs69B { get; set; }
                    public long UnExplndExpndtrUs69C { get; set; }
                    public long AmtBrwdRepaidOnHundiUs69D { get; set; }
                    public long OthersGross { get; set; }
                    /// <summary>
                    /// Both detail lists are dropped when null. PTIOthersGrossDtls rows can also
                    /// leave out their zero amounts, but OthersGrossDtls rows cannot.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                    public long PassThrIncOSChrgblSplRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                    /// <summary>
                    /// Deductions has no Ignore attribute, so a null block follows the serializer
                    /// settings, unlike IncChargblSplRateOS just above.
                    /// </summary>
                    public DeductionsJson Deductions { get; set; }
                    public long AmtNotDeductibleUs58 { get; set; }
                    public long ProfitChargTaxUs59 { get; set; }
                    public long BalanceNoRaceHorse { get; set; }
                    /// <summary>
                    /// Free-form income rows, each a nature text with an amount.
                    /// </summary>
                    public class OthersIncJson
                    {
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string OthNatOfInc { get; set; }
                            public long OthAmount { get; set; }
                        }
                    }
                    /// <summary>
                    /// Has the same shape as OthersGrossDtlsJson, plus a rule that a zero
                    /// SourceAmount is left out.
                    /// </summary>
                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }
                        /// <summary>
                        /// Only exactly 0 is suppressed. For example, -5 and 7 are both written,
                        /// while 0 leaves just SourceDescription in the row.
                        /// </summary>
                        public bool ShouldSerializeSourceAmount()
                        {
                            if (SourceAmount != 0)
                                return true;
                            else
                                return false;
                        }
                    }
                    /// <summary>
                    /// Holds the special-rate total and an optional treaty block; the total is
                    /// always written.
                    /// </summary>
                    public class IncChargblSplRateOSJson
                    {
                        public long TotalOSGrossChargblSplRate { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { get; set; }
                        public class NRIOsDTAAJson
                        {
                            /// <summary>
                            /// Treaty rows for this schedule. Their member layout and casing differ
                            /// from NRIDTAADtlsJson in the capital-gains schedule.
                            /// </summary>
                            public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }
                            public class NRIDTAADtlsSchOSJson
                            {
                                public long DTAAamt { get; set; }
                                public string NatureOfIncome { get; set; }
                                /// <summary>
                                /// Written as the lowercase key "countryname", which differs from
                                /// the "CountryName" key in NRIDTAADtlsJson.
                                /// </summary>
                                public string countryname { get; set; }
                                public string CountryCode { get; set; }
                                public string DTAAarticle { get; set; }
                                /// <summary>
                                /// The rates here are long values, so they hold whole numbers only,
                                /// unlike the float rates in NRIDTAADtlsJson.
                                /// </summary>
                                public long RateAsPerTreaty { get; set; }
                                public string TaxRescertifiedFlag { get; set; }
                                /// <summary>
                                /// The flag is written only when it is neither null nor empty, so
                                /// an unset flag leaves out the key rather than sending "".
                                /// </summary>
                                public bool ShouldSerializeTaxRescertifiedFlag()
                                {
                                    if (string.IsNullOrEmpty(TaxRescertifiedFlag))
                                        return false;
                                    else
                                        return true;
                                }
                                public string ItemNoincl { get; set; }

                                public long RateAsPerITAct { get; set; }

                                public long ApplicableRate { get; set; }
                                 /// <summary>
                                 /// A zero ApplicableRate is left out, while RateAsPerTreaty and
                                 /// RateAsPerITAct are always written, even when they are 0.
                                 /// </summary>
                                 public bool ShouldSerializeApplicableRate()
                                {
                                    if (ApplicableRate != 0)
                                        return true;
                                    else
                                        return false;
                                }
                            }
                        }
                    }
                    /// <summary>
                    /// Unlike PTIOthersGrossDtlsJson, this type writes SourceAmount even when it is
                    /// 0.
                    /// </summary>
                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }
                    }
                    /// <summary>
                    /// TotDeductions is stored on its own; the class does not sum Expenses,
                    /// Depreciation, UsrIntExp57 and IntExp57 into it.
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
                /// The horse income block. BalanceOwnRaceHorse is a stored value and is not
                /// computed from Receipts minus DeductSec57.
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
                /// Wraps only the shared date-range breakdown, like the dividend wrappers.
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
                /// The shared five-field range breakdown. Every field is a long that defaults to 0
                /// and is always written, so each of the nine wrappers outputs all five keys.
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
            /// Holds the business and accounting details. Flags are kept as strings and are not
            /// checked against any set of values here.
            /// </summary>
            public class ScheduleOAJson
            {

                public string IncUnHeadBPFlag { get; set; }

                /// <summary>
                /// A null NatOfBus list is dropped; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBusJson> NatOfBus { get; set; }
                /// <summary>
                /// An int, so a missing count is written as 0 rather than left out.
                /// </summary>
                public int NumberOfBranches { get; set; }
                public string MethodOfAcct { get; set; }

                public string ChangeInAcctMethFlg { get; set; }
                public long ProfDeviatDueAcctMeth { get; set; }
                public MethodOfValClgStkJson MethodOfValClgStk { get; set; }

                /// <summary>
                /// Groups the business-nature rows; the inner list has no Ignore attribute, so a
                /// null list follows the serializer settings.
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
                /// Holds the stock valuation text fields and the P&amp;L effect amount. EffectOnPL
                /// is always written, even when ChngStockValMetFlg shows no change.
                /// </summary>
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
                /// This partial declaration holds the BP income blocks and the set-off block;
                /// IncChrgUnHdProftGain is stored, not derived from them.
                /// </summary>
                public BusinessIncOthThanSpecJson BusinessIncOthThanSpec { get; set; }

                public SpecBusinessIncJson SpecBusinessInc { get; set; }
                public IncSpecifiedBusinessJson IncSpecifiedBusiness { get; set; }

                public long IncChrgUnHdProftGain { get; set; }



                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }

                /// <summary>
                /// Business-loss set-off figures. The speculative and specified sub-blocks are
                /// dropped when null, and the two totals are always written.
                /// </summary>
                public class BusSetoffCurrYrJSon
                {
                    public long LossSetOffOnBusLoss { get; set; }

                    /// <summary>
                    /// A null SpeculativeInc leaves out its key, so a return with no speculative
                    /// income need not send a block of zeros.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SpeculativeIncJSon SpeculativeInc { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SpecifiedIncJSon SpecifiedInc { get; set; }
                    /// <summary>
                    /// Neither total is computed here. For example, it does not add the two
                    /// BusLossSetoff values to LossSetOffOnBusLoss to get TotLossSetOffOnBus.
                    /// </summary>
                    public long TotLossSetOffOnBus { get; set; }
                    public long LossRemainSetOffOnBus { get; set; }

                    /// <summary>
                    /// Has the same three fields as SpecifiedIncJSon. IncOfCurYrAfterSetOff is not
                    /// derived from the other two fields, so the caller keeps them consistent.
                    /// </summary>
                    public class SpeculativeIncJSon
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


                }

                public partial class BusinessIncOthThanSpecJson
                {

                    /// <summary>
                    /// This partial class holds the step-by-step P&amp;L adjustment figures. Each
                    /// step is a separate stored long, and none of the running totals are computed
                    /// in the shown code.
                    /// </summary>
                    public long ProfBfrTaxPL { get; set; }
                    public long NetPLFromSpecBus { get; set; }
                    public long NetProfLossSpecifiedBus { get; set; }
                    public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }
                    public long PLUs44sChapXIIG { get; set; }
                    public IncCredPLJson IncCredPL { get; set; }
                    public long BalancePLOthThanSpecBus { get; set; }

                    /// <summary>
                    /// ExpDebToPLOthHeads is dropped when null, but ExpDebToPLOthHeadsInc, declared
                    /// just after it, has no such attribute.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ExpDebToPLOthHeadsJson ExpDebToPLOthHeads { get; set; }

                    public SchBpHeadsIncTypeExpenseJson ExpDebToPLOthHeadsInc { get; set; }
                    public long TotExpDebPL { get; set; }
                    public long AdjustedPLOthThanSpecBus { get; set; }
                    public long DepreciationDebPLCosAct { get; set; }
                    public DepreciationAllowITAct32Json DepreciationAllowITAct32 { get; set; }
                    public long AdjustPLAfterDeprOthSpecInc { get; set; }
                    /// <summary>
                    /// The disallowance amounts from AmtDebPLDisallowUs36 through
                    /// AnyOthIncNotInclInExpDisallowPL are stored separately.
                    /// TotAfterAddToPLDeprOthSpecInc is not summed from them here.
                    /// </summary>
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
                    /// <summary>
                    /// The allowance amounts from DeductUs32_1_iii through DecProfIncLossAccICDSAdj
                    /// are stored separately. TotDeductionAmts is not summed from them by this
                    /// class.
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

                    public DeemedProfitBusUsJson DeemedProfitBusUs { get; set; }
                    public long NetPLAftAdjBusOthThanSpec { get; set; }
                    public long NetPLBusOthThanSpec7A7B7C { get; set; }                    
                    /// <summary>
                    /// Three always-written long values, one for each other income head; the block
                    /// as a whole is left out only when the parent member is null.
                    /// </summary>
                    public class ExpDebToPLOthHeadsJson
                    {
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                    }
                }
            }
        }
    }
}
