/*
 * Declares the plain data classes that Newtonsoft.Json turns into JSON, and reads back from JSON,
 * for the CFL, UD, ICDS, 10AA and 80G schedules that sit under ITR6_25MainJson.ITRJSon. None of
 * the classes computes anything. Every amount is a long and every total is stored exactly as the
 * caller sets it. Many outer classes only wrap one of a few shared detail shapes, so a field added
 * to a detail class shows up under every wrapper that uses it. Nested objects marked
 * NullValueHandling.Ignore are left out of the JSON when null, and methods named ShouldSerialize
 * plus a property name leave out empty filing dates.
 */
using System.Collections.Generic;
using Newtonsoft.Json;


namespace BriteRex.API21
{
    public partial class ITR6_25MainJson
    {

        public partial class ITRJSon
        {
        
        #region itr6 Schedule CFL
        
        
    public partial class ScheduleCFLJson
    {


        /// <summary>
        /// No property here gives a JsonProperty name, so each JSON key is the C# property name
        /// exactly, and renaming a property renames the key. A class of the same shape, spelled
        /// with "JSon", is declared outside ScheduleCFLJson. Both produce the same JSON.
        /// </summary>
        public class CurrentYearDistrUnitHolderJson
		{
			/// <summary>
			/// With Ignore, a null LossSummaryDetail leaves the key out when writing. When reading,
			/// a JSON null leaves the property at its default instead of assigning null.
			/// </summary>
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public LossSummaryDetailJson LossSummaryDetail { get; set; }

			 /// <summary>
			 /// Its four long fields have no attribute, so each one is written even when it is 0.
			 /// For example, a new instance gives
			 /// {"TotalHPPTILossCF":0,"TotalSTCGPTILossCF":0,"TotalLTCGPTILossCF":0,"OthSrcLossRaceHorseCF":0}.
			 /// </summary>
			 public class LossSummaryDetailJson
			{

				public long TotalHPPTILossCF { get; set; }

				public long TotalSTCGPTILossCF { get; set; }

				public long TotalLTCGPTILossCF { get; set; }

				public long OthSrcLossRaceHorseCF { get; set; }
			}



		}




		/// <summary>
		/// The 9th through 4th earlier-year wrappers all hold CarryFwdLossDetailSpcfBusJson, which
		/// carries only a filing date and LossFrmSpecifiedBusCF. Later years use wider detail
		/// classes.
		/// </summary>
		public class LossCFFromPrev9thYearFromAYJson
		{
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
		}


		/// <summary>
		/// A wrapper whose CarryFwdLossDetail is null still writes itself, as {}, because only the
		/// inner property is marked Ignore.
		/// </summary>
		public class LossCFFromPrev8thYearFromAYJson
		{
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
		}

		public class LossCFFromPrev7thYearFromAYJson
		{
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
		}

		public class LossCFFromPrev6thYearFromAYJson
		{
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
		}

		public class LossCFFromPrev5thYearFromAYJson
		{
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
		}

		public class LossCFFromPrev4thYearFromAYJson
		{
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
		}

		/// <summary>
		/// The 3rd year, the 2nd year, the previous year, the current year and the 2021 wrappers
		/// switch to CarryFwdLossWithoutSpecBusOSJson.
		/// </summary>
		public class LossCFFromPrev3rdYearFromAYJson
		{
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
		}

		public class LossCFFromPrev2ndYearFromAYJson
		{
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
		}

		public class LossCFFromPrevYrToAYJson
		{
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
		}

		public class LossCFCurrentAssmntYearJson
		{
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
		}

		/// <summary>
		/// This wrapper has the same shape as LossCFCurrentAssmntYearJson. Only the class name
		/// differs, so they produce identical JSON.
		/// </summary>
		public class LossCFCurrentAssmntYear2021Json
		{
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
		}

		/// <summary>
		/// From 2022 through 2025 the wrappers hold CarryFwdLossDetailJson. It adds
		/// LossFrmSpecBusCF and OthSrcLossRaceHorseCF to the eight amounts of
		/// CarryFwdLossWithoutSpecBusOSJson.
		/// </summary>
		public class LossCFCurrentAssmntYear2022Json
		{
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
		}

		public class LossCFCurrentAssmntYear2023Json
		{
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
		}

		public class LossCFCurrentAssmntYear2024Json
		{
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
		}

		public class LossCFCurrentAssmntYear2025Json
		{
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
		}

		/// <summary>
		/// Carries the filing date and eight long amounts. It has no LossFrmSpecBusCF or
		/// OthSrcLossRaceHorseCF, so JSON holding those keys loses them silently on reading,
		/// because the default settings ignore unknown members.
		/// </summary>
		public class CarryFwdLossWithoutSpecBusOSJson
		{

