/*
 * Plain data classes that Newtonsoft.Json maps to and from nested JSON objects, with no methods of
 * their own, so the serializer is the only thing that moves data through them by reading and
 * writing public properties. Unless the serializer settings supply a naming strategy, each JSON
 * key is the C# property name exactly as spelled. Object-typed properties marked with
 * NullValueHandling.Ignore are left out of the output when null, and a JSON null for them is
 * skipped on read. Int64 and double properties are value types, so they are always written, zero
 * included. Many small wrapper classes hold a single row object, so each schedule section nests
 * one level deeper and reuses a shared row shape.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System;
using System.Collections.Generic;
namespace BriteRex.API21
{
    public partial class ITR6U_22MainJson
    {
        public partial class ITRJSon
        {
            public partial class IncOthThanOwnRaceHorseJSon
            {

                /// <summary>
                /// With Ignore set, an unset IncChargblSplRateOS produces no key at all rather than
                /// "IncChargblSplRateOS": null, and a null in incoming JSON leaves the property at
                /// its current value instead of assigning null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncChargblSplRateOSJSon IncChargblSplRateOS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsJSon Deductions { get; set; }
                /// <summary>
                /// These three Int64 amounts carry no attribute and cannot be null, so they are
                /// always emitted; an object created and never filled still writes 0 for each.
                /// Nothing here derives one from another, so whoever fills the object must set each
                /// one.
                /// </summary>
                public Int64 AmtNotDeductibleUs58 { get; set; }
                public Int64 ProfitChargTaxUs59 { get; set; }
                public Int64 BalanceNoRaceHorse { get; set; }
                /// <summary>
                /// SourceAmount here is a string, so it is written as a JSON string, for example
                /// "1500", whereas OthersGrossDtlsJSon below holds the same key as an Int64 and
                /// writes 1500 without quotes.
                /// </summary>
                public class PTIOthersGrossDtlsJson

                {
                    public string SourceDescription { get; set; }

                    public string SourceAmount { get; set; }

                }
                /// <summary>
                /// Wraps a list of income rows under the key OthersIncDtls.
                /// </summary>
                public class OthersIncJson

                {
                    /// <summary>
                    /// No Ignore attribute is set here, so a null list is written as
                    /// "OthersIncDtls": null and an empty list as []. Rows keep the order they have
                    /// in the list.
                    /// </summary>
                    public List<OthersIncDtlOSJson> OthersIncDtls { get; set; }
                    public class OthersIncDtlOSJson
                    {
                        public string OthNatOfInc { get; set; }
                        public Int64 OthAmount { get; set; }
                    }
                }

            }
            /// <summary>
            /// This class sits at ITRJSon level and is reached from IncOthThanOwnRaceHorseJSon by
            /// its simple name, which C# finds through the enclosing class scope.
            /// </summary>
            public class IncChargblSplRateOSJSon

            {

                /// <summary>
                /// A stored total that is always written. No code here keeps it equal to the
                /// DTAAamt values in NRIOsDTAA, so changing a row does not change this value.
                /// </summary>
                public Int64 TotalAmtTaxUsDTAASchOs { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRIOsDTAAJSon NRIOsDTAA { get; set; }


            }

            public class NRIOsDTAAJSon

            {

                /// <summary>
                /// A list of rows; when the list is null the NRIDTAADtlsSchOS key is dropped from
                /// the output, while an empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NRIDTAADtlsSchOSJSon> NRIDTAADtlsSchOS { get; set; }

            }

            /// <summary>
            /// One row per treaty income item. Amounts and the country code are Int64, the three
            /// rates are double. Newtonsoft writes a whole-number double with a decimal part, so
            /// RateAsPerTreaty = 15 comes out as 15.0 while DTAAamt = 15 comes out as 15.
            /// </summary>
            public class NRIDTAADtlsSchOSJSon

            {

                public Int64 DTAAamt { get; set; }
                public string NatureOfIncome { get; set; }
                public string CountryName { get; set; }
                /// <summary>
                /// Stored as a number, so a value read from a string with leading zeros would lose
                /// them once assigned here.
                /// </summary>
                public Int64 CountryCodeExcludingIndia { get; set; }
                public string DTAAarticle { get; set; }
                public double RateAsPerTreaty { get; set; }
                public string TaxRescertifiedFlag { get; set; }
                public string SecITAct { get; set; }
                public double RateAsPerITAct { get; set; }
                /// <summary>
                /// ApplicableRate is set directly by the caller; nothing in this class picks it
                /// from RateAsPerTreaty or RateAsPerITAct.
                /// </summary>
                public double ApplicableRate { get; set; }
            }
            /// <summary>
            /// Four component amounts plus TotDeductions, all always written. TotDeductions is
            /// stored, not computed, so setting the components leaves it unchanged.
            /// </summary>
            public class DeductionsJSon

            {

                public Int64 Expenses { get; set; }
                public Int64 Depreciation { get; set; }
                public Int64 UsrIntExp57 { get; set; }
                public Int64 IntExp57 { get; set; }
                public Int64 TotDeductions { get; set; }

            }
            /// <summary>
            /// A description and amount pair at ITRJSon level, with the amount held as Int64 so it
            /// serializes as a JSON number.
            /// </summary>
            public class OthersGrossDtlsJSon

            {

                public string SourceDescription { get; set; }

                public Int64 SourceAmount { get; set; }

            }

            /// <summary>
            /// Every member is an Int64, so an instance always serializes with all five keys, zeros
            /// included. The last three mirror the trailing amounts of IncOthThanOwnRaceHorseJSon,
            /// with the balance key named BalanceOwnRaceHorse instead of BalanceNoRaceHorse.
            /// </summary>
            public class IncFromOwnHorseJSon

            {

                public Int64 Receipts { get; set; }
                public Int64 DeductSec57 { get; set; }

                public Int64 AmtNotDeductibleUs58 { get; set; }
                public Int64 ProfitChargTaxUs59 { get; set; }
                public Int64 BalanceOwnRaceHorse { get; set; }
                //Schedule CYLA

            }

            /// <summary>
            /// Every property carries Ignore, so a new ScheduleCYLAJSon with nothing set serializes
            /// to {} and a section appears only once its object is assigned. Each section is a
            /// wrapper whose single IncCYLA row takes one of four shapes: BusIncCYLAJson,
            /// IncCYLAHPJson, IncCYLAOSJson, or the five-column IncCYLAJSon.
            /// </summary>
            public class ScheduleCYLAJSon

            {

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
                /// Row for the business-type heads. Each field is a separately stored Int64, so
                /// IncOfCurYrAfterSetOff is not computed from the others here.
                /// </summary>
                public class BusIncCYLAJson

                {

                    public Int64 IncOfCurYrUnderThatHead { get; set; }
                    public Int64 HPlossCurYrSetoff { get; set; }

                    public Int64 OthSrcLossNoRaceHorseSetoff { get; set; }
                    public Int64 IncOfCurYrAfterSetOff { get; set; }


                }
                public class HPCYLAJSon

                {

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncCYLAHPJson IncCYLA { get; set; }

                }
                /// <summary>
                /// Row for the HP section. It has the same four-field pattern as BusIncCYLAJson,
                /// but with BusLossSetoff in place of HPlossCurYrSetoff.
                /// </summary>
                public class IncCYLAHPJson

                {

                    public Int64 IncOfCurYrUnderThatHead { get; set; }
                    public Int64 BusLossSetoff { get; set; }

                    public Int64 OthSrcLossNoRaceHorseSetoff { get; set; }
                    public Int64 IncOfCurYrAfterSetOff { get; set; }

                }
                public class OthSrcExclRaceHorseLotteryJSon

                {

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncCYLAOSJson IncCYLA { get; set; }

                }
                /// <summary>
                /// Row for the nested other-sources section. It carries the HP and business set-off
                /// columns and no other-sources set-off column.
                /// </summary>
                public class IncCYLAOSJson

                {

                    public Int64 IncOfCurYrUnderThatHead { get; set; }
                    public Int64 HPlossCurYrSetoff { get; set; }

                    public Int64 BusLossSetoff { get; set; }
                    public Int64 IncOfCurYrAfterSetOff { get; set; }

                }
            }
            /// <summary>
            /// Three always-written Int64 totals, one for each kind of loss named in the set-off
            /// columns of the rows.
            /// </summary>
            public class TotalCurYrJSon

            {

                public Int64 TotHPlossCurYr { get; set; }
                public Int64 TotBusLoss { get; set; }

                public Int64 TotOthSrcLossNoRaceHorse { get; set; }

            }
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
            /// An ITRJSon-level class that shares its name with the one nested in ScheduleCYLAJSon.
            /// Its row is the five-column IncCYLAJSon, and ScheduleCYLAJSon's property does not
            /// bind to it.
            /// </summary>
            public class OthSrcExclRaceHorseLotteryJSon

            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }

            }
            /// <summary>
            /// The name differs from ScheduleBFLAJSon.ProfitFrmRaceHorseJson only in letter case.
            /// C# treats the two as distinct types, so the CYLA section keeps IncCYLAJSon rows.
            /// </summary>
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
            /// The shared five-column row. Every column is always written, so a section that uses
            /// it still outputs a 0 for each set-off column that does not apply.
            /// </summary>
            public class IncCYLAJSon

            {

                public Int64 IncOfCurYrUnderThatHead { get; set; }
                public Int64 HPlossCurYrSetoff { get; set; }

                public Int64 BusLossSetoff { get; set; }
                public Int64 OthSrcLossNoRaceHorseSetoff { get; set; }
                public Int64 IncOfCurYrAfterSetOff { get; set; }


            }
            /// <summary>
            /// Always-written totals of the set-off columns. They are stored values that nothing in
            /// this class adds up.
            /// </summary>
            public class TotalLossSetOffJSon

            {

                public Int64 TotHPlossCurYrSetoff { get; set; }
                public Int64 TotBusLossSetoff { get; set; }

                public Int64 TotOthSrcLossNoRaceHorseSetoff { get; set; }

            }
            /// <summary>
            /// Balances left after set-off, stored independently of TotalCurYrJSon and
            /// TotalLossSetOffJSon, so nothing here enforces any relation among them.
            /// </summary>
            public class LossRemAftSetOffJSon

            {

                public Int64 BalHPlossCurYrAftSetoff { get; set; }
                public Int64 BalBusLossAftSetoff { get; set; }

                public Int64 BalOthSrcLossNoRaceHorseAftSetoff { get; set; }

            }
            //Schedule BFLA
            public class ScheduleBFLAJSon
            {

                /// <summary>
                /// As in ScheduleCYLAJSon, each section is omitted while null and nests one row
                /// under the key IncBFLA, for example {"HP":{"IncBFLA":{...}}}.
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Stcgdtaarate1JSon STCGDTAARate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Ltcg10per1JSon LTCG10Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Ltcg20per1JSon LTCG20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Ltcgdtaarate1JSon LTCGDTAARate { get; set; }
                /// <summary>
                /// These three names bind to the classes nested just below, whose row is
                /// IncBFLAWithPreJSon. The ITRJSon-level ProfitFrmRaceHorseJSon and IncOSDTAAJSon
                /// differ only in letter case and are different types.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfitFrmRaceHorseJson ProfitFrmRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAAJson IncOSDTAA { get; set; }
                /// <summary>
                /// Stored totals for the schedule, not computed from the rows.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalbflosssetoffJSon TotalBFLossSetOff { get; set; }
                /// <summary>
                /// Int64 without an attribute, so it is written even when no section is set: an
                /// empty ScheduleBFLAJSon serializes to {"IncomeOfCurrYrAftCYLABFLA":0}.
                /// </summary>
                public Int64 IncomeOfCurrYrAftCYLABFLA { get; set; }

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
                /// Four-column row used by the three nested sections. Unlike IncBFLAJSon, it has no
                /// BFlossPrevYrUndSameHeadSetoff column, so that key never appears under these
                /// sections.
                /// </summary>
                public class IncBFLAWithPreJSon

                {

                    public Int64 IncOfCurYrUndHeadFromCYLA { get; set; }
                    public Int64 BFUnabsorbedDeprSetoff { get; set; }

                    public Int64 BFAllUs35Cl4Setoff { get; set; }
                    public Int64 IncOfCurYrAfterSetOffBFLosses { get; set; }


                }
            }
            /// <summary>
            /// Each of the following wrapper classes holds only the IncBFLA row, typed as the
            /// five-column IncBFLAJSon.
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
            public class Ltcg10per1JSon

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
            /// Five-column row. IncOfCurYrUndHeadFromCYLA takes the amount carried over from the
            /// CYLA schedule, and IncOfCurYrAfterSetOffBFLosses is stored, not derived from the
            /// set-off columns.
            /// </summary>
            public class IncBFLAJSon

            {

                public Int64 IncOfCurYrUndHeadFromCYLA { get; set; }
                public Int64 BFlossPrevYrUndSameHeadSetoff { get; set; }
                public Int64 BFUnabsorbedDeprSetoff { get; set; }

                public Int64 BFAllUs35Cl4Setoff { get; set; }
                public Int64 IncOfCurYrAfterSetOffBFLosses { get; set; }


            }
            /// <summary>
            /// Always-written totals of the three set-off kinds used in the BFLA rows.
            /// </summary>
            public class TotalbflosssetoffJSon

            {

                public Int64 TotBFLossSetoff { get; set; }
                public Int64 TotUnabsorbedDeprSetoff { get; set; }

                public Int64 TotAllUs35cl4Setoff { get; set; }

            }

            //Schedule CFL
            public partial class ScheduleCFLJson
            {

                /// <summary>
                /// ScheduleCFLJson is partial, so the compiler merges these properties with any
                /// other declarations of the class. Each earlier year has its own property, and a
                /// year left null is omitted, so a return with only some years filled writes keys
                /// for just those years.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev9thYearFromAYJson LossCFFromPrev9thYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev8thYearFromAYJson LossCFFromPrev8thYearFromAY { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev7thYearFromAYJson LossCFFromPrev7thYearFromAY { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev6thYearFromAYJson LossCFFromPrev6thYearFromAY { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev5thYearFromAYJson LossCFFromPrev5thYearFromAY { get; set; }




            }
        }
    }
}
