/*
 * Declares the nested classes that Json.NET maps to and from the JSON objects for the SPI, SI, EI,
 * PTI, FSI, TR1 and FA schedules under ITR2MainJson.ITRJson. Each class only holds
 * auto-properties; amounts are long, and codes, names and dates are strings. Two Json.NET
 * mechanisms decide what gets written. NullValueHandling.Ignore on a reference-typed property
 * drops its key when the value is null. Public ShouldSerializeX methods, which Json.NET finds by
 * naming convention, drop property X when it is zero or a null or empty string. Under default
 * settings, a value-typed member with no such method is written even at zero.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR2MainJson
    {
        public partial class ITRJson
        {
            #region ScheduleSPI

            public partial class ScheduleSPIJson
            {
                #region SpecifiedPersonJson

                public partial class SpecifiedPersonJson
                {
                    /// <summary>
                    /// These three members carry no serialization hints in this part of the partial
                    /// class, so under default settings a null string here is written as a JSON
                    /// null rather than left out.
                    /// </summary>
                    public string ReltnShip { get; set; }

                    public long AmtIncluded { get; set; }

                    public string HeadIncIncluded { get; set; }
                }
                #endregion
            }
            #endregion


            #region ScheduleSI

            /// <summary>
            /// Pairs a list of special-rate rows with two totals. The totals are stored values of
            /// their own, and nothing in this class adds the rows up into them.
            /// </summary>
            public class ScheduleSIJson
            {
                #region SplCodeRateTaxJson 
                /// <summary>
                /// One special-rate row: a section code, its rate, and the income and tax amounts
                /// at that rate.
                /// </summary>
                public class SplCodeRateTaxJson
                {

                    public string SecCode { get; set; }


                    /// <summary>
                    /// Held as a double, so Json.NET writes a whole-number rate such as 10 as 10.0,
                    /// and fractional rates keep binary floating-point rounding.
                    /// </summary>
                    public double SplRatePercent { get; set; }


                    public long SplRateInc { get; set; }


                    public long SplRateIncTax { get; set; }


                    public long SplTaxIncome { get; set; }

                    /// <summary>
                    /// Json.NET calls this before writing SplTaxIncome. Zero leaves the key out,
                    /// and any other value, negative included, is written. For example, 0 gives no
                    /// key, while 2500 gives "SplTaxIncome": 2500.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    {
                        if (SplTaxIncome == 0)
                            return false;
                        else
                            return true;
                    }
                }
                #endregion

                /// <summary>
                /// A null list drops the key on output, and on input a JSON null is skipped, so the
                /// property stays null. An empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }

                /// <summary>
                /// Always written, even at zero, because this property has no ShouldSerialize
                /// method and is a value type.
                /// </summary>
                public long TotSplRateInc { get; set; }

                public long TotSplRateIncTax { get; set; }
            }
            #endregion


            #region ScheduleEI
            /// <summary>
            /// Groups the exempt-income figures: flat amounts at this level, plus three optional
            /// nested blocks for agricultural details, other income and income not chargeable under
            /// a treaty.
            /// </summary>
            public class ScheduleEIJson
            {
                #region ExcNetAgriIncJson
                /// <summary>
                /// Wrapper whose only member is the list of land details, so the JSON nests the
                /// array one level down.
                /// </summary>
                public class ExcNetAgriIncJson
                {
                    #region ExcNetAgriIncDtlsJson

                    /// <summary>
                    /// One parcel of land: its district, pin code, size, and two flags kept as
                    /// strings.
                    /// </summary>
                    public class ExcNetAgriIncDtlsJson
                    {
                        public string NameOfDistrict { get; set; }

                        /// <summary>
                        /// Held as a long, so any leading zeros in the input do not survive and the
                        /// value is written as a bare JSON number.
                        /// </summary>
                        public long PinCode { get; set; }

                        /// <summary>
                        /// A single-precision float keeps only about seven significant digits, so a
                        /// large or finely divided measurement may come back slightly rounded after
                        /// a round trip.
                        /// </summary>
                        public float MeasurementOfLand { get; set; }

                        public string AgriLandOwnedFlag { get; set; }

                        public string AgriLandIrrigatedFlag { get; set; }
                    }

                    #endregion

                    /// <summary>
                    /// Left out of the output when null. An empty list is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }
                }
                #endregion

                #region OthersIncJson

                /// <summary>
                /// Wrapper around the list of other-income rows.
                /// </summary>
                public class OthersIncJson
                {
                    #region OthersIncDtlsJson

                    /// <summary>
                    /// One other-income row: a nature description, an optional free-text nature,
                    /// and its amount.
                    /// </summary>
                    public class OthersIncDtlsJson
                    {
                        public string NatureDesc { get; set; }

                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Json.NET calls this before writing OthNatOfInc and skips the key when
                        /// the string is null or empty. A whitespace-only value such as " " is not
                        /// empty, so it is written.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (!string.IsNullOrEmpty(OthNatOfInc))
                                return true;
                            else
                                return false;
                        }

                        /// <summary>
                        /// Written even when zero, because only OthNatOfInc in this row has a
                        /// ShouldSerialize check.
                        /// </summary>
                        public long OthAmount { get; set; }
                    }

                    #endregion

                    /// <summary>
                    /// Dropped from the output when null. On input, a JSON null leaves the list
                    /// null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                }
                #endregion

                #region IncNotChrgblAsPerDTAAJson

                /// <summary>
                /// Block for income not chargeable under a treaty: a list of rows followed by three
                /// summary amounts.
                /// </summary>
                public class IncNotChrgblAsPerDTAAJson
                {
                    #region IncNotChrgblAsPerDTAADtlsJson

                    /// <summary>
                    /// One row naming the income's amount, nature, country, treaty article, head of
                    /// income and a flag, all as plain values.
                    /// </summary>
                    public class IncNotChrgblAsPerDTAADtlsJson
                    {
                        public long AmountOfIncome { get; set; }

                        public string NatureOfIncome { get; set; }

                        public string CountryName { get; set; }

                        public string CountryCode { get; set; }

                        public string ArticleOfDTAA { get; set; }

                        public string HeadOfIncome { get; set; }

                        public string TRCFlag { get; set; }
                    }

                    #endregion

                    /// <summary>
                    /// This list has no per-property null handling, so the serializer settings in
                    /// use decide whether a null list is written as null or dropped.
                    /// </summary>
                    public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }

                    /// <summary>
                    /// These three summaries belong to the nested block. They are separate from the
                    /// same-named properties on ScheduleEIJson, and nothing in this file copies
                    /// values between them.
                    /// </summary>
                    public long IncNotChrgblToTax { get; set; }

                    public long PassThrIncNotChrgblTax { get; set; }

                    public long TotalExemptInc { get; set; }
                }
                #endregion

                /// <summary>
                /// The five amounts here are value types with no ShouldSerialize method, so each is
                /// written even at zero.
                /// </summary>
                public long InterestInc { get; set; }

                public long GrossAgriRecpt { get; set; }

                public long ExpIncAgri { get; set; }

                public long UnabAgriLossPrev8 { get; set; }

                public long NetAgriIncOrOthrIncRule7 { get; set; }

                /// <summary>
                /// Null drops the whole agricultural-details object from the output. A non-null
                /// object with a null list inside is written as an empty object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJson ExcNetAgriInc { get; set; }

                /// <summary>
                /// Optional block. It is omitted entirely when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }

                /// <summary>
                /// A flat amount at schedule level. It is written alongside the OthersInc block,
                /// and no code here relates the two.
                /// </summary>
                public long Others { get; set; }

                /// <summary>
                /// Optional block. When it is null, only the flat summary amounts below are
                /// written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }

                /// <summary>
                /// These match the names inside IncNotChrgblAsPerDTAAJson but are distinct
                /// properties. Setting one does not change the other.
                /// </summary>
                public long IncNotChrgblToTax { get; set; }

                public long PassThrIncNotChrgblTax { get; set; }

                public long TotalExemptInc { get; set; }
            }
            #endregion


            #region SchedulePTI
            /// <summary>
            /// Holds a list of per-entity rows. Each row gives amounts broken down by head of
            /// income, and each head is an optional sub-object.
            /// </summary>
            public class SchedulePTIJson
            {
                #region SchedulePTIDtlsJson

                /// <summary>
                /// One row, holding the entity's name and PAN and its amounts split across house
                /// property, capital gains, claimed exempt income and other-source entries.
                /// </summary>
                public class SchedulePTIDtlsJson
                {
                    /// <summary>
                    /// Kept as a string. Nothing in this class checks or limits its value.
                    /// </summary>
                    public string InvstmntCvrdUs115UA115UB { get; set; }

                    public string BusinessName { get; set; }

                    public string BusinessPAN { get; set; }

                    #region SchedulePTITypeJson
                    /// <summary>
                    /// Four-amount shape used for house property and each capital-gains line. It is
                    /// the only shape here that carries CurrYrLossShareByInvstFund.
                    /// </summary>
                    public class SchedulePTITypeJson
                    {
                        public long AmountOfInc { get; set; }

                        public long CurrYrLossShareByInvstFund { get; set; }

                        /// <summary>
                        /// Stored as given. Nothing here derives it from AmountOfInc or the loss
                        /// share.
                        /// </summary>
                        public long NetIncomeLoss { get; set; }

                        public long TDSAmount { get; set; }
                    }
                    #endregion

                    /// <summary>
                    /// Omitted when null. Only heads that were filled in appear in the JSON.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeJson IncFromHP { get; set; }


                    #region CapitalGainsPTIJson
                    /// <summary>
                    /// Six optional capital-gains lines, each sharing the four-amount shape. Any
                    /// subset may be present.
                    /// </summary>
                    public class CapitalGainsPTIJson
                    {
                        /// <summary>
                        /// Each line is dropped independently when null. For example, setting only
                        /// LTCG_Sec112A writes an object with that single key.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson ShortTermCG { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson STCG_Sec111A { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson STCG_Others { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LongTermCG { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LTCG_Sec112A { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LTCG_Others { get; set; }
                    }
                    #endregion

                    /// <summary>
                    /// Omitted when null. A non-null object whose lines are all null is written as
                    /// {}.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }


                    #region IncClmdPTIJson
                    /// <summary>
                    /// Claimed exempt income: two three-amount entries and two entries that carry a
                    /// section code.
                    /// </summary>
                    public class IncClmdPTIJson
                    {
                        /// <summary>
                        /// Uses the three-amount shape declared below, which has no loss-share
                        /// field.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }

                        /// <summary>
                        /// Each section entry pairs a code with an optional nested amount block.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }


                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }
                    }
                    #endregion

                    /// <summary>
                    /// Omitted when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncClmdPTIJson IncClmdPTI { get; set; }


                    #region SchedulePTITypeOS23FBBJson
                    /// <summary>
                    /// Three-amount variant of SchedulePTITypeJson without the loss-share field. It
                    /// is reused for the exempt-income and other-source entries.
                    /// </summary>
                    public class SchedulePTITypeOS23FBBJson
                    {
                        public long AmountOfInc { get; set; }

                        public long NetIncomeLoss { get; set; }

                        public long TDSAmount { get; set; }
                    }
                    #endregion

                    #region SchedulePTIIncExmtTypeJson
                    /// <summary>
                    /// Section code plus an optional amount block. The code is written even when
                    /// null, under default settings.
                    /// </summary>
                    public class SchedulePTIIncExmtTypeJson
                    {
                        public string SectionCode { get; set; }


                        /// <summary>
                        /// Dropped when null, leaving only SectionCode in the entry.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }


                    }
                    #endregion

                    /// <summary>
                    /// The three other-source entries are each optional and omitted when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }


                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }
                }
                #endregion

                /// <summary>
                /// Dropped when null. Each element is one entity row.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
            }
            #endregion


            #region ScheduleFSI

            /// <summary>
            /// Holds a list of per-country rows. Each row splits foreign income into four heads
            /// plus a country-wise total.
            /// </summary>
            public class ScheduleFSIJson
            {
                #region ScheduleFSIDtlsJson

                /// <summary>
                /// One country: its name, code, tax identification number, four optional income
                /// heads and a total.
                /// </summary>
                public class ScheduleFSIDtlsJson
                {
                    #region ScheduleFSIIncTypeJson

                    /// <summary>
                    /// Four amounts per head plus an optional relief-section string.
                    /// </summary>
                    public class ScheduleFSIIncTypeJson
                    {
                        public long IncFrmOutsideInd { get; set; }


                        public long TaxPaidOutsideInd { get; set; }

                        public long TaxPayableinInd { get; set; }


                        public long TaxReliefinInd { get; set; }


                        public string DTAAReliefUs90or90A { get; set; }
                        /// <summary>
                        /// Json.NET calls this before writing DTAAReliefUs90or90A. A null or empty
                        /// string leaves the key out, and any other text is written.
                        /// </summary>
                        public bool ShouldSerializeDTAAReliefUs90or90A()
                        {
                            if (!string.IsNullOrEmpty(DTAAReliefUs90or90A))
                                return true;
                            else
                                return false;
                        }
                    }
                    #endregion


                    #region TotalScheduleFSIIncTypeJson

                    /// <summary>
                    /// Same four amounts as the per-head type but without the relief-section
                    /// string. It is used only for the country total, which nothing here computes
                    /// from the heads.
                    /// </summary>
                    public class TotalScheduleFSIIncTypeJson
                    {
                        public long IncFrmOutsideInd { get; set; }


                        public long TaxPaidOutsideInd { get; set; }

                        public long TaxPayableinInd { get; set; }


                        public long TaxReliefinInd { get; set; }
                    }
                    #endregion

                    /// <summary>
                    /// Written under default settings even when null, since no null handling or
                    /// ShouldSerialize applies to these strings.
                    /// </summary>
                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }


                    public string TaxIdentificationNo { get; set; }


                    /// <summary>
                    /// Each head is omitted when null, so a country with only salary income writes
                    /// just IncFromSal among the heads.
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
                    /// Stored separately from the heads. Its figures are whatever the caller sets.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TotalScheduleFSIIncTypeJson TotalCountryWise { get; set; }
                }
                #endregion

                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
            }
            #endregion

            #region ScheduleTR1
            /// <summary>
            /// Per-country relief rows, followed by totals and a set of optional trailing fields
            /// that are written only when filled in.
            /// </summary>
            public class ScheduleTR1Json
            {
                #region ScheduleTRJson

                /// <summary>
                /// One country's tax paid and relief, plus an optional section under which the
                /// relief is claimed.
                /// </summary>
                public class ScheduleTRJson
                {
                    public string CountryName { get; set; }


                    public string CountryCode { get; set; }


                    public string TaxIdentificationNo { get; set; }


                    /// <summary>
                    /// Written even at zero, as a value type without a ShouldSerialize method.
                    /// </summary>
                    public long TaxPaidOutsideIndia { get; set; }


                    public long TaxReliefOutsideIndia { get; set; }


                    public string ReliefClaimedUsSection { get; set; }
                    /// <summary>
                    /// Skips ReliefClaimedUsSection when it is null or empty. Whitespace-only text
                    /// is still written.
                    /// </summary>
                    public bool ShouldSerializeReliefClaimedUsSection()
                    {
                        if (!string.IsNullOrEmpty(ReliefClaimedUsSection))
                            return true;
                        else
                            return false;
                    }
                }
                #endregion

                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJson> ScheduleTR { get; set; }

                /// <summary>
                /// The four totals are plain stored values. Nothing here sums the rows into them,
                /// and each is written even at zero.
                /// </summary>
                public long TotalTaxPaidOutsideIndia { get; set; }

                public long TotalTaxReliefOutsideIndia { get; set; }

                public long TaxReliefOutsideIndiaDTAA { get; set; }

                public long TaxReliefOutsideIndiaNotDTAA { get; set; }

                public string TaxPaidOutsideIndFlg { get; set; }
                /// <summary>
                /// Json.NET calls this before writing the flag. Null or "" leaves the key out, and
                /// any other text, such as a single letter, is written.
                /// </summary>
                public bool ShouldSerializeTaxPaidOutsideIndFlg()
                {
                    if (string.IsNullOrEmpty(TaxPaidOutsideIndFlg))
                        return false;
                    else
                        return true;
                }

                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// Written only when non-zero. For example, 0 gives no key, while 1200 or -5 is
                /// written.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                {
                    if (AmtTaxRefunded != 0)
                        return true;
                    else
                        return false;
                }

                public string AssmtYrTaxRelief { get; set; }
                /// <summary>
                /// Skipped when null or empty, and written otherwise.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (string.IsNullOrEmpty(AssmtYrTaxRelief))
                        return false;
                    else
                        return true;
                }
            }
            #endregion


            #region ScheduleFA
            public partial class ScheduleFAJson
            {
                #region DetailsForiegnBankJson

                /// <summary>
                /// One foreign bank account. The dates are strings, with no format checked here,
                /// and the balances and interest are long amounts.
                /// </summary>
                public class DetailsForiegnBankJson
                {
                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

                    public string Bankname { get; set; }

                    public string AddressOfBank { get; set; }

                    public string ZipCode { get; set; }

                    public string ForeignAccountNumber { get; set; }

                    public string OwnerStatus { get; set; }

                    /// <summary>
                    /// Free-form text. Any date format the caller supplies passes through
                    /// unchanged.
                    /// </summary>
                    public string AccOpenDate { get; set; }

                    public long PeakBalanceDuringYear { get; set; }

                    public long ClosingBalance { get; set; }

                    public long IntrstAccured { get; set; }
                }
                #endregion

                /// <summary>
                /// Every list in this class is marked to drop its key when null, so unused
                /// categories vanish. An empty list still writes [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsForiegnBankJson> DetailsForiegnBank { get; set; }


                #region DtlsForeignCustodialAccJson

                /// <summary>
                /// One custodial account: institution, account, opening date, balances, gross
                /// amount and the nature of that amount.
                /// </summary>
                public class DtlsForeignCustodialAccJson
                {
                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

                    public string FinancialInstName { get; set; }

                    public string FinancialInstAddress { get; set; }

                    public string ZipCode { get; set; }

                    public string AccountNumber { get; set; }

                    public string Status { get; set; }

                    public string AccOpenDate { get; set; }

                    public long PeakBalanceDuringPeriod { get; set; }

                    public long ClosingBalance { get; set; }

                    public long GrossAmtPaidCredited { get; set; }

                    public string NatureOfAmount { get; set; }
                }
                #endregion

                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCustodialAccJson> DtlsForeignCustodialAcc { get; set; }

                #region DtlsForeignEquityDebtInterestJson
                /// <summary>
                /// One equity or debt interest, with the acquisition date as text and five long
                /// amounts.
                /// </summary>
                public class DtlsForeignEquityDebtInterestJson
                {
                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

                    public string NameOfEntity { get; set; }

                    public string AddressOfEntity { get; set; }

                    public string ZipCode { get; set; }

                    public string NatureOfEntity { get; set; }

                    public string InterestAcquiringDate { get; set; }

                    public long InitialValOfInvstmnt { get; set; }

                    public long PeakBalanceDuringPeriod { get; set; }

                    public long ClosingBalance { get; set; }

                    public long TotGrossAmtPaidCredited { get; set; }

                    public long TotGrossProceeds { get; set; }
                }
                #endregion

                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignEquityDebtInterestJson> DtlsForeignEquityDebtInterest { get; set; }

                #region DtlsForeignCashValueInsuranceJson
                /// <summary>
                /// One cash-value insurance contract: institution details, contract date as text,
                /// and two amounts.
                /// </summary>
                public class DtlsForeignCashValueInsuranceJson
                {
                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

                    public string FinancialInstName { get; set; }

                    public string FinancialInstAddress { get; set; }

                    public string ZipCode { get; set; }

                    public string ContractDate { get; set; }

                    public long CashValOrSurrenderVal { get; set; }


                    public long TotGrossAmtPaidCredited { get; set; }
                }
                #endregion

                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCashValueInsuranceJson> DtlsForeignCashValueInsurance { get; set; }



                #region DetailsFinancialInterestJson
                /// <summary>
                /// One financial interest in an entity, with the income from it, the tax amount,
                /// and a schedule name and number as strings.
                /// </summary>
                public class DetailsFinancialInterestJson
                {
                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

                    public string ZipCode { get; set; }

                    public string NatureOfEntity { get; set; }

                    public string NameOfEntity { get; set; }

                    public string AddressOfEntity { get; set; }

                    public string NatureOfInt { get; set; }

                    public string DateHeld { get; set; }

                    public long TotalInvestment { get; set; }

                    public long IncFromInt { get; set; }

                    public string NatureOfInc { get; set; }

                    public long IncTaxAmt { get; set; }

                    public string IncTaxSch { get; set; }

                    public string IncTaxSchNo { get; set; }
                }
                #endregion

                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsFinancialInterestJson> DetailsFinancialInterest { get; set; }

                #region DetailsImmovablePropertyJson
                /// <summary>
                /// One immovable property: address, ownership, acquisition date, investment, income
                /// and where that income is offered.
                /// </summary>
                public class DetailsImmovablePropertyJson
                {
                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

                    public string ZipCode { get; set; }

                    public string AddressOfProperty { get; set; }

                    public string Ownership { get; set; }

                    public string DateOfAcq { get; set; }

                    public long TotalInvestment { get; set; }

                    public long IncDrvProperty { get; set; }

                    public string NatureOfInc { get; set; }

                    public long IncTaxAmt { get; set; }

                    public string IncTaxSch { get; set; }

                    public string IncTaxSchNo { get; set; }
                }
                #endregion

                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsImmovablePropertyJson> DetailsImmovableProperty { get; set; }

                #region DetailsOthAssetsJson
                /// <summary>
                /// One other asset, laid out like the property row but with NatureOfAsset in place
                /// of an address.
                /// </summary>
                public class DetailsOthAssetsJson
                {
                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

                    public string ZipCode { get; set; }

                    public string NatureOfAsset { get; set; }

                    public string Ownership { get; set; }

                    public string DateOfAcq { get; set; }

                    public long TotalInvestment { get; set; }

                    public long IncDrvAsset { get; set; }

                    public string NatureOfInc { get; set; }

                    public long IncTaxAmt { get; set; }

                    public string IncTaxSch { get; set; }

                    public string IncTaxSchNo { get; set; }
                }
                #endregion

                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOthAssetsJson> DetailsOthAssets { get; set; }

                #region DetailsOfAccntsHvngSigningAuthJson
                /// <summary>
                /// One account with signing authority. Three of its members are written only when
                /// non-zero or non-empty.
                /// </summary>
                public class DetailsOfAccntsHvngSigningAuthJson
                {
                    public string NameOfInstitution { get; set; }

                    public string AddressOfInstitution { get; set; }

                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

                    public string ZipCode { get; set; }

                    public string NameMentionedInAccnt { get; set; }

                    public string InstitutionAccountNumber { get; set; }

                    public long PeakBalanceOrInvestment { get; set; }

                    /// <summary>
                    /// Written under default settings even when null. Only the amount and
                    /// schedule-number members in this row have ShouldSerialize checks.
                    /// </summary>
                    public string IncAccuredTaxFlag { get; set; }

                    public long IncAccuredInAcc { get; set; }
                    /// <summary>
                    /// Non-zero only. For example, 0 drops IncAccuredInAcc, while 300 writes it.
                    /// </summary>
                    public bool ShouldSerializeIncAccuredInAcc()
                    {
                        if (IncAccuredInAcc != 0)
                            return true;
                        else
                            return false;
                    }

                    public long IncOfferedAmt { get; set; }
                    /// <summary>
                    /// IncOfferedAmt is dropped at 0 and written for any other value.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// This member has no ShouldSerialize check in this class. Under default
                    /// settings, null is written here even when IncOfferedSchNo is left out.
                    /// </summary>
                    public string IncOfferedSch { get; set; }

                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// Skips IncOfferedSchNo when it is null or empty.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (!string.IsNullOrEmpty(IncOfferedSchNo))
                            return true;
                        else
                            return false;
                    }
                }
                #endregion

                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfAccntsHvngSigningAuthJson> DetailsOfAccntsHvngSigningAuth { get; set; }

                #region DetailsOfTrustOutIndiaTrusteeJson
                public partial class DetailsOfTrustOutIndiaTrusteeJson
                {
                    /// <summary>
                    /// Trust details held as strings. In this part of the partial class, only the
                    /// income amounts and IncOfferedSch have ShouldSerialize checks.
                    /// </summary>
                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

                    public string ZipCode { get; set; }

                    public string NameOfTrust { get; set; }

                    public string AddressOfTrust { get; set; }

                    public string NameOfOtherTrustees { get; set; }

                    public string AddressOfOtherTrustees { get; set; }

                    public string NameOfSettlor { get; set; }

                    public string AddressOfSettlor { get; set; }

                    public string NameOfBeneficiaries { get; set; }

                    public string AddressOfBeneficiaries { get; set; }

                    /// <summary>
                    /// A date kept as text, with no format checked here.
                    /// </summary>
                    public string DateHeld { get; set; }

                    public string IncDrvTaxFlag { get; set; }

                    public long IncDrvFromTrust { get; set; }
                    /// <summary>
                    /// IncDrvFromTrust is written only when non-zero.
                    /// </summary>
                    public bool ShouldSerializeIncDrvFromTrust()
                    {
                        if (IncDrvFromTrust != 0)
                            return true;
                        else
                            return false;
                    }

                    public long IncOfferedAmt { get; set; }
                    /// <summary>
                    /// IncOfferedAmt is written only when non-zero. For example, 0 omits it and
                    /// 4500 writes it.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0)
                            return true;
                        else
                            return false;
                    }


                    public string IncOfferedSch { get; set; }

                    /// <summary>
                    /// Skips IncOfferedSch when it is null or empty. Whitespace-only text is still
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (!string.IsNullOrEmpty(IncOfferedSch))
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// No ShouldSerialize check for this member in this part of the class.
                    /// </summary>
                    public string IncOfferedSchNo { get; set; }
                }
                #endregion

                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfTrustOutIndiaTrusteeJson> DetailsOfTrustOutIndiaTrustee { get; set; }

                /// <summary>
                /// A list of DetailsOfOthSourcesIncOutsideIndiaJson entries, dropped from the
                /// output when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }
            }
            #endregion


        }
    }
}
