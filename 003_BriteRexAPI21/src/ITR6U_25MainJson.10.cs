/*
 * Defines plain data classes, nested inside ITRJSon, that Newtonsoft.Json maps to and from JSON:
 * treaty rate rows, other-source deductions and gross receipts, race-horse income, and the
 * current-year (CYLA) and brought-forward (BFLA) loss set-off schedules. Each schedule object
 * holds one optional member per income head, and each head wraps a single row class of long
 * amounts, so serialization walks from schedule to head to row. Members marked with
 * NullValueHandling.Ignore are dropped from the output when null, while every long or double
 * member is always written, as 0 when unset. The two edit flags are emitted only when non-empty,
 * through Json.NET's ShouldSerialize naming convention. No member computes anything, so totals and
 * after-set-off figures must be filled in by whatever builds these objects.
 */
using Newtonsoft.Json;
using System;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;
namespace BriteRex.API21
{
    public partial class ITR6U_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class NRIDTAADtlsSchOSJSon
            {
                /// <summary>
                /// None of these string members carries NullValueHandling.Ignore, so Json.NET's
                /// default applies and an unset country code is written as a JSON null rather than
                /// left out.
                /// </summary>
                public string CountryCodeExcludingIndia { get; set; }
                public string DTAAarticle { get; set; }
                /// <summary>
                /// Rates are double so fractional values survive serialization. The three rate
                /// fields are independent, and nothing here derives ApplicableRate from the treaty
                /// rate or the Act rate.
                /// </summary>
                public double RateAsPerTreaty { get; set; }
                public string TaxRescertifiedFlag { get; set; }
                public string SecITAct { get; set; }
                public double RateAsPerITAct { get; set; }
                public double ApplicableRate { get; set; }

            }
            /// <summary>
            /// Amounts are held as long, and the default 0 is written when a field is never set, so
            /// an absent deduction and a zero deduction look the same in the output.
            /// </summary>
            public class DeductionsJSon
            {
                public long Expenses { get; set; }
                public long Depreciation { get; set; }
                public long UsrIntExp57 { get; set; }
                public long IntExp57 { get; set; }
                /// <summary>
                /// TotDeductions is stored, not summed. With Expenses 100 and Depreciation 50 it
                /// still serializes as 0 until it is assigned.
                /// </summary>
                public long TotDeductions { get; set; }
            }
            public class OthersGrossDtlsJSon
            {
                /// <summary>
                /// A null SourceDescription is written as a JSON null, while SourceAmount always
                /// appears.
                /// </summary>
                public string SourceDescription { get; set; }
                public long SourceAmount { get; set; }
            }
            /// <summary>
            /// Each amount is set independently, so the balance is not derived from receipts and
            /// deductions here and must be kept consistent by whatever fills the object.
            /// </summary>
            public class IncFromOwnHorseJSon
            {
                public long Receipts { get; set; }
                public long DeductSec57 { get; set; }
                public long AmtNotDeductibleUs58 { get; set; }
                public long ProfitChargTaxUs59 { get; set; }
                public long BalanceOwnRaceHorse { get; set; }
            }
            /// <summary>
            /// Each head and total below is omitted from the JSON when null, so only the heads that
            /// are assigned appear in the output.
            /// </summary>
            public class ScheduleCYLAJSon
            {
                public string CYLAEditFlag { get; set; }
                /// <summary>
                /// Json.NET calls this method by naming convention before writing CYLAEditFlag, and
                /// returning false drops the key. Null and "" give false and the key is omitted,
                /// while any other string, even a single space, gives true and is written. Renaming
                /// the property without renaming this method breaks the pairing without any error.
                /// </summary>
                public bool ShouldSerializeCYLAEditFlag()
                {
                    if (String.IsNullOrEmpty(this.CYLAEditFlag))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// The null handling applies when reading as well as writing: a JSON null for
                /// TotalCurYr is skipped on input, so the property keeps its current value, which
                /// is null on a new object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalCurYrJSon TotalCurYr { get; set; }
                /// <summary>
                /// HP resolves to the nested HPCYLAJSon, whose row has a business-loss set-off
                /// column in place of a house-property one.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HPCYLAJSon HP { get; set; }
                /// <summary>
                /// The four business heads resolve to classes nested in this schedule. All of them
                /// share BusIncCYLAJson, which has house-property and other-source set-off columns
                /// but no business-loss column.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusProfExclSpecProfJSon BusProfExclSpecProf { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfGainUs115BJSon ProfGainUs115B { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculationIncomeJSon SpeculationIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedBusIncomeJSon SpecifiedBusIncome { get; set; }
                /// <summary>
                /// The capital-gain heads from here through LTCGDTAARate resolve to ITRJSon-level
                /// classes that wrap IncCYLAJSon, which carries all three set-off columns.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STCG15PerJSon STCG15Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STCG20PerJSon STCG20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STCG30PerJSon STCG30Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STCGAppRateJSon STCGAppRate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STCGDTAARateJSon STCGDTAARate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTCG10PerJSon LTCG10Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTCG12_5PerJSon LTCG12_5Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTCG20PerJSon LTCG20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTCGDTAARateJSon LTCGDTAARate { get; set; }
                /// <summary>
                /// C# name lookup picks the OthSrcExclRaceHorseLotteryJSon nested in this class
                /// over the ITRJSon-level type of the same name. This head therefore serializes
                /// with IncCYLAOSJson, which has no other-source set-off column. Moving or deleting
                /// the nested class would switch the property to the outer type and change the JSON
                /// shape.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseLotteryJSon OthSrcExclRaceHorseLottery { get; set; }
                /// <summary>
                /// ProfitFrmRaceHorse and IncOSDTAA use ITRJSon-level classes, so their rows
                /// include all three set-off columns.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfitFrmRaceHorseJSon ProfitFrmRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAAJSon IncOSDTAA { get; set; }
                /// <summary>
                /// TotalLossSetOff and LossRemAftSetOff are plain holders. Nothing here sums the
                /// per-head set-offs into them.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossSetOffJSon TotalLossSetOff { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossRemAftSetOffJSon LossRemAftSetOff { get; set; }


                public class ProfGainUs115BJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BusIncCYLAJson IncCYLA { get; set; }
                }
                public class BusProfExclSpecProfJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BusIncCYLAJson IncCYLA { get; set; }
                }
                public class SpeculationIncomeJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BusIncCYLAJson IncCYLA { get; set; }
                }
                public class SpecifiedBusIncomeJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BusIncCYLAJson IncCYLA { get; set; }
                }
                /// <summary>
                /// This row is shared by the four business heads. IncOfCurYrAfterSetOff is not
                /// derived: with 500 income, 100 house-property set-off and 50 other-source
                /// set-off, it stays 0 unless assigned rather than becoming 350.
                /// </summary>
                public class BusIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }

                }
                public class HPCYLAJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncCYLAHPJson IncCYLA { get; set; }
                }
                /// <summary>
                /// The house-property row has only business and other-source set-off columns
                /// alongside the opening and closing income.
                /// </summary>
                public class IncCYLAHPJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                public class OthSrcExclRaceHorseLotteryJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncCYLAOSJson IncCYLA { get; set; }
                }
                /// <summary>
                /// The other-source row has only house-property and business set-off columns, so it
                /// has no column for offsetting its own head's loss.
                /// </summary>
                public class IncCYLAOSJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }

            }

            /// <summary>
            /// Holds current-year loss totals, one for each loss source that the rows' set-off
            /// columns draw on. Each is a long and is always written.
            /// </summary>
            public class TotalCurYrJSon
            {
                public long TotHPlossCurYr { get; set; }
                public long TotBusLoss { get; set; }
                public long TotOthSrcLossNoRaceHorse { get; set; }
            }
            public class STCG15PerJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }
            public class STCG20PerJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }
            public class STCG30PerJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }
            public class STCGAppRateJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }
            public class STCGDTAARateJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }
            public class LTCG10PerJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }
            public class LTCG12_5PerJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }
            public class LTCG20PerJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }
            public class LTCGDTAARateJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }
            public class OthSrcExclRaceHorseLotteryJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }
            public class ProfitFrmRaceHorseJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }
            public class IncOSDTAAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }
            /// <summary>
            /// This full row has every set-off column. Because all members are long, each column is
            /// written for every head that is present, as 0 when unused.
            /// </summary>
            public class IncCYLAJSon
            {
                public long IncOfCurYrUnderThatHead { get; set; }
                public long HPlossCurYrSetoff { get; set; }
                public long BusLossSetoff { get; set; }
                public long OthSrcLossNoRaceHorseSetoff { get; set; }
                public long IncOfCurYrAfterSetOff { get; set; }
            }

            /// <summary>
            /// These totals are stored as given and must match the per-head set-off columns by the
            /// caller's own arithmetic.
            /// </summary>
            public class TotalLossSetOffJSon
            {
                public long TotHPlossCurYrSetoff { get; set; }
                public long TotBusLossSetoff { get; set; }
                public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
            }
            /// <summary>
            /// These are the balances left after set-off. They are not computed from TotalCurYr
            /// minus TotalLossSetOff here.
            /// </summary>
            public class LossRemAftSetOffJSon
            {
                public long BalHPlossCurYrAftSetoff { get; set; }
                public long BalBusLossAftSetoff { get; set; }
                public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }

            }

            /// <summary>
            /// Built like the current-year schedule: optional heads, each wrapping an IncBFLA row
            /// and omitted when null.
            /// </summary>
            public class ScheduleBFLAJSon
            {
                public string BFLAEditFlag { get; set; }
                /// <summary>
                /// This follows the same convention as the current-year flag: BFLAEditFlag is
                /// written only when it is neither null nor empty.
                /// </summary>
                public bool ShouldSerializeBFLAEditFlag()
                {
                    if (String.IsNullOrEmpty(this.BFLAEditFlag))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// HP through LTCGDTAARate use ITRJSon-level classes that all wrap IncBFLAJSon,
                /// which includes a same-head prior-year loss column.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HP1JSon HP { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Busprofexclspecprof1JSon BusProfExclSpecProf { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Profgainus115b2JSon ProfGainUs115B { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Speculationincome1JSon SpeculationIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Specifiedbusincome1JSon SpecifiedBusIncome { get; set; }
                /// <summary>
                /// These type names differ in casing and suffix from the current-year ones. C# is
                /// case-sensitive, so each names a distinct type, and the chosen type decides which
                /// row shape is serialized.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Stcg15per1Jso STCG15Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Stcg20per1Json STCG20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Stcg30per1JSon STCG30Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Stcgapprate1JSon STCGAppRate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Stcgdtaarate1JSon STCGDTAARate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Ltcg10per1JSon LTCG10Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Ltcg12_5per1JSon LTCG12_5Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Ltcg20per1JSon LTCG20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Ltcgdtaarate1JSon LTCGDTAARate { get; set; }
                /// <summary>
                /// The three other-source heads resolve to classes nested here, which wrap
                /// IncBFLAWithPreJSon. ProfitFrmRaceHorseJson here differs from the current-year
                /// ProfitFrmRaceHorseJSon only in case, so the two are separate types.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfitFrmRaceHorseJson ProfitFrmRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAAJson IncOSDTAA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalbflosssetoffJSon TotalBFLossSetOff { get; set; }
                /// <summary>
                /// This member is not nullable, so the figure is always written, as 0 if
                /// unassigned, and it is not computed from the head rows.
                /// </summary>
                public long IncomeOfCurrYrAftCYLABFLA { get; set; }


                public class OthSrcExclRaceHorseJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncBFLAWithPreJSon IncBFLA { get; set; }
                }
                public class ProfitFrmRaceHorseJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncBFLAWithPreJSon IncBFLA { get; set; }
                }
                public class IncOSDTAAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncBFLAWithPreJSon IncBFLA { get; set; }
                }

                /// <summary>
                /// This row carries only the BFUnabsorbedDeprSetoff and BFAllUs35Cl4Setoff columns
                /// between the opening and closing income, with no same-head prior-year loss
                /// column.
                /// </summary>
                public class IncBFLAWithPreJSon
                {
                    public long IncOfCurYrUndHeadFromCYLA { get; set; }
                    public long BFUnabsorbedDeprSetoff { get; set; }
                    public long BFAllUs35Cl4Setoff { get; set; }
                    public long IncOfCurYrAfterSetOffBFLosses { get; set; }

                }

            }

            public class HP1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }
            public class Busprofexclspecprof1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }
            public class Profgainus115b2JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }
            public class Speculationincome1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }
            public class Specifiedbusincome1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }
            public class Stcg15per1Jso
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }
            public class Stcg20per1Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }
            public class Stcg30per1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }

            }

            public class Stcgapprate1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }
            public class Stcgdtaarate1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }
            public class Ltcg10per1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }
            public class Ltcg12_5per1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }
            public class Ltcg20per1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }
            public class Ltcgdtaarate1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }
            public class Profitfrmracehorse1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }
            /// <summary>
            /// IncOfCurYrAfterSetOffBFLosses is stored as given. For example, 1000 from CYLA with
            /// 200, 100 and 50 in the three set-off columns still serializes as 0 until set, not
            /// 650.
            /// </summary>
            public class IncBFLAJSon
            {
                public long IncOfCurYrUndHeadFromCYLA { get; set; }
                public long BFlossPrevYrUndSameHeadSetoff { get; set; }
                public long BFUnabsorbedDeprSetoff { get; set; }
                public long BFAllUs35Cl4Setoff { get; set; }
                public long IncOfCurYrAfterSetOffBFLosses { get; set; }
            }
            /// <summary>
            /// These totals are independent longs, always written and not summed from the head
            /// rows.
            /// </summary>
            public class TotalbflosssetoffJSon
            {
                public long TotBFLossSetoff { get; set; }
                public long TotUnabsorbedDeprSetoff { get; set; }
                public long TotAllUs35cl4Setoff { get; set; }
            }
            public partial class ScheduleCFLJson
            {
                /// <summary>
                /// Each carried-forward entry is omitted when null, so only the years that are
                /// assigned appear in the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev9thYearFromAYJson LossCFFromPrev9thYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev8thYearFromAYJson LossCFFromPrev8thYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev7thYearFromAYJson LossCFFromPrev7thYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev6thYearFromAYJson LossCFFromPrev6thYearFromAY { get; set; }
            }
        }
    }
}
