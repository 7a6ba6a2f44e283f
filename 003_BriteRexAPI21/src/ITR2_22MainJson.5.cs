/*
 * Defines the JSON data shapes for several return schedules (80G, 80GGA, AMT, AMTC, SPI, SI, EI,
 * PTI, FSI, TR and foreign assets), nested inside ITR2_22MainJson.ITRJson so that Newtonsoft.Json
 * can write or read one object tree whose keys are the property names as spelled. The classes only
 * hold values: amounts are Int64, while codes, names, flags and dates are strings. Nothing in them
 * derives a total from the rows beside it, so whoever fills an object must keep every total in
 * step with its list. Two things control the output shape. NullValueHandling.Ignore drops a list
 * or child object that is null. ShouldSerialize methods, which Newtonsoft.Json finds by name, drop
 * an optional string that is null or empty, or an optional amount that is zero.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR2_22MainJson
    {
        public partial class ITRJson
        {
            //Schedule 80G - Deduction in respect of donations to certain funds, charitable institutions, etc
            public partial class Schedule80GJson
            {
              
                public partial class Don100PercentJson
                {
                    /// <summary>
                    /// Both totals are non-nullable Int64, so with default serializer settings
                    /// their keys are always written, as 0 when nothing was donated.
                    /// </summary>
                    public Int64 TotDon100Percent { get; set; }

                    public Int64 TotEligibleDon100Percent { get; set; }
                }

                /// <summary>
                /// Holds the donee rows and totals for one donation category. The cash, other-mode,
                /// overall and eligible totals are four independent stored values. The class does
                /// not check, for example, that 2000 cash plus 3000 other mode matches an overall
                /// total of 5000.
                /// </summary>
                public class Don50PercentNoApprReqdJson
                {
                    /// <summary>
                    /// A null list removes the DoneeWithPan key entirely, while an empty list is
                    /// still written as [].
                    /// </summary>
                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }

                    public Int64 TotDon50PercentNoApprReqdCash { get; set; }

                    public Int64 TotDon50PercentNoApprReqdOtherMode { get; set; }

                    public Int64 TotDon50PercentNoApprReqd { get; set; }

                    /// <summary>
                    /// Stored separately from TotDon50PercentNoApprReqd; no rate is applied here,
                    /// so the caller supplies the eligible figure directly.
                    /// </summary>
                    public Int64 TotEligibleDon50Percent { get; set; }
                }

                /// <summary>
                /// Same layout as the no-approval category but with its own key names for the
                /// totals; its rows use the shared DoneeWithPanJson type.
                /// </summary>
                public class Don100PercentApprReqdJson
                {
                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }

                    public Int64 TotDon100PercentApprReqdCash { get; set; }

                    public Int64 TotDon100PercentApprReqdOtherMode { get; set; }

                    public Int64 TotDon100PercentApprReqd { get; set; }

                    public Int64 TotEligibleDon100PercentApprReqd { get; set; }

                }

                /// <summary>
                /// Unlike the other two DoneeWithPan lists, this one carries no NullValueHandling
                /// attribute, so with default settings a null list is written as a DoneeWithPan key
                /// with a JSON null value instead of being left out.
                /// </summary>
                public class Don50PercentApprReqdJson
                {
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }

                    public Int64 TotDon50PercentApprReqdCash { get; set; }

                    public Int64 TotDon50PercentApprReqdOtherMode { get; set; }

                    public Int64 TotDon50PercentApprReqd { get; set; }

                    public Int64 TotEligibleDon50PercentApprReqd { get; set; }

                }

                /// <summary>
                /// One donee row shared by every category that has a DoneeWithPan list, so a change
                /// to this class changes the JSON of all those categories at once.
                /// </summary>
                public class DoneeWithPanJson
                {
                    public string DoneeWithPanName { get; set; }

                    public string DoneePAN { get; set; }

                    /// <summary>
                    /// When no address is set, the AddressDetail key is dropped for this donee
                    /// only; the other donee rows are unaffected.
                    /// </summary>
                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetail80GJson AddressDetail { get; set; }

                    public Int64 DonationAmtCash { get; set; }

                    public Int64 DonationAmtOtherMode { get; set; }

                    /// <summary>
                    /// DonationAmt is stored on its own rather than summed from DonationAmtCash and
                    /// DonationAmtOtherMode, and EligibleDonationAmt is likewise supplied by the
                    /// caller.
                    /// </summary>
                    public Int64 DonationAmt { get; set; }

                    public Int64 EligibleDonationAmt { get; set; }

                }
            }
            //Schedule 80GGA - Certificate for the deduction under clause (ic) of sub-section (2) of section 80-IAC / under sub-section (5D)/(5F) of section 35 / under clause (iia)/(iib)/(iid) of sub-section (1)/under sub-section (2AA) of section 35/under section 35CCA/under clause (iv)/(v), either of sub-clauses (a) or of clause (ii)/sub-clause (a) of clause (iii) of sub-section (2AB) of section 35/under clause (xii) of sub-section (1) of section 35/under section 35CC/sub-section (1)/(2A) of section 35CCD
            public class Schedule80GGAJson
            {
                /// <summary>
                /// A null list drops the key, and an empty list is written as []; the four totals
                /// below are not recalculated from it.
                /// </summary>
                [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }

                /// <summary>
                /// The cash, other-mode, overall and eligible totals are independent Int64 values
                /// that are always written, as 0 if never set.
                /// </summary>
                public Int64 TotalDonationAmtCash80GGA { get; set; }

                public Int64 TotalDonationAmtOtherMode80GGA { get; set; }

                public Int64 TotalDonationsUs80GGA { get; set; }

                public Int64 TotalEligibleDonationAmt80GGA { get; set; }

                /// <summary>
                /// One donation row. The clause, donee name and PAN are strings that pass through
                /// to the JSON unchanged, with no format check here.
                /// </summary>
                public class DonationDtlsSciRsrchRuralDevJson
                {
                    public string RelevantClauseUndrDedClaimed { get; set; }

                    public string NameOfDonee { get; set; }

                    /// <summary>
                    /// This address has no NullValueHandling attribute, so with default settings a
                    /// row without an address writes AddressDetail as JSON null instead of omitting
                    /// it.
                    /// </summary>
                    public AddressDetail80GJson AddressDetail { get; set; }

                    public string DoneePAN { get; set; }

                    public Int64 DonationAmtCash { get; set; }

                    public string DonationAmtCashDate { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json calls this by naming convention before writing
                    /// DonationAmtCashDate. It returns false for null or an empty string, so a row
                    /// with no cash date has no date key at all. Any non-empty string is written
                    /// exactly as the caller formatted it.
                    /// </summary>
                    public bool ShouldSerializeDonationAmtCashDate()
                    {
                        if (!string.IsNullOrEmpty(this.DonationAmtCashDate))
                            return true;
                        else
                            return false;
                    }
                    public Int64 DonationAmtOtherMode { get; set; }

                    public Int64 DonationAmt { get; set; }

                    public Int64 EligibleDonationAmt { get; set; }
                }
            }
            //Computation of tax on deemed total income under section 115JC (Alternate Minimum Tax) - To be filled if "Yes" at S.No. 9(iii) of Part-Basic Information

            public class ScheduleAMTJson
            {
                /// <summary>
                /// Stores the four figures as given; AdjustedUnderSec115JC and
                /// TaxPayableUnderSec115JC are not computed here from TotalIncItemPartBTI and
                /// DeductionClaimUndrAnySec.
                /// </summary>
                public Int64 TotalIncItemPartBTI { get; set; }

                public Int64 DeductionClaimUndrAnySec { get; set; }

                public Int64 AdjustedUnderSec115JC { get; set; }

                public Int64 TaxPayableUnderSec115JC { get; set; }
            }


            //Schedule AMTC - Computation of Alternate Minimum Tax Credit,
            public class ScheduleAMTCJson
            {
                /// <summary>
                /// The three headline figures are independent stored amounts and are always
                /// written; AmtTaxCreditAvailable is not derived from the other two.
                /// </summary>
                public Int64 TaxSection115JC { get; set; }

                public Int64 TaxOthProvisions { get; set; }

                public Int64 AmtTaxCreditAvailable { get; set; }

                /// <summary>
                /// One row per assessment year, identified only by the AssYr string. The list
                /// accepts duplicate years and is not sorted, so rows appear in the JSON in list
                /// order.
                /// </summary>
                public class ScheduleAMTCDtlsJson
                {
                    public string AssYr { get; set; }

                    public Int64 Gross { get; set; }

                    public Int64 AmtCreditSetOfEy { get; set; }

                    public Int64 AmtCreditBalBroughtFwd { get; set; }

                    public Int64 AmtCreditUtilized { get; set; }

                    public Int64 BalAmtCreditCarryFwd { get; set; }
                }

                /// <summary>
                /// A null list drops the key; the Tot* fields further down are not summed from
                /// these rows.
                /// </summary>
                [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }

                /// <summary>
                /// No attribute or ShouldSerialize method covers CurrAssYr, so with default
                /// settings a null value is written as JSON null.
                /// </summary>
                public string CurrAssYr { get; set; }

                public Int64 CurrYrAmtCreditFwd { get; set; }

                public Int64 CurrYrCreditCarryFwd { get; set; }

                /// <summary>
                /// The five Tot* fields are column totals stored independently of ScheduleAMTCDtls;
                /// the caller keeps them in step with the rows.
                /// </summary>
                public Int64 TotAMTGross { get; set; }

                public Int64 TotSetOffEys { get; set; }

                public Int64 TotBalBF { get; set; }

                public Int64 TotAmtCreditUtilisedCY { get; set; }

                public Int64 TotBalAMTCreditCF { get; set; }

                public Int64 TaxSection115JD { get; set; }

                public Int64 AmtLiabilityAvailable { get; set; }
            }

            //Schedule SPI - If income of spouse or minor child or HUF is included in your total income give the following details under Schedule SPI
            public class ScheduleSPIJson
            {
                /// <summary>
                /// Each included person is a separate row; a null list removes the SpecifiedPerson
                /// key.
                /// </summary>
                [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                public List<SpecifiedPersonJson> SpecifiedPerson { get; set; }

                /// <summary>
                /// Holds one included person. PAN and Aadhaar are optional independently, so a row
                /// may carry one, both or neither.
                /// </summary>
                public class SpecifiedPersonJson
                {
                    public string SpecifiedPersonName { get; set; }

                    public string PANofSpecPerson { get; set; }
                    /// <summary>
                    /// Returns false for a null or empty PAN, so the PANofSpecPerson key is omitted
                    /// rather than written as an empty string.
                    /// </summary>
                    public bool ShouldSerializePANofSpecPerson()
                    {
                        if (!string.IsNullOrEmpty(this.PANofSpecPerson))
                            return true;
                        else
                            return false;
                    }
                    public string AaadhaarOfSpecPerson { get; set; }
                    /// <summary>
                    /// Same rule for the Aadhaar field: it is left out when null or empty, whether
                    /// or not a PAN is present.
                    /// </summary>
                    public bool ShouldSerializeAaadhaarOfSpecPerson()
                    {
                        if (!string.IsNullOrEmpty(this.AaadhaarOfSpecPerson))
                            return true;
                        else
                            return false;
                    }
                    public string ReltnShip { get; set; }

                    /// <summary>
                    /// AmtIncluded is always written; HeadIncIncluded below is written as null if
                    /// never set, under default settings.
                    /// </summary>
                    public Int64 AmtIncluded { get; set; }

                    public string HeadIncIncluded { get; set; }
                }           
            }

            //Schedule SI - Income chargeable to tax at a special rate
            public class ScheduleSIJson
            {
                /// <summary>
                /// A null list drops SplCodeRateTax; TotSplRateInc and TotSplRateIncTax are stored
                /// totals, not sums computed from the rows.
                /// </summary>
                [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }

                public Int64 TotSplRateInc { get; set; }

                public Int64 TotSplRateIncTax { get; set; }

                /// <summary>
                /// One row per section code. SplRatePercent is an Int64, so the rate can hold whole
                /// numbers only.
                /// </summary>
                public class SplCodeRateTaxJson
                {
                    public string SecCode { get; set; }

                    public Int64 SplRatePercent { get; set; }

                    public Int64 SplRateInc { get; set; }

                    public Int64 SplRateIncTax { get; set; }

                    public Int64 SplTaxIncome { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json asks this before writing SplTaxIncome. A value of 0 returns
                    /// false and the key is dropped, while 1500 or any negative value is written.
                    /// As a result, a deliberate zero cannot appear in the output.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    {
                        if (this.SplTaxIncome == 0)
                            return false;
                        else
                            return true;
                    }
                }
            }
            //Schedule EI - Details of Income from Other Sources
            public class ScheduleEIJson
            {
                /// <summary>
                /// The scalar amounts in this schedule are non-nullable and always written; the
                /// nested objects below are optional.
                /// </summary>
                public Int64 InterestInc { get; set; }

                public Int64 GrossAgriRecpt { get; set; }

                public Int64 ExpIncAgri { get; set; }

                public Int64 UnabAgriLossPrev8 { get; set; }

                public Int64 NetAgriIncOrOthrIncRule7 { get; set; }

                /// <summary>
                /// Each of the three nested objects is dropped from the JSON when null,
                /// independently of the others.
                /// </summary>
                [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJson ExcNetAgriInc { get; set; }

                [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }

                /// <summary>
                /// Others is a separate amount from the OthersInc details object; nothing ties the
                /// two together or checks that they agree.
                /// </summary>
                public Int64 Others { get; set; }

                [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }

                public Int64 IncNotChrgblToTax { get; set; }

                public Int64 PassThrIncNotChrgblTax { get; set; }

                /// <summary>
                /// TotalExemptInc is a stored value and is not added up from the amounts above.
                /// </summary>
                public Int64 TotalExemptInc { get; set; }

                //Schedule EI > ExcNetAgriInc
                public class ExcNetAgriIncJson
                {
                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }

                    /// <summary>
                    /// One agricultural land row. Its district and flag values are strings passed
                    /// through unchanged.
                    /// </summary>
                    public class ExcNetAgriIncDtlsJson
                    {
                        public string NameOfDistrict { get; set; }

                        /// <summary>
                        /// Held as Int64, so the PIN code is written as a JSON number and any
                        /// leading zero is not kept.
                        /// </summary>
                        public Int64 PinCode { get; set; }
                        
                        /// <summary>
                        /// Single-precision float, so the land measurement keeps only about seven
                        /// significant digits when written.
                        /// </summary>
                        public float MeasurementOfLand { get; set; }

                        public string AgriLandOwnedFlag { get; set; }

                        public string AgriLandIrrigatedFlag { get; set; }
                    }
                }

                //Schedule EI > OthersInc
                public class OthersIncJson
                {
                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                    public class OthersIncDtlsJson
                    {
                        public string NatureDesc { get; set; }

                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Drops OthNatOfInc when it is null or empty, so rows that need only
                        /// NatureDesc carry no extra key.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (!string.IsNullOrEmpty(this.OthNatOfInc))
                                return true;
                            else
                                return false;
                        }
                        public Int64 OthAmount { get; set; }

                    }
                }

                //Schedule EI > IncNotChrgblAsPerDTAA
                public class IncNotChrgblAsPerDTAAJson
                {
                    /// <summary>
                    /// This list has no NullValueHandling attribute, so with default settings a
                    /// null list is written as JSON null rather than omitted.
                    /// </summary>
                    public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }

                    public class IncNotChrgblAsPerDTAADtlsJson
                    {
                        public Int64 AmountOfIncome { get; set; }

                        public string NatureOfIncome { get; set; }

                        public string CountryName { get; set; }

                        /// <summary>
                        /// The country name and code are separate free strings; no check ties one
                        /// to the other.
                        /// </summary>
                        public string CountryCodeExcludingIndia { get; set; }

                        public string ArticleOfDTAA { get; set; }

                        public string HeadOfIncome { get; set; }

                        public string TRCFlag { get; set; }
                    }
                }


            }


            //Schedule PTI - Schedule for claiming pass through income of earlier years
            public class SchedulePTIJson
            {
                /// <summary>
                /// A null list drops SchedulePTIDtls; each entry describes one business or fund.
                /// </summary>
                [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }

                /// <summary>
                /// Each income head is an optional child object dropped when null, so a row carries
                /// keys only for the heads that were filled.
                /// </summary>
                public class SchedulePTIDtlsJson
                {
                    public string InvstmntCvrdUs115UA115UB { get; set; }

                    public string BusinessName { get; set; }

                    public string BusinessPAN { get; set; }

                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeJson IncFromHP { get; set; }

                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }

                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public IncClmdPTIJson IncClmdPTI { get; set; }

                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }

                    /// <summary>
                    /// IncOthSrc, OS_Dividend and OS_Others use the three-amount type, which has no
                    /// CurrYrLossShareByInvstFund field, unlike IncFromHP.
                    /// </summary>
                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }

                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }

                    /// <summary>
                    /// Four stored amounts for one income head; NetIncomeLoss is not computed from
                    /// AmountOfInc and CurrYrLossShareByInvstFund.
                    /// </summary>
                    public class SchedulePTITypeJson
                    {
                        public Int64 AmountOfInc { get; set; }

                        public Int64 CurrYrLossShareByInvstFund { get; set; }

                        public Int64 NetIncomeLoss { get; set; }

                        public Int64 TDSAmount { get; set; }
                    }

                    /// <summary>
                    /// Six optional capital-gain slots, all of the same four-amount type; any slot
                    /// left null is left out of the JSON.
                    /// </summary>
                    public class CapitalGainsPTIJson
                    {
                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson ShortTermCG { get; set; }

                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson STCG_Sec111A { get; set; }

                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson STCG_Others { get; set; }

                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LongTermCG { get; set; }

                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LTCG_Sec112A { get; set; }

                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LTCG_Others { get; set; }
                    }

                    /// <summary>
                    /// Groups claimed pass-through income. The two Sec23FBB slots use the
                    /// three-amount type, while the B and C exemption slots add a section code.
                    /// </summary>
                    public class IncClmdPTIJson
                    {
                     

                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }

                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }

                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }

                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }
                    }

                    /// <summary>
                    /// Three-amount shape reused by several other-source, 23FBB and exemption
                    /// slots, so changing it changes all of their JSON at once.
                    /// </summary>
                    public class SchedulePTITypeOS23FBBJson
                    {
                        public Int64 AmountOfInc { get; set; }

                        public Int64 NetIncomeLoss { get; set; }

                        public Int64 TDSAmount { get; set; }
                    }

                    /// <summary>
                    /// Pairs a section code string with an optional nested amount block; it serves
                    /// both SecBIncExmptDtl and SecCIncExmptDtl.
                    /// </summary>
                    public class SchedulePTIIncExmtTypeJson
                    {
                        public string SectionCode { get; set; }

                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }
                    }
                }
            }

            //Schedule FSI - Details of Income from outside India and tax relief
            public class ScheduleFSIJson
            {
                /// <summary>
                /// A null list drops ScheduleFSIDtls; each entry covers one foreign country.
                /// </summary>
                [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }

                /// <summary>
                /// One country row. The four income heads are optional, and TotalCountryWise is
                /// stored, not summed from them.
                /// </summary>
                public class ScheduleFSIDtlsJson
                {
                    public string CountryName { get; set; }

                    public string CountryCodeExcludingIndia { get; set; }

                    public string TaxIdentificationNo { get; set; }
                    
                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncFromSal { get; set; }

                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncFromHP { get; set; }

                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncCapGain { get; set; }

                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncOthSrc { get; set; }

                    /// <summary>
                    /// The country total uses a separate type that has the four amounts but no
                    /// DTAAReliefUs90or90A string.
                    /// </summary>
                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public TotalScheduleFSIIncTypeJson TotalCountryWise { get; set; }

                    /// <summary>
                    /// Four amounts for one head of foreign income, plus an optional relief section
                    /// string.
                    /// </summary>
                    public class ScheduleFSIIncTypeJson
                    {
                        public Int64 IncFrmOutsideInd { get; set; }

                        public Int64 TaxPaidOutsideInd { get; set; }

                        public Int64 TaxPayableinInd { get; set; }

                        public Int64 TaxReliefinInd { get; set; }

                        public string DTAAReliefUs90or90A { get; set; }

                        /// <summary>
                        /// Returns false when DTAAReliefUs90or90A is null or empty, so heads
                        /// without a relief section carry only the four amounts.
                        /// </summary>
                        public bool ShouldSerializeDTAAReliefUs90or90A()
                        {
                            if (!string.IsNullOrEmpty(this.DTAAReliefUs90or90A))
                                return true;
                            else
                                return false;
                        }
                    }
                    /// <summary>
                    /// Same four amounts as ScheduleFSIIncTypeJson but without the relief string,
                    /// so it can never emit that key.
                    /// </summary>
                    public class TotalScheduleFSIIncTypeJson
                    {
                        public Int64 IncFrmOutsideInd { get; set; }

                        public Int64 TaxPaidOutsideInd { get; set; }

                        public Int64 TaxPayableinInd { get; set; }

                        public Int64 TaxReliefinInd { get; set; }

                    }

                }
            }


            //Schedule TR - Summary of tax relief claimed from outside India
            public class ScheduleTR1Json
            {
                /// <summary>
                /// A null list drops ScheduleTR; the totals below are stored independently of its
                /// rows.
                /// </summary>
                [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJson> ScheduleTR { get; set; }

                public Int64 TotalTaxPaidOutsideIndia { get; set; }

                public Int64 TotalTaxReliefOutsideIndia { get; set; }

                /// <summary>
                /// The DTAA and non-DTAA relief figures are separate stored values and are not
                /// checked against TotalTaxReliefOutsideIndia.
                /// </summary>
                public Int64 TaxReliefOutsideIndiaDTAA { get; set; }

                public Int64 TaxReliefOutsideIndiaNotDTAA { get; set; }

                public string TaxPaidOutsideIndFlg { get; set; }

                /// <summary>
                /// Same null-or-empty rule as the other string checks, with the branches swapped: a
                /// missing flag returns false and the key is omitted.
                /// </summary>
                public bool ShouldSerializeTaxPaidOutsideIndFlg()
                {
                    if (string.IsNullOrEmpty(this.TaxPaidOutsideIndFlg))
                        return false;
                    else
                        return true;
                }
                public Int64 AmtTaxRefunded { get; set; }

                /// <summary>
                /// A zero refund returns false and omits AmtTaxRefunded; for example, 0 drops the
                /// key and 2500 writes it.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                {
                    if (this.AmtTaxRefunded == 0)
                        return false;
                    else
                        return true;
                }
                public string AssmtYrTaxRelief { get; set; }

                /// <summary>
                /// The year string is written only when non-empty, so it can be set on its own
                /// without the refund amount.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (string.IsNullOrEmpty(this.AssmtYrTaxRelief))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// One country row, with TaxPaidOutsideIndia and TaxReliefOutsideIndia always
                /// written.
                /// </summary>
                public class ScheduleTRJson
                {
                    public string CountryName { get; set; }

                    public string CountryCodeExcludingIndia { get; set; }

                    public string TaxIdentificationNo { get; set; }

                    public Int64 TaxPaidOutsideIndia { get; set; }

                    public Int64 TaxReliefOutsideIndia { get; set; }

                    public string ReliefClaimedUsSection { get; set; }
                    /// <summary>
                    /// Drops ReliefClaimedUsSection when it is null or empty; the country and
                    /// identification strings have no such check.
                    /// </summary>
                    public bool ShouldSerializeReliefClaimedUsSection()
                    {
                        if (!string.IsNullOrEmpty(this.ReliefClaimedUsSection))
                            return true;
                        else
                            return false;
                    }
                }


            }

            //Schedule FA - Details of foreign assets and income
            public partial class ScheduleFAJson
            {
                /// <summary>
                /// Each foreign-asset list is dropped from the JSON when null and written as []
                /// when empty, independently of the others.
                /// </summary>
                [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsForiegnBankJson> DetailsForiegnBank { get; set; }

                [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCustodialAccJson> DtlsForeignCustodialAcc { get; set; }

                [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignEquityDebtInterestJson> DtlsForeignEquityDebtInterest { get; set; }

                [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCashValueInsuranceJson> DtlsForeignCashValueInsurance { get; set; }

                [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsFinancialInterestJson> DetailsFinancialInterest { get; set; }

                [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsImmovablePropertyJson> DetailsImmovableProperty { get; set; }

                [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOthAssetsJson> DetailsOthAssets { get; set; }

                [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfAccntsHvngSigningAuthJson> DetailsOfAccntsHvngSigningAuth { get; set; }

                [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfTrustOutIndiaTrusteeJson> DetailsOfTrustOutIndiaTrustee { get; set; }

                [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }

                /// <summary>
                /// One foreign bank account. ZipCode and ForeignAccountNumber are strings, so
                /// leading zeros and letters pass through unchanged.
                /// </summary>
                public class DetailsForiegnBankJson
                {
                    public string CountryName { get; set; }

                    public string CountryCodeExcludingIndia { get; set; }

                    public string Bankname { get; set; }

                    public string AddressOfBank { get; set; }

                    public string ZipCode { get; set; }

                    public string ForeignAccountNumber { get; set; }

                    public string OwnerStatus { get; set; }

                    /// <summary>
                    /// AccOpenDate is a string written in whatever format the caller set; no date
                    /// parsing happens here.
                    /// </summary>
                    public string AccOpenDate { get; set; }

                    public Int64 PeakBalanceDuringYear { get; set; }

                    public Int64 ClosingBalance { get; set; }

                    /// <summary>
                    /// The peak balance, closing balance and IntrstAccured are non-nullable and
                    /// always written, as 0 if never set.
                    /// </summary>
                    public Int64 IntrstAccured { get; set; }
                }

                public partial class DtlsForeignCustodialAccJson
                {
                    /// <summary>
                    /// Country name and code are independent strings; no check ties the code to the
                    /// name.
                    /// </summary>
                    public string CountryName { get; set; }

                    public string CountryCodeExcludingIndia { get; set; }

                }
            }
        }
    }
}