			/// <summary>
			/// Unlike the long fields, this string is written only when ShouldSerializeDateOfFiling
			/// allows it.
			/// </summary>
			public string DateOfFiling { get; set; }

			/// <summary>
			/// Newtonsoft.Json finds this method by its name and calls it before writing
			/// DateOfFiling. For example, null or "" returns false and the key is left out
			/// entirely, while any non-empty text returns true and is written as given. The check
			/// does not apply when reading.
			/// </summary>
			public bool ShouldSerializeDateOfFiling()
			{
				if (string.IsNullOrEmpty(this.DateOfFiling))
				{
					return false;
				}

				return true;
			}


			/// <summary>
			/// The long amounts that follow have no attribute, so an unset amount is written as 0
			/// rather than being left out.
			/// </summary>
			public long TotalHPPTILossCF { get; set; }

			public long BroughtFrwrdBusLoss { get; set; }

			public long AmtAdjAccOptTaxUs115BAA_115BA { get; set; }

			public long BroughtFrwdBusLossSetOffDrYr { get; set; }

			public long LossFrmSpecifiedBusCF { get; set; }

			public long LossFrmLifeInsBusUs115B { get; set; }

			public long TotalSTCGPTILossCF { get; set; }

			public long TotalLTCGPTILossCF { get; set; }

		}

		/// <summary>
		/// The smallest detail shape: a date that can be left out, plus one long amount that is
		/// always written. An instance with no date set serializes as {"LossFrmSpecifiedBusCF":0}.
		/// </summary>
		public class CarryFwdLossDetailSpcfBusJson
		{

			public string DateOfFiling { get; set; }

			/// <summary>
			/// Same rule as the other ShouldSerializeDateOfFiling methods: null or "" drops the
			/// key. Changing the property name without renaming this method makes the serializer
			/// stop calling it.
			/// </summary>
			public bool ShouldSerializeDateOfFiling()
			{
				if (string.IsNullOrEmpty(this.DateOfFiling))
				{
					return false;
				}

				return true;
			}


			public long LossFrmSpecifiedBusCF { get; set; }
		}

		
		/// <summary>
		/// The widest carry-forward shape, with ten long amounts. It keeps both LossFrmSpecBusCF
		/// and LossFrmSpecifiedBusCF as separate keys.
		/// </summary>
		public class CarryFwdLossDetailJson
		{

			public string DateOfFiling { get; set; }

			/// <summary>
			/// Leaves DateOfFiling out of the JSON when it is null or empty and writes it
			/// otherwise.
			/// </summary>
			public bool ShouldSerializeDateOfFiling()
			{
				if (string.IsNullOrEmpty(this.DateOfFiling))
				{
					return false;
				}

				return true;
			}


			public long TotalHPPTILossCF { get; set; }

			public long BroughtFrwrdBusLoss { get; set; }

			public long AmtAdjAccOptTaxUs115BAA_115BA { get; set; }

			public long BroughtFrwdBusLossSetOffDrYr { get; set; }

			public long LossFrmSpecBusCF { get; set; }

			public long LossFrmSpecifiedBusCF { get; set; }

			public long LossFrmLifeInsBusUs115B { get; set; }

			public long TotalSTCGPTILossCF { get; set; }

			public long TotalLTCGPTILossCF { get; set; }

			public long OthSrcLossRaceHorseCF { get; set; }
		}




		/// <summary>
		/// TotalOfBFLossesEarlierYrsJson, AdjTotBFLossInBFLAJson, TotalLossCFSummaryJson and
		/// CurrentAYlossJson all wrap LosssummarydetailJSon. Nothing here adds up the year rows
		/// into these summaries, so the caller has to keep them in step.
		/// </summary>
		public class TotalOfBFLossesEarlierYrsJson
		{
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public LosssummarydetailJSon LossSummaryDetail { get; set; }
		}
		public class AdjTotBFLossInBFLAJson
		{
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public LosssummarydetailJSon LossSummaryDetail { get; set; }
		}
		public class TotalLossCFSummaryJson
		{
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public LosssummarydetailJSon LossSummaryDetail { get; set; }
		}
		/// <summary>
		/// Eight amounts without a filing date. Compared with CarryFwdLossDetailJson it has no
		/// BroughtFrwrdBusLoss and no AmtAdjAccOptTaxUs115BAA_115BA.
		/// </summary>
		public class LosssummarydetailJSon
		{
			public long TotalHPPTILossCF { get; set; }

