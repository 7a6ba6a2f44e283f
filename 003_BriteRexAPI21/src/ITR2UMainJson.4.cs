/*
 * Nested data classes that Newtonsoft.Json writes to and reads from JSON. There is one class per
 * schedule section, with child classes for repeating rows and sub-blocks. Apart from a few checks
 * that decide whether a property is written, the classes hold only properties: amounts are long,
 * dates and codes are strings, and repeated entries are lists of row objects. Output is trimmed in
 * two ways: properties marked NullValueHandling.Ignore are left out when null, and ShouldSerialize
 * methods, found by name, drop empty strings or zero amounts. Totals sit beside their rows as
 * plain values, and nothing here derives them from the rows.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;

namespace BriteRex.API21

{
    public partial class ITR2UMainJson
    {
        public partial class ITRJson
        {
            public partial class Schedule80GJson
            {
                /// <summary>
                /// One donee row. No JsonProperty attribute sets a name, so by default Newtonsoft
                /// uses each C# property name as the JSON key. Renaming a property therefore
                /// changes the key unless a contract resolver maps it back.
                /// </summary>
                public class DoneeWithPanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    /// <summary>
                    /// When AddressDetail is null it is left out of the output instead of being
                    /// written as null. When reading, a JSON null for it is skipped, so the
                    /// property stays null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetail80GJson AddressDetail { get; set; }
                    /// <summary>
                    /// These amounts have no omission rule of their own, so a zero is handled by
                    /// the serializer's settings. Nothing here checks that DonationAmt equals the
                    /// cash part plus the other-mode part; the caller sets all of them.
                    /// </summary>
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }
            /// <summary>
            /// Holds a list of donation rows plus four totals. The totals are stored values, not
            /// sums computed from the list, so they can disagree with the rows unless the code that
            /// fills them keeps them in step.
            /// </summary>
            public class Schedule80GGAJson
            {
                /// <summary>
                /// Only a null list is omitted. An empty list is still written as an empty JSON
                /// array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                public long TotalDonationAmtCash80GGA { get; set; }
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                public long TotalDonationsUs80GGA { get; set; }
                public long TotalEligibleDonationAmt80GGA { get; set; }
                /// <summary>
                /// One donation row. It has the same amount fields as DoneeWithPanJson, plus a
                /// clause string and a cash-date string.
                /// </summary>
                public class DonationDtlsSciRsrchRuralDevJson
                {
                    public string RelevantClauseUndrDedClaimed { get; set; }
                    public string NameOfDonee { get; set; }
                    /// <summary>
                    /// Unlike the address in DoneeWithPanJson, this property has no
                    /// NullValueHandling attribute. A null address therefore follows the
                    /// serializer's own null handling, and under default settings it is written as
                    /// null.
                    /// </summary>
                    public AddressDetail80GJson AddressDetail { get; set; }
                    public string DoneePAN { get; set; }
                    public long DonationAmtCash { get; set; }
                    /// <summary>
                    /// The date is kept as a plain string. It is not parsed or format-checked here,
                    /// so whatever text is assigned is written out unchanged.
                    /// </summary>
                    public string DonationAmtCashDate { get; set; }
                    /// <summary>
                    /// Newtonsoft calls a method named ShouldSerialize plus the property name
                    /// before writing that property, and skips the property when the method returns
                    /// false. The method only affects writing, not reading.
                    /// </summary>
                    public bool ShouldSerializeDonationAmtCashDate()
                    {
                        // A null or "" date gives false, so the property is dropped. A single
                        // space is not empty to IsNullOrEmpty, so " " is still written.
                        if (string.IsNullOrEmpty(DonationAmtCashDate))
                            return false;
                        else
                            return true;
                    }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }

            /// <summary>
            /// Four flat amounts with no nested rows and no omission rules.
            /// </summary>
            public class ScheduleAMTJson
            {
                public long TotalIncItemPartBTI { get; set; }
                public long DeductionClaimUndrAnySec { get; set; }
                public long AdjustedUnderSec115JC { get; set; }
                public long TaxPayableUnderSec115JC { get; set; }
            }
            /// <summary>
            /// Holds section totals, current-year values and a list of per-year rows. Totals such
            /// as TotAMTGross and TotBalAMTCreditCF are assigned directly and are not summed from
            /// ScheduleAMTCDtls here.
            /// </summary>
            public class ScheduleAMTCJson
            {
                public long TaxSection115JC { get; set; }
                public long TaxOthProvisions { get; set; }
                public long AmtTaxCreditAvailable { get; set; }
                /// <summary>
                /// A null list is omitted from the output, while an empty list is written as an
                /// empty array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }

                /// <summary>
                /// A year label kept as a string. It has no ShouldSerialize method, so an empty
                /// value is not dropped the way several other strings in this file are.
                /// </summary>
                public string CurrAssYr { get; set; }
                public long CurrYrAmtCreditFwd { get; set; }
                public long CurrYrCreditCarryFwd { get; set; }
                public long TotAMTGross { get; set; }
                public long TotSetOffEys { get; set; }
                public long TotBalBF { get; set; }
                public long TotAmtCreditUtilisedCY { get; set; }
                public long TotBalAMTCreditCF { get; set; }
                public long TaxSection115JD { get; set; }
                public long AmtLiabilityAvailable { get; set; }

                /// <summary>
                /// One row per year string in AssYr. The amounts are independent settable values,
                /// and nothing here checks that the brought-forward, utilised and carried-forward
                /// figures balance.
                /// </summary>
                public class ScheduleAMTCDtlsJson
                {
                    public string AssYr { get; set; }
                    public long Gross { get; set; }
                    public long AmtCreditSetOfEy { get; set; }
                    public long AmtCreditBalBroughtFwd { get; set; }
                    public long AmtCreditUtilized { get; set; }
                    public long BalAmtCreditCarryFwd { get; set; }
                }
            }
            /// <summary>
            /// Wraps a list of person rows. The list is omitted when null.
            /// </summary>
            public class ScheduleSPIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SpecifiedPersonJson> SpecifiedPerson { get; set; }
                /// <summary>
                /// One person row. Either identifier string may be absent: each is dropped from the
                /// output when null or empty.
                /// </summary>
                public class SpecifiedPersonJson
                {
                    public string SpecifiedPersonName { get; set; }
                    public string PANofSpecPerson { get; set; }
                    /// <summary>
                    /// Returns false for null or "", which leaves the PAN key out of the written
                    /// JSON. Any other text, including whitespace, is written.
                    /// </summary>
                    public bool ShouldSerializePANofSpecPerson()
                    {
                        if (string.IsNullOrEmpty(PANofSpecPerson))
                            return false;
                        else
                            return true;
                    }
                    public string AaadhaarOfSpecPerson { get; set; }
                    /// <summary>
                    /// Newtonsoft matches this method to its property only by exact name. Renaming
                    /// AaadhaarOfSpecPerson without renaming this method would silently stop the
                    /// empty check.
                    /// </summary>
                    public bool ShouldSerializeAaadhaarOfSpecPerson()
                    {
                        if (string.IsNullOrEmpty(AaadhaarOfSpecPerson))
                            return false;
                        else
                            return true;
                    }
                    public string ReltnShip { get; set; }
                    public long AmtIncluded { get; set; }
                    public string HeadIncIncluded { get; set; }
                }
            }
            /// <summary>
            /// A list of rate rows plus two totals. The totals are stored, not derived from the
            /// rows.
            /// </summary>
            public class ScheduleSIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                public long TotSplRateInc { get; set; }
                public long TotSplRateIncTax { get; set; }
                /// <summary>
                /// One rate row, holding a code string, a percentage and three amounts.
                /// </summary>
                public class SplCodeRateTaxJson
                {
                    public string SecCode { get; set; }
                    /// <summary>
                    /// A double, so a rate such as 7.5 is held exactly. Values that are not exact
                    /// binary fractions, such as 0.1, are stored as the nearest double.
                    /// </summary>
                    public double SplRatePercent { get; set; }
                    public long SplRateInc { get; set; }
                    public long SplRateIncTax { get; set; }
                    public long SplTaxIncome { get; set; }
                    /// <summary>
                    /// Only SplTaxIncome in this row has a zero check. SplRateInc and SplRateIncTax
                    /// are written even when they are 0.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    {

                        // 0 is omitted. Any other value, negative ones included, is written: for
                        // example -100 gives true.
                        if (SplTaxIncome == 0)
                            return false;
                        else
                            return true;
                    }
                }
            }
            /// <summary>
            /// Flat amounts mixed with three optional nested blocks. Each block is left out when
            /// null.
            /// </summary>
            public class ScheduleEIJson
            {
                public long InterestInc { get; set; }
                public long GrossAgriRecpt { get; set; }
                public long ExpIncAgri { get; set; }
                public long UnabAgriLossPrev8 { get; set; }
                public long NetAgriIncOrOthrIncRule7 { get; set; }
                /// <summary>
                /// These nested blocks are omitted from the output only when the reference is null.
                /// A block whose lists and amounts are all empty is still written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJson ExcNetAgriInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
                public long Others { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }
                /// <summary>
                /// These three amounts also appear inside IncNotChrgblAsPerDTAAJson. The two sets
                /// are separate fields, and nothing here copies one into the other.
                /// </summary>
                public long IncNotChrgblToTax { get; set; }
                public long PassThrIncNotChrgblTax { get; set; }
                public long TotalExemptInc { get; set; }

                /// <summary>
                /// Wraps a list of land rows. The list is omitted when null.
                /// </summary>
                public class ExcNetAgriIncJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }

                    public class ExcNetAgriIncDtlsJson
                    {
                        public string NameOfDistrict { get; set; }
                        /// <summary>
                        /// Stored as a number, so leading zeros in a code are lost. For example,
                        /// text 012345 would be held and written as 12345.
                        /// </summary>
                        public long PinCode { get; set; }
                        /// <summary>
                        /// A float holds about seven significant digits, so long or finely divided
                        /// measurements are rounded when stored.
                        /// </summary>
                        public float MeasurementOfLand { get; set; }
                        public string AgriLandOwnedFlag { get; set; }
                        public string AgriLandIrrigatedFlag { get; set; }
                    }
                }

                /// <summary>
                /// Wraps a list of description and amount rows. The list is omitted when null.
                /// </summary>
                public class OthersIncJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                    public class OthersIncDtlsJson
                    {
                        public string NatureDesc { get; set; }
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so an unused OthNatOfInc disappears from
                        /// the row while NatureDesc and OthAmount are still written.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthNatOfInc))
                                return false;
                            else
                                return true;
                        }
                        public long OthAmount { get; set; }
                    }
                }

                /// <summary>
                /// The list here has no NullValueHandling attribute, unlike the other lists in this
                /// file. A null list therefore follows the serializer's null setting, which writes
                /// null by default.
                /// </summary>
                public class IncNotChrgblAsPerDTAAJson
                {
                    public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }
                    public long IncNotChrgblToTax { get; set; }
                    public long PassThrIncNotChrgblTax { get; set; }
                    public long TotalExemptInc { get; set; }

                    /// <summary>
                    /// One row per income item. All the codes and flags are free strings with no
                    /// validation or omission checks.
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
                }
            }
            /// <summary>
            /// Wraps the list of detail rows. Each detail row carries up to six optional
            /// sub-blocks, and each sub-block is omitted when null.
            /// </summary>
            public class SchedulePTIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
                /// <summary>
                /// Sub-blocks reuse three small types declared inside this class. The same
                /// SchedulePTITypeOS23FBBJson shape backs IncOthSrc, OS_Dividend, OS_Others and the
                /// 23FBB fields.
                /// </summary>
                public class SchedulePTIDtlsJson
                {
                    public string InvstmntCvrdUs115UA115UB { get; set; }
                    public string BusinessName { get; set; }
                    public string BusinessPAN { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeJson IncFromHP { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncClmdPTIJson IncClmdPTI { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }
                    /// <summary>
                    /// Differs from SchedulePTITypeOS23FBBJson only by the extra
                    /// CurrYrLossShareByInvstFund amount. Callers must pick the type that matches
                    /// the property they fill.
                    /// </summary>
                    public class SchedulePTITypeJson
                    {
                        public long AmountOfInc { get; set; }
                        public long CurrYrLossShareByInvstFund { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    /// <summary>
                    /// Six optional capital-gain slots, all of one type. Each slot is written only
                    /// when it is set.
                    /// </summary>
                    public class CapitalGainsPTIJson
                    {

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
                    /// <summary>
                    /// Nests further: the two exemption-detail slots each hold a section code and
                    /// another optional amounts block.
                    /// </summary>
                    public class IncClmdPTIJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }
                    }
                    /// <summary>
                    /// The three-amount shape without the loss-share field. It has no omission
                    /// rules, so all three amounts are written whenever the block itself is
                    /// present.
                    /// </summary>
                    public class SchedulePTITypeOS23FBBJson
                    {
                        public long AmountOfInc { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    /// <summary>
                    /// Pairs a section code with an optional amounts block. The block is omitted
                    /// when null, while SectionCode is still written.
                    /// </summary>
                    public class SchedulePTIIncExmtTypeJson
                    {
                        public string SectionCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }
                    }
                }
            }
            /// <summary>
            /// Wraps the list of per-country rows. The list is omitted when null.
            /// </summary>
            public class ScheduleFSIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
                /// <summary>
                /// One row per country. The four income sub-blocks and the country total are each
                /// optional and left out when null.
                /// </summary>
                public class ScheduleFSIDtlsJson
                {
                    public string CountryName { get; set; }
                    public string CountryCode { get; set; }
                    public string TaxIdentificationNo { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncFromSal { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncFromHP { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncCapGain { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncOthSrc { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TotalScheduleFSIIncTypeJson TotalCountryWise { get; set; }

                    /// <summary>
                    /// Per-head income and tax figures for a country. DTAAReliefUs90or90A is the
                    /// only member with an emptiness check.
                    /// </summary>
                    public class ScheduleFSIIncTypeJson
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A { get; set; }
                        /// <summary>
                        /// Returns false for a null or empty string, so an unset relief text is
                        /// dropped while the four amounts are still written.
                        /// </summary>
                        public bool ShouldSerializeDTAAReliefUs90or90A()
                        {
                            if (string.IsNullOrEmpty(DTAAReliefUs90or90A))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// Has the same four amounts as ScheduleFSIIncTypeJson but no relief string.
                    /// TotalCountryWise is set directly and is not summed from the per-head blocks
                    /// here.
                    /// </summary>
                    public class TotalScheduleFSIIncTypeJson
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                    }
                }
            }
            /// <summary>
            /// A list of country rows plus totals and three optional fields. Each optional field
            /// has its own ShouldSerialize check.
            /// </summary>
            public class ScheduleTR1Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJson> ScheduleTR { get; set; }
                /// <summary>
                /// These totals are assigned by the caller. No code here adds up the
                /// TaxPaidOutsideIndia or TaxReliefOutsideIndia values of the rows.
                /// </summary>
                public long TotalTaxPaidOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                public string TaxPaidOutsideIndFlg { get; set; }
                /// <summary>
                /// A null or empty flag gives false, so the key is left out of the output entirely.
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
                /// The same zero rule as SplTaxIncome, written the other way round: nonzero returns
                /// true, so 0 is omitted and 250 or -250 is written.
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
                /// Skips the year string when it is null or empty, so it is written only when some
                /// text was set.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (string.IsNullOrEmpty(AssmtYrTaxRelief))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// One country row. Only ReliefClaimedUsSection has an omission check.
                /// </summary>
                public class ScheduleTRJson
                {
                    public string CountryName { get; set; }
                    public string CountryCode { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    public long TaxPaidOutsideIndia { get; set; }
                    public long TaxReliefOutsideIndia { get; set; }
                    public string ReliefClaimedUsSection { get; set; }
                    /// <summary>
                    /// Returns false for null or "", so a row with no section text omits that key
                    /// and keeps the rest.
                    /// </summary>
                    public bool ShouldSerializeReliefClaimedUsSection()
                    {
                        if (string.IsNullOrEmpty(ReliefClaimedUsSection))
                            return false;
                        else
                            return true;
                    }
                }
            }
            public partial class ScheduleFAJson
            {
                /// <summary>
                /// Each of the ten list properties below is left out when null. A list that is
                /// present but empty is written as an empty array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsForiegnBankJson> DetailsForiegnBank { get; set; }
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfTrustOutIndiaTrusteeJson> DetailsOfTrustOutIndiaTrustee { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }
                /// <summary>
                /// One bank-account row. Balances and interest are whole-number longs, while the
                /// account number and zip code are strings, so leading zeros and letters in them
                /// are kept.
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
                    /// The opening date is an unvalidated string, passed through as assigned.
                    /// </summary>
                    public string AccOpenDate { get; set; }
                    public long PeakBalanceDuringYear { get; set; }
                    public long ClosingBalance { get; set; }
                    public long IntrstAccured { get; set; }
                }
                /// <summary>
                /// Custodial-account row. It is similar to the bank row but adds a gross paid or
                /// credited amount and a free-text nature string.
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
                /// <summary>
                /// Row for an entity holding. It has an acquisition date string, initial value,
                /// peak and closing balances, and gross paid and proceeds totals.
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
                /// <summary>
                /// Row for a cash-value contract. It has institution details, a contract date
                /// string and two amounts.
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
            }
        }
    }
}
