/*
 * Declares the data-only classes that Newtonsoft.Json maps to and from the JSON for the
 * other-sources income schedule and the current-year and brought-forward loss set-off schedules
 * inside ITRJSon. Apart from two ShouldSerialize hooks there are no methods, so data moves only
 * through property getters and setters while the JSON is read or written. Object and list
 * properties marked NullValueHandling.Ignore are left out of the output when null. The long and
 * Double figures are value types and are always written, as 0 when never set. Parents hold child
 * objects that hold the amounts, and no class here computes or checks any total against its parts.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6U_24MainJson
    {
        public partial class ITRJSon
        {
            /// <summary>
            /// Root object of the other-sources schedule. Its two long totals appear in the JSON
            /// even when zero, while each nested section appears only when an object has been
            /// assigned to it.
            /// </summary>
            public class ScheduleOSJSon
            {
                /// <summary>
                /// Typed with the ITRJSon-level class IncOthThanOwnRaceHorseJSon. That class is a
                /// sibling of this one rather than nested in it, so it is found through the
                /// enclosing class's scope.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJSon IncOthThanOwnRaceHorse { get; set; }
                /// <summary>
                /// Stored exactly as assigned. Nothing in these classes adds up the
                /// IncOthThanOwnRaceHorse figures to fill this value, so the caller must set it
                /// before serializing.
                /// </summary>
                public long TotOthSrcNoRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJSon IncFromOwnHorse { get; set; }
                /// <summary>
                /// Like the total above, this value is only carried, never derived. A reader that
                /// omits the key leaves it at 0.
                /// </summary>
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
                /// These wrapper classes each hold a single DateRange and nothing else. If the
                /// parent property is assigned but DateRange is left null, the section is written
                /// as an empty object {} rather than being dropped, because only the inner property
                /// is ignored when null.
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
                public class IncFrmOnGamesJson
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
                public class DividendIncUs115A1aAJSon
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
            /// <summary>
            /// Detailed breakdown of other-source income, excluding own race horses. Every long
            /// member is written on each serialization, so a freshly created instance produces a
            /// full set of zero-valued keys. No property here is computed from the others.
            /// </summary>
            public class IncOthThanOwnRaceHorseJSon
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
                /// Tot562x and the five 562x fields after it are independent setters. Filling the
                /// detail fields does not update Tot562x.
                /// </summary>
                public long Tot562x { get; set; }
                public long Aggrtvaluewithoutcons562x { get; set; }
                public long Immovpropwithoutcons562x { get; set; }
                public long Immovpropinadeqcons562x { get; set; }
                public long Anyotherpropwithoutcons562x { get; set; }
                public long Anyotherpropinadeqcons562x { get; set; }
                public long SumRecdPrYrBusTRU562xii { get; set; }
                public long AnyOtherIncome { get; set; }
                /// <summary>
                /// A null OthersInc drops the whole key. An OthersInc with a null inner list is
                /// still written, because that list property carries no ignore attribute of its
                /// own.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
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
                /// Omitted when null, but an empty list is still written as []. Callers that want
                /// the key absent must leave it null rather than clear it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersGrossDtlsJSon> OthersGrossDtls { get; set; }
                public long PassThrIncOSChrgblSplRate { get; set; }
                /// <summary>
                /// Its items use the nested PTIOthersGrossDtlsJson, whose amount is a string. Items
                /// in OthersGrossDtls above use the ITRJSon-level OthersGrossDtlsJSon, whose amount
                /// is a long.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncChargblSplRateOSJSon IncChargblSplRateOS { get; set; }
                /// <summary>
                /// Typed with the ITRJSon-level DeductionsJSon, whose total is stored separately
                /// from its component amounts.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsJSon Deductions { get; set; }
                public long AmtNotDeductibleUs58 { get; set; }
                public long ProfitChargTaxUs59 { get; set; }
                public long BalanceNoRaceHorse { get; set; }
                /// <summary>
                /// Nested inside IncOthThanOwnRaceHorseJSon, so the name is only in scope there.
                /// Code elsewhere must qualify it through the outer class.
                /// </summary>
                public class PTIOthersGrossDtlsJson
                {
                    public String SourceDescription { get; set; }
                    /// <summary>
                    /// Declared as String, so Newtonsoft writes it as a JSON string, not a number.
                    /// Any numeric formatting is up to whoever assigns it.
                    /// </summary>
                    public String SourceAmount { get; set; }
                }
                /// <summary>
                /// Wraps the list of other-income lines so the parent can drop the whole group by
                /// leaving OthersInc null.
                /// </summary>
                public class OthersIncJson
                {
                    /// <summary>
                    /// Has no NullValueHandling attribute. Whether a null list is written as null
                    /// therefore depends on the serializer settings in use, not on this class.
                    /// </summary>
                    public List<OthersIncDtlOSJson> OthersIncDtls { get; set; }
                    public class OthersIncDtlOSJson
                    {
                        public String OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }
                }
            }
            /// <summary>
            /// Holds a DTAA total next to an optional per-country detail group. The total is not
            /// computed from the list.
            /// </summary>
            public class IncChargblSplRateOSJSon
            {
                public long TotalAmtTaxUsDTAASchOs { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRIOsDTAAJSon NRIOsDTAA { get; set; }
            }
            /// <summary>
            /// Adds one more object level around the detail list. The JSON shape is NRIOsDTAA →
            /// NRIDTAADtlsSchOS → array of items.
            /// </summary>
            public class NRIOsDTAAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NRIDTAADtlsSchOSJSon> NRIDTAADtlsSchOS { get; set; }
            }
            /// <summary>
            /// One treaty line. Its String members have no ignore attribute, so a null string
            /// follows the serializer settings, while the three Double rates and DTAAamt are always
            /// written.
            /// </summary>
            public class NRIDTAADtlsSchOSJSon
            {

                public long DTAAamt { get; set; }

                public String NatureOfIncome { get; set; }

                public String CountryName { get; set; }

                public String CountryCodeExcludingIndia { get; set; }

                public String DTAAarticle { get; set; }

                /// <summary>
                /// The rate fields are Double and are written as JSON numbers with any fraction
                /// kept. Nothing here rounds them or checks them against each other.
                /// </summary>
                public Double RateAsPerTreaty { get; set; }

                public String TaxRescertifiedFlag { get; set; }

                public String SecITAct { get; set; }

                public Double RateAsPerITAct { get; set; }

                public Double ApplicableRate { get; set; }

            }
            /// <summary>
            /// Deduction figures. TotDeductions is an ordinary property, not a sum of Expenses,
            /// Depreciation, UsrIntExp57 and IntExp57, so it must be set on its own.
            /// </summary>
            public class DeductionsJSon
            {
                public long Expenses { get; set; }
                public long Depreciation { get; set; }
                public long UsrIntExp57 { get; set; }
                public long IntExp57 { get; set; }
                public long TotDeductions { get; set; }
            }
            /// <summary>
            /// Item type for IncOthThanOwnRaceHorseJSon.OthersGrossDtls. SourceAmount is a long
            /// here, so it is written as a JSON number.
            /// </summary>
            public class OthersGrossDtlsJSon
            {
                public String SourceDescription { get; set; }
                public long SourceAmount { get; set; }
            }
            /// <summary>
            /// Own-race-horse figures. All five are long and always written, and
            /// BalanceOwnRaceHorse is stored as given rather than worked out from the other four.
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
            /// Current-year loss set-off schedule. Each income head gets its own wrapper holding an
            /// IncCYLA object, and three summary objects carry the loss totals, the set-offs and
            /// the balances left.
            /// </summary>
            public class ScheduleCYLAJSon
            {
                public String CYLAEditFlag { get; set; }
                /// <summary>
                /// Newtonsoft finds this method by its ShouldSerialize + property-name pattern and
                /// calls it before writing CYLAEditFlag. Null or "" returns false, so the key is
                /// left out. Any other value is written, including a single space " ", since
                /// IsNullOrEmpty does not trim. The method does not affect reading.
                /// </summary>
                public bool ShouldSerializeCYLAEditFlag()
                {
                    if (String.IsNullOrEmpty(CYLAEditFlag))
                        return false;
                    return true;
                }
                /// <summary>
                /// Each section below is left out of the output when null, so a schedule with only
                /// a few heads filled gives a short JSON object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalCurYrJSon TotalCurYr { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HPCYLAJSon HP { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusProfExclSpecProfJSon BusProfExclSpecProf { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfGainUs115BJSon ProfGainUs115B { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculationIncomeJSon SpeculationIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedBusIncomeJSon SpecifiedBusIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STCG15PerJSon STCG15Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STCG30PerJSon STCG30Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STCGAppRateJSon STCGAppRate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STCGDTAARateJSon STCGDTAARate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTCG10PerJSon LTCG10Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTCG20PerJSon LTCG20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTCGDTAARateJSon LTCGDTAARate { get; set; }
                /// <summary>
                /// Inside ScheduleCYLAJSon this type name binds to the nested class declared in
                /// this class, not the same-named ITRJSon-level class, because C# looks at nested
                /// types first. Its IncCYLA is therefore IncCYLAOSJson. Removing or renaming the
                /// nested class would silently switch to the outer one and add an
                /// OthSrcLossNoRaceHorseSetoff key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseLotteryJSon OthSrcExclRaceHorseLottery { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfitFrmRaceHorseJSon ProfitFrmRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAAJSon IncOSDTAA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossSetOffJSon TotalLossSetOff { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossRemAftSetOffJSon LossRemAftSetOff { get; set; }
                /// <summary>
                /// ProfGainUs115B, BusProfExclSpecProf, SpeculationIncome and SpecifiedBusIncome
                /// all share BusIncCYLAJson, so a change to that class changes the JSON of all four
                /// heads.
                /// </summary>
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
                /// Row shape for the business heads. It has house-property and other-source set-off
                /// columns but no business-loss column.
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
                /// Row shape for house property. It carries business and other-source set-offs but
                /// no house-property column.
                /// </summary>
                public class IncCYLAHPJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                /// <summary>
                /// Nested version that shadows the ITRJSon-level class of the same name for every
                /// use within ScheduleCYLAJSon.
                /// </summary>
                public class OthSrcExclRaceHorseLotteryJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncCYLAOSJson IncCYLA { get; set; }
                }
                /// <summary>
                /// Row shape for other sources. It has house-property and business set-off columns
                /// and no other-source column.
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
            /// Totals of the current-year losses. They are plain values and are not computed from
            /// the per-head rows.
            /// </summary>
            public class TotalCurYrJSon
            {
                public long TotHPlossCurYr { get; set; }
                public long TotBusLoss { get; set; }
                public long TotOthSrcLossNoRaceHorse { get; set; }

            }
            /// <summary>
            /// Each capital-gains, race-horse and DTAA wrapper below holds an IncCYLAJSon, the only
            /// row shape here with all three set-off columns.
            /// </summary>
            public class STCG15PerJSon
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
            /// <summary>
            /// ITRJSon-level class with a full IncCYLAJSon row. Inside ScheduleCYLAJSon the nested
            /// same-named class takes precedence, so only code outside that class picks this one up
            /// by the short name.
            /// </summary>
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
            /// Full set-off row. Every long is written even when 0, and IncOfCurYrAfterSetOff is
            /// stored as assigned, not derived from the other four.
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
            /// Totals of losses set off across all heads. They are filled by the caller and never
            /// checked against the per-head set-off columns.
            /// </summary>
            public class TotalLossSetOffJSon
            {
                public long TotHPlossCurYrSetoff { get; set; }
                public long TotBusLossSetoff { get; set; }
                public long TotOthSrcLossNoRaceHorseSetoff { get; set; }


            }
            /// <summary>
            /// Balances of each loss kind remaining after set-off. They are stored independently of
            /// TotalCurYr and TotalLossSetOff.
            /// </summary>
            public class LossRemAftSetOffJSon
            {
                public long BalHPlossCurYrAftSetoff { get; set; }
                public long BalBusLossAftSetoff { get; set; }
                public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
            }
            public partial class ScheduleBFLAJSon
            {
                public String BFLAEditFlag { get; set; }
                /// <summary>
                /// Same hook pattern as the CYLA flag. Newtonsoft calls it by name and skips
                /// BFLAEditFlag when it is null or "".
                /// </summary>
                public bool ShouldSerializeBFLAEditFlag()
                {
                    if (String.IsNullOrEmpty(BFLAEditFlag))
                        return false;
                    return true;
                }
                /// <summary>
                /// Each brought-forward section is left out when null, in the same way as the
                /// sections of the current-year schedule.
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Stcg15per1Jso STCG15Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Stcg30per1JSon STCG30Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Stcgapprate1JSon STCGAppRate { get; set; }
            }


        }
    }
}
