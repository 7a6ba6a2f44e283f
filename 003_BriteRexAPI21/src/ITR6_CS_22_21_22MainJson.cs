/*
 * Defines plain data classes that Newtonsoft.Json maps to and from nested JSON objects, grouped by
 * the schedule names in the block comments and class names (CFL, DIS, UD, ICDS, 10AA, 80G, 80GGA,
 * 80RA). JSON keys are the property names. Nested object and list properties marked
 * NullValueHandling.Ignore are skipped when null. The three carry-forward detail types drop an
 * empty DateOfFiling through a ShouldSerialize method. The per-year wrapper classes differ only in
 * which detail shape they hold, so the same key CarryFwdLossDetail can carry different field sets.
 * No total is computed anywhere here; each amount holds whatever the caller sets.
 */
using System.Collections.Generic;
using System.Web;
using System.Web.UI;
using Newtonsoft.Json;
using System.Xml.Schema;
using Newtonsoft.Json.Schema;


namespace BriteRex.API21
{
	public partial class ITR6_22MainJson

	{

	public partial class ITRJSon

		{


		public partial class ScheduleCFLJson

			{

			public partial class LossCFFromPrev8thYearFromAYJson
				{
				}

			/// <summary>
			/// Wraps the narrowest detail shape, which holds only a filing date and one amount, so
			/// this year's object never carries the other loss columns.
			/// </summary>
			public class LossCFFromPrev7thYearFromAYJson
			{

				/// <summary>
				/// With NullValueHandling.Ignore, a null CarryFwdLossDetail is left out of the
				/// output instead of being written as null, and a JSON null on input leaves the
				/// property unset; the same attribute on every wrapper below behaves alike.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }

			}

			/// <summary>
			/// Years six back through two all hold CarryFwdLossWithoutSpecBusOSJson, which has
			/// seven amounts plus the date; the classes are separate only so that each year has its
			/// own type.
			/// </summary>
			public class LossCFFromPrev6thYearFromAYJson
			{

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }

		
			}

			public class LossCFFromPrev5thYearFromAYJson
			{

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }

			}
			public class LossCFFromPrev4thYearFromAYJson
			{

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }


			}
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