			public long BroughtFrwdBusLossSetOffDrYr { get; set; }

			public long LossFrmSpecBusCF { get; set; }

			public long LossFrmSpecifiedBusCF { get; set; }

			public long LossFrmLifeInsBusUs115B { get; set; }

			public long TotalSTCGPTILossCF { get; set; }

			public long TotalLTCGPTILossCF { get; set; }

			public long OthSrcLossRaceHorseCF { get; set; }
		}
		public class CurrentAYlossJson
		{
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public LosssummarydetailJSon LossSummaryDetail { get; set; }
		}
	}		
	
	/// <summary>
	/// The classes from here on sit directly in ITRJSon, outside ScheduleCFLJson. Several of them
	/// have the same name as a class nested in ScheduleCFLJson except for the "JSon" casing, and C#
	/// treats them as separate types.
	/// </summary>
	public class LossDistributedUnitHolderJSon
	{
		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		public Losssummarydetail1JSon LossSummaryDetail { get; set; }
	}

	/// <summary>
	/// Has the same four fields as the nested LossSummaryDetailJson, so the two produce the same
	/// JSON.
	/// </summary>
	public class Losssummarydetail1JSon
	{
		public long TotalHPPTILossCF { get; set; }

		public long TotalSTCGPTILossCF { get; set; }

		public long TotalLTCGPTILossCF { get; set; }

		public long OthSrcLossRaceHorseCF { get; set; }
	}
	public class BalanceAvlTotalOfEarlierYrJSon
	{
		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		public Losssummarydetail2JSon LossSummaryDetail { get; set; }
	}
	/// <summary>
	/// Losssummarydetail2JSon through Losssummarydetail5JSon each repeat the eight fields of
	/// LosssummarydetailJSon. A field added to one of them has to be added to the others by hand
	/// for their JSON to stay alike.
	/// </summary>
	public class Losssummarydetail2JSon
	{
		public long TotalHPPTILossCF { get; set; }

		public long BroughtFrwdBusLossSetOffDrYr { get; set; }

		public long LossFrmSpecBusCF { get; set; }

		public long LossFrmSpecifiedBusCF { get; set; }

		public long LossFrmLifeInsBusUs115B { get; set; }

		public long TotalSTCGPTILossCF { get; set; }

		public long TotalLTCGPTILossCF { get; set; }

		public long OthSrcLossRaceHorseCF { get; set; }
	}
	public class AdjTotBFLossInBFLAJSon
	{
		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		public Losssummarydetail3JSon LossSummaryDetail { get; set; }
	}
	public class Losssummarydetail3JSon
	{
		public long TotalHPPTILossCF { get; set; }

		public long BroughtFrwdBusLossSetOffDrYr { get; set; }

		public long LossFrmSpecBusCF { get; set; }

		public long LossFrmSpecifiedBusCF { get; set; }

		public long LossFrmLifeInsBusUs115B { get; set; }

		public long TotalSTCGPTILossCF { get; set; }

		public long TotalLTCGPTILossCF { get; set; }

		public long OthSrcLossRaceHorseCF { get; set; }
	}
	public class CurrentAYlossJSon
	{
		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		public Losssummarydetail4JSon LossSummaryDetail { get; set; }
	}
	public class Losssummarydetail4JSon
	{
		public long TotalHPPTILossCF { get; set; }

		public long BroughtFrwdBusLossSetOffDrYr { get; set; }

		public long LossFrmSpecBusCF { get; set; }

		public long LossFrmSpecifiedBusCF { get; set; }

		public long LossFrmLifeInsBusUs115B { get; set; }

		public long TotalSTCGPTILossCF { get; set; }

		public long TotalLTCGPTILossCF { get; set; }

		public long OthSrcLossRaceHorseCF { get; set; }
	}
	public class TotalLossCFSummaryJSon
	{
		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		public Losssummarydetail5JSon LossSummaryDetail { get; set; }
	}
	public class Losssummarydetail5JSon
	{
		public long TotalHPPTILossCF { get; set; }

		public long BroughtFrwdBusLossSetOffDrYr { get; set; }

		public long LossFrmSpecBusCF { get; set; }

		public long LossFrmSpecifiedBusCF { get; set; }

		public long LossFrmLifeInsBusUs115B { get; set; }

		public long TotalSTCGPTILossCF { get; set; }

		public long TotalLTCGPTILossCF { get; set; }

