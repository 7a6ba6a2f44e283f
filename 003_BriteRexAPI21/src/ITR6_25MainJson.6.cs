/*
 * Defines the Newtonsoft.Json shapes of three schedules nested in ITR6_25MainJson.ITRJSon:
 * ScheduleCYLAJSon, ScheduleBFLAJSon and ScheduleCFLJson. Each schedule is built from small
 * wrapper classes that hold one amounts object, plus flat classes of long amounts and totals.
 * Nothing here computes or cross-checks an amount: every number is set by the caller and written
 * as it stands. Reference-typed properties carry NullValueHandling.Ignore, so an unset section is
 * left out of the output instead of appearing as null. Long fields cannot be null, so under
 * default serializer settings they are written even when 0. No PropertyName is given anywhere, so
 * each JSON key is the C# property name, and renaming a property renames the key.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Serialization;
using System.ComponentModel.DataAnnotations;
using Newtonsoft.Json.Converters;
namespace BriteRex.API21
{
	#region ITR6
	public partial class ITR6_25MainJson
	{
		#region ITR6
		public partial class ITRJSon
		{
			#region ITR6
		public partial class ScheduleCYLAJSon
    {
        #region LTCGDTAARate
                /// <summary>
                /// No LTCGDTAARateJSon is nested in ScheduleCYLAJSon, so this resolves to the
                /// ITRJSon-level class further down, whose IncCYLA has all five IncCYLAJSon
                /// amounts; when left null the "LTCGDTAARate" key is omitted entirely.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTCGDTAARateJSon LTCGDTAARate { get; set; }
                #endregion //LTCGDTAARate
                #region OthSrcExclRaceHorseLottery
                /// <summary>
                /// C# name lookup finds the OthSrcExclRaceHorseLotteryJSon nested inside
                /// ScheduleCYLAJSon before the same-named class declared in ITRJSon, so this
                /// section is written with IncCYLAOSJson's four amounts, not IncCYLAJSon's five;
                /// moving or renaming the nested class would silently switch the shape to the outer
                /// one.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseLotteryJSon OthSrcExclRaceHorseLottery { get; set; }
                #endregion //OthSrcExclRaceHorseLottery
                #region ProfitFrmRaceHorse
                /// <summary>
                /// Resolves to the ITRJSon-level ProfitFrmRaceHorseJSon (IncCYLAJSon amounts); it
                /// is a different type from ScheduleBFLAJSon.ProfitFrmRaceHorseJson, because C#
                /// type names are case-sensitive and the two differ only in "JSon" versus "Json".
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfitFrmRaceHorseJSon ProfitFrmRaceHorse { get; set; }
                #endregion //ProfitFrmRaceHorse
                #region IncOSDTAA
                /// <summary>
                /// Resolves to the ITRJSon-level IncOSDTAAJSon, which differs only by letter case
                /// from the IncOSDTAAJson nested in ScheduleBFLAJSon and carries a different
                /// amounts type.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAAJSon IncOSDTAA { get; set; }
                #endregion //IncOSDTAA
                #region TotalLossSetOff
                /// <summary>
                /// Holds one total per loss column; these classes do not sum the per-head set-off
                /// amounts, so keeping the totals consistent with the sections above is up to
                /// whoever fills them.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossSetOffJSon TotalLossSetOff { get; set; }
                #endregion //TotalLossSetOff
                #region LossRemAftSetOff
                /// <summary>
                /// Balances left after set-off, one per loss column, stored as independent settable
                /// values with no link to TotalCurYrJSon or TotalLossSetOffJSon in this code.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossRemAftSetOffJSon LossRemAftSetOff { get; set; }
                #endregion //LossRemAftSetOff
                        #region IncChrgSlabRateCd111A            
                 /// <summary>
                 /// Nested in ScheduleCYLAJSon, so code outside it must name it
                 /// ScheduleCYLAJSon.ProfGainUs115BJSon; its IncCYLA uses BusIncCYLAJson, the
                 /// business shape with four amounts and no BusLossSetoff.
                 /// </summary>
                 public class ProfGainUs115BJSon
                 {
                    #region IncCYLA
                   /// <summary>
                   /// Null here drops the "IncCYLA" key, but the enclosing wrapper is still written
                   /// as an empty object {} if the wrapper itself is non-null.
                   /// </summary>
                   [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BusIncCYLAJson IncCYLA { get; set; }
                    #endregion //IncCYLA
                 }
                #endregion //IncChrgSlabRateCd111A
        #region ProfExclSpecInc
        /// <summary>
        /// Same single-member shape as ProfGainUs115BJSon; each business wrapper is its own type,
        /// so changing one does not affect the others.
        /// </summary>
        public class BusProfExclSpecProfJSon
        {
            #region IncCYLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public BusIncCYLAJson IncCYLA { get; set; }
            #endregion //IncCYLA
        }
        #endregion //ProfExclSpecInc
        #region SpeculationIncome
        /// <summary>
        /// Another business wrapper around BusIncCYLAJson; the JSON produced is identical in form
        /// to BusProfExclSpecProfJSon and differs only by the key the parent gives it.
        /// </summary>
        public class SpeculationIncomeJSon
        {
            #region IncCYLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public BusIncCYLAJson IncCYLA { get; set; }
            #endregion //IncCYLA
        }
        #endregion //SpeculationIncome
        #region SpecifiedBusIncome
        /// <summary>
        /// Business wrapper around BusIncCYLAJson; as with the others, a missing "IncCYLA" key
        /// deserializes to a null IncCYLA rather than to an object of zeros.
        /// </summary>
        public class SpecifiedBusIncomeJSon
        {
            #region IncCYLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public BusIncCYLAJson IncCYLA { get; set; }
            #endregion //IncCYLA
        }
        #endregion //SpecifiedBusIncome
        #region IncChrgSlabRateCd
        /// <summary>
        /// Four-amount row shared by the business wrappers; it has HP and other-source set-off
        /// columns but none for business loss. An all-default instance serializes as
        /// {"IncOfCurYrUnderThatHead":0,"HPlossCurYrSetoff":0,"OthSrcLossNoRaceHorseSetoff":0,"IncOfCurYrAfterSetOff":0}.
        /// </summary>
        public class BusIncCYLAJson
        {
            /// <summary>
            /// A long, not long?, so a key absent from incoming JSON and a key present with 0 both
            /// deserialize to 0 and cannot be told apart afterwards.
            /// </summary>
            public long IncOfCurYrUnderThatHead { get; set; }
            public long HPlossCurYrSetoff { get; set; }
            public long OthSrcLossNoRaceHorseSetoff { get; set; }
            /// <summary>
            /// Stored as given; nothing here derives it from the columns before it, so an
            /// inconsistent figure is written unchanged.
            /// </summary>
            public long IncOfCurYrAfterSetOff { get; set; }
        }
        #endregion //IncChrgSlabRateCd
        #region HP
        /// <summary>
        /// Wraps IncCYLAHPJson instead of BusIncCYLAJson or IncCYLAJSon, so the "IncCYLA" key under
        /// this section has its own column set.
        /// </summary>
        public class HPCYLAJSon
        {
            #region IncCYLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncCYLAHPJson IncCYLA { get; set; }
            #endregion //IncCYLA
        }
        #endregion //HP
        #region IncCYLA
        /// <summary>
        /// HP row: it carries BusLossSetoff but no HPlossCurYrSetoff column, the mirror image of
        /// BusIncCYLAJson.
        /// </summary>
        public class IncCYLAHPJson
        {
            public long IncOfCurYrUnderThatHead { get; set; }
            /// <summary>
            /// Present only in the HP and other-source rows and in the five-column IncCYLAJSon, not
            /// in BusIncCYLAJson.
            /// </summary>
            public long BusLossSetoff { get; set; }
            public long OthSrcLossNoRaceHorseSetoff { get; set; }
            public long IncOfCurYrAfterSetOff { get; set; }
        }
        #endregion //IncCYLA        
        #region OthSrcExclRaceHorseLottery
        /// <summary>
        /// This nested class shadows the ITRJSon-level OthSrcExclRaceHorseLotteryJSon for every
        /// reference made inside ScheduleCYLAJSon, including the OthSrcExclRaceHorseLottery
        /// property above.
        /// </summary>
        public class OthSrcExclRaceHorseLotteryJSon
        {
            #region IncCYLA
            /// <summary>
            /// Typed as IncCYLAOSJson, so the other-source section written from ScheduleCYLAJSon
            /// has no OthSrcLossNoRaceHorseSetoff key.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncCYLAOSJson IncCYLA { get; set; }
            
            #endregion //IncCYLA
        }
        #endregion OthSrcExclRaceHorseLottery
        #region IncChrgSlabRateCd132
        /// <summary>
        /// Other-source row: it has HP and business set-off columns but no column for its own
        /// head's loss.
        /// </summary>
        public class IncCYLAOSJson
        {
            public long IncOfCurYrUnderThatHead { get; set; }
            public long HPlossCurYrSetoff { get; set; }
            public long BusLossSetoff { get; set; }
            public long IncOfCurYrAfterSetOff { get; set; }
        }
        #endregion //IncChrgSlabRateCd132
    }
        #endregion //ITR6
        /// <summary>
        /// Declared directly in ITRJSon, outside ScheduleCYLAJSon; it holds three loss totals and
        /// no property in this code refers to it.
        /// </summary>
        public class TotalCurYrJSon
        {
            public long TotHPlossCurYr { get; set; }
            public long TotBusLoss { get; set; }
            public long TotOthSrcLossNoRaceHorse { get; set; }
        }
        #region STCG15Per
        /// <summary>
        /// The STCG and LTCG wrappers that follow all share this form: one null-ignored IncCYLA of
        /// the five-column IncCYLAJSon. A wrapper set with a null IncCYLA is written as {}, while a
        /// null wrapper is dropped by its parent's NullValueHandling.Ignore.
        /// </summary>
        public class STCG15PerJSon
        {
            #region IncCYLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncCYLAJSon IncCYLA { get; set; }
            #endregion //IncCYLA
        }
        #endregion //STCG15Per
        #region STCG20Per
        /// <summary>
        /// Same IncCYLAJSon wrapper; a distinct type only so that the parent can give it its own
        /// key.
        /// </summary>
        public class STCG20PerJSon
        {
            #region IncCYLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncCYLAJSon IncCYLA { get; set; }
            #endregion //IncCYLA
        }
        #endregion //STCG20Per
        #region STCG30Per
        public class STCG30PerJSon
        {
            #region IncCYLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncCYLAJSon IncCYLA { get; set; }
            #endregion //IncCYLA
        }
        #endregion //STCG30Per
        #region STCGAppRate
        public class STCGAppRateJSon
        {
            #region IncCYLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncCYLAJSon IncCYLA { get; set; }
            #endregion //IncCYLA
        }
        #endregion //STCGAppRate
        #region STCGDTAARate
        /// <summary>
        /// ScheduleCYLAJSon does not expose an STCGDTAARate property, so this class is only reached
        /// by code that references it directly.
        /// </summary>
        public class STCGDTAARateJSon
        {
            #region IncCYLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncCYLAJSon IncCYLA { get; set; }
            #endregion //IncCYLA
        }
        #endregion //STCGDTAARate
        #region LTCG10Per
        public class LTCG10PerJSon
        {
            #region IncCYLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncCYLAJSon IncCYLA { get; set; }
            #endregion //IncCYLA
        }
        #endregion //LTCG10Per
        #region LTCG12_5Per
        public class LTCG12_5PerJSon
        {
            #region IncCYLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncCYLAJSon IncCYLA { get; set; }
            #endregion //IncCYLA
        }
        #endregion //LTCG12_5Per
        #region LTCG20Per
        public class LTCG20PerJSon
        {
            #region IncCYLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncCYLAJSon IncCYLA { get; set; }
            #endregion //IncCYLA
        }
        #endregion //LTCG20Per
        #region LTCGDTAARate
        /// <summary>
        /// Referenced by ScheduleCYLAJSon.LTCGDTAARate through name lookup, since nothing nested
        /// there shares its name.
        /// </summary>
        public class LTCGDTAARateJSon
        {
            #region IncCYLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncCYLAJSon IncCYLA { get; set; }
            #endregion //IncCYLA
        }
        #endregion //LTCGDTAARate
        #region OthSrcExclRaceHorse
        /// <summary>
        /// Same name as the class nested in ScheduleCYLAJSon but a different type with five
        /// IncCYLAJSon amounts; outside ScheduleCYLAJSon, an unqualified
        /// OthSrcExclRaceHorseLotteryJSon means this one.
        /// </summary>
        public class OthSrcExclRaceHorseLotteryJSon
        {
            #region IncCYLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncCYLAJSon IncCYLA { get; set; }
            #endregion //IncCYLA
        }
        #endregion //OthSrcExclRaceHorse
        #region ProfitFrmRaceHorse
        /// <summary>
        /// Used by ScheduleCYLAJSon.ProfitFrmRaceHorse; a different type from
        /// ScheduleBFLAJSon.ProfitFrmRaceHorseJson and from Profitfrmracehorse1JSon.
        /// </summary>
        public class ProfitFrmRaceHorseJSon
        {
            #region IncCYLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncCYLAJSon IncCYLA { get; set; }
            #endregion //IncCYLA
        }
        #endregion //ProfitFrmRaceHorse
        #region IncOSDTAA
        public class IncOSDTAAJSon
        {
            #region IncCYLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncCYLAJSon IncCYLA { get; set; }
            #endregion //IncCYLA
        }
        #endregion //IncOSDTAA
        #region IncChrgSlabRateCd
        /// <summary>
        /// Widest current-year row, with five amounts; it has every column found in BusIncCYLAJson,
        /// IncCYLAHPJson and IncCYLAOSJson, so it is the shape used by the capital-gain and
        /// other-source wrappers at this level.
        /// </summary>
        public class IncCYLAJSon
        {
            public long IncOfCurYrUnderThatHead { get; set; }
            public long HPlossCurYrSetoff { get; set; }
            public long BusLossSetoff { get; set; }
            public long OthSrcLossNoRaceHorseSetoff { get; set; }
            public long IncOfCurYrAfterSetOff { get; set; }
        }
        #endregion //IncChrgSlabRateCd
        #region TotalLossSetOff
        /// <summary>
        /// The column names pair with TotalCurYrJSon and LossRemAftSetOffJSon (loss, set-off,
        /// balance), but the three classes are independent objects with no shared state.
        /// </summary>
        public class TotalLossSetOffJSon
        {
            public long TotHPlossCurYrSetoff { get; set; }
            public long TotBusLossSetoff { get; set; }
            public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
        }
        #endregion //TotalLossSetOff
        #region LossRemAftSetOff
        /// <summary>
        /// Written as plain longs; a negative value is accepted and serialized unchanged because
        /// nothing here checks ranges.
        /// </summary>
        public class LossRemAftSetOffJSon
        {
            public long BalHPlossCurYrAftSetoff { get; set; }
            public long BalBusLossAftSetoff { get; set; }
            public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
        }
        #endregion //LossRemAftSetOff
        #region ITR6
        /// <summary>
        /// Brought-forward schedule: most heads use the ITRJSon-level wrappers around IncBFLAJSon,
        /// while the three other-source and race-horse heads use classes nested here around
        /// IncBFLAWithPreJSon. It also carries a total section and one overall income figure.
        /// </summary>
        public class ScheduleBFLAJSon
        {
            #region BFLAEditFlag
            public string BFLAEditFlag { get; set; }
            /// <summary>
            /// Newtonsoft's default contract resolver calls a public bool
            /// ShouldSerialize&lt;PropertyName&gt;() method before writing that property. The
            /// method name must match BFLAEditFlag exactly, or the flag is always written,
            /// including as null.
            /// </summary>
            public bool ShouldSerializeBFLAEditFlag()
            {
                // null and "" both return false and the key is omitted; any other value, even " ",
                // returns true, so whitespace is written as is.
                if (string.IsNullOrEmpty(BFLAEditFlag))
                    return false;
                else
                    return true;
            }
            #endregion //BFLAEditFlag
            #region HP
            /// <summary>
            /// Resolves to HP1JSon at ITRJSon level, whose IncBFLA has the five-column IncBFLAJSon
            /// including BFlossPrevYrUndSameHeadSetoff.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public HP1JSon HP { get; set; }
            #endregion //HP
            #region BusProfExclSpecProf
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Busprofexclspecprof1JSon BusProfExclSpecProf { get; set; }
            #endregion //BusProfExclSpecProf
            #region ProfGainUs115B
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Profgainus115b2JSon ProfGainUs115B { get; set; }
            #endregion //ProfGainUs115B
            #region SpeculationIncome
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Speculationincome1JSon SpeculationIncome { get; set; }
            #endregion //SpeculationIncome
            #region SpecifiedBusIncome
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Specifiedbusincome1JSon SpecifiedBusIncome { get; set; }
            #endregion //SpecifiedBusIncome
            #region STCG15Per
            /// <summary>
            /// The declared type name ends in "Jso"; it must match the class declared below
            /// exactly, so any rename has to change both places.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Stcg15per1Jso STCG15Per { get; set; }
            #endregion //STCG15Per
            #region STCG20Per
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Stcg20per1Json STCG20Per { get; set; }
            #endregion //STCG20Per
            #region STCG30Per
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Stcg30per1JSon STCG30Per { get; set; }
            #endregion //STCG30Per
            #region STCGAppRate
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Stcgapprate1JSon STCGAppRate { get; set; }
            #endregion //STCGAppRate
            #region STCGDTAARate
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Stcgdtaarate1JSon STCGDTAARate { get; set; }
            #endregion //STCGDTAARate
            #region LTCG10Per
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Ltcg10per1JSon LTCG10Per { get; set; }
            #endregion //LTCG10Per
            #region LTCG12_5Per
            /// <summary>
            /// Like its neighbours, the key "LTCG12_5Per" keeps the underscore because it comes
            /// straight from the property name.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Ltcg12_5per1JSon LTCG12_5Per { get; set; }
            #endregion //LTCG12_5Per
            #region LTCG20Per
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Ltcg20per1JSon LTCG20Per { get; set; }
            #endregion //LTCG20Per
            #region LTCGDTAARate
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Ltcgdtaarate1JSon LTCGDTAARate { get; set; }
            #endregion //LTCGDTAARate
            #region OthSrcExclRaceHorse
            /// <summary>
            /// Resolves to the class nested in ScheduleBFLAJSon, so this head is written with
            /// IncBFLAWithPreJSon's four columns instead of IncBFLAJSon's five.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }
            #endregion OthSrcExclRaceHorse
            #region ProfitFrmRaceHorse
            /// <summary>
            /// Uses the nested ProfitFrmRaceHorseJson (lower-case "son"), not
            /// Profitfrmracehorse1JSon or the ITRJSon-level ProfitFrmRaceHorseJSon, all of which
            /// are separate types.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ProfitFrmRaceHorseJson ProfitFrmRaceHorse { get; set; }
            #endregion //ProfitFrmRaceHorse
            #region IncOSDTAA
            /// <summary>
            /// Nested IncOSDTAAJson here, distinct by letter case from the ITRJSon-level
            /// IncOSDTAAJSon that ScheduleCYLAJSon uses.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncOSDTAAJson IncOSDTAA { get; set; }
            #endregion //IncOSDTAA
            #region TotalbflosssetoffJSon
            /// <summary>
            /// Three running totals of the set-off columns; like every total in these classes, it
            /// is filled by the caller and not summed here.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public TotalbflosssetoffJSon TotalBFLossSetOff { get; set; }
            #endregion //TotalbflosssetoffJSon
            #region IncomeOfCurrYrAftCYLABFLA
            /// <summary>
            /// The only scalar amount on ScheduleBFLAJSon; being a long it carries no
            /// NullValueHandling and is written even when 0 under default settings.
            /// </summary>
            public long IncomeOfCurrYrAftCYLABFLA { get; set; }

            #endregion //IncomeOfCurrYrAftCYLABFLA
            #region OthSrcExclRaceHorse
            /// <summary>
            /// Nested so that it can use IncBFLAWithPreJSon; code outside this class must name it
            /// ScheduleBFLAJSon.OthSrcExclRaceHorseJson.
            /// </summary>
            public class OthSrcExclRaceHorseJson
            {
                #region IncBFLA
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAWithPreJSon IncBFLA { get; set; }
                #endregion //IncBFLA
            }
            #endregion //OthSrcExclRaceHorse

            #region ProfitFrmRaceHorse
            public class ProfitFrmRaceHorseJson
            {
                #region IncBFLA
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAWithPreJSon IncBFLA { get; set; }
                #endregion //IncBFLA
            }
            #endregion //ProfitFrmRaceHorse

            #region IncOSDTAA
            public class IncOSDTAAJson
            {
                #region IncBFLA
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAWithPreJSon IncBFLA { get; set; }
                #endregion //IncBFLA
            }
            #endregion
            #region PrvYrlosssetoff
            /// <summary>
            /// Four-column brought-forward row: compared with IncBFLAJSon it has no
            /// BFlossPrevYrUndSameHeadSetoff, so those heads never emit that key.
            /// </summary>
            public class IncBFLAWithPreJSon
            {
                /// <summary>
                /// Carries the head's income figure across from the current-year schedule by value;
                /// nothing here links it to the matching ScheduleCYLAJSon object, so the two can
                /// differ.
                /// </summary>
                public long IncOfCurYrUndHeadFromCYLA { get; set; }
                public long BFUnabsorbedDeprSetoff { get; set; }
                public long BFAllUs35Cl4Setoff { get; set; }
                public long IncOfCurYrAfterSetOffBFLosses { get; set; }
            }
            #endregion //PrvYrlosssetoff
        }
        #endregion //ITR6
        #region HP
        /// <summary>
        /// This and the following wrappers each hold one null-ignored IncBFLAJSon, mirroring the
        /// current-year wrappers but with the brought-forward row; each is a separate type so that
        /// the parent can key it separately.
        /// </summary>
        public class HP1JSon
        {
            #region IncBFLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncBFLAJSon IncBFLA { get; set; }
            #endregion //IncBFLA
        }
        #endregion //HP
        #region Busprofexclspecprof1
        public class Busprofexclspecprof1JSon
        {
            #region IncBFLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncBFLAJSon IncBFLA { get; set; }
            #endregion //IncBFLA
        }
        #endregion //Busprofexclspecprof1
        #region Profgainus115b2
        /// <summary>
        /// The "2" in the name makes this a type distinct from ScheduleCYLAJSon.ProfGainUs115BJSon;
        /// the two share no members.
        /// </summary>
        public class Profgainus115b2JSon
        {
            #region IncBFLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncBFLAJSon IncBFLA { get; set; }
            #endregion //IncBFLA
        }
        #endregion //Profgainus115b2
        #region Speculationincome1
        public class Speculationincome1JSon
        {
            #region IncBFLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncBFLAJSon IncBFLA { get; set; }
            #endregion //IncBFLA
        }
        #endregion //Speculationincome1
        #region Specifiedbusincome1
        public class Specifiedbusincome1JSon
        {
            #region IncBFLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncBFLAJSon IncBFLA { get; set; }
            #endregion //IncBFLA
        }
        #endregion //Specifiedbusincome1
        #region Stcg15per1
        public class Stcg15per1Jso
        {
            #region IncBFLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncBFLAJSon IncBFLA { get; set; }
            #endregion //IncBFLA
        }
        #endregion //Stcg15per1
        #region Stcg20per1
        public class Stcg20per1Json
        {
            #region IncBFLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncBFLAJSon IncBFLA { get; set; }
            #endregion //IncBFLA
        }
        #endregion //Stcg20per1
        #region Stcg30per1
        public class Stcg30per1JSon
        {
            #region IncBFLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncBFLAJSon IncBFLA { get; set; }
            #endregion //IncBFLA
        }
        #endregion //Stcg30per1
        #region Stcgapprate1
        public class Stcgapprate1JSon
        {
            #region IncBFLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncBFLAJSon IncBFLA { get; set; }
            #endregion //IncBFLA
        }
        #endregion //Stcgapprate1
        #region Stcgdtaarate1
        public class Stcgdtaarate1JSon
        {
            #region IncBFLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncBFLAJSon IncBFLA { get; set; }
            #endregion //IncBFLA
        }
        #endregion //Stcgdtaarate1
        #region Ltcg10per1
        public class Ltcg10per1JSon
        {
            #region IncBFLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncBFLAJSon IncBFLA { get; set; }
            #endregion //IncBFLA
        }
        #endregion //Ltcg10per1
        #region Ltcg12_5per1
        public class Ltcg12_5per1JSon
        {
            #region IncBFLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncBFLAJSon IncBFLA { get; set; }
            #endregion //IncBFLA
        }
        #endregion //Ltcg12_5per1
        #region Ltcg20per1
        public class Ltcg20per1JSon
        {
            #region IncBFLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncBFLAJSon IncBFLA { get; set; }
            #endregion //IncBFLA
        }
        #endregion //Ltcg20per1
        #region Ltcgdtaarate1
        public class Ltcgdtaarate1JSon
        {
            #region IncBFLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncBFLAJSon IncBFLA { get; set; }
            #endregion //IncBFLA
        }
        #endregion //Ltcgdtaarate1
        #region Profitfrmracehorse1
        /// <summary>
        /// Same shape as the other brought-forward wrappers; ScheduleBFLAJSon's race-horse property
        /// is typed as its nested ProfitFrmRaceHorseJson instead.
        /// </summary>
        public class Profitfrmracehorse1JSon
        {
            #region IncBFLA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncBFLAJSon IncBFLA { get; set; }
            #endregion //IncBFLA
        }
        #endregion //Profitfrmracehorse1
        #region PrvYrlosssetoff
        /// <summary>
        /// Five-column brought-forward row; relative to IncBFLAWithPreJSon it adds
        /// BFlossPrevYrUndSameHeadSetoff, and the other four keys are spelled identically, so both
        /// rows deserialize common keys the same way.
        /// </summary>
        public class IncBFLAJSon
        {
            public long IncOfCurYrUndHeadFromCYLA { get; set; }
            public long BFlossPrevYrUndSameHeadSetoff { get; set; }
            public long BFUnabsorbedDeprSetoff { get; set; }
            public long BFAllUs35Cl4Setoff { get; set; }
            /// <summary>
            /// Stored as given and not computed from the three set-off columns above it.
            /// </summary>
            public long IncOfCurYrAfterSetOffBFLosses { get; set; }
        }
        #endregion //PrvYrlosssetoff
        #region Totalbflosssetoff1
        /// <summary>
        /// Key names use a lower-case "cl4" in TotAllUs35cl4Setoff, while the rows use
        /// BFAllUs35Cl4Setoff; JSON keys follow these exact spellings.
        /// </summary>
        public class TotalbflosssetoffJSon
        {
            public long TotBFLossSetoff { get; set; }
            public long TotUnabsorbedDeprSetoff { get; set; }
            public long TotAllUs35cl4Setoff { get; set; }

        }
        #endregion //Totalbflosssetoff1
        #region ScheduleCFL
        public partial class ScheduleCFLJson
        {
            #region LossCFFromPrev9thYearFromAY
            /// <summary>
            /// Nine earlier-year slots, ordered from the ninth prior year down to the previous
            /// year; each is null-ignored, so a return that fills fewer years omits the rest.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public LossCFFromPrev9thYearFromAYJson LossCFFromPrev9thYearFromAY { get; set; }
            #endregion //LossCFFromPrev9thYearFromAY
            #region LossCFFromPrev8thYearFromAY
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public LossCFFromPrev8thYearFromAYJson LossCFFromPrev8thYearFromAY { get; set; }
            #endregion //LossCFFromPrev8thYearFromAY
            #region LossCFFromPrev7thYearFromAY
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public LossCFFromPrev7thYearFromAYJson LossCFFromPrev7thYearFromAY { get; set; }
            #endregion //LossCFFromPrev7thYearFromAY
            #region LossCFFromPrev6thYearFromAY
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public LossCFFromPrev6thYearFromAYJson LossCFFromPrev6thYearFromAY { get; set; }
            #endregion //LossCFFromPrev6thYearFromAY
            #region LossCFFromPrev5thYearFromAY
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public LossCFFromPrev5thYearFromAYJson LossCFFromPrev5thYearFromAY { get; set; }
            #endregion //LossCFFromPrev5thYearFromAY
            #region LossCFFromPrev4thYearFromAY
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public LossCFFromPrev4thYearFromAYJson LossCFFromPrev4thYearFromAY { get; set; }
            #endregion //LossCFFromPrev4thYearFromAY
            #region LossCFFromPrev3rdYearFromAY
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public LossCFFromPrev3rdYearFromAYJson LossCFFromPrev3rdYearFromAY { get; set; }
            #endregion //LossCFFromPrev3rdYearFromAY
            #region LossCFFromPrev2ndYearFromAY
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public LossCFFromPrev2ndYearFromAYJson LossCFFromPrev2ndYearFromAY { get; set; }
            #endregion //LossCFFromPrev2ndYearFromAY
            #region LossCFFromPrevYrToAY
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public LossCFFromPrevYrToAYJson LossCFFromPrevYrToAY { get; set; }
            #endregion //LossCFFromPrevYrToAY

            #region LossCFCurrentAssmntYear
            /// <summary>
            /// LossCFCurrentAssmntYear and the year-suffixed slots below are separate properties
            /// with separate types, each written under its own key, such as
            /// "LossCFCurrentAssmntYear2021".
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public LossCFCurrentAssmntYearJson LossCFCurrentAssmntYear { get; set; }
            #endregion //LossCFCurrentAssmntYear

            #region LossCFCurrentAssmntYear
            /// <summary>
            /// The region labels repeat "LossCFCurrentAssmntYear" for each of these slots, but the
            /// property name, and so the JSON key, carries the year suffix.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021 { get; set; }
            #endregion //LossCFCurrentAssmntYear
           
            #region LossCFCurrentAssmntYear
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public LossCFCurrentAssmntYear2022Json LossCFCurrentAssmntYear2022 { get; set; }
            #endregion //LossCFCurrentAssmntYear

            #region LossCFCurrentAssmntYear
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public LossCFCurrentAssmntYear2023Json LossCFCurrentAssmntYear2023 { get; set; }
            #endregion //LossCFCurrentAssmntYear

            #region LossCFCurrentAssmntYear
            /// <summary>
            /// Setting one year slot has no effect on the others; each year's object is independent
            /// and is dropped from the output when null.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public LossCFCurrentAssmntYear2024Json LossCFCurrentAssmntYear2024 { get; set; }
            #endregion //LossCFCurrentAssmntYear


            #region LossCFCurrentAssmntYear
            /// <summary>
            /// The last year slot; any slot left null produces no key at all rather than an empty
            /// object.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public LossCFCurrentAssmntYear2025Json LossCFCurrentAssmntYear2025 { get; set; }
            #endregion //LossCFCurrentAssmntYear


            #region TotalOfBFLossesEarlierYrs
            /// <summary>
            /// Total section over the earlier years; not computed from the year slots above.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }
            #endregion //TotalOfBFLossesEarlierYrs
            #region AdjTotBFLossInBFLA
            /// <summary>
            /// Set independently of ScheduleBFLAJSon.TotalBFLossSetOff; any agreement between the
            /// two is kept by the caller.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }
            #endregion //AdjTotBFLossInBFLA

            #region CurrentAYloss
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public CurrentAYlossJson CurrentAYloss { get; set; }
            #endregion //CurrentAYloss

            #region CurrentYearDistrUnitHolder
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public CurrentYearDistrUnitHolderJson CurrentYearDistrUnitHolder { get; set; }
            #endregion //CurrentYearDistrUnitHolder

            #region CurrentYearLossCF
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public CurrentYearLossCFJson CurrentYearLossCF { get; set; }
            #endregion //CurrentYearLossCF

            #region TotalLossCFSummary
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }
            #endregion //TotalLossCFSummary
            #region CurrentYearLossCF
            /// <summary>
            /// Nested in ScheduleCFLJson, so it is named ScheduleCFLJson.CurrentYearLossCFJson from
            /// outside; it only wraps one loss-summary object.
            /// </summary>
            public class CurrentYearLossCFJson
            {
                #region LossSummaryDetail
                /// <summary>
                /// A null LossSummaryDetail leaves this wrapper written as {} when the wrapper
                /// itself is set.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LosssummarydetailJSon LossSummaryDetail { get; set; }
                #endregion //LossSummaryDetail
            }
            #endregion //CurrentYearLossCF
        }
        #endregion //ScheduleCFL
	}
        #endregion //ITR6
    }
	#endregion
}