			/// <summary>
			/// The previous-year wrapper and the three current-year wrappers below use the widest
			/// shape, CarryFwdLossDetailJson, which has ten amounts.
			/// </summary>
			public class LossCFFromPrevYrToAYJson
			{

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }


			}

			public class LossCFCurrentAssmntYearJson
			{

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }


			}

			/// <summary>
			/// Identical in content to LossCFCurrentAssmntYearJson and to the 2022 wrapper; any one
			/// of them can be filled from the same CarryFwdLossDetailJson instance.
			/// </summary>
			public class LossCFCurrentAssmntYear2021Json
			{

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }


			}

			public class LossCFCurrentAssmntYear2022Json
			{

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }

			}

			/// <summary>
			/// Holds the middle set of amounts and lacks the LossFrmSpecBusCF,
			/// LossFrmLifeInsBusUs115B and OthSrcLossRaceHorseCF keys, so under default
			/// missing-member handling those keys are dropped when such JSON is read into this
			/// type.
			/// </summary>
			public class CarryFwdLossWithoutSpecBusOSJson
			{

				public string DateOfFiling { get; set; }
				/// <summary>
				/// Json.NET looks for a public bool method named ShouldSerialize followed by the
				/// property name and calls it while writing. Returning false here drops the
				/// DateOfFiling key when the string is null or empty. The method has no effect when
				/// reading.
				/// </summary>
				public bool ShouldSerializeDateOfFiling()
				{
					if (string.IsNullOrEmpty(DateOfFiling)) { return false; } else return true;
				}
				/// <summary>
				/// The long amounts carry no attribute, so they are always written; an amount that
				/// was never set appears as 0, not as a missing key.
				/// </summary>
				public long TotalHPPTILossCF { get; set; }

				public long BroughtFrwrdBusLoss { get; set; }

				public long AmtAdjAccOptTaxUs115BAA_115BA { get; set; }

				public long BroughtFrwdBusLossSetOffDrYr { get; set; }

				public long LossFrmSpecifiedBusCF { get; set; }

				public long TotalSTCGPTILossCF { get; set; }

				public long TotalLTCGPTILossCF { get; set; }

			}

			public class CarryFwdLossDetailSpcfBusJson
			{

				public string DateOfFiling { get; set; }

				/// <summary>
				/// Follows the same date rule. For example, DateOfFiling = null with
				/// LossFrmSpecifiedBusCF = 0 serializes to an object whose only key is
				/// LossFrmSpecifiedBusCF, with value 0.
				/// </summary>
				public bool ShouldSerializeDateOfFiling()
				{
					if (string.IsNullOrEmpty(DateOfFiling)) { return false; } else return true;
				}

				public long LossFrmSpecifiedBusCF { get; set; }

			}

			/// <summary>
			/// Shared by four wrappers, so adding or renaming a property here changes the JSON of
			/// all four at once.
			/// </summary>
			public class CarryFwdLossDetailJson
			{

				public string DateOfFiling { get; set; }


				public bool ShouldSerializeDateOfFiling()
				{
					if (string.IsNullOrEmpty(DateOfFiling)) { return false; } else return true;
				}

				public long TotalHPPTILossCF { get; set; }

				public long BroughtFrwrdBusLoss { get; set; }

				public long AmtAdjAccOptTaxUs115BAA_115BA { get; set; }

				public long BroughtFrwdBusLossSetOffDrYr { get; set; }

				/// <summary>
				/// LossFrmSpecBusCF and LossFrmSpecifiedBusCF are separate keys; both are always
				/// written, and each defaults to 0.
				/// </summary>
				public long LossFrmSpecBusCF { get; set; }

				public long LossFrmSpecifiedBusCF { get; set; }

				public long LossFrmLifeInsBusUs115B { get; set; }

				public long TotalSTCGPTILossCF{ get; set; }

				public long TotalLTCGPTILossCF { get; set; }

				public long OthSrcLossRaceHorseCF { get; set; }

			}


			/// <summary>
			/// The three summary wrappers and CurrentAYlossJson all hold LosssummarydetailJSon
			/// under the key LossSummaryDetail.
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
			/// Carries the amounts of CarryFwdLossDetailJson minus its date, BroughtFrwrdBusLoss
			/// and AmtAdjAccOptTaxUs115BAA_115BA, leaving eight amounts and no place for those
			/// three values in a summary row.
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
			/// <summary>
			/// Differs from the DIS-section CurrentAYlossJSon only in letter case, as do the
			/// AdjTotBFLossInBFLA and TotalLossCFSummary pairs; C# treats each pair as distinct
			/// types, so a slip in case quietly selects the other type.
			/// </summary>
			public class CurrentAYlossJson
			{

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public LosssummarydetailJSon LossSummaryDetail { get; set; }

			}

			}


		/** SCHEDULE DIS */

		public class LossDistributedUnitHolderJSon
		{

			/// <summary>
			/// The wrappers in this section each use their own numbered detail class instead of
			/// LosssummarydetailJSon, although the JSON key is still LossSummaryDetail.
			/// </summary>
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public Losssummarydetail1JSon LossSummaryDetail { get; set; }

		}

		/// <summary>
		/// Holds only four amounts, like Losssummarydetail6JSonJSon; classes 2 to 5 carry the
		/// eight-amount set of LosssummarydetailJSon.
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
		/// Structurally identical to classes 3, 4 and 5; all four serialize the same way, but an
		/// instance of one cannot be assigned to a property typed as another.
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

		public class CurrentYearDistrUnitHolderJSon
		{

			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public Losssummarydetail6JSonJSon LossSummaryDetail { get; set; }

		}

		/// <summary>
		/// Same four amounts as Losssummarydetail1JSon, kept as its own type for
		/// CurrentYearDistrUnitHolderJSon.
		/// </summary>
		public class Losssummarydetail6JSonJSon
		{

			public long TotalHPPTILossCF { get; set; }

			public long TotalSTCGPTILossCF { get; set; }

			public long TotalLTCGPTILossCF { get; set; }

			public long OthSrcLossRaceHorseCF { get; set; }

		}
		/** SCHEDULE- UD */

		public class ITRScheduleUDJSon

			{

			/// <summary>
			/// CurrAssYr is a free string, and nothing here checks its format; the same holds for
			/// AssYr in each row.
			/// </summary>
			public string CurrAssYr { get; set; }

			public long CurBalCFNY { get; set; }

			public long CurAllowBalCFNY { get; set; }

			/// <summary>
			/// A null ScheduleUD is omitted, while an empty list is still written as [].
			/// </summary>
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public List<ScheduleUDJSon> ScheduleUD { get; set; }

			/// <summary>
			/// The Tot fields are independent values, not sums of the ScheduleUD rows; nothing here
			/// recomputes or checks them against the rows.
			/// </summary>
			public long TotBFUDepritAmt { get; set; }

			public long TotAmtAdjOptTaxUs115BAA { get; set; }

			public long TotCurYrdepritSetoffInc { get; set; }

			public long TotDepritBalCFNY { get; set; }

			public long TotBFUAllowAmt { get; set; }

			public long TotCurYrAllowSetoffInc { get; set; }

			public long TotalBalCFNY { get; set; }

			}

		/// <summary>
		/// One row of the ScheduleUD list, with amounts stored as given and no relation between
		/// them enforced.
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

		/** SCHEDULE- ICDS */

		public class ScheduleICDSJson
		{
			/// <summary>
			/// Every amount here is a long without attributes, so all twelve keys are always
			/// written, with 0 for any that were not set.
			/// </summary>
			public long AccPolicyAmt { get; set; }

			public long InventoriesValue { get; set; }

			public long ConstContractsAmt { get; set; }

			public long RevenueRcgAmt { get; set; }

			public long TangibleFixedAsset { get; set; }

			public long ForeignExgRates { get; set; }

			public long GovtGrants { get; set; }

			public long Securities { get; set; }

			public long BorrowingCosts { get; set; }

			public long ProvAssets { get; set; }

			public long TotalNetAmt { get; set; }

			/// <summary>
			/// TotalNetAmtNegative is a separate key from TotalNetAmt; the type imposes no sign on
			/// either value.
			/// </summary>
			public long TotalNetAmtNegative { get; set; }
		}

		/// <summary>
		/// Starts the chain Schedule10AAJSon, DeductSEZJSon, DedUs10DetailJSon, UndertakingJSon and
		/// then a list of per-year rows; a null link is omitted at each level that carries the
		/// Ignore attribute.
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
			/// Undertaking lacks the Ignore attribute, so a null value follows the serializer's
			/// general null handling and, with default settings, is written as null.
			/// </summary>
			public UndertakingJSon Undertaking { get; set; }

			public long TotalDedUs10Sub { get; set; }

			public class UndertakingJSon
			{

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DedFromUndertakingWithAyJSon> DedFromUndertakingWithAy { get; set; }

				/// <summary>
				/// Because it is nested inside UndertakingJSon, code outside must name it as
				/// UndertakingJSon.DedFromUndertakingWithAyJSon.
				/// </summary>
				public class DedFromUndertakingWithAyJSon
				{

					public string AssmtYrUnit { get; set; }

					public long DedUs10Sub { get; set; }

				}

			}

		}


		/** SCHEDULE- 80G */

		public class Schedule80GJSon
		{

			/// <summary>
			/// Each of the four donation categories is skipped when null, while the four totals
			/// below are always written, even as 0.
			/// </summary>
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

			public long TotalEligibleDonationsUs80G{ get; set; }
		}

		/// <summary>
		/// Each donation category holds a donee list plus four totals, and each category uses its
		/// own donee and address classes of identical layout.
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

			public string DoneeName { get; set; }

			public string DoneePAN { get; set; }

			/// <summary>
			/// With default settings a null DoneeName or DoneePAN is still written as null; only
			/// AddressDetail is dropped when null.
			/// </summary>
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public AddressDetailJSon AddressDetail { get; set; }

			/// <summary>
			/// DonationAmt and DonationElgAmt are stored as given; no relation to the cash and
			/// other-mode amounts is enforced.
			/// </summary>
			public long DonationAmtCash { get; set; }

			public long DonationAmtOtherMode { get; set; }

			public long DonationAmt { get; set; }

			public long DonationElgAmt { get; set; }

		}

		public class AddressDetailJSon
		{

			public string AddrDetail { get; set; }

			public string CityOrTownOrDistrict { get; set; }

			public string StateCode { get; set; }

			/// <summary>
			/// PinCode is numeric, so it is written as a JSON number rather than a string, and a
			/// leading zero cannot be kept.
			/// </summary>
			public long PinCode { get; set; }

		}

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

		public class Don100PercentApprReqdJSon
		{

			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public List<Doneedetail2JSon> DoneeDetail { get; set; }

			public long TotDon100PercentApprReqdCash { get; set; }

			public long TotDon100PercentApprReqdOtherMode { get; set; }

			/// <summary>
			/// These two keys reuse the names in Don100PercentJSon, so both category objects emit
			/// TotDon100Percent and TotElgDon100Percent.
			/// </summary>
			public long TotDon100Percent { get; set; }

			public long TotElgDon100Percent { get; set; }
		}

		public class Doneedetail2JSon
		{

			public string DoneeName { get; set; }

			public string DoneePAN { get; set; }

			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public Addressdetail2JSon AddressDetail { get; set; }

			public long DonationAmtCash { get; set; }

			public long DonationAmtOtherMode { get; set; }

			public long DonationAmt { get; set; }

			public long DonationElgAmt { get; set; }
		}

		public class Addressdetail2JSon
		{

			public string AddrDetail { get; set; }

			public string CityOrTownOrDistrict { get; set; }

			public string StateCode { get; set; }

			public long PinCode { get; set; }
		}

		public class Don50PercentApprReqdJSon
		{

			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public List<Doneedetail3JSon> DoneeDetail { get; set; }

			public long TotDon50PercentApprReqdCash { get; set; }

			public long TotDon50PercentApprReqdOtherMode { get; set; }

			public long TotDon50PercentApprReqd { get; set; }

			public long TotElgDon50PercentApprReqd { get; set; }
		}

		public class Doneedetail3JSon
		{

			public string DoneeName { get; set; }

			public string DoneePAN { get; set; }

			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public Addressdetail3JSon AddressDetail { get; set; }

			public long DonationAmtCash { get; set; }

			public long DonationAmtOtherMode { get; set; }

			public long DonationAmt { get; set; }

			public long DonationElgAmt { get; set; }
		}

		public class Addressdetail3JSon
		{

			public string AddrDetail { get; set; }

			public string CityOrTownOrDistrict { get; set; }

			public string StateCode { get; set; }

			public long PinCode { get; set; }
		}

		/** SCHEDULE- 80GGA */
		public class Schedule80GGAJSon
		{

			/// <summary>
			/// A null list drops the DonationDtlsSciRsrchRuralDev key entirely; an empty list is
			/// written as [].
			/// </summary>
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public List<DonationDtlsSciRsrchRuralDevJSon> DonationDtlsSciRsrchRuralDev { get; set; }

			public long TotalDonationAmtCash80GGA { get; set; }

			public long TotalDonationAmtOtherMode80GGA { get; set; }

			public long TotalDonationsUs80GGA { get; set; }

			public long TotalEligibleDonationAmt80GGA { get; set; }
		}

		public class DonationDtlsSciRsrchRuralDevJSon
		{
			/// <summary>
			/// RelevantClauseUndrDedClaimed is the one property that the 80RA row type lacks.
			/// </summary>
			public string RelevantClauseUndrDedClaimed { get; set; }

			public string NameOfDonee { get; set; }

			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public Addressdetail4JSon AddressDetail { get; set; }
				
			public string DoneePAN { get; set; }

			public long DonationAmtCash { get; set; }

			public long DonationAmtOtherMode { get; set; }

			public long DonationAmt { get; set; }

			public long EligibleDonationAmt { get; set; }
		}

		public class Addressdetail4JSon
		{

			public string AddrDetail { get; set; }

			public string CityOrTownOrDistrict { get; set; }

			public string StateCode { get; set; }

			/// <summary>
			/// PinCode is an int here rather than the long used in the 80G address classes, so
			/// reading a number outside int range fails instead of being stored.
			/// </summary>
			public int PinCode { get; set; }
		}

		/** SCHEDULE 80RA */
		public class Schedule80RAJSon
		{

			/// <summary>
			/// Uses the same total key names as Schedule80GGAJSon, so the serialized totals of both
			/// schedules carry the 80GGA suffix.
			/// </summary>
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public List<Donationdtlsscirsrchruraldev1JSon> DonationDtlsSciRsrchRuralDev { get; set; }

			public long TotalDonationAmtCash80GGA { get; set; }

			public long TotalDonationAmtOtherMode80GGA { get; set; }

			public long TotalDonationsUs80GGA { get; set; }

			public long TotalEligibleDonationAmt80GGA { get; set; }
		}

		public partial class Donationdtlsscirsrchruraldev1JSon
		{

			/// <summary>
			/// The class is declared partial, so other declarations may add members; this part
			/// points its address to Addressdetail5JSon.
			/// </summary>
			public string NameOfDonee { get; set; }

			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public Addressdetail5JSon AddressDetail { get; set; }

			public string DoneePAN { get; set; }

			public long DonationAmtCash { get; set; }

			public long DonationAmtOtherMode { get; set; }

			public long DonationAmt { get; set; }

			public long EligibleDonationAmt { get; set; }
		}


		}

		
	}

}