		public long OthSrcLossRaceHorseCF { get; set; }
	}
	/// <summary>
	/// Its JSON matches the nested CurrentYearDistrUnitHolderJson. Which of the two is used depends
	/// on which type the containing property declares.
	/// </summary>
	public class CurrentYearDistrUnitHolderJSon
	{
		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		public Losssummarydetail6JSonJSon LossSummaryDetail { get; set; }
	}
	/// <summary>
	/// Four long amounts that are always written, with the same keys as Losssummarydetail1JSon.
	/// </summary>
	public class Losssummarydetail6JSonJSon
	{
		public long TotalHPPTILossCF { get; set; }

		public long TotalSTCGPTILossCF { get; set; }

		public long TotalLTCGPTILossCF { get; set; }

		public long OthSrcLossRaceHorseCF { get; set; }
	}

		#endregion

		#region itr6Schedule UD 


		/// <summary>
		/// Summary for the UD schedule. The Tot… fields and the CurBalCFNY and CurAllowBalCFNY
		/// fields are stored values, not sums over ScheduleUD, so changing a row does not change
		/// them.
		/// </summary>
		public class ITRScheduleUDJSon
	    {
		public string CurrAssYr { get; set; }

		public long CurBalCFNY { get; set; }

		public long CurAllowBalCFNY { get; set; }

		/// <summary>
		/// A null list leaves the key out, while an empty list is written as [].
		/// </summary>
		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		public List<ScheduleUDJSon> ScheduleUD { get; set; }

		public long TotBFUDepritAmt { get; set; }

		public long TotAmtAdjOptTaxUs115BAA { get; set; }

		public long TotCurYrdepritSetoffInc { get; set; }

		public long TotDepritBalCFNY { get; set; }

		public long TotBFUAllowAmt { get; set; }

		public long TotCurYrAllowSetoffInc { get; set; }

		public long TotalBalCFNY { get; set; }
	}

	/// <summary>
	/// One row per assessment year. AssYr has no attribute, so a null value is written as
	/// "AssYr":null rather than being left out.
	/// </summary>
	public class ScheduleUDJSon
	{
		public string AssYr { get; set; }

		public long AmtBFUD { get; set; }

		public long AmtAdjOptTaxUs115BAA { get; set; }

		public long AmtDeprSOCY { get; set; }

		public long BalCFNY { get; set; }

		public long AmtBFUAllow { get; set; }

		public long AmtAllowSOCY { get; set; }

		public long AllowBalCFNY { get; set; }
	}
	#endregion

	#region itr6 Schedule ICDS 
	/// <summary>
	/// Each of the ten adjustment headings is left out when null.
	/// </summary>
	public class ScheduleICDSJson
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
        /// <summary>
        /// This property has no Ignore attribute, so when it is null the JSON contains
        /// "TotalNetAmtDetl":null.
        /// </summary>
        public TotalNetAmtDetlJson TotalNetAmtDetl { get; set; }

		 /// <summary>
		 /// Nested inside ScheduleICDSJson, so outside code names it
		 /// ScheduleICDSJson.TotalNetAmtDetlJson. Unlike ICDSinfoJson it has no NetEffect.
		 /// </summary>
		 public class TotalNetAmtDetlJson
		{
			public long IncreaseInProfit { get; set; }

			public long DecreaseInProfit { get; set; }

		}

	}

	/// <summary>
	/// NetEffect is a separate stored value. Setting IncreaseInProfit to 500 and DecreaseInProfit
	/// to 200 leaves NetEffect at whatever was assigned, 0 by default.
	/// </summary>
	public class ICDSinfoJson
	{
		public long IncreaseInProfit { get; set; }

		public long DecreaseInProfit { get; set; }

		public long NetEffect { get; set; }
	}

	#endregion

	#region itr6 Schedule 10AA 

	/// <summary>
	/// Three levels deep: Schedule10AAJSon holds DeductSEZ, which holds DedUs10Detail, which holds
	/// Undertaking. A null at either of the first two levels drops that key.
	/// </summary>
	public class Schedule10AAJSon
	{
		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		public DeductSEZJSon DeductSEZ { get; set; }
	}

	public class DeductSEZJSon
	{
		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		public DedUs10DetailJSon DedUs10Detail { get; set; }
	}

	public class DedUs10DetailJSon
	{
		/// <summary>
		/// This property has no attribute, so a null Undertaking is written as "Undertaking":null
		/// instead of being left out.
		/// </summary>
		public UndertakingJSon Undertaking { get; set; }

		/// <summary>
		/// Not derived from the DedUs10Sub values in the undertaking list.
		/// </summary>
		public long TotalDedUs10Sub { get; set; }

