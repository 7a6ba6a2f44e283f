/*
 * Declares nested data classes that Newtonsoft.Json writes to and reads from nested JSON objects.
 * The classes hold values only and compute nothing. By default each public property becomes a JSON
 * key of the same name, and each property of a nested class type becomes a nested object, so the
 * class nesting mirrors the JSON nesting. Output is trimmed in two ways: properties marked
 * NullValueHandling.Ignore are left out when null, and public ShouldSerialize methods, which
 * Newtonsoft finds by name, drop a property when they return false. Totals and detail rows sit
 * side by side, and nothing here checks that they agree.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

using System.Security;
using System.Security.Cryptography;

namespace BriteRex.API21
{
    public partial class ITR3_22MainJson
    {

        public partial class ITRJSon
        {
            public partial class ScheduleCGFor23JSon
            {
                public partial class DeducClaimInfoJson
                {
                    /// <summary>
                    /// When this list is null, the key is left out of the output, while an empty
                    /// list is still written as []. On reading, a JSON null for this key is
                    /// skipped, so the property keeps the value it already had.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs115FJson> DeducClaimDtlsUs115F { get; set; }
                    /// <summary>
                    /// This is a non-nullable long with no ShouldSerialize method, so it is written
                    /// on every serialization, as 0 if never set. No code here sums the list above
                    /// into it.
                    /// </summary>
                    public long TotDeductClaim { get; set; }
                    public string DeductPAN { get; set; }
                    /// <summary>
                    /// Newtonsoft finds this method by convention (ShouldSerialize plus the
                    /// property name) and skips the DeductPAN key when it returns false. If the
                    /// property is renamed and this method is not, the link breaks silently and the
                    /// key is always written. The method affects writing only; reading still fills
                    /// DeductPAN.
                    /// </summary>
                    public bool ShouldSerializeDeductPAN()
                    {
                        // Null and "" both omit the key, but a string of spaces is not empty, so "
                        // " is still written.
                        if (String.IsNullOrEmpty(DeductPAN)) return false; else
                        return true;
                    }
                    /// <summary>
                    /// The nested classes below are row shapes. Declaring a nested class adds
                    /// nothing to this object's JSON; only properties such as DeducClaimDtlsUs115F
                    /// do. Dates are plain strings, so their format is whatever the caller
                    /// supplies, and amounts are whole-number longs.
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
                    /// This row matches DeducClaimDtlsUs54Json except for its cost field,
                    /// CostofNewAgriLand. If JSON for one type is read as the other, the cost key
                    /// is dropped, because Newtonsoft ignores unmatched keys by default.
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
                    /// Unlike the neighbouring row types, this one carries DateofAcquisition in
                    /// place of DateofTransfer, alongside DateofPurchase.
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
                    /// This is a four-field shape: an invested amount and its date take the place
                    /// of cost, purchase date and deposit.
                    /// </summary>
                    public class DeducClaimDtlsUs54ECJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    public class DeducClaimDtlsUs54FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewResHouse { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    public class DeducClaimDtlsUs54GJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    public class DeducClaimDtlsUs54GAJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// This has the same four fields as DeducClaimDtlsUs54ECJson but is a separate
                    /// type. It is the element type of the DeducClaimDtlsUs115F list above, so
                    /// changing its members changes that list's JSON.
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
                /// Ten nested row objects, InLossSetOff through LossRemainSetOff, each made up of
                /// long columns. None of these properties has a NullValueHandling attribute, so a
                /// null row is written or skipped according to the serializer's own settings, not
                /// per property.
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
                    /// These seven column names are the ones every In* row draws from.
                    /// TotLossSetOffJson and LossRemainSetOffJson have exactly the same seven, so
                    /// values map between these three types column by column.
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
                    /// Each short-term In* row holds CurrYearIncome, the three Stcl columns whose
                    /// names differ from its own, and CurrYrCapGain; here StclSetoff15Per is the
                    /// one left out. Short-term rows have no Ltcl columns.
                    /// </summary>
                    public class InStcg15PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        /// <summary>
                        /// This value is stored as given; no code here derives it from
                        /// CurrYearIncome and the set-off columns.
                        /// </summary>
                        public long CurrYrCapGain { get; set; }
                    }
                    public class InStcg30PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    public class InStcgAppRateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    public class InStcgDTAARateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Long-term rows carry all four Stcl columns plus the two Ltcl columns whose
                    /// names differ from their own. This one omits LtclSetOff10Per, InLtcg20PerJson
                    /// omits LtclSetOff20Per, and InLtcgDTAARateJson omits LtclSetOffDTAARate.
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
                    /// This has the same seven columns as InLossSetOffJson. No code here adds up
                    /// the In* rows into it.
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
                    /// These seven columns are set independently; no link to TotLossSetOff or
                    /// InLossSetOff is enforced here.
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
                /// Each of the seven properties holds a one-field wrapper object. With no
                /// NullValueHandling attribute, their null handling follows the serializer
                /// settings.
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


                    /// <summary>
                    /// Each wrapper only nests its DateRange one level deeper, giving JSON such as
                    /// "ShortTermUnder15Per": { "DateRange": ... }. The seven wrappers have the
                    /// same shape but are distinct types, so an instance of one cannot be assigned
                    /// to another's property.
                    /// </summary>
                    public class ShortTermUnder15PerJson
                    {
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
            /// Section-code and amount rows with a grand total beside them. The list is omitted
            /// when null, while ExemptionGrandTotal is always written, as 0 if unset.
            /// </summary>
            public class ExemptionOrDednUs54JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                public long ExemptionGrandTotal { get; set; }
                public class ExemptionOrDednUs54DtlsJson
                {
                    /// <summary>
                    /// This is free text; nothing here checks it against a set of codes.
                    /// </summary>
                    public string ExemptionSecCode { get; set; }
                    public long ExemptionAmount { get; set; }
                }
            }
            /// <summary>
            /// Detail rows plus eight totals. The totals are separate longs set by the caller;
            /// nothing here adds up the rows into them.
            /// </summary>
            public class Schedule112AJSon
            {
                public class Schedule112ADtlsJson
                {
                    public string ShareOnOrBefore { get; set; }
                    public string ISINCode { get; set; }
                    public string ShareUnitName { get; set; }
                    /// <summary>
                    /// NumSharesUnits, the per-unit prices, AcquisitionCost and ExpExclCnctTransfer
                    /// are doubles, so fractions survive. TotSaleValue, CostAcqWithoutIndx,
                    /// LTCGBeforelower6and11, TotFairMktValueCapAst, TotalDeductions and Balance
                    /// are longs. There is no ShouldSerialize method here, unlike
                    /// Schedule115ADDtlsJson, so a zero count is still written.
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
                /// <summary>
                /// The key is left out when the list is null; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112ADtlsJson> Schedule112ADtls { get; set; }
                public long SaleValue112A { get; set; }
                public long CostAcqWithoutIndx112A { get; set; }
                /// <summary>
                /// Rows hold AcquisitionCost as a double, but this total is a long. Filling it from
                /// a row sum therefore needs an explicit C# cast, which truncates toward zero, so
                /// 12.9 becomes 12.
                /// </summary>
                public long AcquisitionCost112A { get; set; }
                public long LTCGBeforelowerB1B2112A { get; set; }
                public long FairMktValueCapAst112A { get; set; }
                public long ExpExclCnctTransfer112A { get; set; }
                public long Deductions112A { get; set; }
                public long Balance112A { get; set; }
            }
            /// <summary>
            /// This uses the same layout as Schedule112AJSon, but every money field in its rows is
            /// a double, while the eight totals below stay long.
            /// </summary>
            public class Schedule115ADJSon
            {
               
                public class Schedule115ADDtlsJson
                {
                    public string ShareOnOrBefore { get; set; }
                    public string ISINCode { get; set; }
                    public string ShareUnitName { get; set; }
                    public double NumSharesUnits { get; set; }
                    /// <summary>
                    /// Newtonsoft calls this by naming convention before writing NumSharesUnits and
                    /// skips the key when it returns false. It affects writing only; a count
                    /// present in the input is still read.
                    /// </summary>
                    public bool ShouldSerializeNumSharesUnits()
                    {
                        // The comparison is exact: 0.0 and -0.0 both omit the key, while 0.0001 or
                        // NaN is still written.
                        if (NumSharesUnits == 0) return false; else
                        return true;
                    }
                    public double SalePricePerShareUnit { get; set; }
                    /// <summary>
                    /// Newtonsoft writes doubles with a decimal part, so a sale value of 1500
                    /// appears as 1500.0, unlike the long totals below.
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule115ADDtlsJson> Schedule115ADDtls { get; set; }
                /// <summary>
                /// These totals are plain longs, so fractional row amounts lose their fraction only
                /// if the caller rounds or casts them when setting these.
                /// </summary>
                public long SaleValue115AD { get; set; }
                public long CostAcqWithoutIndx115AD { get; set; }
                public long AcquisitionCost115AD { get; set; }
                public long LTCGBeforelowerB1B2115AD { get; set; }
                public long FairMktValueCapAst115AD { get; set; }
                public long ExpExclCnctTransfer115AD { get; set; }
                public long Deductions115AD { get; set; }
                public long Balance115AD { get; set; }
            }
            public partial class ScheduleOSJSon
            {
            
                public partial class IncOthThanOwnRaceHorseJson
                {
                    /// <summary>
                    /// Each long in this class is written on every serialization, zeros included.
                    /// Only members with a NullValueHandling attribute or a ShouldSerialize method
                    /// can drop out.
                    /// </summary>
                    public long GrossIncChrgblTaxAtAppRate { get; set; }
                    /// <summary>
                    /// DividendGross and the two dividend fields after it are independent values;
                    /// no code here keeps them in step.
                    /// </summary>
                    public long DividendGross { get; set; }
                    public long DividendOthThan22e { get; set; }
                    public long Dividend22e { get; set; }
                    public long InterestGross { get; set; }
                    public long IntrstFrmSavingBank { get; set; }
                    public long IntrstFrmTermDeposit { get; set; }
                    public long IntrstFrmIncmTaxRefund { get; set; }
                    public long NatofPassThrghIncome { get; set; }
                    public long IntrstSec10XIFirstProviso { get; set; }
                    public long IntrstSec10XISecondProviso { get; set; }
                    public long IntrstSec10XIIFirstProviso { get; set; }
                    public long IntrstSec10XIISecondProviso { get; set; }
                    public long IntrstFrmOthers { get; set; }
                    public long RentFromMachPlantBldgs { get; set; }
                    /// <summary>
                    /// This is stored alongside the five 562x fields below; nothing here sums them
                    /// into it.
                    /// </summary>
                    public long Tot562x { get; set; }
                    public long Aggrtvaluewithoutcons562x { get; set; }
                    public long Immovpropwithoutcons562x { get; set; }
                    public long Immovpropinadeqcons562x { get; set; }
                    public long Anyotherpropwithoutcons562x { get; set; }
                    public long Anyotherpropinadeqcons562x { get; set; }
                    public long FamilyPension { get; set; }
                    public long IncomeNotified89AOS { get; set; }
                    /// <summary>
                    /// This is skipped on output when null, while IncomeNotified89AOS and
                    /// IncomeNotifiedOther89AOS around it are always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<IncomeNotified89ATypeJson> IncomeNotified89ATypeOS { get; set; }

                    public long IncomeNotifiedOther89AOS { get; set; }
                    public long AnyOtherIncome { get; set; }
                    /// <summary>
                    /// This is omitted when null, so an unset breakdown leaves no OthersInc key at
                    /// all.
                    /// </summary>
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

                    /// <summary>
                    /// Rows keyed by an AssessmentYear string, with two totals. The totals are
                    /// plain longs and are not computed from the rows.
                    /// </summary>
                    public class TaxAccumulatedBalRecPFJson
                    {

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }
                        public long TotalIncomeBenefit { get; set; }
                        public long TotalTaxBenefit { get; set; }
                        public class TaxAccmltdBalRecPFDtlsJson
                        {
                            /// <summary>
                            /// The year is kept as text exactly as given; nothing parses or
                            /// validates it here.
                            /// </summary>
                            public string AssessmentYear { get; set; }
                            public long IncomeBenefit { get; set; }
                            public long TaxBenefit { get; set; }
                        }
                    }
                    /// <summary>
                    /// When unset, this whole object, rows and totals, is absent from the output
                    /// rather than written as null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }
                    /// <summary>
                    /// OthersGross is always written, while its detail list below is omitted when
                    /// null. A zero total can therefore appear with no detail key.
                    /// </summary>
                    public long OthersGross { get; set; }
                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                    public long PassThrIncOSChrgblSplRate { get; set; }
                    /// <summary>
                    /// This list is omitted when null, and PassThrIncOSChrgblSplRate above it is
                    /// always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }

                    public partial class IncChargblSplRateOSJson
                    {
                        /// <summary>
                        /// This long is written whenever the enclosing IncChargblSplRateOS object
                        /// is written.
                        /// </summary>
                        public long TotalAmtTaxUsDTAASchOs { get; set; }
                        
                        public partial class NRIOsDTAAJson
                        {
                            /// <summary>
                            /// Unlike the other lists in this file, this one has no
                            /// NullValueHandling attribute. A null list follows the serializer's
                            /// settings and, under Newtonsoft's defaults, is written as null.
                            /// </summary>
                            public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }
                            public partial class NRIDTAADtlsSchOSJson
                            {
                                public long DTAAamt { get; set; }
                                public string NatureOfIncome { get; set; }
                                public string CountryName { get; set; }
                                public string CountryCode { get; set; }
                            }
                        }
                        /// <summary>
                        /// When null, the NRIOsDTAA key is left out, so TotalAmtTaxUsDTAASchOs can
                        /// appear without any country rows.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                    /// <summary>
                    /// There is no attribute here, so a null Deductions follows the serializer's
                    /// null setting instead of being dropped.
                    /// </summary>
                    public DeductionsJSon Deductions { get; set; }
                    public long AmtNotDeductibleUs58 { get; set; }
                    /// <summary>
                    /// This key is omitted only when the value is exactly zero; negative values are
                    /// written. It applies to writing only.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        // For example, 0 hides the key, while 250 or -5 writes it.
                        if (AmtNotDeductibleUs58 == 0) return false; else
                            return true;
                    }
                    public long ProfitChargTaxUs59 { get; set; }
                    /// <summary>
                    /// This works the same way as the method above: zero omits ProfitChargTaxUs59,
                    /// and any other value, negative included, is written.
                    /// </summary>
                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        if (ProfitChargTaxUs59 == 0) return false; else
                            return true;
                    }
                    /// <summary>
                    /// These two longs are always written; BalanceNoRaceHorse is not computed from
                    /// the fields above.
                    /// </summary>
                    public long Increliefus89AOS { get; set; }
                    public long BalanceNoRaceHorse { get; set; }
                }
                /// <summary>
                /// When unset, the whole nested block above is left out of the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                /// <summary>
                /// This is always written, even when IncOthThanOwnRaceHorse is null and omitted.
                /// </summary>
                public long TotOthSrcNoRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                public long IncChargeable { get; set; }
                
                /// <summary>
                /// Unlike the dividend objects after it, this has no NullValueHandling attribute,
                /// so a null value here follows the serializer settings.
                /// </summary>
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                
                /// <summary>
                /// This object and the five after it are each omitted when null, so only the ones
                /// that were set appear in the JSON.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115A1aiJson DividendIncUs115A1ai { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115ACJson DividendIncUs115AC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115ACAJson DividendIncUs115ACA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115AD1iJson DividendIncUs115AD1i { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NOT89AJson NOT89A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmLotteryJson IncFrmLottery { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendDTAAJSon DividendDTAA { get; set; }
            }
        }
    }
}
