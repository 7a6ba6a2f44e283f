/*
 * Declares plain data classes that Newtonsoft.Json writes to, and fills from, the nested JSON of
 * the ITRJSon model. They cover sale-of-asset rows, deduction breakdowns, current-year loss
 * set-off, amounts split into five date buckets, per-security schedules, VDA rows and part of
 * ScheduleOSJSon. No class holds logic: each is a set of auto-properties whose names become the
 * JSON keys as written, so renaming a property changes the wire format. Nested objects and lists
 * marked with NullValueHandling.Ignore are left out when null, while long and double amounts are
 * always written, as 0 if never set, under default serializer settings. Totals and balances are
 * stored as given; nothing here derives them or checks them against each other.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Serialization;


namespace BriteRex.API21
{
    public partial class ITR6_24MainJson
    {

        #region Main ClassMapping

        public partial class ITRJSon
        {
            /// <summary>
            /// Wraps the per-section sale rows in a single list. A null list drops the
            /// NRIOnSec112and115Dtls key entirely, but an empty list is not null and still
            /// serializes as an empty array.
            /// </summary>
            public class NRIOnSec112and115JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Nrionsec112and115dtlsJson> NRIOnSec112and115Dtls { get; set; }

                /// <summary>
                /// One sale row, keyed by SectionCode. SectionCode is a free string that nothing
                /// here checks, and the List allows several rows with the same code.
                /// </summary>
                public class Nrionsec112and115dtlsJson
                {
                    public string SectionCode { get; set; }
                    public long FullValueConsdRecvUnqshr { get; set; }
                    public long FairMrktValueUnqshr { get; set; }
                    public long FullValueConsdSec50CA { get; set; }
                    public long FullValueConsdOthUnqshr { get; set; }
                    /// <summary>
                    /// FullConsideration is a separate stored field, not a sum of the four value
                    /// fields above it. A caller that changes one of those must also update
                    /// FullConsideration and BalanceCG itself.
                    /// </summary>
                    public long FullConsideration { get; set; }
                    /// <summary>
                    /// When DeductSec48 is null it is omitted from the output, yet BalanceCG below
                    /// is still written, as 0 if unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Deductsec485 DeductSec48 { get; set; }
                    public long BalanceCG { get; set; }
                }
            }

            /// <summary>
            /// Deduction breakdown for Nrionsec112and115dtlsJson rows. TotalDedn is not computed
            /// from the other three: setting AquisitionCost 100, ImproveCost 20 and ExpOnTrans 5
            /// leaves TotalDedn at 0 until the caller stores 125.
            /// </summary>
            public class Deductsec485
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }

            /// <summary>
            /// Holds a single amount, so it serializes as an object with one CapgainonAssets key.
            /// </summary>
            public class NRISaleOfEquityShareUs112AJSon
            {
                public long CapgainonAssets { get; set; }
            }
            /// <summary>
            /// Same value columns as a Nrionsec112and115dtlsJson row, minus SectionCode, plus
            /// ExemptionOrDednUs54 and CapgainonAssets. Unlike that row it is one object, not a
            /// list.
            /// </summary>
            public class SaleofAssetNAJSon
            {
                public long FullValueConsdRecvUnqshr { get; set; }
                public long FairMrktValueUnqshr { get; set; }
                public long FullValueConsdSec50CA { get; set; }
                public long FullValueConsdOthUnqshr { get; set; }
                public long FullConsideration { get; set; }
                /// <summary>
                /// Deductsec486 has the same four members as Deductsec485 and produces identical
                /// JSON. C# treats them as unrelated types, though, so moving a deduction between
                /// the two parent classes needs a field-by-field copy.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Deductsec486 DeductSec48 { get; set; }
                public long BalanceCG { get; set; }
                /// <summary>
                /// Dropped from the output when null. CapgainonAssets and BalanceCG are both stored
                /// as given, and no relation between them is enforced here.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                public long CapgainonAssets { get; set; }
            }
            public class Deductsec486
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }
            /// <summary>
            /// Date fields are plain String values with no parsing or format check, so the JSON
            /// carries exactly the text the caller sets. Because they have no ignore attribute,
            /// null dates are written as null under default settings.
            /// </summary>
            public class Deducclaimdtlsus54d
            {
                public String DateofAcquisition { get; set; }
                public long CostofNewLandBuilding { get; set; }
                public String DateofPurchase { get; set; }
                public long AmtDeposited { get; set; }
                public long AmtDeducted { get; set; }
            }

            /// <summary>
            /// Has four members: there is no deposit amount here, unlike the 54d, 54g and 54ga
            /// classes.
            /// </summary>
            public class Deducclaimdtlsus54ec
            {
                public String DateofTransfer { get; set; }
                public long AmtInvested { get; set; }
                public String DateofInvestment { get; set; }
                public long AmtDeducted { get; set; }
            }

            /// <summary>
            /// Same five members as Deducclaimdtlsus54ga. The two are separate C# types, so neither
            /// can be assigned to the other.
            /// </summary>
            public class Deducclaimdtlsus54g
            {
                public string DateofTransfer { get; set; }
                public long CostofNewAsset { get; set; }
                public string DateofPurchase { get; set; }
                public long AmtDeposited { get; set; }
                public long AmtDeducted { get; set; }
            }

            /// <summary>
            /// Structurally identical to Deducclaimdtlsus54g. Its dates are unvalidated strings, as
            /// in the other Deducclaimdtls classes.
            /// </summary>
            public class Deducclaimdtlsus54ga
            {
                public string DateofTransfer { get; set; }
                public long CostofNewAsset { get; set; }
                public string DateofPurchase { get; set; }
                public long AmtDeposited { get; set; }
                public long AmtDeducted { get; set; }
            }
            /// <summary>
            /// Every row here is optional and is dropped when null. InLossSetOff, TotLossSetOff and
            /// LossRemainSetOff share the same seven columns, StclSetoff15Per through
            /// LtclSetOffDTAARate. The seven In* rows between them each carry CurrYearIncome,
            /// CurrYrCapGain and only a subset of those columns.
            /// </summary>
            public class CurrYrLossesJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Inlosssetoff InLossSetOff { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Instcg15per InStcg15Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Instcg30per InStcg30Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Instcgapprate InStcgAppRate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Instcgdtaarate InStcgDTAARate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Inltcg10per InLtcg10Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Inltcg20per InLtcg20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Inltcgdtaarate InLtcgDTAARate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Totlosssetoff TotLossSetOff { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Lossremainsetoff LossRemainSetOff { get; set; }
            }
            /// <summary>
            /// Holds the full set of seven set-off columns and no income or gain fields.
            /// </summary>
            public class Inlosssetoff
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
            /// Leaves out StclSetoff15Per, the column matching its own category. Each of the four
            /// short-term rows follows this pattern: it lists the other three short-term columns
            /// and no long-term columns at all.
            /// </summary>
            public class Instcg15per
            {
                public long CurrYearIncome { get; set; }
                public long StclSetoff30Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long StclSetoffDTAARate { get; set; }
                /// <summary>
                /// CurrYrCapGain is stored, not derived from CurrYearIncome and the set-off
                /// columns, so keeping them consistent is up to the caller.
                /// </summary>
                public long CurrYrCapGain { get; set; }
            }
            public class Instcg30per
            {
                public long CurrYearIncome { get; set; }
                public long StclSetoff15Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long StclSetoffDTAARate { get; set; }
                public long CurrYrCapGain { get; set; }
            }
            public class Instcgapprate
            {
                public long CurrYearIncome { get; set; }
                public long StclSetoff15Per { get; set; }
                public long StclSetoff30Per { get; set; }
                public long StclSetoffDTAARate { get; set; }
                public long CurrYrCapGain { get; set; }
            }
            public class Instcgdtaarate
            {
                public long CurrYearIncome { get; set; }
                public long StclSetoff15Per { get; set; }
                public long StclSetoff30Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long CurrYrCapGain { get; set; }
            }
            /// <summary>
            /// Lists all four short-term columns plus the two long-term columns other than its own,
            /// LtclSetOff10Per. So the long-term rows can record short-term set-off, while the
            /// short-term rows have no field for long-term set-off.
            /// </summary>
            public class Inltcg10per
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
            /// Omits LtclSetOff20Per, its own category, and keeps the other six columns.
            /// </summary>
            public class Inltcg20per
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
            /// Omits only LtclSetOffDTAARate and keeps the other six columns.
            /// </summary>
            public class Inltcgdtaarate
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
            /// Same seven columns as Inlosssetoff, and not computed from the In* rows. If
            /// InStcg30Per.StclSetoff15Per is 40 and InLtcg10Per.StclSetoff15Per is 10,
            /// TotLossSetOff.StclSetoff15Per stays 0 until a caller stores a value, for example 50.
            /// </summary>
            public class Totlosssetoff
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
            /// Same seven columns again, each stored as given rather than derived from InLossSetOff
            /// minus TotLossSetOff.
            /// </summary>
            public class Lossremainsetoff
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
            /// Eight category wrappers, each holding a DateRange object with five bucket amounts.
            /// The amounts therefore sit two levels below this object in the JSON.
            /// </summary>
            public class AccruOrRecOfCGJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunder15per ShortTermUnder15Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunder30per ShortTermUnder30Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunderapprate ShortTermUnderAppRate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunderdtaarate ShortTermUnderDTAARate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Longtermunder10per LongTermUnder10Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Longtermunder20per LongTermUnder20Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Longtermunderdtaarate LongTermUnderDTAARate { get; set; }

                /// <summary>
                /// This property has no NullValueHandling attribute. Under default settings a null
                /// value is written as "VDATrnsfGainsUnder30Per": null, rather than omitted as its
                /// seven siblings are. The property shares its type's name, which C# allows.
                /// </summary>
                public VDATrnsfGainsUnder30Per VDATrnsfGainsUnder30Per { get; set; }

            }
            /// <summary>
            /// A wrapper with no amounts of its own. Its JSON is {"DateRange":{...}}, or {} when
            /// DateRange is null.
            /// </summary>
            public class Shorttermunder15per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange DateRange { get; set; }
            }
            /// <summary>
            /// Five bucket amounts with no total field. Nothing here checks that they add up to any
            /// figure elsewhere in the model.
            /// </summary>
            public class Daterange
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            public class Shorttermunder30per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange1 DateRange { get; set; }
            }
            /// <summary>
            /// Same five members as Daterange, but a Daterange instance cannot be assigned to this
            /// property. Copying buckets between categories means copying each of the five fields.
            /// </summary>
            public class Daterange1
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            public class Shorttermunderapprate
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange2 DateRange { get; set; }
            }
            /// <summary>
            /// Another copy of the five-bucket shape, used only by Shorttermunderapprate.
            /// </summary>
            public class Daterange2
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            public class Shorttermunderdtaarate
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange3 DateRange { get; set; }
            }
            /// <summary>
            /// Five-bucket shape used only by Shorttermunderdtaarate. Unset buckets serialize as 0.
            /// </summary>
            public class Daterange3
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            public class Longtermunder10per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange4 DateRange { get; set; }
            }
            /// <summary>
            /// Five-bucket shape used only by Longtermunder10per.
            /// </summary>
            public class Daterange4
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            public class Longtermunder20per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange5 DateRange { get; set; }
            }
            /// <summary>
            /// Five-bucket shape used only by Longtermunder20per.
            /// </summary>
            public class Daterange5
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            public class Longtermunderdtaarate
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange6 DateRange { get; set; }
            }
            /// <summary>
            /// Five-bucket shape used only by Longtermunderdtaarate.
            /// </summary>
            public class Daterange6
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            public class VDATrnsfGainsUnder30Per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange7 DateRange { get; set; }
            }
            /// <summary>
            /// Five-bucket shape used only by VDATrnsfGainsUnder30Per. Its JSON matches all seven
            /// other Daterange types exactly.
            /// </summary>
            public class Daterange7
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            /// <summary>
            /// Per-security rows plus eight aggregate fields. The aggregates are not computed from
            /// the list: two rows with TotSaleValue 1000 and 500 leave SaleValue112A at 0 unless
            /// the caller stores 1500.
            /// </summary>
            public class Schedule112AJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112ADtlsJSon> Schedule112ADtls { get; set; }

                public long SaleValue112A { get; set; }
                public long CostAcqWithoutIndx112A { get; set; }
                public long AcquisitionCost112A { get; set; }
                public long LTCGBeforelowerB1B2112A { get; set; }
                public long FairMktValueCapAst112A { get; set; }
                public long ExpExclCnctTransfer112A { get; set; }
                public long Deductions112A { get; set; }
                public long Balance112A { get; set; }
            }

            /// <summary>
            /// NumSharesUnits, the per-unit prices, AcquisitionCost and ExpExclCnctTransfer are
            /// double, while the totals are long. Converting a product into a total is therefore
            /// the caller's job. For example, 10.5 units at 100.25 gives 1052.625, which must be
            /// rounded or truncated before it is stored in TotSaleValue.
            /// </summary>
            public class Schedule112ADtlsJSon
            {
                /// <summary>
                /// ShareOnOrBefore, ISINCode and ShareUnitName are free strings with no validation
                /// here.
                /// </summary>
                public string ShareOnOrBefore { get; set; }
                public string ISINCode { get; set; }
                public string ShareUnitName { get; set; }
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
            /// Same layout as Schedule112AJSon, with the aggregate names suffixed 115AD. The
            /// aggregates are likewise stored rather than summed from the rows.
            /// </summary>
            public class Schedule115ADJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule115ADDtlsJSon> Schedule115ADDtls { get; set; }

                public long SaleValue115AD { get; set; }
                public long CostAcqWithoutIndx115AD { get; set; }
                public long AcquisitionCost115AD { get; set; }
                public long LTCGBeforelowerB1B2115AD { get; set; }
                public long FairMktValueCapAst115AD { get; set; }
                public long ExpExclCnctTransfer115AD { get; set; }
                public long Deductions115AD { get; set; }
                public long Balance115AD { get; set; }
            }
            /// <summary>
            /// Same fourteen members as Schedule112ADtlsJSon, in a distinct type, so a row cannot
            /// be moved between the two schedules without copying each field.
            /// </summary>
            public class Schedule115ADDtlsJSon
            {
                public string ShareOnOrBefore { get; set; }
                public string ISINCode { get; set; }
                public string ShareUnitName { get; set; }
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
            /// TotIncCapGain and TotIncBusiness are stored separately. They are not summed from the
            /// rows, and the rows are not grouped by HeadUndIncTaxed here.
            /// </summary>
            public class ScheduleVDAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }

                public long TotIncCapGain { get; set; }
                public long TotIncBusiness { get; set; }

                /// <summary>
                /// HeadUndIncTaxed and both dates are free strings that nothing here checks.
                /// IncomeFromVDA is not derived from the other amounts: ConsidReceived 5000 and
                /// AcquisitionCost 3000 do not set it to 2000 automatically.
                /// </summary>
                public class ScheduleVDADtlsJson
                {
                    public string DateofAcquisition { get; set; }
                    public string DateofTransfer { get; set; }
                    public string HeadUndIncTaxed { get; set; }
                    public long AcquisitionCost { get; set; }
                    public long ConsidReceived { get; set; }
                    public long IncomeFromVDA { get; set; }
                }
            }
            public partial class ScheduleOSJSon
            {
                /// <summary>
                /// Every nested object in this part is dropped when null. TotOthSrcNoRaceHorse and
                /// IncChargeableFrmOthSrc are plain longs that are always written, and neither is
                /// computed from the nested objects here.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJSon IncOthThanOwnRaceHorse { get; set; }
                public long TotOthSrcNoRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJSon IncFromOwnHorse { get; set; }
                public long IncChargeableFrmOthSrc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmLotteryJson IncFrmLottery { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmOnGamesJson IncFrmOnGames { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115A1aiJSon DividendIncUs115A1ai { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115A1aAJSon DividendIncUs115A1aA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115ACJSon DividendIncUs115AC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115AD1iDivJSon DividendIncUs115AD1iDiv { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115BBDJSon DividendIncUs115BBD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115AD1IBdJSon DividendIncUs115AD1IBd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendDTAAJSon DividendDTAA { get; set; }

                /// <summary>
                /// Each of the six nested classes below wraps a single DateRange of the shared type
                /// DateRangeTypeOSJson. Unlike the capital-gain wrappers, a DateRange value can
                /// therefore be moved directly between them.
                /// </summary>
                public class DividendIncUs115BBDAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                /// <summary>
                /// Wraps one DateRangeTypeOSJson, omitted when null.
                /// </summary>
                public class IncFrmLotteryJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                /// <summary>
                /// Same one-member shape as IncFrmLotteryJson.
                /// </summary>
                public class IncFrmOnGamesJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                /// <summary>
                /// Same one-member shape. It serializes as {} when DateRange is null.
                /// </summary>
                public class DividendDTAAJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                /// <summary>
                /// Same one-member shape, wrapping a DateRangeTypeOSJson.
                /// </summary>
                public class DividendIncUs115A1aiJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                /// <summary>
                /// The last of the six wrappers, identical in shape to the other five.
                /// </summary>
                public class DividendIncUs115A1aAJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

            }
        }
        #endregion


    }
}
