/*
 * Nested classes define the shape of a JSON document that Newtonsoft.Json reads and writes by
 * reflection. Under the default contract resolver, each C# property becomes a key of the same
 * name, each nested class becomes an object, and each List becomes an array. No code here computes
 * or checks any amount: every long, double and string is carried exactly as set. Output is trimmed
 * in two ways. JsonProperty with NullValueHandling.Ignore drops a null object or list, and
 * ShouldSerialize methods, which Json.NET finds by name, drop a value that is present but zero or
 * empty. Properties with neither follow whatever null and default settings the serializer is
 * given.
 */
using System.Collections.Generic;

using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3UMainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleCGFor23JSon
            {
                public partial class DeducClaimInfoJson
                {
                    /// <summary>
                    /// A null list leaves the DeducClaimDtlsUs115F key out of the output. An empty
                    /// list is not null, so it is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs115FJson> DeducClaimDtlsUs115F { get; set; }
                    /// <summary>
                    /// This has no ShouldSerialize method, so a zero total is written like any
                    /// other number unless the serializer settings say otherwise.
                    /// </summary>
                    public long TotDeductClaim { get; set; }
                    public string DeductPAN { get; set; }
                    /// <summary>
                    /// Json.NET calls this by name before writing DeductPAN. Returning false for
                    /// both null and "" omits an empty value, which NullValueHandling alone would
                    /// not do because "" is not null. It has no effect when reading, where an
                    /// absent key leaves DeductPAN null. Renaming the property without renaming
                    /// this method silently stops the check.
                    /// </summary>
                    public bool ShouldSerializeDeductPAN()
                    {
                        // IsNullOrEmpty does not trim, so a value of " " counts as present and is
                        // written.
                        if (string.IsNullOrEmpty(DeductPAN))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Two date strings are kept as given with no parsing or format check, and
                    /// three amounts are whole numbers.
                    /// </summary>
                    public class DeducClaimDtlsUs54Json
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewResHouse { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }

                    }
                    /// <summary>
                    /// Same keys as DeducClaimDtlsUs54Json except that the cost key is
                    /// CostofNewAgriLand, so the JSON differs by that one name.
                    /// </summary>
                    public class DeducClaimDtlsUs54BJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAgriLand { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Unlike its siblings, the first date key here is DateofAcquisition rather
                    /// than DateofTransfer.
                    /// </summary>
                    public class DeducClaimDtlsUs54DJson
                    {
                        public string DateofAcquisition { get; set; }
                        public long CostofNewLandBuilding { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Four fields only: there is no AmtDeposited, and DateofInvestment takes the
                    /// place of a purchase date.
                    /// </summary>
                    public class DeducClaimDtlsUs54ECJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Key-for-key identical to DeducClaimDtlsUs54Json but a separate type, so an
                    /// instance of one cannot be assigned where the other is expected.
                    /// </summary>
                    public class DeducClaimDtlsUs54FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewResHouse { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Same keys as DeducClaimDtlsUs54GAJson below; the two remain distinct types.
                    /// </summary>
                    public class DeducClaimDtlsUs54GJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Key-for-key identical to DeducClaimDtlsUs54GJson.
                    /// </summary>
                    public class DeducClaimDtlsUs54GAJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Same four keys as DeducClaimDtlsUs54ECJson. This is the element type of the
                    /// DeducClaimDtlsUs115F list declared above.
                    /// </summary>
                    public class DeducClaimDtlsUs115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                }

                /// <summary>
                /// None of these ten objects carries a null-handling attribute, so a null one is
                /// written or skipped per the serializer settings. When reading, an object missing
                /// from the input stays null rather than becoming an empty instance.
                /// </summary>
                public class CurrYrLossesJson
                {
                    public InLossSetOffJson InLossSetOff { get; set; }
                    public InStcg15PerJson InStcg15Per { get; set; }
                    public InStcg30PerJson InStcg30Per { get; set; }
                    public InStcgAppRateJson InStcgAppRate { get; set; }
                    public InStcgDTAARateJson InStcgDTAARate { get; set; }
                    public InLtcg10PerJson InLtcg10Per { get; set; }
                    public InLtcg20PerJson InLtcg20Per { get; set; }
                    public InLtcgDTAARateJson InLtcgDTAARate { get; set; }
                    public TotLossSetOffJson TotLossSetOff { get; set; }
                    public LossRemainSetOffJson LossRemainSetOff { get; set; }

                    /// <summary>
                    /// Seven long columns, one per bucket. TotLossSetOffJson and
                    /// LossRemainSetOffJson repeat these same seven keys, so the three read as rows
                    /// of one table.
                    /// </summary>
                    public class InLossSetOffJson
                    {
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                    }

                    /// <summary>
                    /// Has a set-off column for every other short-term bucket but none for
                    /// StclSetoff15Per, its own bucket. Each short-term sibling below follows this
                    /// rule of leaving out its own column.
                    /// </summary>
                    public class InStcg15PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// Leaves out StclSetoff30Per, its own bucket, and keeps the other three
                    /// short-term columns.
                    /// </summary>
                    public class InStcg30PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// Leaves out StclSetoffAppRate and keeps the other three short-term columns.
                    /// </summary>
                    public class InStcgAppRateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// Leaves out StclSetoffDTAARate and keeps the other three short-term columns.
                    /// </summary>
                    public class InStcgDTAARateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// Long-term rows carry all four short-term columns plus the two other
                    /// long-term ones. Here LtclSetOff10Per is the one left out, giving six set-off
                    /// columns between CurrYearIncome and CurrYrCapGain.
                    /// </summary>
                    public class InLtcg10PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// Same pattern with LtclSetOff20Per left out.
                    /// </summary>
                    public class InLtcg20PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// Same pattern with LtclSetOffDTAARate left out.
                    /// </summary>
                    public class InLtcgDTAARateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// Same seven keys as InLossSetOffJson. Nothing here sums the In* rows into
                    /// these totals.
                    /// </summary>
                    public class TotLossSetOffJson
                    {
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                    }

                    /// <summary>
                    /// Same seven keys again. The class does not derive these values from
                    /// TotLossSetOff or from any other row.
                    /// </summary>
                    public class LossRemainSetOffJson
                    {
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                    }
                }

                /// <summary>
                /// Seven wrappers, each holding only a DateRange of type DaterangeJSon. The
                /// ScheduleOSJSon classes below use DateRangeTypeOSJson instead, so the two kinds
                /// of wrapper are not interchangeable.
                /// </summary>
                public class AccruOrRecOfCGJson
                {
                    public ShortTermUnder15PerJson ShortTermUnder15Per { get; set; }
                    public ShortTermUnder30PerJson ShortTermUnder30Per { get; set; }
                    public ShortTermUnderAppRateJson ShortTermUnderAppRate { get; set; }
                    public ShortTermUnderDTAARateJson ShortTermUnderDTAARate { get; set; }
                    public LongTermUnder10PerJson LongTermUnder10Per { get; set; }
                    public LongTermUnder20PerJson LongTermUnder20Per { get; set; }
                    public LongTermUnderDTAARateJson LongTermUnderDTAARate { get; set; }

                    public class ShortTermUnder15PerJson
                    {
                        /// <summary>
                        /// With no attribute, a null DateRange follows the serializer's null
                        /// setting.
                        /// </summary>
                        public DaterangeJSon DateRange { get; set; }
                    }

                    public class ShortTermUnder30PerJson
                    {
                        public DaterangeJSon DateRange { get; set; }
                    }

                    public class ShortTermUnderAppRateJson
                    {
                        public DaterangeJSon DateRange { get; set; }
                    }

                    public class ShortTermUnderDTAARateJson
                    {
                        public DaterangeJSon DateRange { get; set; }
                    }

                    public class LongTermUnder10PerJson
                    {
                        public DaterangeJSon DateRange { get; set; }
                    }

                    public class LongTermUnder20PerJson
                    {
                        public DaterangeJSon DateRange { get; set; }
                    }

                    public class LongTermUnderDTAARateJson
                    {
                        public DaterangeJSon DateRange { get; set; }
                    }
                }
            }

            /// <summary>
            /// A list of code-and-amount pairs plus a grand total. Nothing keeps
            /// ExemptionGrandTotal equal to the sum of the ExemptionAmount values, so whoever fills
            /// the list must set the total too.
            /// </summary>
            public class ExemptionOrDednUs54JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                public long ExemptionGrandTotal { get; set; }
                public class ExemptionOrDednUs54DtlsJson
                {
                    /// <summary>
                    /// The code is a free string written as given, with no check against a fixed
                    /// set of values.
                    /// </summary>
                    public string ExemptionSecCode { get; set; }
                    public long ExemptionAmount { get; set; }
                }
            }

            /// <summary>
            /// Summary totals sit beside the detail list, but the class never computes them from
            /// the rows. For example, SaleValue112A stays 0 until assigned, whatever TotSaleValue
            /// the rows hold.
            /// </summary>
            public class Schedule112AJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112ADtlsJson> Schedule112ADtls { get; set; }
                public long SaleValue112A { get; set; }
                public long CostAcqWithoutIndx112A { get; set; }
                public long AcquisitionCost112A { get; set; }
                public long LTCGBeforelowerB1B2112A { get; set; }
                public long FairMktValueCapAst112A { get; set; }
                public long ExpExclCnctTransfer112A { get; set; }
                public long Deductions112A { get; set; }
                public long Balance112A { get; set; }
                /// <summary>
                /// Money totals in this row are long, while counts, prices, AcquisitionCost and
                /// ExpExclCnctTransfer are double. A total with a fraction therefore cannot be held
                /// in TotSaleValue; the 115AD row type below uses double for these fields.
                /// </summary>
                public class Schedule112ADtlsJson
                {
                    public string ShareOnOrBefore { get; set; }
                    public string ISINCode { get; set; }
                    public string ShareUnitName { get; set; }
                    /// <summary>
                    /// Declared double to allow fractional unit counts. Unlike the 115AD row, there
                    /// is no ShouldSerialize method here, so a 0 is still written.
                    /// </summary>
                    public double NumSharesUnits { get; set; }
                    public double SalePricePerShareUnit { get; set; }
                    public long TotSaleValue { get; set; }
                    public long CostAcqWithoutIndx { get; set; }
                    public double AcquisitionCost { get; set; }
                    public long LTCGBeforelower6and11 { get; set; }
                    public double FairMktValuePerShareunit { get; set; }
                    public long TotFairMktValueCapAst { get; set; }
                    public double ExpExclCnctTransfer { get; set; }
                    public long TotalDeductions { get; set; }
                    public long Balance { get; set; }
                }

            }

            /// <summary>
            /// Same summary-and-rows layout as Schedule112AJSon, with the suffix 115AD on each
            /// total key.
            /// </summary>
            public class Schedule115ADJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule115ADDtlsJson> Schedule115ADDtls { get; set; }
                public long SaleValue115AD { get; set; }
                public long CostAcqWithoutIndx115AD { get; set; }
                public long AcquisitionCost115AD { get; set; }
                public long LTCGBeforelowerB1B2115AD { get; set; }
                public long FairMktValueCapAst115AD { get; set; }
                public long ExpExclCnctTransfer115AD { get; set; }
                public long Deductions115AD { get; set; }
                public long Balance115AD { get; set; }
                public class Schedule115ADDtlsJson
                {
                    public string ShareOnOrBefore { get; set; }
                    public string ISINCode { get; set; }
                    public string ShareUnitName { get; set; }
                    public double NumSharesUnits { get; set; }
                    /// <summary>
                    /// Omits NumSharesUnits only when it equals exactly 0 (this includes -0.0). Any
                    /// nonzero value, such as 0.001, is written. NaN is not equal to 0, so the
                    /// method returns true for it.
                    /// </summary>
                    public bool ShouldSerializeNumSharesUnits()
                    {
                        if (NumSharesUnits == 0)
                            return false;
                        else
                            return true;
                    }
                    public double SalePricePerShareUnit { get; set; }
                    /// <summary>
                    /// Declared double where Schedule112ADtlsJson uses long, so it can hold a value
                    /// such as 1500.75 that a long field cannot.
                    /// </summary>
                    public double TotSaleValue { get; set; }
                    public double CostAcqWithoutIndx { get; set; }
                    public double AcquisitionCost { get; set; }
                    public double LTCGBeforelower6and11 { get; set; }
                    public double FairMktValuePerShareunit { get; set; }
                    public double TotFairMktValueCapAst { get; set; }
                    public double ExpExclCnctTransfer { get; set; }
                    public double TotalDeductions { get; set; }
                    public double Balance { get; set; }
                }
            }
            public partial class ScheduleOSJSon
            {
                /// <summary>
                /// Each optional sub-object with this attribute is dropped from the output when
                /// null. DividendIncUs115BBDA carries no attribute, so it follows the serializer's
                /// null setting instead.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                public long TotOthSrcNoRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                /// <summary>
                /// A stored figure; the class does not add it up from TotOthSrcNoRaceHorse or
                /// BalanceOwnRaceHorse.
                /// </summary>
                public long IncChargeable { get; set; }
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmLotteryJson IncFrmLottery { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendDTAAJSon DividendDTAA { get; set; }

                /// <summary>
                /// A flat run of long amounts mixed with optional nested objects. No relation
                /// between gross figures and their breakdowns is kept; for example, InterestGross
                /// is not computed from the four interest fields that follow it.
                /// </summary>
                public class IncOthThanOwnRaceHorseJson
                {
                    public long GrossIncChrgblTaxAtAppRate { get; set; }
                    public long DividendGross { get; set; }
                    public long DividendOthThan22e { get; set; }
                    public long Dividend22e { get; set; }
                    public long InterestGross { get; set; }
                    public long IntrstFrmSavingBank { get; set; }
                    public long IntrstFrmTermDeposit { get; set; }
                    public long IntrstFrmIncmTaxRefund { get; set; }
                    public long NatofPassThrghIncome { get; set; }
                    public long IntrstFrmOthers { get; set; }
                    public long RentFromMachPlantBldgs { get; set; }
                    /// <summary>
                    /// The five 562x fields after this are independent longs; Tot562x is not
                    /// derived from them.
                    /// </summary>
                    public long Tot562x { get; set; }
                    public long Aggrtvaluewithoutcons562x { get; set; }
                    public long Immovpropwithoutcons562x { get; set; }
                    public long Immovpropinadeqcons562x { get; set; }
                    public long Anyotherpropwithoutcons562x { get; set; }
                    public long Anyotherpropinadeqcons562x { get; set; }
                    public long FamilyPension { get; set; }
                    public long AnyOtherIncome { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                    public long IncChargeableSpecialRates { get; set; }
                    public long LtryPzzlChrgblUs115BB { get; set; }
                    public long IncChrgblUs115BBE { get; set; }
                    public long CashCreditsUs68 { get; set; }
                    public long UnExplndInvstmntsUs69 { get; set; }
                    public long UnExplndMoneyUs69A { get; set; }
                    public long UnDsclsdInvstmntsUs69B { get; set; }
                    public long UnExplndExpndtrUs69C { get; set; }
                    public long AmtBrwdRepaidOnHundiUs69D { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }
                    public long OthersGross { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                    public long PassThrIncOSChrgblSplRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                    /// <summary>
                    /// No null-handling attribute here, unlike the neighbouring objects, so a null
                    /// Deductions depends on the serializer settings.
                    /// </summary>
                    public DeductionsJSon Deductions { get; set; }
                    public long AmtNotDeductibleUs58 { get; set; }
                    /// <summary>
                    /// Written only when nonzero. A negative amount such as -500 is still written,
                    /// because the test is != 0 rather than &gt; 0.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        if (AmtNotDeductibleUs58 != 0)
                            return true;
                        else
                            return false;
                    }
                    public long ProfitChargTaxUs59 { get; set; }
                    /// <summary>
                    /// Same rule as the method above: zero is omitted and any other value, negative
                    /// included, is written.
                    /// </summary>
                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        if (ProfitChargTaxUs59 != 0)
                            return true;
                        else
                            return false;
                    }
                    public long BalanceNoRaceHorse { get; set; }

                    public class TaxAccumulatedBalRecPFJson
                    {
                        /// <summary>
                        /// A null detail list is omitted. The two totals below are still written
                        /// and are not summed from the list.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }
                        public long TotalIncomeBenefit { get; set; }
                        public long TotalTaxBenefit { get; set; }

                        public class TaxAccmltdBalRecPFDtlsJson
                        {
                            /// <summary>
                            /// A plain string, written as given with no parsing or check on its
                            /// format.
                            /// </summary>
                            public string AssessmentYear { get; set; }
                            public long IncomeBenefit { get; set; }
                            public long TaxBenefit { get; set; }
                        }
                    }

                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }
                    }

                    public class IncChargblSplRateOSJson
                    {
                        /// <summary>
                        /// A stored total; nothing ties it to the DTAAamt values in the nested
                        /// list.
                        /// </summary>
                        public long TotalAmtTaxUsDTAASchOs { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { get; set; }
                        public class NRIOsDTAAJson
                        {
                            /// <summary>
                            /// There is no NullValueHandling here, so a null list follows the
                            /// serializer's null setting, unlike the list attributes elsewhere in
                            /// this file.
                            /// </summary>
                            public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }
                            public class NRIDTAADtlsSchOSJson
                            {
                                public long DTAAamt { get; set; }
                                public string NatureOfIncome { get; set; }
                                public string CountryName { get; set; }
                                public string CountryCode { get; set; }
                                public string DTAAarticle { get; set; }
                                /// <summary>
                                /// Rates are double while DTAAamt is long. Nothing here keeps
                                /// ApplicableRate consistent with RateAsPerTreaty or
                                /// RateAsPerITAct.
                                /// </summary>
                                public double RateAsPerTreaty { get; set; }
                                /// <summary>
                                /// Kept as a string rather than a bool, so its accepted values are
                                /// whatever the producer writes.
                                /// </summary>
                                public string TaxRescertifiedFlag { get; set; }
                                public string ItemNoincl { get; set; }
                                public double RateAsPerITAct { get; set; }
                                public double ApplicableRate { get; set; }
                            }
                        }
                    }

                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }
                    }

                    /// <summary>
                    /// TotDeductions is stored, not summed from the other five fields.
                    /// </summary>
                    public class DeductionsJSon
                    {
                        public long Expenses { get; set; }
                        public long UsrIntExp57 { get; set; }
                        public long IntExp57 { get; set; }
                        public long DeductionUs57iia { get; set; }
                        public long Depreciation { get; set; }
                        public long TotDeductions { get; set; }
                    }
                }

                /// <summary>
                /// Repeats the AmtNotDeductibleUs58 and ProfitChargTaxUs59 pair with its own
                /// ShouldSerialize methods. Json.NET matches these by name within each class, so
                /// this set and the one above act independently.
                /// </summary>
                public class IncFromOwnHorseJson
                {
                    public long Receipts { get; set; }
                    public long DeductSec57 { get; set; }
                    public long AmtNotDeductibleUs58 { get; set; }
                    /// <summary>
                    /// Same nonzero rule as the method of the same name above: zero is dropped and
                    /// negatives are written.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        if (AmtNotDeductibleUs58 != 0)
                            return true;
                        else
                            return false;
                    }
                    public long ProfitChargTaxUs59 { get; set; }
                    /// <summary>
                    /// Same nonzero rule as the method of the same name above: zero is dropped and
                    /// negatives are written.
                    /// </summary>
                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        if (ProfitChargTaxUs59 != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// A stored balance; it is not computed from Receipts minus DeductSec57.
                    /// </summary>
                    public long BalanceOwnRaceHorse { get; set; }
                }

                /// <summary>
                /// Holds only a DateRange of type DateRangeTypeOSJson, with no null-handling
                /// attribute on the property.
                /// </summary>
                public class DividendIncUs115BBDAJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                /// <summary>
                /// Same single-field shape as DividendIncUs115BBDAJson. The IncFrmLottery property
                /// that uses it is dropped when null, but DividendIncUs115BBDA is not.
                /// </summary>
                public class IncFrmLotteryJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
            }
        }
    }
}
