/*
 * Declares plain data classes that mirror the nested objects of a tax-return JSON document, and
 * Newtonsoft.Json reads and writes them by reflection. The classes hold no logic and share no
 * state. A caller fills an object graph and then hands it to the serializer. Two rules decide
 * which keys appear in the output. A property marked with NullValueHandling.Ignore is left out
 * when it is null, and a long amount that has a matching ShouldSerialize method is left out when
 * it is zero. Members with neither rule are always written.
 */
using System.Xml.Serialization;
using System.Collections.Generic;
using System.Xml.Schema;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Dynamic;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
	public partial class ITR3_25MainJson
	{
		public partial class ITRJSon
		{
			public partial class ScheduleBFLAJSon
			{
				/// <summary>
				/// SpeculativeIncBFLAJSon and the wrapper classes that follow it down to
				/// LTCGDTAARateBFLAJson each hold one IncBFLAJSon under the key "IncBFLA". All of
				/// them serialize to the same shape. They differ only in which parent property
				/// refers to them.
				/// </summary>
				public class SpeculativeIncBFLAJSon
				{
					/// <summary>
					/// This property has no NullValueHandling attribute, so a null IncBFLA is
					/// handled by whatever null setting the serializer is given. The same holds for
					/// every wrapper in this group.
					/// </summary>
					public IncBFLAJSon IncBFLA { get; set; }
				}
				public class SpecifiedIncBFLAJSon
				{
					public IncBFLAJSon IncBFLA { get; set; }
				}
				public class STCG15PerBFLAJSon
				{
					public IncBFLAJSon IncBFLA { get; set; }
				}
				public class STCG20PerBFLAJSon
				{
					
					public IncBFLAJSon IncBFLA { get; set; }
					
				}
				public class STCG30PerBGLAJson
				{
					public IncBFLAJSon IncBFLA { get; set; }
				}
				public class STCGAppRateBFLAJson
				{
					public IncBFLAJSon IncBFLA { get; set; }
				}
				public class STCGDTAARateBFLAJson
				{
					public IncBFLAJSon IncBFLA { get; set; }
				}
				public class LTCG10PerBFLAJson
				{
					public IncBFLAJSon IncBFLA { get; set; }
				}
				public class LTCG12_5PerBFLAJson
				{
					public IncBFLAJSon IncBFLA { get; set; }
				}

				public class LTCG20PerBFLAJson
				{
					public IncBFLAJSon IncBFLA { get; set; }
				}
				public class LTCGDTAARateBFLAJson
				{
					public IncBFLAJSon IncBFLA { get; set; }
				}
				/// <summary>
				/// This wrapper uses OthSrcExclRaceHorseIncBFLAJson instead of IncBFLAJSon. That
				/// class has no previous-year same-head field and no zero check, so all four of its
				/// amounts are written even when they are zero.
				/// </summary>
				public class OthSrcExclRaceHorseJson
				{
					public OthSrcExclRaceHorseIncBFLAJson IncBFLA { get; set; }

				}
				public class OthSrcExclRaceHorseIncBFLAJson
				{
					public long IncOfCurYrUndHeadFromCYLA { get; set; }               
					public long BFUnabsorbedDeprSetoff { get; set; }
					public long BFAllUs35Cl4Setoff { get; set; }
					public long IncOfCurYrAfterSetOffBFLosses { get; set; }
				}
				public class OthSrcRaceHorseBFLAJson
				{
					public IncBFLAJSon IncBFLA { get; set; }
				}
				/// <summary>
				/// IncOSDTAAJson reuses the four-field shape of OthSrcExclRaceHorseIncBFLAJson, so
				/// its amounts are also written when they are zero.
				/// </summary>
				public class IncOSDTAAJson
				{
					public OthSrcExclRaceHorseIncBFLAJson IncBFLA { get; set; }
				}
				/// <summary>
				/// All three totals are plain longs with no ShouldSerialize method, so each one is
				/// written even when it is zero.
				/// </summary>
				public class TotalBFLossSetOffJson
				{
					public long TotBFLossSetoff { get; set; }
					public long TotUnabsorbedDeprSetoff { get; set; }
					public long TotAllUs35cl4Setoff { get; set; }
				}
				/// <summary>
				/// Of the five amounts in this class, only BFlossPrevYrUndSameHeadSetoff can be
				/// dropped from the output. The other four are always written.
				/// </summary>
				public class IncBFLAJSon
				{
					public long IncOfCurYrUndHeadFromCYLA { get; set; }
					public long BFlossPrevYrUndSameHeadSetoff { get; set; }
					/// <summary>
					/// Newtonsoft finds this method because its name is "ShouldSerialize" followed
					/// by the property name, and calls it while writing. If the property is renamed
					/// and this method is not, the zero check silently stops working. For example,
					/// a value of 0 returns false and the key is left out, while -5 returns true
					/// and is written. When the JSON is read back, a missing key leaves the
					/// property at its default of 0, so the value survives a round trip.
					/// </summary>
					public bool ShouldSerializeBFlossPrevYrUndSameHeadSetoff()
					{
					if(BFlossPrevYrUndSameHeadSetoff!=0) return true; //Nodes with Zero value will not be displayed in JSON
						else return false;
					}
					public long BFUnabsorbedDeprSetoff { get; set; }
					public long BFAllUs35Cl4Setoff { get; set; }
					public long IncOfCurYrAfterSetOffBFLosses { get; set; }
				}
			}
			/// <summary>
			/// Each year slot is an object that can be null, and the attribute drops the key of any
			/// null slot entirely. A slot set to an instance whose CarryFwdLossDetail is null still
			/// writes its key.
			/// </summary>
			public class ScheduleCFLJSon
			{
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
				/// The four summary members below have no NullValueHandling attribute. When they
				/// are null, the serializer's own null setting decides whether they are written.
				/// </summary>
				public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }
				public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }
				public CurrentAYlossJson CurrentAYloss { get; set; }
				public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }       
				
				/// <summary>
				/// The slots for the 9th through the 3rd previous year use
				/// CarryFwdLossDetailSpcfBusJson, which holds only a date and one amount. Changing
				/// a slot's detail type changes which keys that slot can write.
				/// </summary>
				public class LossCFFromPrev9thYearFromAYJson
				{
					public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
				}
				public class LossCFFromPrev8thYearFromAYJson
				{
					public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
				}
				public class LossCFFromPrev7thYearFromAYJson
				{
					public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
				}
				public class LossCFFromPrev6thYearFromAYJson
				{
					public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
				}
				public class LossCFFromPrev5thYearFromAYJson
				{
					public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
				}
				public class LossCFFromPrev4thYearFromAYJson
				{
					public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
				}
				public class LossCFFromPrev3rdYearFromAYJson
				{
					public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
				}
				/// <summary>
				/// From the 2nd previous year through LossCFCurrentAssmntYear2021, the slots switch
				/// to the seven-field CarryFwdLossWithoutSpecBusOSJson.
				/// </summary>
				public class LossCFFromPrev2ndYearFromAYJson
				{

					public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
				}
				public class LossCFFromPrevYrToAYJson
				{
					public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
				}
				public class LossCFCurrentAssmntYearJson
				{
					public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
				}
				public class LossCFCurrentAssmntYear2021Json
				{
					public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
				}
				/// <summary>
				/// From 2022 on, the slots use CarryFwdLossDetailJson. It adds LossFrmSpecBusCF and
				/// OthSrcLossRaceHorseCF to the seven-field shape.
				/// </summary>
				public class LossCFCurrentAssmntYear2022Json
				{
					public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
				}
				public class LossCFCurrentAssmntYear2023Json
				{
					public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
				}
				public class LossCFCurrentAssmntYear2024Json
				{
					public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
				}
				public class LossCFCurrentAssmntYear2025Json
				{
					public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
				}     

				/// <summary>
				/// DateOfFiling has no ShouldSerialize method and no attribute, so its output
				/// follows the serializer's null setting. Each long amount in this class is paired
				/// with a zero check. For example, an instance with only BrtFwdBusLoss set to 1200
				/// writes just DateOfFiling and BrtFwdBusLoss.
				/// </summary>
				public class CarryFwdLossDetailJson
				{
					public string DateOfFiling { get; set; }
					public long TotalHPPTILossCF { get; set; }
					/// <summary>
					/// Every check in this class uses the same test: any nonzero value is written,
					/// negative values included, and only exactly 0 is omitted.
					/// </summary>
					public bool ShouldSerializeTotalHPPTILossCF()
					{
						if (TotalHPPTILossCF != 0) return true; //Nodes with Zero value will not be displayed in JSON
						else return false;
					}
					public long BrtFwdBusLoss { get; set; }
					public bool ShouldSerializeBrtFwdBusLoss()
					{
						if (BrtFwdBusLoss != 0) return true; //Nodes with Zero value will not be displayed in JSON
						else return false;
					}
					public long AdjustAccTax115BACAmt { get; set; }
					public bool ShouldSerializeAdjustAccTax115BACAmt()
					{
						if (AdjustAccTax115BACAmt != 0) return true; //Nodes with Zero value will not be displayed in JSON
						else return false;
					}
					public long BusLossOthThanSpecLossCF { get; set; }
					public bool ShouldSerializeBusLossOthThanSpecLossCF()
					{
						if (BusLossOthThanSpecLossCF != 0) return true; //Nodes with Zero value will not be displayed in JSON
						else return false;
					}
					public long LossFrmSpecBusCF { get; set; }
					public bool ShouldSerializeLossFrmSpecBusCF()
					{
						if (LossFrmSpecBusCF != 0) return true; //Nodes with Zero value will not be displayed in JSON
						else return false;
					}
					public long LossFrmSpecifiedBusCF { get; set; }
					public bool ShouldSerializeLossFrmSpecifiedBusCF()
					{
						if (LossFrmSpecifiedBusCF != 0) return true; //Nodes with Zero value will not be displayed in JSON
						else return false;
					}
					public long TotalSTCGPTILossCF { get; set; }
					public bool ShouldSerializeTotalSTCGPTILossCF()
					{
						if (TotalSTCGPTILossCF != 0) return true; //Nodes with Zero value will not be displayed in JSON
						else return false;
					}
					public long TotalLTCGPTILossCF { get; set; }
					public bool ShouldSerializeTotalLTCGPTILossCF()
					{
						if (TotalLTCGPTILossCF != 0) return true; //Nodes with Zero value will not be displayed in JSON
						else return false;
					}
					public long OthSrcLossRaceHorseCF { get; set; }
					public bool ShouldSerializeOthSrcLossRaceHorseCF()
					{
						if (OthSrcLossRaceHorseCF != 0) return true; //Nodes with Zero value will not be displayed in JSON
						else return false;
					}
				}
				/// <summary>
				/// When LossFrmSpecifiedBusCF is 0, an object of this class is written with
				/// DateOfFiling as its only key.
				/// </summary>
				public class CarryFwdLossDetailSpcfBusJson
				{
					public string DateOfFiling { get; set; }
					public long LossFrmSpecifiedBusCF { get; set; }
					public bool ShouldSerializeLossFrmSpecifiedBusCF()
					{
						if (LossFrmSpecifiedBusCF != 0) return true; //Nodes with Zero value will not be displayed in JSON
						else return false;
					}
				}
				/// <summary>
				/// This class has the same fields as CarryFwdLossWithoutSpecBusOSJson except
				/// BrtFwdBusLoss and AdjustAccTax115BACAmt, and it omits zeros in the same way.
				/// </summary>
				public class CarryFwdLossDetailWoBusOSJson
				{
					public string DateOfFiling { get; set; }
					public long TotalHPPTILossCF { get; set; }
					public bool ShouldSerializeTotalHPPTILossCF()
					{
						if (TotalHPPTILossCF != 0) return true; //Nodes with Zero value will not be displayed in JSON
						else return false;
					}
					public long BusLossOthThanSpecLossCF { get; set; }
					public bool ShouldSerializeBusLossOthThanSpecLossCF()
					{
						if (BusLossOthThanSpecLossCF != 0) return true; //Nodes with Zero value will not be displayed in JSON
						else return false;
					}
					public long LossFrmSpecifiedBusCF { get; set; }
					public bool ShouldSerializeLossFrmSpecifiedBusCF()
					{
						if (LossFrmSpecifiedBusCF != 0) return true; //Nodes with Zero value will not be displayed in JSON
						else return false;
					}
					public long TotalSTCGPTILossCF { get; set; }
					public bool ShouldSerializeTotalSTCGPTILossCF()
					{
						if (TotalSTCGPTILossCF != 0) return true; //Nodes with Zero value will not be displayed in JSON
						else return false;
					}
					public long TotalLTCGPTILossCF { get; set; }
					public bool ShouldSerializeTotalLTCGPTILossCF()
					{
						if (TotalLTCGPTILossCF != 0) return true; //Nodes with Zero value will not be displayed in JSON
						else return false;
					}
				}
				/// <summary>
				/// This class lacks LossFrmSpecBusCF and OthSrcLossRaceHorseCF from
				/// CarryFwdLossDetailJson. Otherwise its zero checks match that class one for one.
				/// </summary>
				public class CarryFwdLossWithoutSpecBusOSJson
				{
					public string DateOfFiling { get; set; }
					public long TotalHPPTILossCF { get; set; }
					public bool ShouldSerializeTotalHPPTILossCF()
					{
						if (TotalHPPTILossCF != 0) return true; //Nodes with Zero value will not be displayed in JSON
						else return false;
					}
					public long BrtFwdBusLoss { get; set; }
					public bool ShouldSerializeBrtFwdBusLoss()
					{
						if (BrtFwdBusLoss != 0) return true; //Nodes with Zero value will not be displayed in JSON
						else return false;
					}
					public long AdjustAccTax115BACAmt { get; set; }
					public bool ShouldSerializeAdjustAccTax115BACAmt()
					{
						if (AdjustAccTax115BACAmt != 0) return true; //Nodes with Zero value will not be displayed in JSON
						else return false;
					}
					public long BusLossOthThanSpecLossCF { get; set; }
					public bool ShouldSerializeBusLossOthThanSpecLossCF()
					{
						if (BusLossOthThanSpecLossCF != 0) return true; //Nodes with Zero value will not be displayed in JSON
						else return false;
					}
					public long LossFrmSpecifiedBusCF { get; set; }
					public bool ShouldSerializeLossFrmSpecifiedBusCF()
					{
						if (LossFrmSpecifiedBusCF != 0) return true; //Nodes with Zero value will not be displayed in JSON
						else return false;
					}
					public long TotalSTCGPTILossCF { get; set; }
					public bool ShouldSerializeTotalSTCGPTILossCF()
					{
						if (TotalSTCGPTILossCF != 0) return true; //Nodes with Zero value will not be displayed in JSON
						else return false;
					}
					public long TotalLTCGPTILossCF { get; set; }
					public bool ShouldSerializeTotalLTCGPTILossCF()
					{
						if (TotalLTCGPTILossCF != 0) return true; //Nodes with Zero value will not be displayed in JSON
						else return false;
					} 
				}
				/// <summary>
				/// TotalOfBFLossesEarlierYrsJson, AdjTotBFLossInBFLAJson, TotalLossCFSummaryJson
				/// and CurrentAYlossJson all wrap the same LosssummarydetailJSon under the key
				/// "LossSummaryDetail".
				/// </summary>
				public class TotalOfBFLossesEarlierYrsJson
				{
					public LosssummarydetailJSon LossSummaryDetail { get; set; }

				}
				public class AdjTotBFLossInBFLAJson
				{
					public LosssummarydetailJSon LossSummaryDetail { get; set; }
				}
				public class TotalLossCFSummaryJson
				{
					public LosssummarydetailJSon LossSummaryDetail { get; set; }

				}
				/// <summary>
				/// Unlike the detail classes, this class has no zero checks, so all seven amounts
				/// are always written. For example, a TotalHPPTILossCF of 0 is left out of a detail
				/// object but appears as "TotalHPPTILossCF":0 here.
				/// </summary>
				public class LosssummarydetailJSon
				{
					public long TotalHPPTILossCF { get; set; }
					public long BusLossOthThanSpecLossCF { get; set; }
					public long LossFrmSpecBusCF { get; set; }
					public long LossFrmSpecifiedBusCF { get; set; }
					public long TotalSTCGPTILossCF { get; set; }
					public long TotalLTCGPTILossCF { get; set; }
					public long OthSrcLossRaceHorseCF { get; set; }
				}
				public class CurrentAYlossJson
				{
					public LosssummarydetailJSon LossSummaryDetail { get; set; }

				}
			}
			/// <summary>
			/// Every total in this class is written even when it is zero. The ScheduleUD list is
			/// dropped only when it is null, and an empty list is written as [].
			/// </summary>
			public class ITR3ScheduleUDJSon
			{
				public string CurrAssYr { get; set; }
				public long CurBalCFNY { get; set; }
				public long CurAllowBalCFNY { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<ScheduleUDJson> ScheduleUD { get; set; }
				/// <summary>
				/// Each total is a stored value that nothing here computes from the ScheduleUD
				/// rows. The caller must keep the totals consistent with the list.
				/// </summary>
				public long TotBFUDepritAmt { get; set; }
				public long TotAdjustAccTax115BACAmt { get; set; }
				public long TotCurYrdepritSetoffInc { get; set; }
				public long TotDepritBalCFNY { get; set; }
				public long TotBFUAllowAmt { get; set; }
				public long TotCurYrAllowSetoffInc { get; set; }
				public long TotalBalCFNY { get; set; }

				/// <summary>
				/// Each row holds the amounts for one assessment year, given as a string in AssYr.
				/// All eight members are written even when zero, and nothing here checks for
				/// duplicate years.
				/// </summary>
				public class ScheduleUDJson
				{
					public string AssYr { get; set; }
					public long AmtBFUD { get; set; }
					public long AdjustAccTax115BACAmt { get; set; }
					public long AmtDeprSOCY { get; set; }
					public long BalCFNY { get; set; }
					public long AmtBFUAllow { get; set; }
					public long AmtAllowSOCY { get; set; }
					public long AllowBalCFNY { get; set; }
				}
			}
			/// <summary>
			/// Ten accounting categories share the ICDSinfoJson shape, and each one is dropped when
			/// it is null. TotalNetAmtDetl has no attribute, so it follows the serializer's null
			/// setting.
			/// </summary>
			public class ScheduleICDSJSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ICDSinfoJson AccPolicyAmtDetl { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ICDSinfoJson InventoriesValueDetl { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ICDSinfoJson ConstContractsAmtDetl { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ICDSinfoJson RevenueRcgAmtDetl { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ICDSinfoJson TangibleFixedAssetDetl { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ICDSinfoJson ForeignExgRatesDetl { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ICDSinfoJson GovtGrantsDetl { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ICDSinfoJson SecuritiesDetl { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ICDSinfoJson BorrowingCostsDetl { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ICDSinfoJson ProvAssetsDetl { get; set; }	
				public TotalNetAmtDetlJson TotalNetAmtDetl { get; set; }

				/// <summary>
				/// IncreaseInProfit and DecreaseInProfit here are stored independently. They are
				/// not summed from the category objects above.
				/// </summary>
				public class TotalNetAmtDetlJson
				{
					public long IncreaseInProfit { get; set; }
					public long DecreaseInProfit { get; set; }
				}
				/// <summary>
				/// NetEffect is a plain property and is not derived from the other two. For
				/// example, assigning IncreaseInProfit 500 and DecreaseInProfit 200 leaves
				/// NetEffect at 0 until it is set explicitly.
				/// </summary>
				public class ICDSinfoJson
				{
					public long IncreaseInProfit { get; set; }
					public long DecreaseInProfit { get; set; }
					public long NetEffect { get; set; }
				}
			}
			/// <summary>
			/// The data nests as DeductSEZ, then DedUs10Detail, then Undertaking, then a list of
			/// per-year rows. Any null level along this path is handled by the serializer's null
			/// setting, except the list itself.
			/// </summary>
			public class Schedule10AAJSon
			{
				public DeductSEZJson DeductSEZ { get; set; }
				public class DeductSEZJson
				{
					public DedUs10DetailJson DedUs10Detail { get; set; }
					public class DedUs10DetailJson
					{
						public UndertakingJson Undertaking { get; set; }
						/// <summary>
						/// TotalDedUs10Sub is stored, not computed. Rows whose DedUs10Sub values
						/// add up to 300 still leave this total at 0 until it is assigned.
						/// </summary>
						public long TotalDedUs10Sub { get; set; }

						public class UndertakingJson
						{
							/// <summary>
							/// A null list removes the key, while an empty list is written as [].
							/// Each row pairs a string year-unit label with one long amount.
							/// </summary>
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public List<DedFromUndertakingWithAyJson> DedFromUndertakingWithAy { get; set; }
							public class DedFromUndertakingWithAyJson
							{
								public string AssmtYrUnit { get; set; }
								public long DedUs10Sub { get; set; }
							}
						}

					}
				}
			}
			public partial class Schedule80GJSon
			{
				/// <summary>
				/// Each donation category is left out of the output when it is null, so a caller
				/// can set only the categories that apply.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Don100PercentJson Don100Percent { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }
			}
		}
	} 
}
