// Nested classes that ITR3_26MainJson's own classes use but only sibling years declare; each is
// copied from the nearest year of the same return that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR3_26MainJson
    {
        partial class ITRJSon
        {
            // Taken from ITR3_25MainJson (ITRJSON.2.cs), the nearest year that declares it.
            public class AddressDetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
                public Boolean ShouldSerializePinCode()
                {
                    if (PinCode == 0)
                        return false;
                    else
                        return true;
                }
                public string ZipCode { get; set; }
                public Boolean ShouldSerializeZipCode()
                {
                    if (String.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }
            }
            // Taken from ITR3_25MainJson (ITRJSON.2.cs), the nearest year that declares it.
            /// <summary>
            /// The same as AddressDetailJson plus CountryCode, which has no default here and is
            /// written as null when unset.
            /// </summary>
            public class AddressDetailWithZipCodeJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                public long PinCode { get; set; }
                public Boolean ShouldSerializePinCode()
                {
                    if (PinCode == 0)
                        return false;
                    else
                        return true;
                }
                public string ZipCode { get; set; }
                public Boolean ShouldSerializeZipCode()
                {
                    if (String.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }
            }
            // Taken from ITR3_25MainJson (ITRJSON.2.cs), the nearest year that declares it.
            /// <summary>
            /// IncOfCurYrAfterSetOff is stored as given; nothing here subtracts BusLossSetoff from
            /// IncOfCurYrUnderThatHead.
            /// </summary>
            public class BusLossCurrYearSetoffTypeJSon
            {
                public long IncOfCurYrUnderThatHead { get; set; }
                public long BusLossSetoff { get; set; }
                public long IncOfCurYrAfterSetOff { get; set; }
            }
            // Taken from ITR3_25MainJson (ITRJSON.2.cs), the nearest year that declares it.
            public class ExciseCustomsVATJson
            {
                public long UnionExciseDuty { get; set; }
                public long ServiceTax { get; set; }
                public long VATorSaleTax { get; set; }
                public long Cess { get; set; }
                public long CentralGoodServiceTax { get; set; }
                public long StateGoodServiceTax { get; set; }
                public long IntegratedGoodServiceTax { get; set; }
                public long UnionTerrGoodServiceTax { get; set; }
                public long OthDutyTaxCess { get; set; }
                /// <summary>
                /// TotExciseCustomsVAT is likewise a stored total and is not derived from the
                /// fields above.
                /// </summary>
                public long TotExciseCustomsVAT { get; set; }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.7.cs), the nearest year that declares it.
			public class ITR3ScheduleUDJSon
			{
				public string CurrAssYr { get; set; }
				public long CurBalCFNY { get; set; }
				public long CurAllowBalCFNY { get; set; }
				/// <summary>
				/// When the list is null the ScheduleUD key is left out, but the year and total
				/// fields around it are still written at zero.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<ScheduleUDJson> ScheduleUD { get; set; }
				public long TotBFUDepritAmt { get; set; }
				public long TotAdjustAccTax115BACAmt { get; set; }
				public long TotCurYrdepritSetoffInc { get; set; }
				public long TotDepritBalCFNY { get; set; }
				public long TotBFUAllowAmt { get; set; }
				public long TotCurYrAllowSetoffInc { get; set; }
				public long TotalBalCFNY { get; set; }

				/// <summary>
				/// One entry per assessment year. Depreciation and allowance are tracked side by
				/// side, each with an amount brought forward, an amount set off this year and a
				/// balance carried to next year.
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
            // Taken from ITR3_25MainJson (ITRJSON.2.cs), the nearest year that declares it.
            /// <summary>
            /// No ShouldSerialize methods, so a zero amount and a null country code are both
            /// written.
            /// </summary>
            public class IncomeNotified89ATypeJson
            {
                public string NOT89ACountrycode { get; set; }
                public long NOT89AAmount { get; set; }

            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.7.cs), the nearest year that declares it.
			public class Schedule10AAJSon
			{
				public DeductSEZJson DeductSEZ { get; set; }
				public class DeductSEZJson
				{
					public DedUs10DetailJson DedUs10Detail { get; set; }
					public class DedUs10DetailJson
					{
						public UndertakingJson Undertaking { get; set; }
						public long TotalDedUs10Sub { get; set; }

						public class UndertakingJson
						{
							/// <summary>
							/// When the list is null the key is dropped, but Undertaking and
							/// TotalDedUs10Sub are still written.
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
            // Taken from ITR3_25MainJson (ITR3_25MainJson.7.cs), the nearest year that declares it.
			public partial class Schedule80GJSon
			{
				/// <summary>
				/// Each donation category is left out of the output when null, so only categories
				/// that hold donations show up.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Don100PercentJson Don100Percent { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }
			}
            // Taken from ITR3_25MainJson (ITR3_25MainJson.7.cs), the nearest year that declares it.
			public class ScheduleICDSJSon
			{
				/// <summary>
				/// A standard with no adjustment should be left null so it is dropped; an object
				/// holding zeros is still written.
				/// </summary>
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
				/// No NullValueHandling here, so this total is written as null when unset.
				/// </summary>
				public TotalNetAmtDetlJson TotalNetAmtDetl { get; set; }

				public class TotalNetAmtDetlJson
				{
					public long IncreaseInProfit { get; set; }
					public long DecreaseInProfit { get; set; }
				}
				/// <summary>
				/// All three fields are always written when the object exists. NetEffect is stored
				/// as set and is not worked out from the two amounts here.
				/// </summary>
				public class ICDSinfoJson
				{
					public long IncreaseInProfit { get; set; }
					public long DecreaseInProfit { get; set; }
					public long NetEffect { get; set; }
				}
			}
            // Taken from ITR3_25MainJson (ITRJSON.2.cs), the nearest year that declares it.
            /// <summary>
            /// Every long here except TaxClaimedOwnHands is left out at zero, and each string is
            /// left out when null or empty.
            /// </summary>
            public class TaxDeductCreditDtlsJson
            {
                public long TaxDeductedOwnHands { get; set; }
                public Boolean ShouldSerializeTaxDeductedOwnHands()
                {
                    if (TaxDeductedOwnHands != 0)
                        return true;
                    else
                        return false;
                }
                public long TaxDeductedIncome { get; set; }
                public Boolean ShouldSerializeTaxDeductedIncome()
                {
                    if (TaxDeductedIncome != 0)
                        return true;
                    else
                        return false;
                }
                public long TaxDeductedTDS { get; set; }
                public Boolean ShouldSerializeTaxDeductedTDS()
                {
                    if (TaxDeductedTDS != 0)
                        return true;
                    else
                        return false;
                }

                /// <summary>
                /// TaxClaimedOwnHands has no ShouldSerialize method, so unlike the other deducted
                /// and claimed amounts it is written even when zero.
                /// </summary>
                public long TaxClaimedOwnHands { get; set; }

                public long TaxClaimedIncome { get; set; }
                public Boolean ShouldSerializeTaxClaimedIncome()
                {
                    if (TaxClaimedIncome != 0)
                        return true;
                    else
                        return false;
                }
                public long TaxClaimedTDS { get; set; }
                public Boolean ShouldSerializeTaxClaimedTDS()
                {
                    if (TaxClaimedTDS != 0)
                        return true;
                    else
                        return false;
                }

                public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                public Boolean ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                {
                    if (String.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN))
                        return false;
                    else
                        return true;
                }

                public string SpouseOthPrsnAadhaar { get; set; }
                public Boolean ShouldSerializeSpouseOthPrsnAadhaar()
                {
                    if (String.IsNullOrEmpty(SpouseOthPrsnAadhaar))
                        return false;
                    else
                        return true;
                }
            }
            partial class ScheduleCFLJSon
            {
                // Taken from ITR3_25MainJson (ITR3_25MainJson.7.cs), the nearest year that declares it.
				public class LossCFCurrentAssmntYearJson
				{
					public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
				}
                // Taken from ITR3_25MainJson (ITR3_25MainJson.7.cs), the nearest year that declares it.
				public class LossCFFromPrev2ndYearFromAYJson
				{

					/// <summary>
					/// From this year slot onward, the rows also carry house-property, capital-gain
					/// and brought-forward business amounts; the older slots carry only the
					/// specified-business loss.
					/// </summary>
					public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
				}
                // Taken from ITR3_25MainJson (ITR3_25MainJson.7.cs), the nearest year that declares it.
				public class LossCFFromPrev3rdYearFromAYJson
				{
					public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
				}
                // Taken from ITR3_25MainJson (ITR3_25MainJson.7.cs), the nearest year that declares it.
				public class LossCFFromPrev4thYearFromAYJson
				{
					public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
				}
                // Taken from ITR3_25MainJson (ITR3_25MainJson.7.cs), the nearest year that declares it.
				public class LossCFFromPrev5thYearFromAYJson
				{
					public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
				}
                // Taken from ITR3_25MainJson (ITR3_25MainJson.7.cs), the nearest year that declares it.
				public class LossCFFromPrev6thYearFromAYJson
				{
					public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
				}
                // Taken from ITR3_25MainJson (ITR3_25MainJson.7.cs), the nearest year that declares it.
				public class LossCFFromPrev7thYearFromAYJson
				{
					public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
				}
                // Taken from ITR3_25MainJson (ITR3_25MainJson.7.cs), the nearest year that declares it.
				public class LossCFFromPrev8thYearFromAYJson
				{
					public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
				}
                // Taken from ITR3_25MainJson (ITR3_25MainJson.7.cs), the nearest year that declares it.
				public class LossCFFromPrev9thYearFromAYJson
				{
					public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
				}
                // Taken from ITR3_25MainJson (ITR3_25MainJson.7.cs), the nearest year that declares it.
				public class LossCFFromPrevYrToAYJson
				{
					public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
				}
                // Taken from ITR3_25MainJson (ITR3_25MainJson.7.cs), the nearest year that declares it.
				/// <summary>
				/// Row for the oldest years; the only amount it carries is the specified-business
				/// loss, and DateOfFiling is always written, even when null.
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
                // Taken from ITR3_25MainJson (ITR3_25MainJson.7.cs), the nearest year that declares it.
				/// <summary>
				/// Row without speculative business and race-horse losses. When every amount is
				/// zero, only DateOfFiling remains in the output.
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
            }
            partial class Schedule80GJSon
            {
                // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                public class Don100PercentApprReqdJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentApprReqdCash { get; set; }
                    public long TotDon100PercentApprReqdOtherMode { get; set; }
                    public long TotDon100PercentApprReqd { get; set; }

                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                public class Don100PercentJson
                {
                    /// <summary>
                    /// Only a null DoneeWithPan list is skipped. An empty list is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }

                    public long TotDon100PercentCash { get; set; }
                    public long TotDon100PercentOtherMode { get; set; }
                    public long TotDon100Percent { get; set; }
                    public long TotEligibleDon100Percent { get; set; }
                }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                public class Don50PercentNoApprReqdJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentNoApprReqdCash { get; set; }
                    public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                    public long TotDon50PercentNoApprReqd { get; set; }
                    public long TotEligibleDon50Percent { get; set; }
                }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                public partial class DoneeWithPanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    public string ArnNbr { get; set; }

                    /// <summary>
                    /// The method must stay public, return bool and keep this exact name. Renaming
                    /// the property without renaming the method silently turns the omission off.
                    /// </summary>
                    public bool ShouldSerializeArnNbr()
                    {
                        // Newtonsoft.Json calls ShouldSerializeArnNbr by naming convention, so
                        // ArnNbr is written only when it holds text. A null or empty value leaves
                        // the key out of the JSON instead of writing null or "".
                        if (!string.IsNullOrEmpty(this.ArnNbr)) return true;
                        return false;
                    }
                    
                    /// <summary>
                    /// AddressDetail has no null handling, so a donee without an address is written
                    /// with "AddressDetail": null.
                    /// </summary>
                    public AddressDetail80GJson AddressDetail { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    /// <summary>
                    /// DonationAmt and EligibleDonationAmt are separate stored values. Nothing here
                    /// derives one from the other or from the cash and other-mode amounts.
                    /// </summary>
                    public long DonationAmt { get; set; }

                    public long EligibleDonationAmt { get; set; }
                }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR3_26MainJson
    {
        partial class ITRJSon
        {
            partial class Schedule80GJSon
            {
                // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                /// <summary>
                /// Ignore drops only a null Don50PercentApprReqd. An instance with an empty
                /// DoneeWithPan list and zero totals is still written in full.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                /// <summary>
                /// The long totals are always serialized, so an unset total goes out as 0 rather
                /// than being left out.
                /// </summary>
                public long TotalDonationsUs80GCash { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                public long TotalDonationsUs80GOtherMode { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                public long TotalDonationsUs80G { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                public long TotalEligibleDonationsUs80G { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                public class Don50PercentApprReqdJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentApprReqdCash { get; set; }
                    public long TotDon50PercentApprReqdOtherMode { get; set; }
                    public long TotDon50PercentApprReqd { get; set; }

                    public long TotEligibleDon50PercentApprReqd { get; set; }
                }
            }
            partial class Schedule80DJson
            {
                // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                /// <summary>
                /// When Sec80DSelfFamSrCtznHealth is null, the whole block is left out of the 80D
                /// schedule.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sec80DSelfFamSrCtznHealthJson Sec80DSelfFamSrCtznHealth { get; set; }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR3_26MainJson
    {
        partial class ITRJSon
        {
            partial class Schedule80DJson
            {
                partial class Sec80DSelfFamSrCtznHealthJson
                {
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                    /// <summary>
                    /// The flag strings are serialized as given, including null, since they carry
                    /// no null handling.
                    /// </summary>
                    public string SeniorCitizenFlag { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                    public long SelfAndFamily { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                    public long HealthInsPremSlfFam { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                    /// <summary>
                    /// Each insurance detail block is omitted when null. Its TotalPayments is
                    /// stored, not computed from the Sch80DInsDtls rows.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DSelfFamHIDtlsJson Sec80DSelfFamHIDtls { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                    public long PrevHlthChckUpSlfFam { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                    public long SelfAndFamilySeniorCitizen { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                    public long HlthInsPremSlfFamSrCtzn { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DSelfFamSrCtznHIDtlsJson Sec80DSelfFamSrCtznHIDtls { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                    public long MedicalExpSlfFamSrCtzn { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                    public string ParentsSeniorCitizenFlag { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                    public long Parents { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                    public long HlthInsPremParents { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DParentsHIDtlsJson Sec80DParentsHIDtls { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                    public long PrevHlthChckUpParents { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                    public long ParentsSeniorCitizen { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                    public long HlthInsPremParentsSrCtzn { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.8.cs), the nearest year that declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DParentsSrCtznHIDtlsJson Sec80DParentsSrCtznHIDtls { get; set; }
                }
            }
            partial class DateRangeTypeOSJson
            {
                // Taken from ITR3_25MainJson (ITRJSON.2.cs), the nearest year that declares it.
                public long Up16Of3To31Of3 { get; set; }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR3_26MainJson
    {
        partial class ITRJSon
        {
            partial class Schedule80GJSon
            {
                partial class DoneeWithPanJson
                {
                    // Taken from ITR6_26MainJson (ITR6_26MainJson.11.cs), the same year's sibling return, where it stands in ITRJSon.DoneeDetailJSon.
                    public string TransactionRefNum { get; set; }
                    // Taken from ITR6_26MainJson (ITR6_26MainJson.11.cs), the same year's sibling return, where it stands in ITRJSon.DoneeDetailJSon.
                    public string IFSCCode { get; set; }
                }
            }
        }
    }
}
