/*
 * Declares Newtonsoft.Json data classes nested inside ITR6U_23MainJson.ITRJSon. Their property
 * names become the JSON keys when the classes are serialized. They cover two income records,
 * IncOthThanOwnRaceHorseJSon with its detail lists and deductions and IncFromOwnHorseJSon, and the
 * two schedules ScheduleCYLAJSon and ScheduleBFLAJSon, which wrap one set-off record per head. No
 * method computes any amount: every total and balance is whatever the caller stored. Reference
 * members marked NullValueHandling.Ignore are left out of the output when null, while long and
 * double members are written even when unset, as 0, under default settings. The outer classes are
 * partial, so other declarations of them can add further members.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6U_23MainJson
    {
        public partial class ITRJSon
        {

            public partial class ScheduleOSJSon
            {
                /// <summary>
                /// Holds only an optional DateRange. A null DateRange leaves the key out of the
                /// output, and a JSON null for it on input is skipped, so the property keeps its
                /// current value.
                /// </summary>
                public class DividendIncUs115AD1IBdJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
            }
            /// <summary>
            /// A flat record of amounts plus optional nested parts. Every long is written even when
            /// zero, so the output always carries the full set of numeric keys. Totals such as
            /// Tot562x, OthersGross or BalanceNoRaceHorse are stored as given and never summed
            /// here, so keeping them consistent with their parts is up to the caller.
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
                public long Tot562x { get; set; }
                public long Aggrtvaluewithoutcons562x { get; set; }
                public long Immovpropwithoutcons562x { get; set; }
                public long Immovpropinadeqcons562x { get; set; }
                public long Anyotherpropwithoutcons562x { get; set; }
                public long Anyotherpropinadeqcons562x { get; set; }
                public long AnyOtherIncome { get; set; }
                /// <summary>
                /// Null drops the OthersInc key. A non-null OthersIncJson is written with its own
                /// list, which has no null-skipping attribute.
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
                public long OthersGross { get; set; }
                /// <summary>
                /// Null drops the key, but an empty list is still written as []. So the output
                /// tells "no list" apart from "zero rows" only by which of the two the caller
                /// assigns.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersGrossDtlsJSon> OthersGrossDtls { get; set; }
                public long PassThrIncOSChrgblSplRate { get; set; }

                /// <summary>
                /// Rows here use PTIOthersGrossDtlsJson, whose amount is text, not
                /// OthersGrossDtlsJSon.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }

                /// <summary>
                /// Optional; when null, neither the total nor the row list under it appears in the
                /// output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncChargblSplRateOSJSon IncChargblSplRateOS { get; set; }
                /// <summary>
                /// Optional. The deduction figures sit inside this object, not as flat keys on the
                /// income record.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsJSon Deductions { get; set; }
                public long AmtNotDeductibleUs58 { get; set; }
                public long ProfitChargTaxUs59 { get; set; }
                public long BalanceNoRaceHorse { get; set; }

                /// <summary>
                /// Same key names as OthersGrossDtlsJSon, but both members are strings.
                /// </summary>
                public class PTIOthersGrossDtlsJson
                {

                    public string SourceDescription { get; set; }
                    /// <summary>
                    /// Being a string, the amount is written as a JSON string such as "1500", not
                    /// as the number 1500 that OthersGrossDtlsJSon.SourceAmount produces.
                    /// </summary>
                    public string SourceAmount { get; set; }
                }
                public class OthersIncJson
                {
                    /// <summary>
                    /// Unlike the other lists in this record, this one has no NullValueHandling
                    /// attribute, so under default settings a null list is written as
                    /// "OthersIncDtls": null instead of being omitted.
                    /// </summary>
                    public List<OthersIncDtlOSJson> OthersIncDtls { get; set; }
                    /// <summary>
                    /// One row pairing a free-text income description with a whole-number amount.
                    /// </summary>
                    public class OthersIncDtlOSJson
                    {
                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }
                }
            }
            /// <summary>
            /// TotalAmtTaxUsDTAASchOs is always written. The row list is reached through NRIOsDTAA,
            /// which is omitted when null.
            /// </summary>
            public class IncChargblSplRateOSJSon
            {
                public long TotalAmtTaxUsDTAASchOs { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRIOsDTAAJSon NRIOsDTAA { get; set; }
            }
            /// <summary>
            /// Adds a level of nesting, so the rows appear in the JSON as {"NRIDTAADtlsSchOS": [
            /// ... ]} rather than as a bare array.
            /// </summary>
            public class NRIOsDTAAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NRIDTAADtlsSchOSJSon> NRIDTAADtlsSchOS { get; set; }
            }

            /// <summary>
            /// One treaty row. The amount is a long and the three rates are doubles, so fractional
            /// rates such as 12.5 keep their fraction. Unset rates are written as 0. The country,
            /// article, flag and section values are plain strings with no checks here.
            /// </summary>
            public class NRIDTAADtlsSchOSJSon
            {
                public long DTAAamt { get; set; }
                public string NatureOfIncome { get; set; }

                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
                public string DTAAarticle { get; set; }
                public double RateAsPerTreaty { get; set; }
                public string TaxRescertifiedFlag { get; set; }
                public string SecITAct { get; set; }
                public double RateAsPerITAct { get; set; }
                public double ApplicableRate { get; set; }

            }

            /// <summary>
            /// TotDeductions is stored, not derived from the other four. For example, Expenses 100
            /// and Depreciation 50 still serialize TotDeductions as 0 until a caller sets it to
            /// 150.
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
            /// A row of the OthersGrossDtls list. Unlike the PTI row, SourceAmount here is numeric.
            /// </summary>
            public class OthersGrossDtlsJSon
            {
                public string SourceDescription { get; set; }
                public long SourceAmount { get; set; }
            }
          
            /// <summary>
            /// All five amounts are longs and are written even when zero. BalanceOwnRaceHorse is
            /// held as given, not computed from Receipts and the deductions.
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
            /// Each head is a wrapper class holding one IncCYLA record, so the JSON nests as, for
            /// example, HP.IncCYLA.IncOfCurYrUnderThatHead. A head left null disappears from the
            /// output, along with everything under it.
            /// </summary>
            public class ScheduleCYLAJSon
            {
                public string CYLAEditFlag { get; set; }
                /// <summary>
                /// Newtonsoft finds this method by its ShouldSerialize name and calls it before
                /// writing CYLAEditFlag. For null or "" it returns false and the key is left out,
                /// while any non-empty text is written. Reading JSON is not affected.
                /// </summary>
                public bool ShouldSerializeCYLAEditFlag()
                {
                    return !string.IsNullOrEmpty(CYLAEditFlag);
                }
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
                /// This wrapper and the next three all hold BusIncCYLAJson. A change to that class
                /// changes the JSON of all four heads together.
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
                /// Shared by the four business heads. It lacks BusLossSetoff, so their IncCYLA
                /// objects never carry that key, while it does carry the HP and OthSrc set-off
                /// columns.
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
                /// The HP record swaps HPlossCurYrSetoff for BusLossSetoff. Its fourth figure is
                /// stored, not computed from the first three.
                /// </summary>
                public class IncCYLAHPJson
                {

                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                /// <summary>
                /// The nested version that ScheduleCYLAJSon's OthSrcExclRaceHorseLottery property
                /// binds to.
                /// </summary>
                public class OthSrcExclRaceHorseLotteryJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncCYLAOSJson IncCYLA { get; set; }
                }
                /// <summary>
                /// The OthSrc record omits OthSrcLossNoRaceHorseSetoff and keeps the HP and
                /// business set-off columns.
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
            /// Totals per loss type, stored directly and never summed from the head records.
            /// </summary>
            public class TotalCurYrJSon
            {
                public long TotHPlossCurYr { get; set; }
                public long TotBusLoss { get; set; }
                public long TotOthSrcLossNoRaceHorse { get; set; }
            }
            /// <summary>
            /// This and each wrapper down to IncOSDTAAJSon hold one IncCYLAJSon, so their JSON
            /// shapes are identical and only the property name in ScheduleCYLAJSon tells them
            /// apart.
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
            /// Inside ScheduleCYLAJSon the nested class of the same name takes precedence. So this
            /// version, with the five-field IncCYLAJSon, is reached from code outside
            /// ScheduleCYLAJSon or through the name qualified with ITRJSon.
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
            /// Carries all three set-off columns. IncOfCurYrAfterSetOff is not derived: income 1000
            /// with HPlossCurYrSetoff 300 still writes 0 after set-off until a caller stores 700.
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
            /// Sums of set-offs across heads, held as given values.
            /// </summary>
            public class TotalLossSetOffJSon
            {
                public long TotHPlossCurYrSetoff { get; set; }
                public long TotBusLossSetoff { get; set; }
                public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
            }
            /// <summary>
            /// Losses left after set-off, stored separately from TotalCurYrJSon and
            /// TotalLossSetOffJSon with no link enforced between the three.
            /// </summary>
            public class LossRemAftSetOffJSon
            {
                public long BalHPlossCurYrAftSetoff { get; set; }
                public long BalBusLossAftSetoff { get; set; }
                public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
            }
            /// <summary>
            /// Follows the same pattern as ScheduleCYLAJSon, with IncBFLA records. The first twelve
            /// heads use wrappers around IncBFLAJSon, and the last three use classes nested here
            /// around IncBFLAWithPreJSon.
            /// </summary>
            public class ScheduleBFLAJSon
            {
                public string BFLAEditFlag { get; set; }
                /// <summary>
                /// The same ShouldSerialize convention as for CYLAEditFlag: null or empty text
                /// keeps BFLAEditFlag out of the output.
                /// </summary>
                public bool ShouldSerializeBFLAEditFlag()
                {
                    return !string.IsNullOrEmpty(BFLAEditFlag);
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
                /// <summary>
                /// The wrapper type's name is Stcg15per1Jso, spelled exactly as declared below.
                /// </summary>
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }
                /// <summary>
                /// This binds to the nested ProfitFrmRaceHorseJson. C# names are case-sensitive, so
                /// it is a different type from ITRJSon.ProfitFrmRaceHorseJSon used by
                /// ScheduleCYLAJSon.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfitFrmRaceHorseJson ProfitFrmRaceHorse { get; set; }
                /// <summary>
                /// The nested IncOSDTAAJson, distinct by case from the ITRJSon-level IncOSDTAAJSon,
                /// so this head serializes with the IncBFLAWithPreJSon fields.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAAJson IncOSDTAA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalbflosssetoffJSon TotalBFLossSetOff { get; set; }

                /// <summary>
                /// A plain long on the schedule itself, always written. It is not computed from the
                /// head records.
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
                /// Used only by the three nested heads above. It holds the result from the CYLA
                /// stage, two set-off columns and the result after them, all stored rather than
                /// calculated.
                /// </summary>
                public class IncBFLAWithPreJSon
                {
                    public long IncOfCurYrUndHeadFromCYLA { get; set; }
                    public long BFUnabsorbedDeprSetoff { get; set; }
                    public long BFAllUs35Cl4Setoff { get; set; }
                    public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                }
            }
            /// <summary>
            /// This and the wrappers below each hold one IncBFLAJSon under the key IncBFLA. A null
            /// IncBFLA leaves the head as an empty JSON object.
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
            public class Stcg15per1Jso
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
        }
    }
}