        public class UndertakingJSon
		{
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public List<DedFromUndertakingWithAyJSon> DedFromUndertakingWithAy { get; set; }
			/// <summary>
			/// Nested two levels deep, so outside code names it
			/// DedUs10DetailJSon.UndertakingJSon.DedFromUndertakingWithAyJSon.
			/// </summary>
			public class DedFromUndertakingWithAyJSon
			{
				public string AssmtYrUnit { get; set; }

				public long DedUs10Sub { get; set; }
			}

		}

	}

	#endregion

	#region itr6 Schedule 80G 


	/// <summary>
	/// Four donation categories, each left out when null, plus four overall totals that are always
	/// written. Nothing here adds up the category totals into them.
	/// </summary>
	public class Schedule80GJSon
    {
		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		public Don100PercentJSon Don100Percent { get; set; }

		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		public Don50PercentNoApprReqdJSon Don50PercentNoApprReqd { get; set; }

		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		public Don100PercentApprReqdJSon Don100PercentApprReqd { get; set; }

		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		public Don50PercentApprReqdJSon Don50PercentApprReqd { get; set; }

		public long TotalDonationsUs80GCash { get; set; }

		public long TotalDonationsUs80GOtherMode { get; set; }

		public long TotalDonationsUs80G { get; set; }

		public long TotalEligibleDonationsUs80G { get; set; }
	}

	/// <summary>
	/// The Tot… fields are stored as set. They are not summed from DoneeDetail, for example from
	/// DonationAmtCash plus DonationAmtOtherMode.
	/// </summary>
	public class Don100PercentJSon
	{
		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		public List<DoneeDetailJSon> DoneeDetail { get; set; }

		public long TotDon100PercentCash { get; set; }

		public long TotDon100PercentOtherMode { get; set; }

		public long TotDon100Percent { get; set; }

		public long TotElgDon100Percent { get; set; }
	}
	public class DoneeDetailJSon
	{
		/// <summary>
		/// DoneeName and DoneePAN have no attribute, so null values are written as JSON null.
		/// </summary>
		public string DoneeName { get; set; }

		public string DoneePAN { get; set; }
		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		public AddressDetailJSon AddressDetail { get; set; }

		public long DonationAmtCash { get; set; }

		public long DonationAmtOtherMode { get; set; }

		public long DonationAmt { get; set; }

		public long DonationElgAmt { get; set; }
	}
	/// <summary>
	/// PinCode is a long and is written even when it is 0.
	/// </summary>
	public class AddressDetailJSon
	{
		public string AddrDetail { get; set; }

		public string CityOrTownOrDistrict { get; set; }

		public string StateCode { get; set; }

		public long PinCode { get; set; }
	}
	/// <summary>
	/// Has the same donee and total layout as Don100PercentJSon, with its own classes and total key
	/// names.
	/// </summary>
	public class Don50PercentNoApprReqdJSon
	{
		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		public List<Doneedetail1JSon> DoneeDetail { get; set; }

		public long TotDon50PercentNoApprReqdCash { get; set; }

		public long TotDon50PercentNoApprReqdOtherMode { get; set; }

		public long TotDon50PercentNoApprReqd { get; set; }

		public long TotElgDon50PercentNoApprReqd { get; set; }
	}
	public class Doneedetail1JSon
	{
		public string DoneeName { get; set; }

		public string DoneePAN { get; set; }
		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		public Addressdetail1JSon AddressDetail { get; set; }

		public long DonationAmtCash { get; set; }

		public long DonationAmtOtherMode { get; set; }

		public long DonationAmt { get; set; }

		public long DonationElgAmt { get; set; }
	}
	public class Addressdetail1JSon
	{
		public string AddrDetail { get; set; }

		public string CityOrTownOrDistrict { get; set; }

		public string StateCode { get; set; }

		public long PinCode { get; set; }
	}
	/// <summary>
	/// Its last two totals use the same key names as the ones in Don100PercentJSon,
	/// TotDon100Percent and TotElgDon100Percent. They appear under a different parent object, so
	/// they do not clash.
	/// </summary>
	public class Don100PercentApprReqdJSon
	{
		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		public List<Doneedetail2JSon> DoneeDetail { get; set; }

		public long TotDon100PercentApprReqdCash { get; set; }

		public long TotDon100PercentApprReqdOtherMode { get; set; }

		public long TotDon100Percent { get; set; }

		public long TotElgDon100Percent { get; set; }
	}
	public partial class Doneedetail2JSon
	{
		public string DoneeName { get; set; }

		public string DoneePAN { get; set; }
		/// <summary>
		/// A null address is left out of the JSON. DoneeName and DoneePAN above it are written even
		/// when they are null.
		/// </summary>
		[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
		public Addressdetail2JSon AddressDetail { get; set; }
	}

	#endregion

        }

	}
}
