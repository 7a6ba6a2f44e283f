/*
 * Declares nested data classes that Newtonsoft.Json (Json.NET) maps to and from the JSON of
 * several schedules: donation blocks with per-donee rows and totals, minimum-tax credit broken
 * down by year, income of listed persons, special-rate income, exempt income, pass-through income,
 * foreign income and relief, and lists of foreign assets. Each schedule class is a property bag
 * nested in ITRJson, with its row and sub-block classes nested inside it, so a caller builds the
 * object graph and hands it to the serializer, or gets it back filled. Two mechanisms decide which
 * keys are written: NullValueHandling.Ignore drops a property when it is null, and a public
 * ShouldSerializeX method, which Json.NET finds by name, drops X when it returns false. Nothing
 * here computes or checks any total against its detail rows.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    /// <summary>
    /// UserDefinedClass: ITR2_23
    /// </summary>
    public partial class ITR2_23MainJson
    {

        public partial class ITRJson
        {
            /// <summary>
            /// UserDefinedClass: Schedule80GJson.
            /// </summary>
            public partial class Schedule80GJson
            {

                /// <summary>
                /// With this attribute a null property is left out of the written JSON, and a JSON
                /// null on input leaves the property unset. The attribute sets no PropertyName, so
                /// the key is the property name exactly as spelled, and renaming the property
                /// changes the key that is read and written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }

                /// <summary>
                /// This block is handled independently of the one above, so the output can hold
                /// either block, both or neither.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }
                /// <summary>
                /// A long is a value type and defaults to 0, so this total is always written and
                /// appears as 0 when nothing fills it, rather than being left out.
                /// </summary>
                public long TotalDonationsUs80GCash { get; set; }

                public long TotalDonationsUs80GOtherMode { get; set; }

                public long TotalDonationsUs80G { get; set; }
                /// <summary>
                /// The eligible total is a separate stored value; no code here derives it from
                /// TotalDonationsUs80G or from any donee row.
                /// </summary>
                public long TotalEligibleDonationsUs80G { get; set; }

                /// <summary>
                /// UserDefinedClass: Don100PercentJson
                /// </summary>
                public class Don100PercentJson
                {

                    /// <summary>
                    /// A null donee list is dropped from the output, but an empty list is still
                    /// written, as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    /// <summary>
                    /// This stores whatever value it is given: for donee rows of 300 and 200 in
                    /// cash it reads 500 only if the code that fills it adds them.
                    /// </summary>
                    public long TotDon100PercentCash { get; set; }

                    public long TotDon100PercentOtherMode { get; set; }

                    /// <summary>
                    /// Gross and eligible totals sit side by side and are not linked by any code in
                    /// this class.
                    /// </summary>
                    public long TotDon100Percent { get; set; }

                    public long TotEligibleDon100Percent { get; set; }
                }

                /// <summary>
                /// UserDefinedClass: Don50PercentNoApprReqdJson
                /// </summary>
                public class Don50PercentNoApprReqdJson
                {

                    /// <summary>
                    /// This class has the same shape as the other donee blocks, but its key names
                    /// differ, so one block's JSON does not fill another.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentNoApprReqdCash { get; set; }

                    public long TotDon50PercentNoApprReqdOtherMode { get; set; }

                    public long TotDon50PercentNoApprReqd { get; set; }

                    /// <summary>
                    /// This name does not carry its siblings' NoApprReqd suffix. Because the key is
                    /// the property name, renaming it changes the JSON key.
                    /// </summary>
                    public long TotEligibleDon50Percent { get; set; }
                }

                /// <summary>
                /// UserDefinedClass: Don100PercentApprReqdJson
                /// </summary>
                public class Don100PercentApprReqdJson
                {

                    /// <summary>
                    /// A null donee list is left out of the output, and an empty one is written as
                    /// [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentApprReqdCash { get; set; }

                    public long TotDon100PercentApprReqdOtherMode { get; set; }

                    public long TotDon100PercentApprReqd { get; set; }

                    /// <summary>
                    /// The eligible total is stored as given and is not checked against the rows.
                    /// </summary>
                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }

                /// <summary>
                /// UserDefinedClass: Don50PercentApprReqdJson
                /// </summary>
                public class Don50PercentApprReqdJson
                {

                    /// <summary>
                    /// This list has no NullValueHandling.Ignore, so with default serializer
                    /// settings a null list is written as a key whose value is null.
                    /// </summary>
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentApprReqdCash { get; set; }

                    public long TotDon50PercentApprReqdOtherMode { get; set; }

                    public long TotDon50PercentApprReqd { get; set; }

                    public long TotEligibleDon50PercentApprReqd { get; set; }
                }
                /// <summary>
                /// UserDefinedClass: DoneeWithPanJson
                /// </summary>
                public class DoneeWithPanJson
                {

                    /// <summary>
                    /// A string with neither an attribute nor a ShouldSerialize method is written
                    /// even when null.
                    /// </summary>
                    public string DoneeWithPanName { get; set; }

                    public string DoneePAN { get; set; }

                    /// <summary>
                    /// The attribute tests only for null, so an empty string is still written as
                    /// "". The IsNullOrEmpty-based methods elsewhere in this file drop both cases.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ArnNbr { get; set; }
                    /// <summary>
                    /// There is no null handling here, so a missing address is written as null.
                    /// </summary>
                    public AddressDetail80GJson AddressDetail { get; set; }
                    public long DonationAmtCash { get; set; }

                    public long DonationAmtOtherMode { get; set; }

                    public long DonationAmt { get; set; }

                    /// <summary>
                    /// The eligible and gross amounts for a donee are separate inputs; neither is
                    /// derived from the other here.
                    /// </summary>
                    public long EligibleDonationAmt { get; set; }

                }


            }
            /// <summary>
            /// UserDefinedClass: Schedule80GGAJson.
            /// </summary>
            public class Schedule80GGAJson
            {

                /// <summary>
                /// A null row list is omitted, and an empty one is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                public long TotalDonationAmtCash80GGA { get; set; }

                public long TotalDonationAmtOtherMode80GGA { get; set; }

                public long TotalDonationsUs80GGA { get; set; }

                /// <summary>
                /// The four totals are stored as given; nothing sums DonationDtlsSciRsrchRuralDev
                /// into them.
                /// </summary>
                public long TotalEligibleDonationAmt80GGA { get; set; }



                /// <summary>
                /// UserDefinedClass: DonationDtlsSciRsrchRuralDevJson
                /// </summary>
                public class DonationDtlsSciRsrchRuralDevJson
                {
                    public string RelevantClauseUndrDedClaimed { get; set; }

                    public string NameOfDonee { get; set; }
                    public AddressDetail80GJson AddressDetail { get; set; }
                    public string DoneePAN { get; set; }

                    /// <summary>
                    /// The cash amount has no ShouldSerialize method, so a value of 0 is still
                    /// written even when the date below is left out.
                    /// </summary>
                    public long DonationAmtCash { get; set; }
                    /// <summary>
                    /// The date is held as text, so this class does no parsing or format check, and
                    /// whatever string is set is written unchanged.
                    /// </summary>
                    public string DonationAmtCashDate { get; set; }

                    /// <summary>
                    /// Json.NET calls this before it writes DonationAmtCashDate and skips the key
                    /// on false. Null or "" gives false and the key is omitted, while any other
                    /// text, even a single space, gives true.
                    /// </summary>
                    public bool ShouldSerializeDonationAmtCashDate()
                    {
                        return string.IsNullOrEmpty(DonationAmtCashDate) ? false : true;
                    }
                    public long DonationAmtOtherMode { get; set; }

                    public long DonationAmt { get; set; }

                    public long EligibleDonationAmt { get; set; }

                }
            }

            /// <summary>
            /// UserDefinedClass: ScheduleAMTJson.
            /// </summary>
            public class ScheduleAMTJson
            {

                // *** AMT - ALTERNATE MINIMUM TAX *** //
                public long TotalIncItemPartBTI { get; set; }
                /// <summary>
                /// These four figures are independent fields. Nothing here computes the tax payable
                /// from the adjusted amount.
                /// </summary>
                public long DeductionClaimUndrAnySec { get; set; }
                public long AdjustedUnderSec115JC { get; set; }
                public long TaxPayableUnderSec115JC { get; set; }

            }

            /// <summary>
            /// UserDefinedClass: ScheduleAMTCJson.
            /// </summary>
            public class ScheduleAMTCJson
            {

                /// <summary>
                /// The scalar figures and the per-year rows in ScheduleAMTCDtls are stored
                /// separately.
                /// </summary>
                public long TaxSection115JC { get; set; }
                public long TaxOthProvisions { get; set; }
                public long AmtTaxCreditAvailable { get; set; }
                /// <summary>
                /// A null list of year rows is omitted; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }
                /// <summary>
                /// The year is held as a string, with no format check.
                /// </summary>
                public string CurrAssYr { get; set; }
                public long CurrYrAmtCreditFwd { get; set; }
                public long CurrYrCreditCarryFwd { get; set; }
                /// <summary>
                /// The Tot fields are not summed from the ScheduleAMTCDtls rows by this class, so
                /// they must be set explicitly.
                /// </summary>
                public long TotAMTGross { get; set; }
                public long TotSetOffEys { get; set; }
                public long TotBalBF { get; set; }
                public long TotAmtCreditUtilisedCY { get; set; }

                public long TotBalAMTCreditCF { get; set; }
                public long TaxSection115JD { get; set; }

                public long AmtLiabilityAvailable { get; set; }

                /// <summary>
                /// UserDefinedClass: ScheduleAMTCDtlsJson
                /// </summary>
                public class ScheduleAMTCDtlsJson
                {
                    /// <summary>
                    /// Rows are told apart only by this text. The list does not enforce unique or
                    /// ordered years, so duplicate years survive a round trip.
                    /// </summary>
                    public string AssYr { get; set; }
                    public long Gross { get; set; }

                    public long AmtCreditSetOfEy { get; set; }

                    public long AmtCreditBalBroughtFwd { get; set; }

                    public long AmtCreditUtilized { get; set; }

                    /// <summary>
                    /// Each row stores its own carry-forward balance; no arithmetic across Gross,
                    /// set-off, utilised and balance happens here.
                    /// </summary>
                    public long BalAmtCreditCarryFwd { get; set; }

                }

            }

            /// <summary>
            /// UserDefinedClass: ScheduleSPIJson.
            /// </summary>
            public class ScheduleSPIJson
            {

                // *** SPECIFIED PERSON INCOME *** //
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SpecifiedPersonJson> SpecifiedPerson { get; set; }

                /// <summary>
                /// UserDefinedClass: SpecifiedPersonJson
                /// </summary>
                public class SpecifiedPersonJson
                {

                    /// <summary>
                    /// The name has no null handling, so a null name is written as null.
                    /// </summary>
                    public string SpecifiedPersonName { get; set; }

                    public string PANofSpecPerson { get; set; }

                    /// <summary>
                    /// Each identifier has its own ShouldSerialize method, so a person with only
                    /// AaadhaarOfSpecPerson set produces JSON with no PANofSpecPerson key, and the
                    /// reverse also holds.
                    /// </summary>
                    public bool ShouldSerializePANofSpecPerson()
                    {
                        return string.IsNullOrEmpty(PANofSpecPerson) ? false : true;
                    }
                    public string AaadhaarOfSpecPerson { get; set; }

                    /// <summary>
                    /// This returns false for null or "", which drops the key, and true for any
                    /// other text.
                    /// </summary>
                    public bool ShouldSerializeAaadhaarOfSpecPerson()
                    {
                        return string.IsNullOrEmpty(AaadhaarOfSpecPerson) ? false : true;
                    }
                    public string ReltnShip { get; set; }

                    /// <summary>
                    /// The amount is a long and is always written, 0 included.
                    /// </summary>
                    public long AmtIncluded { get; set; }

                    public string HeadIncIncluded { get; set; }

                }

            }

            /// <summary>
            /// UserDefinedClass: ScheduleSIJson.
            /// </summary>
            public class ScheduleSIJson
            {

                // *** SPECIAL INCOME - TAX AND RATE SPECIFICATION (DTAA) *** //
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                /// <summary>
                /// The totals are stored as given and are not summed from SplCodeRateTax.
                /// </summary>
                public long TotSplRateInc { get; set; }

                public long TotSplRateIncTax { get; set; }

                /// <summary>
                /// UserDefinedClass: SplCodeRateTaxJson
                /// </summary>
                public class SplCodeRateTaxJson
                {

                    public string SecCode { get; set; }
                    /// <summary>
                    /// Because this is a long, the rate holds whole numbers only.
                    /// </summary>
                    public long SplRatePercent { get; set; }

                    public long SplRateInc { get; set; }

                    public long SplRateIncTax { get; set; }

                    public long SplTaxIncome { get; set; }

                    /// <summary>
                    /// This returns true only for a nonzero value. A value of 0 drops the
                    /// SplTaxIncome key, while any other value, negatives included, is written.
                    /// Reading such output back leaves the property at its default of 0.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    {
                        return SplTaxIncome != 0 ? true : false;
                    }

                }

            }
            /// <summary>
            /// UserDefinedClass: ScheduleEIJson.
            /// </summary>
            public class ScheduleEIJson
            {

                /// <summary>
                /// Every long here is always written, including 0, whether or not the matching
                /// sub-blocks exist.
                /// </summary>
                public long InterestInc { get; set; }

                public long GrossAgriRecpt { get; set; }

                public long ExpIncAgri { get; set; }

                public long UnabAgriLossPrev8 { get; set; }

                public long NetAgriIncOrOthrIncRule7 { get; set; }

                /// <summary>
                /// The sub-block is dropped from the output when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJson ExcNetAgriInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }

                /// <summary>
                /// This scalar is independent of the OthersInc rows; nothing here adds the rows
                /// into it.
                /// </summary>
                public long Others { get; set; }
                /// <summary>
                /// This block is left out when null. Its inner list has no such attribute, so the
                /// two levels behave differently.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }
                public long IncNotChrgblToTax { get; set; }

                public long PassThrIncNotChrgblTax { get; set; }
                /// <summary>
                /// The total exempt income is stored as given, not computed from the fields above.
                /// </summary>
                public long TotalExemptInc { get; set; }

                /// <summary>
                /// UserDefinedClass: ExcNetAgriIncJson
                /// </summary>
                public class ExcNetAgriIncJson
                {
                    /// <summary>
                    /// A null detail list is omitted, and an empty one is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }
                    /// <summary>
                    /// UserDefinedClass: ExcNetAgriIncDtlsJson
                    /// </summary>
                    public class ExcNetAgriIncDtlsJson
                    {
                        public string NameOfDistrict { get; set; }

                        /// <summary>
                        /// The code is held as a number, so a leading zero is lost: 012345 would
                        /// read back as 12345.
                        /// </summary>
                        public long PinCode { get; set; }

                        /// <summary>
                        /// A float keeps about seven significant digits, so finely divided or very
                        /// large measurements are rounded when stored.
                        /// </summary>
                        public float MeasurementOfLand { get; set; }

                        /// <summary>
                        /// The flags are free text, so this class checks no allowed values.
                        /// </summary>
                        public string AgriLandOwnedFlag { get; set; }

                        public string AgriLandIrrigatedFlag { get; set; }

                    }
                }

                /// <summary>
                /// UserDefinedClass: OthersIncJson
                /// </summary>
                public class OthersIncJson
                {
                    /// <summary>
                    /// A null list is omitted, and an empty one is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                    /// <summary>
                    /// UserDefinedClass: OthersIncDtlsJson
                    /// </summary>
                    public class OthersIncDtlsJson
                    {

                        public string NatureDesc { get; set; }

                        public string OthNatOfInc { get; set; }

                        /// <summary>
                        /// This omits OthNatOfInc when it is null or "", and writes it for any
                        /// other text.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            return string.IsNullOrEmpty(OthNatOfInc) ? false : true;
                        }
                        /// <summary>
                        /// The amount is always written, 0 included, even when OthNatOfInc is
                        /// omitted.
                        /// </summary>
                        public long OthAmount { get; set; }

                    }
                }

                /// <summary>
                /// UserDefinedClass: IncNotChrgblAsPerDTAAJson
                /// </summary>
                public class IncNotChrgblAsPerDTAAJson
                {

                    /// <summary>
                    /// This list has no NullValueHandling.Ignore, so with default settings a null
                    /// list is written as null, unlike the enclosing property, which is dropped.
                    /// </summary>
                    public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }
                    /// <summary>
                    /// UserDefinedClass: IncNotChrgblAsPerDTAADtlsJson
                    /// </summary>
                    public class IncNotChrgblAsPerDTAADtlsJson
                    {

                        /// <summary>
                        /// Every field of this row is written, including null strings and a zero
                        /// amount.
                        /// </summary>
                        public long AmountOfIncome { get; set; }

                        public string NatureOfIncome { get; set; }

                        public string CountryName { get; set; }

                        public string CountryCodeExcludingIndia { get; set; }

                        public string ArticleOfDTAA { get; set; }

                        public string HeadOfIncome { get; set; }

                        /// <summary>
                        /// The flag is free text with no ShouldSerialize method, so null is written
                        /// as null.
                        /// </summary>
                        public string TRCFlag { get; set; }

                    }
                }

            }
            /// <summary>
            /// UserDefinedClass: SchedulePTIJson.
            /// </summary>
            public class SchedulePTIJson
            {

                // *** PASS THROUGH INCOME *** //
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }

                /// <summary>
                /// UserDefinedClass: SchedulePTIDtlsJson
                /// </summary>
                public class SchedulePTIDtlsJson
                {

                    /// <summary>
                    /// These three strings have no null handling and are always written.
                    /// </summary>
                    public string InvstmntCvrdUs115UA115UB { get; set; }

                    public string BusinessName { get; set; }

                    public string BusinessPAN { get; set; }

                    /// <summary>
                    /// This uses SchedulePTITypeJson, which has a loss-share field, while the
                    /// sub-blocks below use SchedulePTITypeOS23FBBJson, which does not.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeJson IncFromHP { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncClmdPTIJson IncClmdPTI { get; set; }

                    /// <summary>
                    /// The same type serves IncOthSrc, OS_Dividend and OS_Others, and each one is
                    /// omitted independently when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }


                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }
                    /// <summary>
                    /// UserDefinedClass: SchedulePTITypeJson
                    /// </summary>
                    public class SchedulePTITypeJson
                    {

                        /// <summary>
                        /// Each of the four amounts is always written once the block itself exists.
                        /// </summary>
                        public long AmountOfInc { get; set; }

                        public long CurrYrLossShareByInvstFund { get; set; }

                        /// <summary>
                        /// The net figure is stored, not computed from AmountOfInc and
                        /// CurrYrLossShareByInvstFund.
                        /// </summary>
                        public long NetIncomeLoss { get; set; }

                        public long TDSAmount { get; set; }

                    }

                    /// <summary>
                    /// UserDefinedClass: CapitalGainsPTIJson
                    /// </summary>
                    public class CapitalGainsPTIJson
                    {

                        /// <summary>
                        /// Each of the six gain slots is omitted on its own when null, so any
                        /// subset can appear.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson ShortTermCG { get; set; }

                        //Short Term Capital Gain u/s 111A
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson STCG_Sec111A { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson STCG_Others { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LongTermCG { get; set; }

                        //Long Term Capital Gain u/s 112A
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LTCG_Sec112A { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LTCG_Others { get; set; }

                    }

                    /// <summary>
                    /// UserDefinedClass: IncClmdPTIJson
                    /// </summary>
                    public class IncClmdPTIJson
                    {

                        /// <summary>
                        /// This block and Sec23FBB share one type, and each is dropped
                        /// independently when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }

                        /// <summary>
                        /// The B and C exemption entries share one type and differ only in their
                        /// key.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }

                    }

                    /// <summary>
                    /// UserDefinedClass: SchedulePTITypeOS23FBBJson
                    /// </summary>
                    public class SchedulePTITypeOS23FBBJson
                    {

                        /// <summary>
                        /// This type has no loss-share field, so these blocks carry gross, net and
                        /// TDS only.
                        /// </summary>
                        public long AmountOfInc { get; set; }


                        public long NetIncomeLoss { get; set; }

                        public long TDSAmount { get; set; }

                    }

                    /// <summary>
                    /// UserDefinedClass: SchedulePTIIncExmtTypeJson
                    /// </summary>
                    public class SchedulePTIIncExmtTypeJson
                    {

                        /// <summary>
                        /// The section code is written even when null.
                        /// </summary>
                        public string SectionCode { get; set; }

                        /// <summary>
                        /// This adds one more level of nesting with the same three-amount type, and
                        /// it is omitted when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }

                    }

                }

            }
            /// <summary>
            /// UserDefinedClass: ScheduleFSIJson.
            /// </summary>
            public class ScheduleFSIJson
            {

                // *** FOREIGN SOURCE INCOME AND TAX RELIEF *** //
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }

                /// <summary>
                /// UserDefinedClass: ScheduleFSIDtlsJson
                /// </summary>
                public class ScheduleFSIDtlsJson
                {
                    /// <summary>
                    /// The country and identifier strings have no null handling and are always
                    /// written.
                    /// </summary>
                    public string CountryName { get; set; }

                    public string CountryCodeExcludingIndia { get; set; }

                    public string TaxIdentificationNo { get; set; }

                    /// <summary>
                    /// The four income heads use one type, and each is omitted independently when
                    /// null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncFromSal { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncFromHP { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncCapGain { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncOthSrc { get; set; }

                    /// <summary>
                    /// The country-wise total uses a separate class that lacks DTAAReliefUs90or90A,
                    /// so totals never carry that key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TotalScheduleFSIIncTypeJson TotalCountryWise { get; set; }

                    /// <summary>
                    /// UserDefinedClass: ScheduleFSIIncTypeJson
                    /// </summary>
                    public class ScheduleFSIIncTypeJson
                    {

                        public long IncFrmOutsideInd { get; set; }

                        public long TaxPaidOutsideInd { get; set; }

                        public long TaxPayableinInd { get; set; }

                        /// <summary>
                        /// The relief amount is stored as given, with no comparison against tax
                        /// paid or payable.
                        /// </summary>
                        public long TaxReliefinInd { get; set; }

                        public string DTAAReliefUs90or90A { get; set; }

                        /// <summary>
                        /// This returns false for null or "", dropping the key, and true for any
                        /// other text.
                        /// </summary>
                        public bool ShouldSerializeDTAAReliefUs90or90A()
                        {
                            return string.IsNullOrEmpty(DTAAReliefUs90or90A) ? false : true;
                        }
                    }

                    /// <summary>
                    /// UserDefinedClass: TotalScheduleFSIIncTypeJson
                    /// </summary>
                    public class TotalScheduleFSIIncTypeJson
                    {

                        /// <summary>
                        /// These are the same four amounts as ScheduleFSIIncTypeJson, all always
                        /// written.
                        /// </summary>
                        public long IncFrmOutsideInd { get; set; }

                        public long TaxPaidOutsideInd { get; set; }

                        public long TaxPayableinInd { get; set; }

                        public long TaxReliefinInd { get; set; }

                    }
                }

            }

            /// <summary>
            /// UserDefinedClass: ScheduleTR1Json.
            /// </summary>
            public class ScheduleTR1Json
            {

                // *** TAX RELIEF FROM OUTSIDE INDIA *** //
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJson> ScheduleTR { get; set; }

                /// <summary>
                /// The totals are stored as given and are not summed from the ScheduleTR rows.
                /// </summary>
                public long TotalTaxPaidOutsideIndia { get; set; }

                public long TotalTaxReliefOutsideIndia { get; set; }

                public long TaxReliefOutsideIndiaDTAA { get; set; }


                /// <summary>
                /// Relief under DTAA and relief not under DTAA are separate fields, and no code
                /// checks that they add up to TotalTaxReliefOutsideIndia.
                /// </summary>
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }

                public string TaxPaidOutsideIndFlg { get; set; }

                /// <summary>
                /// This omits TaxPaidOutsideIndFlg when it is null or "".
                /// </summary>
                public bool ShouldSerializeTaxPaidOutsideIndFlg()
                {
                    return string.IsNullOrEmpty(TaxPaidOutsideIndFlg) ? false : true;
                }
                public long AmtTaxRefunded { get; set; }

                /// <summary>
                /// This omits AmtTaxRefunded when it is 0, so the JSON carries the key only for a
                /// nonzero amount, negatives included.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                {
                    return AmtTaxRefunded != 0 ? true : false;
                }
                public string AssmtYrTaxRelief { get; set; }

                /// <summary>
                /// This omits AssmtYrTaxRelief when it is null or "". Its ShouldSerialize test runs
                /// separately from those of AmtTaxRefunded and TaxPaidOutsideIndFlg.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    return string.IsNullOrEmpty(AssmtYrTaxRelief) ? false : true;
                }
                /// <summary>
                /// UserDefinedClass: ScheduleTRJson
                /// </summary>
                public class ScheduleTRJson
                {

                    /// <summary>
                    /// The country fields have no null handling and are written even when null.
                    /// </summary>
                    public string CountryName { get; set; }

                    public string CountryCodeExcludingIndia { get; set; }

                    public string TaxIdentificationNo { get; set; }

                    public long TaxPaidOutsideIndia { get; set; }

                    public long TaxReliefOutsideIndia { get; set; }

                    public string ReliefClaimedUsSection { get; set; }

                    /// <summary>
                    /// This returns false for null or "", dropping ReliefClaimedUsSection, and true
                    /// otherwise.
                    /// </summary>
                    public bool ShouldSerializeReliefClaimedUsSection()
                    {
                        return string.IsNullOrEmpty(ReliefClaimedUsSection) ? false : true;
                    }
                }
            }

            /// <summary>
            /// UserDefinedClass: ScheduleFAJson.
            /// </summary>
            public partial class ScheduleFAJson
            {

                // *** DETAILS OF FOREIGN ASSETS *** //
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsForiegnBankJson> DetailsForiegnBank { get; set; }

                /// <summary>
                /// Each asset list is omitted independently when null, and an empty list is written
                /// as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCustodialAccJson> DtlsForeignCustodialAcc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignEquityDebtInterestJson> DtlsForeignEquityDebtInterest { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCashValueInsuranceJson> DtlsForeignCashValueInsurance { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsFinancialInterestJson> DetailsFinancialInterest { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsImmovablePropertyJson> DetailsImmovableProperty { get; set; }


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOthAssetsJson> DetailsOthAssets { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfAccntsHvngSigningAuthJson> DetailsOfAccntsHvngSigningAuth { get; set; }
            }
        }
    }
}
