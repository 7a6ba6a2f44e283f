/*
 * Declares plain data classes, nested inside ITRJSon, that Newtonsoft.Json maps to and from JSON.
 * Regions group them into sale-of-asset details, the CYLA loss set-off rows, the AccruOrRecOfCG
 * date-range rows, the 112A and 115AD share schedules, and the OS schedule. No class holds
 * behaviour: each is a set of auto-properties, so every total or balance is whatever the filling
 * code assigned, and nothing checks that parts add up. JSON keys are the property names exactly as
 * written, because no property sets a PropertyName. Nested objects and lists marked
 * NullValueHandling.Ignore are dropped from the output when null, while the numeric properties are
 * value types that default to 0 and cannot be null.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    #region Supporting Classes starts from here
    public partial class ITR6U_22MainJson
    {
        #region Root
        public partial class ITRJSon
        {
            #region SaleofAssetNAJSon
            /// <summary>
            /// Holds the figures for one asset sale as seven flat Int64 amounts plus two optional
            /// nested objects. For example, set only FullConsideration to 500000 and serialize with
            /// default settings. The seven numeric keys are all written, six of them as 0.
            /// DeductSec48 and ExemptionOrDednUs54 appear only once they are assigned.
            /// </summary>
            public class SaleofAssetNAJSon
            {
                public Int64 FullValueConsdRecvUnqshr { get; set; }
                public Int64 FairMrktValueUnqshr { get; set; }
                public Int64 FullValueConsdSec50CA { get; set; }
                public Int64 FullValueConsdOthUnqshr { get; set; }
                /// <summary>
                /// FullConsideration is stored as given, not derived from the four FullValueConsd
                /// and FairMrktValue fields above, so code filling those must set it too.
                /// </summary>
                public Int64 FullConsideration { get; set; }
                /// <summary>
                /// The property is left out of the JSON when null, and a JSON null for this key
                /// leaves the property unassigned rather than overwriting it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Deductsec486 DeductSec48 { get; set; }
                /// <summary>
                /// BalanceCG and CapgainonAssets are independent stored values. Nothing here
                /// subtracts DeductSec48.TotalDedn or an exemption from FullConsideration to
                /// produce them.
                /// </summary>
                public Int64 BalanceCG { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                public Int64 CapgainonAssets { get; set; }
            }

            /// <summary>
            /// The type name differs from the property name DeductSec48 that holds it. Only the
            /// property name becomes the JSON key, so renaming this type leaves the output
            /// unchanged but renaming that property does not.
            /// </summary>
            public class Deductsec486
            {
                public Int64 AquisitCost { get; set; }
                public Int64 ImproveCost { get; set; }
                public Int64 ExpOnTrans { get; set; }
                /// <summary>
                /// TotalDedn is its own field, not a sum of the three costs above. With
                /// AquisitionCost 300000, ImproveCost 50000 and ExpOnTrans 10000 it stays 0 unless
                /// the caller sets 360000.
                /// </summary>
                public Int64 TotalDedn { get; set; }
            }
            /// <summary>
            /// Dates are held as strings, and no date type or format check is declared for them, so
            /// any format rule has to be enforced by the code that fills or reads these objects.
            /// </summary>
            public class Deducclaimdtlsus54d
            {
                public string DateofAcquisition { get; set; }
                public Int64 CostofNewLandBuilding { get; set; }
                public string DateofPurchase { get; set; }

                /// <summary>
                /// AmtDeposited and AmtDeducted are independent values. The class does not limit
                /// AmtDeducted by the cost or by the deposit.
                /// </summary>
                public Int64 AmtDeposited { get; set; }
                public Int64 AmtDeducted { get; set; }
            }
            /// <summary>
            /// Uses the same string-date convention as the other Deducclaimdtls classes, with
            /// AmtInvested in place of a cost and deposit pair.
            /// </summary>
            public class Deducclaimdtlsus54ec
            {
                public string DateofTransfer { get; set; }
                public Int64 AmtInvested { get; set; }
                public string DateofInvestment { get; set; }
                public Int64 AmtDeducted { get; set; }
            }
            /// <summary>
            /// Has the same five property names as Deducclaimdtlsus54ga below, so their JSON is
            /// identical, yet they are distinct C# types and an instance of one cannot be assigned
            /// where the other is expected.
            /// </summary>
            public class Deducclaimdtlsus54g
            {
                public string DateofTransfer { get; set; }
                public Int64 CostofNewAsset { get; set; }
                public string DateofPurchase { get; set; }

                public Int64 AmtDeposited { get; set; }
                public Int64 AmtDeducted { get; set; }
            }
            public class Deducclaimdtlsus54ga
            {
                public string DateofTransfer { get; set; }
                public Int64 CostofNewAsset { get; set; }
                public string DateofPurchase { get; set; }

                public Int64 AmtDeposited { get; set; }
                public Int64 AmtDeducted { get; set; }
            }
            #endregion

            #region SBOT3E C Schedule CYLA
            /// <summary>
            /// Groups ten optional sections, each of its own class. Any section left null is
            /// omitted, so a loss schedule with only InLtcg10Per set serializes as an object with
            /// that single key.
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
            /// Seven long fields, one per Stcl or Ltcl column. Totlosssetoff and Lossremainsetoff
            /// declare the same seven names, so the three rows line up key for key in JSON.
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
            /// Each In row leaves out the set-off column that shares its own rate. Instcg15per has
            /// no StclSetoff15Per, Instcg30per has no StclSetoff30Per, and so on through
            /// Inltcgdtaarate. A value under that key in incoming JSON therefore has no property to
            /// land in.
            /// </summary>
            public class Instcg15per
            {
                public long CurrYearIncome { get; set; }
                public long StclSetoff30Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long StclSetoffDTAARate { get; set; }
                /// <summary>
                /// CurrYrCapGain is stored, not computed from CurrYearIncome and the set-off
                /// columns. CurrYearIncome 100000 with StclSetoff30Per 40000 leaves it at 0 until
                /// assigned.
                /// </summary>
                public long CurrYrCapGain { get; set; }
            }

            /// <summary>
            /// Same five-field pattern as Instcg15per, missing StclSetoff30Per instead of
            /// StclSetoff15Per.
            /// </summary>
            public class Instcg30per
            {
                public long CurrYearIncome { get; set; }
                public long StclSetoff15Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long StclSetoffDTAARate { get; set; }
                public long CurrYrCapGain { get; set; }
            }

            /// <summary>
            /// Missing StclSetoffAppRate, matching the rule that a row has no set-off column for
            /// its own rate.
            /// </summary>
            public class Instcgapprate
            {
                public long CurrYearIncome { get; set; }
                public long StclSetoff15Per { get; set; }
                public long StclSetoff30Per { get; set; }
                public long StclSetoffDTAARate { get; set; }
                public long CurrYrCapGain { get; set; }
            }

            /// <summary>
            /// Missing StclSetoffDTAARate, following the same pattern as the three short-term rows
            /// above.
            /// </summary>
            public class Instcgdtaarate
            {
                public long CurrYearIncome { get; set; }
                public long StclSetoff15Per { get; set; }
                public long StclSetoff30Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long CurrYrCapGain { get; set; }
            }

            /// <summary>
            /// Long-term rows carry all four Stcl columns plus the two Ltcl columns other than
            /// their own, eight longs in total with CurrYearIncome and CurrYrCapGain.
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
            /// Missing LtclSetOff20Per, and otherwise shaped like Inltcg10per.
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
            /// Missing LtclSetOffDTAARate. Its eight longs match the other two long-term rows apart
            /// from that swap.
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
            /// Totals are stored, not summed from the In rows, so keeping each column equal to the
            /// row sums is left to the filling code.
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
            /// Nothing here computes the remaining loss as a difference between Inlosssetoff and
            /// Totlosssetoff; each field is set directly.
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
            #endregion

            #region SBOT3I SchAccruOrRecOfCG
            /// <summary>
            /// Seven optional rows, each wrapping one DateRange object. A null row is omitted, and
            /// inside a row a null DateRange is omitted too. A row set to a new instance with no
            /// DateRange therefore serializes as an empty object.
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
            }
            /// <summary>
            /// Wrapper whose single member is written under the key DateRange.
            /// </summary>
            public class Shorttermunder15per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange DateRange { get; set; }
            }
            /// <summary>
            /// Five long period buckets. Daterange1 through Daterange6 repeat exactly these five
            /// names, so all seven rows share one JSON shape while staying unrelated C# types that
            /// cannot be assigned to one another.
            /// </summary>
            public class Daterange
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                /// <summary>
                /// No total across the five buckets is kept. A caller needing one adds them itself,
                /// for example 10000, 0, 5000, 0 and 2500 give 17500.
                /// </summary>
                public long Up16Of3To31Of3 { get; set; }
            }
            /// <summary>
            /// Same wrapper shape as Shorttermunder15per, but typed to Daterange1.
            /// </summary>
            public class Shorttermunder30per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange1 DateRange { get; set; }
            }
            /// <summary>
            /// Same layout as Daterange, referenced by Shorttermunder30per.
            /// </summary>
            public class Daterange1
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            /// <summary>
            /// Wraps Daterange2. Its JSON looks the same as the other rows, but the C# type
            /// differs.
            /// </summary>
            public class Shorttermunderapprate
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange2 DateRange { get; set; }
            }

            public class Daterange2
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }

            /// <summary>
            /// Wraps Daterange3 under the same DateRange key.
            /// </summary>
            public class Shorttermunderdtaarate
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange3 DateRange { get; set; }
            }

            public class Daterange3
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }

            /// <summary>
            /// Wraps Daterange4, the first of the three long-term rows.
            /// </summary>
            public class Longtermunder10per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange4 DateRange { get; set; }
            }

            public class Daterange4
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }

            /// <summary>
            /// Wraps Daterange5. Copying values from another row means copying the five fields one
            /// by one, since the types differ.
            /// </summary>
            public class Longtermunder20per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange5 DateRange { get; set; }
            }

            public class Daterange5
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }

            /// <summary>
            /// Wraps Daterange6, the last of the seven rows in AccruOrRecOfCGJSon.
            /// </summary>
            public class Longtermunderdtaarate
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange6 DateRange { get; set; }
            }

            public class Daterange6
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            #endregion

            #region SBOT3A Sch112A
            /// <summary>
            /// Pairs an optional list of per-share rows with eight summary longs. The summaries are
            /// plain properties, not sums over Schedule112ADtls, so adding or removing a row does
            /// not change them.
            /// </summary>
            public class Schedule112AJSon
            {
                /// <summary>
                /// A null list is omitted from the JSON, whereas an empty list is still written as
                /// an empty array.
                /// </summary>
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
            /// Count and per-unit fields are double, which allows fractional units and prices,
            /// while most totals are long. The class does no multiplication: with NumSharesUnits
            /// 10.5 and SalePricePerShareUnit 200, TotSaleValue is not filled as 2100 unless the
            /// caller computes it and chooses the rounding.
            /// </summary>
            public class Schedule112ADtlsJSon
            {
                /// <summary>
                /// ShareOnOrBefore, ISINCode and ShareUnitName are free strings with no format or
                /// length check declared here.
                /// </summary>
                public string ShareOnOrBefore { get; set; }
                public string ISINCode { get; set; }
                public string ShareUnitName { get; set; }
                public double NumSharesUnits { get; set; }
                public double SalePricePerShareUnit { get; set; }
                public long TotSaleValue { get; set; }
                public long CostAcqWithoutIndx { get; set; }
                /// <summary>
                /// AcquisitionCost and ExpExclCnctTransfer are double, while their schedule-level
                /// counterparts in Schedule112AJSon are long. Summing rows into those totals
                /// therefore needs an explicit cast and a rounding choice.
                /// </summary>
                public double AcquisitionCost { get; set; }
                public long LTCGBeforelower6and11 { get; set; }
                public double FairMktValuePerShareunit { get; set; }
                public long TotFairMktValueCapAst { get; set; }
                public double ExpExclCnctTransfer { get; set; }
                public long TotalDeductions { get; set; }
                public long Balance { get; set; }
            }
            #endregion

            #region SBOT3B Sch115AD
            /// <summary>
            /// Mirrors Schedule112AJSon field for field with a 115AD suffix. The two are separate
            /// types, so one cannot be passed where the other is expected.
            /// </summary>
            public class Schedule115ADJSon
            {
                /// <summary>
                /// Same null-omission rule as Schedule112ADtls: a null list is left out and an
                /// empty list is written.
                /// </summary>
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
            /// Same fourteen properties, and the same split between double and long, as
            /// Schedule112ADtlsJSon.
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
            #endregion

            #region SBOT3C1 SchOS
            /// <summary>
            /// Holds two longs and ten optional sections. The eight date-range wrapper classes are
            /// declared inside this class, so outside code has to qualify their names through
            /// ScheduleOSJSon.
            /// </summary>
            public class ScheduleOSJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJSon IncOthThanOwnRaceHorse { get; set; }
                /// <summary>
                /// TotOthSrcNoRaceHorse and IncChargeableFrmOthSrc are stored independently of
                /// IncOthThanOwnRaceHorse and IncFromOwnHorse; nothing here totals those sections.
                /// </summary>
                public long TotOthSrcNoRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJSon IncFromOwnHorse { get; set; }
                public long IncChargeableFrmOthSrc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmLotteryJson IncFrmLottery { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendDTAAJSon DividendDTAA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115A1aiJSon DividendIncUs115A1ai { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115ACJSon DividendIncUs115AC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115BBDJSon DividendIncUs115BBD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115AD1iDivJSon DividendIncUs115AD1iDiv { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115AD1IBdJSon DividendIncUs115AD1IBd { get; set; }

                /// <summary>
                /// This and the seven wrappers after it each hold just a DateRange of type
                /// DateRangeTypeOSJson. Unlike Daterange1 to Daterange6 above, they share one
                /// period type, so a value built for one wrapper can be assigned to another's
                /// DateRange.
                /// </summary>
                public class DividendIncUs115BBDAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class IncFrmLotteryJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendDTAAJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115A1aiJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115ACJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115BBDJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115AD1iDivJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115AD1IBdJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
            }
            #endregion
            #region SBOT3C2 SchOS
            #region from income other than race horses
            public partial class IncOthThanOwnRaceHorseJSon
            {
                /// <summary>
                /// Every amount in this class is a long that defaults to 0.
                /// GrossIncChrgblTaxAtAppRate is not computed from DividendGross, InterestGross or
                /// the other components below.
                /// </summary>
                public long GrossIncChrgblTaxAtAppRate { get; set; }
                /// <summary>
                /// DividendGross is kept alongside its split into DividendOthThan22e and
                /// Dividend22e, and nothing checks that the two parts add up to it.
                /// </summary>
                public long DividendGross { get; set; }

                public long DividendOthThan22e { get; set; }
                public long Dividend22e { get; set; }

                /// <summary>
                /// InterestGross sits beside the five fields that follow it, with no sum enforced.
                /// For example, 8000 in IntrstFrmSavingBank plus 12000 in IntrstFrmTermDeposit does
                /// not set InterestGross to 20000.
                /// </summary>
                public long InterestGross { get; set; }
                public long IntrstFrmSavingBank { get; set; }
                public long IntrstFrmTermDeposit { get; set; }
                public long IntrstFrmIncmTaxRefund { get; set; }
                public long NatofPassThrghIncome { get; set; }
                public long IntrstFrmOthers { get; set; }
                public long RentFromMachPlantBldgs { get; set; }
                /// <summary>
                /// Tot562x is stored next to the five 562x fields after it and is not derived from
                /// them.
                /// </summary>
                public long Tot562x { get; set; }
                public long Aggrtvaluewithoutcons562x { get; set; }
                public long Immovpropwithoutcons562x { get; set; }
                public long Immovpropinadeqcons562x { get; set; }
                public long Anyotherpropwithoutcons562x { get; set; }
                public long Anyotherpropinadeqcons562x { get; set; }

                public long AnyOtherIncome { get; set; }
                /// <summary>
                /// OthersInc is omitted when null. AnyOtherIncome above is a separate long and does
                /// not read from it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
                public long IncChargeableSpecialRates { get; set; }

                /// <summary>
                /// LtryPzzlChrgblUs115BB and the seven longs after it, through
                /// AmtBrwdRepaidOnHundiUs69D, are independent fields. Keeping
                /// IncChargeableSpecialRates consistent with them is the filling code's job.
                /// </summary>
                public long LtryPzzlChrgblUs115BB { get; set; }
                public long IncChrgblUs115BBE { get; set; }
                public long CashCreditsUs68 { get; set; }
                public long UnExplndInvstmntsUs69 { get; set; }
                public long UnExplndMoneyUs69A { get; set; }
                public long UnDsclsdInvstmntsUs69B { get; set; }
                public long UnExplndExpndtrUs69C { get; set; }
                public long AmtBrwdRepaidOnHundiUs69D { get; set; }
                /// <summary>
                /// OthersGross is a single long, while OthersGrossDtls below can carry itemised
                /// rows. The two are not linked, so a list with rows can coexist with OthersGross
                /// at 0.
                /// </summary>
                public long OthersGross { get; set; }

                /// <summary>
                /// A null list is dropped from the output; an empty list still serializes as an
                /// empty array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersGrossDtlsJSon> OthersGrossDtls { get; set; }

                /// <summary>
                /// PassThrIncOSChrgblSplRate is not computed from PTIOthersGrossDtls, and that list
                /// follows the same null-omission rule as OthersGrossDtls.
                /// </summary>
                public long PassThrIncOSChrgblSplRate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
            }
            #endregion
            #endregion

            #region SBOT3D
            public partial class NRISaleOfEquityShareUs112AJSon
            {
            }
            #endregion
        }
        #endregion
    }
    #endregion
}
