/*
 * Plain data classes that Newtonsoft.Json turns into JSON and reads back, for set-off and
 * carry-forward amounts: current-year set-off totals, a brought-forward block for each category, a
 * year-by-year carried-forward table, and a list of per-year rows with their totals. They hold no
 * logic beyond property storage and the serialisation hooks. The shape of the JSON comes from how
 * the properties nest and from two Newtonsoft conventions. Properties marked
 * NullValueHandling.Ignore are left out when null. A public ShouldSerializeX method, which
 * Newtonsoft finds by name and calls before writing property X, drops a zero amount or an empty
 * flag. Many wrapper classes differ only in name and wrap the same inner type, so the JSON key
 * alone tells those sections apart.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System;
using System.Collections.Generic;
using System.Xml.Schema;

namespace BriteRex.API21
{
	#region ITR3U_25MainJson
	public partial class ITR3U_25MainJson
	{
		#region ITRJSon
		public partial class ITRJSon
		{
			#region ScheduleCYLAJSon
			public partial class ScheduleCYLAJSon
			{
				#region IncCYLAJson
				public partial class IncCYLAJson
				{
					/// <summary>
					/// Held as a long, so only whole amounts fit; if the JSON has no such key,
					/// reading leaves it at 0.
					/// </summary>
					public long IncOfCurYrAfterSetOff { get; set; } //amount<totalIncOfCurYrSetOff
				}
				#endregion
				#region TotalLossSetOffJson
				/// <summary>
				/// This class has no ShouldSerialize methods, so all three amounts are written even
				/// when zero, unlike the carry-forward detail types further down.
				/// </summary>
				public class TotalLossSetOffJson
				{
					public long TotHPlossCurYrSetoff { get; set; }//amount<totHPlossCurYrSetoff
					public long TotBusLossSetoff { get; set; } //amount<totBusLossSetoff
					public long TotOthSrcLossNoRaceHorseSetoff { get; set; } //amount<totOthSrcLossNoRaceHorseSetoff
				}
				#endregion
				#region LossRemAftSetOffJson
				/// <summary>
				/// Same three-long shape as TotalLossSetOffJson, and likewise every amount is
				/// written, zero included.
				/// </summary>
				public class LossRemAftSetOffJson
				{
					public long BalHPlossCurYrAftSetoff { get; set; } //amount<balHPlossCurYrAftSetoff
					public long BalBusLossAftSetoff { get; set; } //amount<balBusLossAftSetoff
					public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; } //amount<balOthSrcLossNoRaceHorseAftSetoff
				}
				#endregion
			}
			#endregion ScheduleCYLAJSon

			/// <summary>
			/// One property per category, each wrapping an IncBFLA block, plus a totals block and a
			/// closing amount. Seven sections carry NullValueHandling.Ignore and vanish when null.
			/// Salary, the nine capital-gain sections and TotalBFLossSetOff do not, so under
			/// Newtonsoft's default settings an unset one is written as JSON null.
			/// </summary>
			public class ScheduleBFLAJSon
			{
				public string BFLAEditFlag { get; set; }
				/// <summary>
				/// Newtonsoft calls this by name before writing BFLAEditFlag. Because IsNullOrEmpty
				/// is used, both null and an empty string leave the key out;
				/// NullValueHandling.Ignore alone would still write an empty string.
				/// </summary>
				public bool ShouldSerializeBFLAEditFlag()
				{
					if (String.IsNullOrEmpty(BFLAEditFlag))
						return false;
					else
						return true;
				}

				/// <summary>
				/// Has no Ignore attribute, unlike HP below, so a null Salary still produces a key
				/// with a null value under default settings.
				/// </summary>
				public SalaryJSon Salary { get; set; }

				#region HPBFLAJSon
				/// <summary>
				/// When HP is null, the key is dropped from the output entirely, so a category with
				/// no data can simply be left unset.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public HPBFLAJSon HP { get; set; }
				#endregion
				#region BusProfExclSpecProfBFLAJSon
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public BusProfExclSpecProfBFLAJSon BusProfExclSpecProf { get; set; }
				#endregion
				#region SpeculativeIncBFLAJSon
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public SpeculativeIncBFLAJSon SpeculativeInc { get; set; }
				#endregion
				#region SpecifiedIncBFLAJSon
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public SpecifiedIncBFLAJSon SpecifiedInc { get; set; }
				#endregion
				/// <summary>
				/// STCG15Per through LTCGDTAARate have no null handling, so each of these nine
				/// sections should be set before serialising, or it comes out as null.
				/// </summary>
				public STCG15PerBFLAJSon STCG15Per { get; set; }
				public STCG20PerBFLAJSon STCG20Per { get; set; }
				public STCG30PerBGLAJson STCG30Per { get; set; }
				public STCGAppRateBFLAJson STCGAppRate { get; set; }
				public STCGDTAARateBFLAJson STCGDTAARate { get; set; }
				public LTCG10PerBFLAJson LTCG10Per { get; set; }
				public LTCG12_5PerBFLAJson LTCG12_5Per { get; set; }
				public LTCG20PerBFLAJson LTCG20Per { get; set; }
				public LTCGDTAARateBFLAJson LTCGDTAARate { get; set; }
				#region OthSrcExclRaceHorseJson
				/// <summary>
				/// OthSrcExclRaceHorse and IncOSDTAA wrap a different inner type from the sections
				/// above; see OthSrcExclRaceHorseIncBFLAJson.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }
				#endregion
				#region OthSrcRaceHorseBFLAJson
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public OthSrcRaceHorseBFLAJson OthSrcRaceHorse { get; set; }
				#endregion
				#region IncOSDTAAJson
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public IncOSDTAAJson IncOSDTAA { get; set; }
				#endregion
				/// <summary>
				/// Like the capital-gain sections, this carries no Ignore attribute and is written
				/// as null if unset.
				/// </summary>
				public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }
				/// <summary>
				/// A top-level long with no ShouldSerialize companion, so it is written even when
				/// it is zero.
				/// </summary>
				public long IncomeOfCurrYrAftCYLABFLA { get; set; }//long<=amount

				#region SalaryJSon
				/// <summary>
				/// Salary uses its own two-amount inner type rather than the five-field IncBFLAJSon
				/// that most other sections share.
				/// </summary>
				public class SalaryJSon
				{
					public SalaryOthSrcIncBFLAJson IncBFLA { get; set; }
					#region SalaryOthSrcIncBFLAJson
					/// <summary>
					/// Both amounts lack a ShouldSerialize method, so both are always written.
					/// </summary>
					public class SalaryOthSrcIncBFLAJson
					{
						public long IncOfCurYrUndHeadFromCYLA { get; set; }//long<=amount
						public long IncOfCurYrAfterSetOffBFLosses { get; set; }//long<=amount

					}
					#endregion
				}
				#endregion

				#region HPBFLAJSon
				/// <summary>
				/// HPBFLAJSon and thirteen more wrappers below hold nothing but an IncBFLA of type
				/// IncBFLAJSon. Each category thus gets its own type while producing an identical
				/// object containing one IncBFLA key.
				/// </summary>
				public class HPBFLAJSon
				{
					public IncBFLAJSon IncBFLA { get; set; }
				}
				#endregion

				#region BusProfExclSpecProfBFLAJSon
				public class BusProfExclSpecProfBFLAJSon
				{
					public IncBFLAJSon IncBFLA { get; set; }
				}
				#endregion

				#region SpeculativeIncBFLAJSon
				public class SpeculativeIncBFLAJSon
				{
					public IncBFLAJSon IncBFLA { get; set; }

				}
				#endregion

				#region SpecifiedIncBFLAJSon
				public class SpecifiedIncBFLAJSon
				{
					public IncBFLAJSon IncBFLA { get; set; }
				}
				#endregion

				#region STCG15PerBFLAJSon
				public class STCG15PerBFLAJSon
				{
					public IncBFLAJSon IncBFLA { get; set; }

				}
				#endregion

				#region STCG20PerBFLAJSon
				public class STCG20PerBFLAJSon
				{
					public IncBFLAJSon IncBFLA { get; set; }
				}
				#endregion

				#region STCG30PerBGLAJson
				/// <summary>
				/// Same single-IncBFLA shape as the others; the BGLA spelling in the type name does
				/// not reach the JSON, because the key comes from the property name STCG30Per.
				/// </summary>
				public class STCG30PerBGLAJson
				{
					public IncBFLAJSon IncBFLA { get; set; }

				}
				#endregion

				#region STCGAppRateBFLAJson
				public class STCGAppRateBFLAJson
				{
					public IncBFLAJSon IncBFLA { get; set; }
				}
				#endregion

				#region STCGDTAARateBFLAJson
				public class STCGDTAARateBFLAJson
				{
					public IncBFLAJSon IncBFLA { get; set; }
				}
				#endregion

				#region LTCG10PerBFLAJson
				public class LTCG10PerBFLAJson
				{
					public IncBFLAJSon IncBFLA { get; set; }
				}
				#endregion

				#region LTCG12_5PerBFLAJson
				public class LTCG12_5PerBFLAJson
				{
					public IncBFLAJSon IncBFLA { get; set; }
				}
				#endregion

				#region LTCG20PerBFLAJson
				public class LTCG20PerBFLAJson
				{
					public IncBFLAJSon IncBFLA { get; set; }
				}
				#endregion

				#region LTCGDTAARateBFLAJson
				public class LTCGDTAARateBFLAJson
				{
					public IncBFLAJSon IncBFLA { get; set; }
				}
				#endregion

				#region OthSrcExclRaceHorseJson
				/// <summary>
				/// This wraps OthSrcExclRaceHorseIncBFLAJson instead of IncBFLAJSon, so the section
				/// has no BFlossPrevYrUndSameHeadSetoff field.
				/// </summary>
				public class OthSrcExclRaceHorseJson
				{
					public OthSrcExclRaceHorseIncBFLAJson IncBFLA { get; set; }
				}
				#endregion

				#region OthSrcExclRaceHorseIncBFLAJson
				/// <summary>
				/// Four amounts with no ShouldSerialize methods, so every field is written, zeros
				/// included. OthSrcExclRaceHorse and IncOSDTAA share it.
				/// </summary>
				public class OthSrcExclRaceHorseIncBFLAJson
				{
					public long IncOfCurYrUndHeadFromCYLA { get; set; }//long<=amount
					public long BFUnabsorbedDeprSetoff { get; set; }//long<=amount
					public long BFAllUs35Cl4Setoff { get; set; }//long<=amount
					public long IncOfCurYrAfterSetOffBFLosses { get; set; }//long<=amount

				}
				#endregion

				#region OthSrcRaceHorseBFLAJson
				/// <summary>
				/// Despite the similar name, this returns to the common IncBFLAJSon type, with its
				/// conditional brought-forward field.
				/// </summary>
				public class OthSrcRaceHorseBFLAJson
				{
					public IncBFLAJSon IncBFLA { get; set; }
				}
				#endregion

				#region IncOSDTAAJson
				/// <summary>
				/// Reuses the other-source inner type, so its JSON matches OthSrcExclRaceHorse
				/// apart from the key.
				/// </summary>
				public class IncOSDTAAJson
				{
					public OthSrcExclRaceHorseIncBFLAJson IncBFLA { get; set; }
				}
				#endregion

				#region TotalBFLossSetOffJson
				/// <summary>
				/// The three totals are unconditional longs and are always present in the output.
				/// </summary>
				public class TotalBFLossSetOffJson
				{
					public long TotBFLossSetoff { get; set; }//amount<totBFLossSetoff
					public long TotUnabsorbedDeprSetoff { get; set; }//amount<totUnabsorbedDeprSetoff
					public long TotAllUs35cl4Setoff { get; set; }//long<=totalAllUs35cl4Setoff
				}
				#endregion

				#region IncBFLAJSon
				/// <summary>
				/// The inner block shared by fourteen wrappers. Only BFlossPrevYrUndSameHeadSetoff
				/// is conditional; the other four amounts are always written.
				/// </summary>
				public class IncBFLAJSon
				{
					public long IncOfCurYrUndHeadFromCYLA { get; set; }//long<=amount
					public long BFlossPrevYrUndSameHeadSetoff { get; set; }//long<=amount
					/// <summary>
					/// Newtonsoft pairs this with the property by its name. Example: a value of 0
					/// leaves the key out, while 5000 or -5000 is written. On reading, an absent
					/// key leaves the long at 0, so a zero survives the round trip.
					/// </summary>
					public bool ShouldSerializeBFlossPrevYrUndSameHeadSetoff()
					{
						if (BFlossPrevYrUndSameHeadSetoff != 0) return true; else return false;
					}
					public long BFUnabsorbedDeprSetoff { get; set; }//long<=amount
					public long BFAllUs35Cl4Setoff { get; set; }//long<=amount
					public long IncOfCurYrAfterSetOffBFLosses { get; set; }//long<=amount
				}
				#endregion

			}

			/// <summary>
			/// The carry-forward table has fifteen year slots, each dropped when null, then four
			/// summary sections with no null handling. The slots fall into three groups by detail
			/// type. The seven oldest slots use CarryFwdLossDetailSpcfBusJson. The next four use
			/// CarryFwdLossWithoutSpecBusOSJson. The last four use CarryFwdLossDetailJson.
			/// </summary>
			public class ScheduleCFLJSon
			{
				/// <summary>
				/// Every year slot is marked Ignore, so only the years that have data need to be
				/// set.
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
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public LossCFFromPrev4thYearFromAYJson LossCFFromPrev4thYearFromAY { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public LossCFFromPrev3rdYearFromAYJson LossCFFromPrev3rdYearFromAY { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public LossCFFromPrev2ndYearFromAYJson LossCFFromPrev2ndYearFromAY { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public LossCFFromPrevYrToAYJson LossCFFromPrevYrToAY { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public LossCFCurrentAssmntYearJson LossCFCurrentAssmntYear { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021 { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public LossCFCurrentAssmntYear2022Json LossCFCurrentAssmntYear2022 { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public LossCFCurrentAssmntYear2023Json LossCFCurrentAssmntYear2023 { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public LossCFCurrentAssmntYear2024Json LossCFCurrentAssmntYear2024 { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public LossCFCurrentAssmntYear2025Json LossCFCurrentAssmntYear2025 { get; set; }
				/// <summary>
				/// These four summary sections lack the attribute and appear as null under default
				/// settings when left unset.
				/// </summary>
				public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }
				public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }
				public CurrentAYlossJson CurrentAYloss { get; set; }
				public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }

				#region LossCFFromPrev9thYearFromAYJson
				/// <summary>
				/// This slot and the six after it, through LossCFFromPrev3rdYearFromAYJson, wrap
				/// CarryFwdLossDetailSpcfBusJson. For those years only a filing date and
				/// LossFrmSpecifiedBusCF can be sent.
				/// </summary>
				public class LossCFFromPrev9thYearFromAYJson
				{
					public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
				}
				#endregion

				#region LossCFFromPrev8thYearFromAYJson
				public class LossCFFromPrev8thYearFromAYJson
				{
					public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
				}
				#endregion
				#region LossCFFromPrev7thYearFromAYJson
				public class LossCFFromPrev7thYearFromAYJson
				{
					public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
				}
				#endregion
				#region LossCFFromPrev6thYearFromAYJson
				public class LossCFFromPrev6thYearFromAYJson
				{
					public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
				}
				#endregion
				#region LossCFFromPrev5thYearFromAYJson
				public class LossCFFromPrev5thYearFromAYJson
				{
					public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
				}
				#endregion
				#region LossCFFromPrev4thYearFromAYJson
				public class LossCFFromPrev4thYearFromAYJson
				{
					public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
				}
				#endregion
				#region LossCFFromPrev3rdYearFromAYJson
				public class LossCFFromPrev3rdYearFromAYJson
				{
					public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
				}
				#endregion
				#region LossCFFromPrev2ndYearFromAYJson
				public class LossCFFromPrev2ndYearFromAYJson
				{
					/// <summary>
					/// From this slot on, the detail type adds TotalHPPTILossCF, BrtFwdBusLoss,
					/// AdjustAccTax115BACAmt, BusLossOthThanSpecLossCF and the STCG and LTCG
					/// totals.
					/// </summary>
					public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
				}
				#endregion
				#region LossCFFromPrevYrToAYJson
				public class LossCFFromPrevYrToAYJson
				{
					public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
				}
				#endregion
				#region LossCFCurrentAssmntYearJson
				public class LossCFCurrentAssmntYearJson
				{
					public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
				}
				#endregion
				#region LossCFCurrentAssmntYear2021Json
				public class LossCFCurrentAssmntYear2021Json
				{
					public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
				}
				#endregion
				#region LossCFCurrentAssmntYear2022
				public class LossCFCurrentAssmntYear2022Json
				{
					/// <summary>
					/// This slot and the three after it use the fullest detail type, which also
					/// carries LossFrmSpecBusCF and OthSrcLossRaceHorseCF.
					/// </summary>
					public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
				}
				#endregion
				#region LossCFCurrentAssmntYear2023
				public class LossCFCurrentAssmntYear2023Json
				{
					public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
				}
				#endregion
				#region LossCFCurrentAssmntYear2024
				public class LossCFCurrentAssmntYear2024Json
				{
					public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
				}
				#endregion
				#region LossCFCurrentAssmntYear2025
				public class LossCFCurrentAssmntYear2025Json
				{
					public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
				}
				#endregion
				#region CarryFwdLossDetailJson
				/// <summary>
				/// Every long here has a ShouldSerialize companion, so an amount of zero is left
				/// out, including the fields noted as required. A detail where all nine amounts are
				/// zero serialises with DateOfFiling alone.
				/// </summary>
				public class CarryFwdLossDetailJson
				{
					/// <summary>
					/// Stored as a plain string with no parsing or format check; it has no
					/// companion method, so a null is written under default settings.
					/// </summary>
					public string DateOfFiling { get; set; }

					public long TotalHPPTILossCF { get; set; }//required
					/// <summary>
					/// Example: TotalHPPTILossCF = 0 drops the key; TotalHPPTILossCF = 120000
					/// writes it. The same rule is repeated for each amount below.
					/// </summary>
					public bool ShouldSerializeTotalHPPTILossCF()
					{
						if (TotalHPPTILossCF != 0) return true; else return false;
					}
					public long BrtFwdBusLoss { get; set; }//required
					public bool ShouldSerializeBrtFwdBusLoss()
					{
						if (BrtFwdBusLoss != 0) return true; else return false;
					}
					public long AdjustAccTax115BACAmt { get; set; }//required
					public bool ShouldSerializeAdjustAccTax115BACAmt()
					{
						if (AdjustAccTax115BACAmt != 0) return true; else return false;
					}

					public long BusLossOthThanSpecLossCF { get; set; }//required
					public bool ShouldSerializeBusLossOthThanSpecLossCF()
					{
						if (BusLossOthThanSpecLossCF != 0) return true; else return false;
					}
					public long LossFrmSpecBusCF { get; set; }//required
					public bool ShouldSerializeLossFrmSpecBusCF()
					{
						if (LossFrmSpecBusCF != 0) return true; else return false;
					}
					public long LossFrmSpecifiedBusCF { get; set; }//required
					public bool ShouldSerializeLossFrmSpecifiedBusCF()
					{
						if (LossFrmSpecifiedBusCF != 0) return true; else return false;
					}
					/// <summary>
					/// The STCG and LTCG totals follow the same zero rule, though they are not
					/// noted as required.
					/// </summary>
					public long TotalSTCGPTILossCF { get; set; }
					public bool ShouldSerializeTotalSTCGPTILossCF()
					{
						if (TotalSTCGPTILossCF != 0) return true; else return false;
					}
					public long TotalLTCGPTILossCF { get; set; }
					public bool ShouldSerializeTotalLTCGPTILossCF()
					{
						if (TotalLTCGPTILossCF != 0) return true; else return false;
					}
					public long OthSrcLossRaceHorseCF { get; set; }//required
					public bool ShouldSerializeOthSrcLossRaceHorseCF()
					{
						if (OthSrcLossRaceHorseCF != 0) return true; else return false;
					}
				}
				#endregion

				#region CarryFwdLossDetailSpcfBusJson
				/// <summary>
				/// The slimmest detail type: a filing date plus one conditional amount. If that
				/// amount is 0, only DateOfFiling is emitted.
				/// </summary>
				public class CarryFwdLossDetailSpcfBusJson
				{
					public string DateOfFiling { get; set; }
					public long LossFrmSpecifiedBusCF { get; set; }//required
					public bool ShouldSerializeLossFrmSpecifiedBusCF()
					{
						if (LossFrmSpecifiedBusCF != 0) return true; else return false;
					}
				}
				#endregion

				#region CarryFwdLossDetailWoBusOSJson
				/// <summary>
				/// Five conditional amounts. It matches CarryFwdLossWithoutSpecBusOSJson without
				/// BrtFwdBusLoss and AdjustAccTax115BACAmt.
				/// </summary>
				public class CarryFwdLossDetailWoBusOSJson
				{
					public string DateOfFiling { get; set; }
					public long TotalHPPTILossCF { get; set; }//required
					public bool ShouldSerializeTotalHPPTILossCF()
					{
						if (TotalHPPTILossCF != 0) return true; else return false;
					}
					public long BusLossOthThanSpecLossCF { get; set; }//required
					public bool ShouldSerializeBusLossOthThanSpecLossCF()
					{
						if (BusLossOthThanSpecLossCF != 0) return true; else return false;
					}
					public long LossFrmSpecifiedBusCF { get; set; }//required
					public bool ShouldSerializeLossFrmSpecifiedBusCF()
					{
						if (LossFrmSpecifiedBusCF != 0) return true; else return false;
					}
					public long TotalSTCGPTILossCF { get; set; }
					public bool ShouldSerializeTotalSTCGPTILossCF()
					{
						if (TotalSTCGPTILossCF != 0) return true; else return false;
					}
					public long TotalLTCGPTILossCF { get; set; }
					public bool ShouldSerializeTotalLTCGPTILossCF()
					{
						if (TotalLTCGPTILossCF != 0) return true; else return false;
					}
				}
				#endregion

				#region CarryFwdLossWithoutSpecBusOSJson
				/// <summary>
				/// Same as CarryFwdLossDetailJson minus LossFrmSpecBusCF and OthSrcLossRaceHorseCF;
				/// each of its seven amounts is omitted when zero.
				/// </summary>
				public class CarryFwdLossWithoutSpecBusOSJson
				{
					public string DateOfFiling { get; set; }
					public long TotalHPPTILossCF { get; set; }//required
					public bool ShouldSerializeTotalHPPTILossCF()
					{
						if (TotalHPPTILossCF != 0) return true; else return false;
					}
					public long BrtFwdBusLoss { get; set; }//required
					public bool ShouldSerializeBrtFwdBusLoss()
					{
						if (BrtFwdBusLoss != 0) return true; else return false;
					}
					public long AdjustAccTax115BACAmt { get; set; }//required
					public bool ShouldSerializeAdjustAccTax115BACAmt()
					{
						if (AdjustAccTax115BACAmt != 0) return true; else return false;
					}
					public long BusLossOthThanSpecLossCF { get; set; }//required
					public bool ShouldSerializeBusLossOthThanSpecLossCF()
					{
						if (BusLossOthThanSpecLossCF != 0) return true; else return false;
					}
					public long LossFrmSpecifiedBusCF { get; set; }//required
					public bool ShouldSerializeLossFrmSpecifiedBusCF()
					{
						if (LossFrmSpecifiedBusCF != 0) return true; else return false;
					}
					public long TotalSTCGPTILossCF { get; set; }
					public bool ShouldSerializeTotalSTCGPTILossCF()
					{
						if (TotalSTCGPTILossCF != 0) return true; else return false;
					}
					public long TotalLTCGPTILossCF { get; set; }
					public bool ShouldSerializeTotalLTCGPTILossCF()
					{
						if (TotalLTCGPTILossCF != 0) return true; else return false;
					}

				}
				#endregion

				#region TotalOfBFLossesEarlierYrsJson
				/// <summary>
				/// This and the other three summary wrappers each hold a single LossSummaryDetail,
				/// so all four summary rows share one shape and differ only by key.
				/// </summary>
				public class TotalOfBFLossesEarlierYrsJson
				{
					public LosssummarydetailJSon LossSummaryDetail { get; set; }
				}
				#endregion

				#region AdjTotBFLossInBFLAJson
				public class AdjTotBFLossInBFLAJson
				{
					public LosssummarydetailJSon LossSummaryDetail { get; set; }
				}
				#endregion

				#region TotalLossCFSummaryJson
				public class TotalLossCFSummaryJson
				{
					public LosssummarydetailJSon LossSummaryDetail { get; set; }
				}
				#endregion

				#region LosssummarydetailJSon
				/// <summary>
				/// A summary row of seven amounts with no ShouldSerialize methods. Unlike the
				/// per-year detail types, it writes every amount, zero included. It has no
				/// DateOfFiling, BrtFwdBusLoss or AdjustAccTax115BACAmt.
				/// </summary>
				public class LosssummarydetailJSon
				{
					public long TotalHPPTILossCF { get; set; }//amount<totalLossSetoffHPlossInTableASec1CofSch1
					public long BusLossOthThanSpecLossCF { get; set; }//amount<totalLossSetOffBusAndProLoss
					public long LossFrmSpecBusCF { get; set; }//amount<totalLossSetoffSpecuLossInTableASec1CofSch1
					public long LossFrmSpecifiedBusCF { get; set; }//amount<totalLossSetOffSpecifiedBusinessLoss
					public long TotalSTCGPTILossCF { get; set; }//amount<totalLossSetOffSTCGLoss
					public long TotalLTCGPTILossCF { get; set; }//amount<totalLossSetOffLTCGLoss
					public long OthSrcLossRaceHorseCF { get; set; }//amount<totalLossSetOffOSLoss
				}
				#endregion

				#region CurrentAYlossJson
				public class CurrentAYlossJson
				{
					public LosssummarydetailJSon LossSummaryDetail { get; set; }
				}
				#endregion
			}
			#region ITR3ScheduleUDJSon
			public partial class ITR3ScheduleUDJSon
			{

				/// <summary>
				/// Kept as a string, with no format check in this class.
				/// </summary>
				public string CurrAssYr { get; set; }

				public long CurBalCFNY { get; set; }//long<=amount

				public long CurAllowBalCFNY { get; set; }//long<=amount

				/// <summary>
				/// These are the per-year rows. A null list leaves the key out, while an empty list
				/// is still written as an empty JSON array.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<ScheduleUDJson> ScheduleUD { get; set; }

				/// <summary>
				/// The totals are separate settable values beside ScheduleUD. Keeping them
				/// consistent with the rows falls to whatever fills in the object.
				/// </summary>
				public long TotBFUDepritAmt { get; set; }//totBFUDepritAmt<=amount

				public long TotAdjustAccTax115BACAmt { get; set; }//totAdjustAccTax115BACAmt<=amount

				public long TotCurYrdepritSetoffInc { get; set; }//amount<=totCurYrdepritSetoffInc

				public long TotDepritBalCFNY { get; set; }//amount>=totDepritBalCFNY

				public long TotBFUAllowAmt { get; set; }//totBFUAllowAmt<=amount

				public long TotCurYrAllowSetoffInc { get; set; }//amount<=totCurYrAllowSetoffInc

				public long TotalBalCFNY { get; set; }//amount>=totalBalCFNY

				#region ScheduleUDJson
				public partial class ScheduleUDJson
				{
					/// <summary>
					/// Each row carries its own year string, independent of CurrAssYr on the
					/// parent.
					/// </summary>
					public string AssYr { get; set; }//required

					public long AmtBFUD { get; set; }//amount<=amtBFUD

					public long AdjustAccTax115BACAmt { get; set; }//amount<=adjustAccTax115BACAmt

					public long AmtDeprSOCY { get; set; }//amount<=amtDeprSOCY

					public long BalCFNY { get; set; }//amount>=balCFNY

					/// <summary>
					/// Like the other row amounts, this is a long, so an absent key reads back as
					/// 0.
					/// </summary>
					public long AmtBFUAllow { get; set; }//amount<=amtBFUAllow					
				}
				#endregion

			}
			#endregion ITR3ScheduleUDJSon

		}



		#endregion
		#endregion

	}
}
