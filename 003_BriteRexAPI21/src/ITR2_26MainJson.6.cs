/*
 * Declares the JSON shape of a group of return schedules as nested classes inside the partial
 * ITR2_26MainJson.ITRJson, which Newtonsoft.Json writes and reads by reflection; no type here
 * computes or sums any amount. Most schedule classes hold a list of detail rows plus
 * schedule-level totals, and the totals are separate properties that the caller must set. Output
 * is trimmed in two ways. [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] drops null
 * lists and child objects, and public ShouldSerializeX methods, which Json.NET calls for each
 * property, drop empty strings or zero amounts. Each JSON key is the property name exactly as
 * spelled, so renaming a property changes the key.
 */
using System.Collections.Generic;
using System.Xml.Serialization;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR2_26MainJson
    {        
        public partial class ITRJson
        {            
            /// <summary>
            /// First of three loan-interest schedules that share one row layout. The row list is
            /// left out when null but written as [] when empty. TotalInterest80EE has no check, so
            /// under default settings it is written even when it is 0.
            /// </summary>
            public class Schedule80EEJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EEDtlsJson> Schedule80EEDtls { get; set; }
                /// <summary>
                /// The class does not derive this value from the rows; it stays 0 until a caller
                /// sets it.
                /// </summary>
                public long TotalInterest80EE { get; set; }

                public class Schedule80EEDtlsJson
                {
                    /// <summary>
                    /// These strings have neither a ShouldSerialize method nor the Ignore
                    /// attribute, so under default settings a null value is written as a JSON null
                    /// rather than left out.
                    /// </summary>
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    /// <summary>
                    /// Plain text with no date parsing or formatting; whatever string is set is
                    /// written as is.
                    /// </summary>
                    public string DateofLoan { get; set; }
                    /// <summary>
                    /// Json.NET looks for a public method named ShouldSerialize plus the exact
                    /// property name, and skips the key when that method returns false. Unlike
                    /// NullValueHandling, this check also drops an empty string: both null and ""
                    /// leave DateofLoan out, while any other text is written. Renaming the property
                    /// or the method alone silently turns the check off.
                    /// </summary>
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan))
                            return false;
                        return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long Interest80EE { get; set; }
                }
            }

            /// <summary>
            /// Same row layout as Schedule80EEJson, plus a schedule-level PropStmpDtyVal. Class
            /// names never appear in the JSON, so the JSon spelling of this type name has no effect
            /// on the output.
            /// </summary>
            public class Schedule80EEAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EEADtlsJson> Schedule80EEADtls { get; set; }
                /// <summary>
                /// Always written, as 0 when unset, and not computed from the rows.
                /// </summary>
                public long PropStmpDtyVal { get; set; }                
                public long TotalInterest80EEA { get; set; }

                public class Schedule80EEADtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    /// <summary>
                    /// Same rule as the other loan rows: a null or empty DateofLoan is left out of
                    /// the output.
                    /// </summary>
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan))
                            return false;
                        return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long Interest80EEA { get; set; }
                }
            }

            /// <summary>
            /// Rows here add VehicleRegNo between the loan amounts and Interest80EEB. Json.NET
            /// writes properties in the order reflection returns them, which in practice follows
            /// declaration order, so moving a property changes the key order.
            /// </summary>
            public class Schedule80EEBJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EEBDtlsJson> Schedule80EEBDtls { get; set; }
                public long TotalInterest80EEB { get; set; }
                public class Schedule80EEBDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan))
                            return false;
                        return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    /// <summary>
                    /// Has no check, so a row without a registration number writes it as null.
                    /// </summary>
                    public string VehicleRegNo { get; set; }
                    public long Interest80EEB { get; set; }
                }
            }

            /// <summary>
            /// Each row carries only an amount and an identifier. Nothing here adds the rows into
            /// TotalAmt: with rows of 1500 and 2500, TotalAmt stays 0 until it is set.
            /// </summary>
            public class Schedule80CJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80CDtlsJson> Schedule80CDtls { get; set; }
                public long TotalAmt { get; set; }
                public class Schedule80CDtlsJson
                {                    
                    public long Amount { get; set; }
                    public string IdentificationNo { get; set; }
                }
            }

            /// <summary>
            /// Four flat amounts with no list and no conditional output, so all four keys are
            /// always written, each as 0 when never set.
            /// </summary>
            public class ScheduleAMTJson
            {
                public long TotalIncItemPartBTI { get; set; }
                public long DeductionClaimUndrAnySec { get; set; }
                public long AdjustedUnderSec115JC { get; set; }
                public long TaxPayableUnderSec115JC { get; set; }
            }

            /// <summary>
            /// Mixes flat amounts with a per-year detail list. The properties declared after the
            /// nested ScheduleAMTCDtlsJson, from CurrAssYr to AmtLiabilityAvailable, still belong
            /// to this outer class, not to the rows.
            /// </summary>
            public class ScheduleAMTCJson
            {
                public long TaxSection115JC { get; set; }
                public long TaxOthProvisions { get; set; }
                public long AmtTaxCreditAvailable { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }

                public class ScheduleAMTCDtlsJson
                {                    
                    /// <summary>
                    /// Year text is passed through unchanged and is written as null when unset.
                    /// </summary>
                    public string AssYr { get; set; }                    
                    public long Gross { get; set; }
                    public long AmtCreditSetOfEy { get; set; }
                    public long AmtCreditBalBroughtFwd { get; set; }
                    public long AmtCreditUtilized { get; set; }
                    public long BalAmtCreditCarryFwd { get; set; }                    
                }
                /// <summary>
                /// An outer-class property even though it follows the nested class. It is written
                /// as null when unset.
                /// </summary>
                public string CurrAssYr { get; set; }
                public long CurrYrAmtCreditFwd { get; set; }
                public long CurrYrCreditCarryFwd { get; set; }
                /// <summary>
                /// These totals are plain values; none of them is summed from the ScheduleAMTCDtls
                /// rows.
                /// </summary>
                public long TotAMTGross { get; set; }
                public long TotSetOffEys { get; set; }
                public long TotBalBF { get; set; }
                public long TotAmtCreditUtilisedCY { get; set; }
                public long TotBalAMTCreditCF { get; set; }
                public long TaxSection115JD { get; set; }
                public long AmtLiabilityAvailable { get; set; }
            }

            /// <summary>
            /// Holds only the person list, so an instance whose list is null serializes as {}.
            /// </summary>
            public class ScheduleSPIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SpecifiedPersonJson> SpecifiedPerson { get; set; }
                public class SpecifiedPersonJson
                {
                    public string SpecifiedPersonName { get; set; }
                    public string PANofSpecPerson { get; set; }
                    /// <summary>
                    /// Written only when PANofSpecPerson is neither null nor empty. Together with
                    /// the Aadhaar check below, a person with just one identifier emits only that
                    /// key, and a person with neither emits neither key; nothing here requires at
                    /// least one of them.
                    /// </summary>
                    public bool ShouldSerializePANofSpecPerson()
                    {
                        if (!string.IsNullOrEmpty(PANofSpecPerson))
                            return true;
                        return false;
                    }
                    /// <summary>
                    /// The key is written under this exact property name, spelling included.
                    /// </summary>
                    public string AaadhaarOfSpecPerson { get; set; }
                    public bool ShouldSerializeAaadhaarOfSpecPerson()
                    {
                        if (!string.IsNullOrEmpty(AaadhaarOfSpecPerson))
                            return true;
                        return false;
                    }
                    /// <summary>
                    /// Unlike the two identifiers, ReltnShip and HeadIncIncluded have no check, so
                    /// they are written as null when unset.
                    /// </summary>
                    public string ReltnShip { get; set; }
                    public long AmtIncluded { get; set; }
                    public string HeadIncIncluded { get; set; }
                }
            }

            /// <summary>
            /// A list of special-rate lines plus two schedule totals that are not computed from the
            /// lines.
            /// </summary>
            public class ScheduleSIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                public long TotSplRateInc { get; set; }
                public long TotSplRateIncTax { get; set; }

                public class SplCodeRateTaxJson
                {
                    public string SecCode { get; set; }
                    /// <summary>
                    /// Written as a JSON number. Json.NET writes a whole double such as 10 as 10.0,
                    /// and a fraction such as 7.5 unchanged.
                    /// </summary>
                    public double SplRatePercent { get; set; }
                    public long SplRateInc { get; set; }
                    public long SplRateIncTax { get; set; }
                    public long SplTaxIncome { get; set; }
                    /// <summary>
                    /// Unlike the string checks, this one tests a number: SplTaxIncome is left out
                    /// only when it is exactly 0, so 5000 and -5000 are both written. On reading, a
                    /// missing key leaves the value at 0, which writes back out as the same omitted
                    /// key.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    {
                        if (SplTaxIncome == 0)
                            return false;
                        return true;
                    }
                }
            }

            /// <summary>
            /// Flat amounts plus three optional wrapper objects, each holding a list. A null
            /// wrapper is left out. With the Ignore attribute on its list, a wrapper whose list is
            /// null is written as {}, and one whose list is empty is written with [] inside.
            /// </summary>
            public class ScheduleEIJson
            {
                public long InterestInc { get; set; }
                public long GrossAgriRecpt { get; set; }
                public long ExpIncAgri { get; set; }
                public long UnabAgriLossPrev8 { get; set; }
                public long NetAgriIncOrOthrIncRule7 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJson ExcNetAgriInc { get; set; }
                public class ExcNetAgriIncJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }
                    public class ExcNetAgriIncDtlsJson
                    {
                        public string NameOfDistrict { get; set; }
                        /// <summary>
                        /// Stored as a number, so leading zeros cannot be kept, and it is written
                        /// as 0 when unset.
                        /// </summary>
                        public long PinCode { get; set; }
                        /// <summary>
                        /// A double like SplRatePercent, so a whole value such as 2 is written as
                        /// 2.0.
                        /// </summary>
                        public double MeasurementOfLand { get; set; }
                        /// <summary>
                        /// Flag strings have no check and are written as given, or as null.
                        /// </summary>
                        public string AgriLandOwnedFlag { get; set; }
                        public string AgriLandIrrigatedFlag { get; set; }
                    }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
                public class OthersIncJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                    public class OthersIncDtlsJson
                    {
                        public string Category { get; set; }
                        public string SubCategory { get; set; }
                        /// <summary>
                        /// SubCategory and Description are each dropped when null or empty.
                        /// Category has no such check, so it is always present, as null when unset.
                        /// </summary>
                        public bool ShouldSerializeSubCategory()
                        {
                            if (string.IsNullOrEmpty(SubCategory))
                                return false;
                            return true;
                        }
                        public string Description { get; set; }
                        public bool ShouldSerializeDescription()
                        {
                            if (string.IsNullOrEmpty(Description))
                                return false;
                            return true;
                        }
                        public long OthAmount { get; set; }
                    }
                }
                /// <summary>
                /// A plain amount on the outer schedule, separate from the OthersInc rows; nothing
                /// ties it to the sum of their OthAmount values.
                /// </summary>
                public long Others { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }
                /// <summary>
                /// The wrapper itself is left out when null, through the attribute on the
                /// IncNotChrgblAsPerDTAA property.
                /// </summary>
                public class IncNotChrgblAsPerDTAAJson
                {
                    /// <summary>
                    /// This list has no Ignore attribute. With default settings, a wrapper whose
                    /// list is null is written as {"IncNotChrgblAsPerDTAADtls":null} rather than
                    /// {}.
                    /// </summary>
                    public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }
                    public class IncNotChrgblAsPerDTAADtlsJson
                    {
                        public long AmountOfIncome { get; set; }
                        public string NatureOfIncome { get; set; }
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ArticleOfDTAA { get; set; }
                        public string HeadOfIncome { get; set; }
                        public string TRCFlag { get; set; }
                    }                    
                }
                public long IncNotChrgblToTax { get; set; }
                public long PassThrIncNotChrgblTax { get; set; }
                /// <summary>
                /// Not derived from InterestInc, Others or any other amount here; it holds whatever
                /// the caller sets.
                /// </summary>
                public long TotalExemptInc { get; set; }
            }

            /// <summary>
            /// Per-business rows. Each row holds several optional child objects built from two
            /// reusable amount shapes: SchedulePTITypeJson with four amounts and
            /// SchedulePTITypeOS23FBBJson with three. Any child left null is omitted.
            /// </summary>
            public class SchedulePTIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
                public class SchedulePTIDtlsJson
                {
                    /// <summary>
                    /// These three strings have no check and are written as null when unset.
                    /// </summary>
                    public string InvstmntCvrdUs115UA115UB { get; set; }
                    public string BusinessName { get; set; }
                    public string BusinessPAN { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeJson IncFromHP { get; set; }
                    /// <summary>
                    /// The four-amount shape, used for IncFromHP and all six capital-gains slots.
                    /// It has CurrYrLossShareByInvstFund, which the three-amount shape lacks.
                    /// </summary>
                    public class SchedulePTITypeJson
                    {
                        public long AmountOfInc { get; set; }
                        public long CurrYrLossShareByInvstFund { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                    /// <summary>
                    /// Six independent optional slots. Setting only LTCG_Sec112A, for example,
                    /// yields a CapitalGainsPTI object with that single key, since the other five
                    /// stay null and are ignored.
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

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncClmdPTIJson IncClmdPTI { get; set; }
                    /// <summary>
                    /// Two slots use the three-amount shape directly, and two wrap it together with
                    /// a SectionCode through SchedulePTIIncExmtTypeJson.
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

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
                    /// <summary>
                    /// The three-amount shape shared by IncOthSrc, OS_Dividend, OS_Others,
                    /// TotalSec23FBB, Sec23FBB and SecBCIncExmptDtl, so changing it changes every
                    /// one of those outputs.
                    /// </summary>
                    public class SchedulePTITypeOS23FBBJson
                    {
                        public long AmountOfInc { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }
                    /// <summary>
                    /// SectionCode has no check and is written as null when unset, while the nested
                    /// amounts are dropped when null. An instance with neither set therefore
                    /// serializes as {"SectionCode":null}.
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
            /// Per-country rows with four optional income-head children and one total child. The
            /// two child types share the same four amount fields, but only the per-head type
            /// carries DTAAReliefUs90or90A.
            /// </summary>
            public class ScheduleFSIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
                public class ScheduleFSIDtlsJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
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

                    public class ScheduleFSIIncTypeJson
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A { get; set; }
                        /// <summary>
                        /// DTAAReliefUs90or90A is written only when non-empty.
                        /// TotalScheduleFSIIncTypeJson has no such property, so the country total
                        /// never carries it.
                        /// </summary>
                        public bool ShouldSerializeDTAAReliefUs90or90A()
                        {
                            if (!string.IsNullOrEmpty(DTAAReliefUs90or90A))
                                return true;
                            return false;
                        }
                    }

                    /// <summary>
                    /// Holds plain values set by the caller; it does not add up IncFromSal,
                    /// IncFromHP, IncCapGain and IncOthSrc.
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
            /// Country rows plus summary fields. Three summary members are conditional:
            /// TaxPaidOutsideIndFlg and AssmtYrTaxRelief are dropped when null or empty, and
            /// AmtTaxRefunded when it is 0.
            /// </summary>
            public class ScheduleTR1Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJson> ScheduleTR { get; set; }
                /// <summary>
                /// These four summary amounts are not computed from the ScheduleTR rows and are
                /// always written.
                /// </summary>
                public long TotalTaxPaidOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                public string TaxPaidOutsideIndFlg { get; set; }
                public bool ShouldSerializeTaxPaidOutsideIndFlg()
                {
                    if (string.IsNullOrEmpty(TaxPaidOutsideIndFlg))
                        return false;
                    return true;
                }
                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// The test is != 0, so a negative amount is still written; only exactly 0 is
                /// dropped. AssmtYrTaxRelief has its own check, so a refund of 1200 with an empty
                /// year writes the amount but no year key.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                {
                    if (AmtTaxRefunded != 0)
                        return true;
                    return false;
                }
                public string AssmtYrTaxRelief { get; set; }
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (string.IsNullOrEmpty(AssmtYrTaxRelief))
                        return false;
                    return true;
                }
                public class ScheduleTRJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    public long TaxPaidOutsideIndia { get; set; }
                    public long TaxReliefOutsideIndia { get; set; }
                    public string ReliefClaimedUsSection { get; set; }
                    /// <summary>
                    /// A per-row check: rows without a section emit no ReliefClaimedUsSection key,
                    /// while TaxPaidOutsideIndia and TaxReliefOutsideIndia are always written.
                    /// </summary>
                    public bool ShouldSerializeReliefClaimedUsSection()
                    {
                        if (!string.IsNullOrEmpty(ReliefClaimedUsSection))
                            return true;
                        return false;
                    }
                }
            }

            public partial class ScheduleFAJson
            {
                /// <summary>
                /// Each list of foreign holdings is omitted when null and written as [] when empty.
                /// The key is DetailsForiegnBank exactly as spelled here.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsForiegnBankJson> DetailsForiegnBank { get; set; }
                public class DetailsForiegnBankJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string Bankname { get; set; }
                    public string AddressOfBank { get; set; }
                    /// <summary>
                    /// Kept as text, unlike the numeric PinCode in ScheduleEIJson, so leading zeros
                    /// and letters pass through unchanged.
                    /// </summary>
                    public string ZipCode { get; set; }
                    public string ForeignAccountNumber { get; set; }
                    public string OwnerStatus { get; set; }
                    /// <summary>
                    /// A date held as a string, so no date formatting is applied on write or read.
                    /// </summary>
                    public string AccOpenDate { get; set; }
                    /// <summary>
                    /// These three amounts have no check and are written even when 0.
                    /// </summary>
                    public long PeakBalanceDuringYear { get; set; }
                    public long ClosingBalance { get; set; }
                    public long IntrstAccured { get; set; }
                }

                /// <summary>
                /// Same null rule as the bank list: null drops the key, and an empty list writes
                /// [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCustodialAccJson> DtlsForeignCustodialAcc { get; set; }
                public partial class DtlsForeignCustodialAccJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string FinancialInstName { get; set; }
                    public string FinancialInstAddress { get; set; }
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// None of these strings has a check, so any left unset appears as null.
                    /// </summary>
                    public string AccountNumber { get; set; }
                }

                /// <summary>
                /// The remaining six lists follow the same rule as the two above: a null list
                /// leaves its key out, and an empty list writes [].
                /// </summary>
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
            }
        }
    }
}
