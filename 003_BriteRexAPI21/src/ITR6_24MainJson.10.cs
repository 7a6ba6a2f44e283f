/*
 * Declares plain data classes that Newtonsoft.Json maps to and from nested JSON nodes. The nodes
 * covered are dividend date-range nodes under ScheduleOSJSon, other-source and own-horse income
 * records, and the ScheduleCYLAJSon and ScheduleBFLAJSon set-off trees. The serializer walks each
 * tree from the schedule class through small per-head wrapper classes down to shared row types
 * that hold long amounts. Reference members marked NullValueHandling.Ignore drop out of the JSON
 * when null, while long members are always written, so an untouched row still emits zeros. Apart
 * from two ShouldSerialize hooks, there is no logic here, so every total is stored as the caller
 * sets it and nothing checks it against its parts.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Serialization;

namespace BriteRex.API21
{
    public partial class ITR6_24MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleOSJSon
            {
                /// <summary>
                /// Holds only DateRange, so when DateRange is null the ignore setting skips it and
                /// this object serializes as an empty {}.
                /// </summary>
                public class DividendIncUs115ACJSon
                {
                    /// <summary>
                    /// Sub Node DateRange
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                /// <summary>
                /// Same single-member shape as DividendIncUs115ACJSon, and likewise written as {}
                /// when DateRange is null.
                /// </summary>
                public class DividendIncUs115BBDJSon
                {
                    /// <summary>
                    /// Sub Node DateRange
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                /// <summary>
                /// Same single-member shape; a null DateRange yields {}.
                /// </summary>
                public class DividendIncUs115AD1iDivJSon
                {
                    
                    /// <summary>
                    /// Sub Node DateRange
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                /// <summary>
                /// Same single-member shape; a null DateRange yields {}.
                /// </summary>
                public class DividendIncUs115AD1IBdJSon
                {
                  
                    /// <summary>
                    /// Sub Node DateRange
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

              

            }
            
            #region IncOthThanOwnRaceHorse

            /// <summary>
            /// Flat record of income amounts. Its five reference members (OthersInc,
            /// OthersGrossDtls, PTIOthersGrossDtls, IncChargblSplRateOS, Deductions) are omitted
            /// when null. Every long member has no null handling and is always serialized, with 0
            /// when never assigned.
            /// </summary>
            public class IncOthThanOwnRaceHorseJSon
            {
                /// <summary>
                /// Stored as given; no code in this class adds the component amounts into this or
                /// any other total.
                /// </summary>
                public long GrossIncChrgblTaxAtAppRate { get; set; }
                /// <summary>
                /// Dividend income other than 115BBDA gross 
                /// </summary>
                public long DividendGross { get; set; }
                /// <summary>
                /// Nothing here makes this amount and Dividend22e add up to DividendGross; the
                /// caller must keep them consistent.
                /// </summary>
                public long DividendOthThan22e { get; set; }
                public long Dividend22e { get; set; }
                /// <summary>
                /// InterestGross and the interest parts below are independent properties, so their
                /// sum is not checked against it.
                /// </summary>
                public long InterestGross { get; set; }
                public long IntrstFrmSavingBank { get; set; }
                public long IntrstFrmTermDeposit { get; set; }
                public long IntrstFrmIncmTaxRefund { get; set; }
                public long NatofPassThrghIncome { get; set; }
                public long IntrstFrmOthers { get; set; }
                public long RentFromMachPlantBldgs { get; set; }
                /// <summary>
                /// Tot562x and the five 562x parts below are separate values with no computed
                /// relation in this class.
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
                /// Only this outer property ignores nulls. If OthersInc is set but its
                /// OthersIncDtls list is null, the output still contains "OthersIncDtls": null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }

                
                /// <summary>
                /// This amount and the amounts that follow are plain stored values and are
                /// serialized even when 0.
                /// </summary>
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
                /// A null list is omitted, but an empty list is written as [], because
                /// NullValueHandling reacts only to null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersGrossDtlsJSon> OthersGrossDtls { get; set; }
                public long PassThrIncOSChrgblSplRate { get; set; }  //Total in OS

                /// <summary>
                /// Entries use PTIOthersGrossDtlsJson, whose SourceAmount is a string. These
                /// amounts appear in JSON as quoted text, unlike the numeric amounts in
                /// OthersGrossDtls.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                /// <summary>
                /// Leads to a three-level chain: IncChargblSplRateOSJSon, then NRIOsDTAA, then a
                /// list of NRIDTAADtlsSchOSJSon rows. A null at any level removes that level and
                /// everything under it from the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncChargblSplRateOSJSon IncChargblSplRateOS { get; set; }
                /// <summary>
                /// When set, the deduction figures come from DeductionsJSon, whose TotDeductions is
                /// stored rather than summed.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsJSon Deductions { get; set; }
                /// <summary>
                /// This class and IncFromOwnHorseJSon both declare AmtNotDeductibleUs58 and
                /// ProfitChargTaxUs59. The two sets of values are separate and are not linked by
                /// any code here.
                /// </summary>
                public long AmtNotDeductibleUs58 { get; set; }
                public long ProfitChargTaxUs59 { get; set; }
                public long BalanceNoRaceHorse { get; set; }

                /// <summary>
                /// Neither member ignores nulls, so an unset description or amount is written as
                /// null. SourceAmount is emitted as a JSON string such as "1500" rather than a
                /// number.
                /// </summary>
                public class PTIOthersGrossDtlsJson
                {
                    public string SourceDescription { get; set; }
                    public string SourceAmount { get; set; }
                }
                /// <summary>
                /// Wrapper whose single list has no null handling, so a null list is written as
                /// null instead of being dropped.
                /// </summary>
                public class OthersIncJson
                {
                    public List<OthersIncDtlOSJson> OthersIncDtls { get; set; }
                    /// <summary>
                    /// Each entry pairs a text label with a long amount; the amount is written as 0
                    /// when unset.
                    /// </summary>
                    public class OthersIncDtlOSJson
                    {
                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }
                }
            }
            /// <summary>
            /// TotalAmtTaxUsDTAASchOs is always written. NRIOsDTAA is omitted when null, so this
            /// node can carry a total with no detail rows.
            /// </summary>
            public class IncChargblSplRateOSJSon
            {
                public long TotalAmtTaxUsDTAASchOs { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRIOsDTAAJSon NRIOsDTAA { get; set; }
            }
            /// <summary>
            /// If the list is null it is skipped and this node serializes as {}.
            /// </summary>
            public class NRIOsDTAAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NRIDTAADtlsSchOSJSon> NRIDTAADtlsSchOS { get; set; }
            }
            /// <summary>
            /// One detail row. Amounts are long and the three rates are double, so a rate of 10 is
            /// written as 10.0. The string members have no null handling and appear as null when
            /// unset.
            /// </summary>
            public class NRIDTAADtlsSchOSJSon
            {
                public long DTAAamt { get; set; }
                public string NatureOfIncome { get; set; }
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
                public string DTAAarticle { get; set; }
                /// <summary>
                /// RateAsPerTreaty, RateAsPerITAct and ApplicableRate are independent fields; no
                /// code in this class derives ApplicableRate from the other two.
                /// </summary>
                public double RateAsPerTreaty { get; set; }
                public string TaxRescertifiedFlag { get; set; }
                public string SecITAct { get; set; }
                public double RateAsPerITAct { get; set; }
                public double ApplicableRate { get; set; }
            }
            /// <summary>
            /// All five members are always written. TotDeductions is not computed from Expenses,
            /// Depreciation or the interest fields here.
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
            /// Same two member names as PTIOthersGrossDtlsJson, but SourceAmount here is a long and
            /// is written as a JSON number.
            /// </summary>
            public class OthersGrossDtlsJSon
            {
                public string SourceDescription { get; set; }
                public long SourceAmount { get; set; }
            }
            #endregion

            #region IncFromOwnHorse

            /// <summary>
            /// Five stored amounts with no null handling, all written even when 0. No code here
            /// computes BalanceOwnRaceHorse; a caller must fill it along with the rest.
            /// </summary>
            public class IncFromOwnHorseJSon
            {
                public long Receipts { get; set; }
                public long DeductSec57 { get; set; }
                public long AmtNotDeductibleUs58 { get; set; }
                public long ProfitChargTaxUs59 { get; set; }
                public long BalanceOwnRaceHorse { get; set; }
            }
            #endregion

            /// <summary>
            /// Root of the current-year set-off tree. Each head property wraps an IncCYLA row and
            /// is omitted when null. The three summary members are TotalCurYr, TotalLossSetOff and
            /// LossRemAftSetOff.
            /// </summary>
            public class ScheduleCYLAJSon
            {
                public string CYLAEditFlag { get; set; }
                /// <summary>
                /// Newtonsoft.Json calls a public bool method named ShouldSerialize plus the
                /// property name before writing that property. This one returns false for null or
                /// "" so the key is left out. Any non-empty text makes it return true and the flag
                /// is written.
                /// </summary>
                public bool ShouldSerializeCYLAEditFlag()
                {
                    if (string.IsNullOrEmpty(this.CYLAEditFlag))
                        return false;
                    return true;
                }

                /// <summary>
                /// Holds the three current-year loss totals. Nothing here checks them against the
                /// setoff columns in the rows.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalCurYrJSon TotalCurYr { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HPCYLAJSon HP { get; set; }
                /// <summary>
                /// The four business heads below use the nested BusIncCYLAJson row, not the outer
                /// IncCYLAJSon.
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
                /// The capital gains heads bind to classes declared at the ITRJSon level, and each
                /// wraps the five-column IncCYLAJSon row.
                /// </summary>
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
                /// Inside ScheduleCYLAJSon this simple name resolves to the nested class of the
                /// same name. That class carries the four-column IncCYLAOSJson row, not the
                /// ITRJSon-level class with IncCYLAJSon.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseLotteryJSon OthSrcExclRaceHorseLottery { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfitFrmRaceHorseJSon ProfitFrmRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAAJSon IncOSDTAA { get; set; }
                /// <summary>
                /// Total and remaining-loss summaries are stored values, not sums built from the
                /// head rows.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossSetOffJSon TotalLossSetOff { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossRemAftSetOffJSon LossRemAftSetOff { get; set; }

                #region CYLAScheduleSubClasses

                /// <summary>
                /// Business head wrappers; each drops IncCYLA when null and then serializes as {}.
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
                /// Four-column row with no BusLossSetoff key. Only house property and other-source
                /// losses can be recorded as set off against these heads.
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
                /// Row for the HP head. It has no HPlossCurYrSetoff key, so only business and
                /// other-source losses can be recorded against it.
                /// </summary>
                public class IncCYLAHPJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }

                    public long BusLossSetoff { get; set; }

                    public long OthSrcLossNoRaceHorseSetoff { get; set; }

                    public long IncOfCurYrAfterSetOff { get; set; }
                }

                /// <summary>
                /// Nested wrapper that takes priority over the ITRJSon-level class of the same name
                /// for code inside ScheduleCYLAJSon.
                /// </summary>
                public class OthSrcExclRaceHorseLotteryJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncCYLAOSJson IncCYLA { get; set; }
                }
                /// <summary>
                /// Row for the other-source head. It lacks OthSrcLossNoRaceHorseSetoff and so has
                /// four keys, not the five of IncCYLAJSon.
                /// </summary>
                public class IncCYLAOSJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }

                    public long HPlossCurYrSetoff { get; set; }

                    public long BusLossSetoff { get; set; }

                    public long IncOfCurYrAfterSetOff { get; set; }
                }

                #endregion


            }
            #region ScheduleCYLAClasses

            /// <summary>
            /// Three loss totals, always written and 0 when unset.
            /// </summary>
            public class TotalCurYrJSon
            {
                public long TotHPlossCurYr { get; set; }

                public long TotBusLoss { get; set; }

                public long TotOthSrcLossNoRaceHorse { get; set; }
            }
            /// <summary>
            /// This wrapper and the ones up to IncOSDTAAJSon all hold one IncCYLAJSon row. A null
            /// row is omitted, leaving {}.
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
            /// Reached from code outside ScheduleCYLAJSon as
            /// ITRJSon.OthSrcExclRaceHorseLotteryJSon; the CYLA schedule's own property uses the
            /// nested class instead.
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
            /// Five-column row shared by the outer wrappers. If a caller sets only
            /// IncOfCurYrUnderThatHead = 5000, the JSON still carries the other four keys as 0.
            /// IncOfCurYrAfterSetOff is then 0, because nothing subtracts the setoffs here.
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
            /// Set-off totals per loss kind, stored by the caller and not summed from the rows.
            /// </summary>
            public class TotalLossSetOffJSon
            {
                public long TotHPlossCurYrSetoff { get; set; }

                public long TotBusLossSetoff { get; set; }

                public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
            }
            /// <summary>
            /// Balances left after set-off; no code here derives them from TotalCurYr minus
            /// TotalLossSetOff.
            /// </summary>
            public class LossRemAftSetOffJSon
            {
                public long BalHPlossCurYrAftSetoff { get; set; }

                public long BalBusLossAftSetoff { get; set; }

                public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
            }

            #endregion

            /// <summary>
            /// Root of the brought-forward set-off tree, parallel to ScheduleCYLAJSon. The three
            /// other-source heads use the nested IncBFLAWithPreJSon row, while HP and the business
            /// heads use ITRJSon-level wrappers.
            /// </summary>
            public class ScheduleBFLAJSon
            {
                public string BFLAEditFlag { get; set; }
                /// <summary>
                /// Same naming convention as the CYLA hook: BFLAEditFlag is written only when it
                /// holds non-empty text.
                /// </summary>
                public bool ShouldSerializeBFLAEditFlag()
                {
                    if (string.IsNullOrEmpty(this.BFLAEditFlag))
                        return false;
                    return true;
                }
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Stcgdtaarate1JSon STCGDTAARate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Ltcg10per1JSon LTCG10Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Ltcg20per1JSon LTCG20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Ltcgdtaarate1JSon LTCGDTAARate { get; set; }
                /// <summary>
                /// These three heads wrap the nested IncBFLAWithPreJSon row.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfitFrmRaceHorseJson ProfitFrmRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAAJson IncOSDTAA { get; set; }
                /// <summary>
                /// Omitted when null; when present it is the caller's total, not one computed from
                /// the head rows.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalbflosssetoffJSon TotalBFLossSetOff { get; set; }

                /// <summary>
                /// A plain long without null handling, so it is always written, with 0 when unset.
                /// </summary>
                public long IncomeOfCurrYrAftCYLABFLA { get; set; }  // Excel Element

                #region SubClasses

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
                /// Four stored amounts. IncOfCurYrAfterSetOffBFLosses is not computed here from
                /// IncOfCurYrUndHeadFromCYLA and the two setoff fields.
                /// </summary>
                public class IncBFLAWithPreJSon
                {
                    public long IncOfCurYrUndHeadFromCYLA { get; set; }
                    public long BFUnabsorbedDeprSetoff { get; set; }
                    public long BFAllUs35Cl4Setoff { get; set; }
                    public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                }
                #endregion
            }
            #region ScheduleBFLAClasses
            /// <summary>
            /// The wrappers below each hold one IncBFLAJSon row, drop it when null, and then
            /// serialize as {}.
            /// </summary>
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
            /// <summary>
            /// Wrapper for the STCG15Per head of ScheduleBFLAJSon, with the same single-row shape
            /// as the other wrappers.
            /// </summary>
            public class Stcg15per1Jso
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            #endregion
        }
    }
}
