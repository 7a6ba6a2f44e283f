/*
 * Declares nested data classes that Newtonsoft.Json turns into, and reads from, the schedule
 * sections of an ITR5 return document. Each public property becomes a JSON key with the same name,
 * because no JsonProperty here sets a PropertyName. Amounts are held as long; codes, flags, years
 * and dates as strings; repeated rows as List<T> of inner row classes. Output is trimmed in two
 * ways: NullValueHandling.Ignore drops a null object or list, and a ShouldSerializeX method, which
 * Newtonsoft finds by naming convention and calls before writing X, drops an empty string or a
 * zero. Neither affects reading, where a missing key leaves the property at its default.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR5MainJson      // JSON converter Structure for income tax ITR5 
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class Schedule80PJson
                {
                    /// <summary>
                    /// Each section pairs a count-like field with a matching Amt field, for example
                    /// Sec80P2e with Sec80P2eAmt, and the string Code fields sit beside them. The
                    /// JSON keys are these property names exactly, so renaming any of them changes
                    /// the document produced.
                    /// </summary>
                    public long Sec80P2d { get; set; }
                    public long Sec80P2dAmt { get; set; }
                    public string Sec80P2eCode { get; set; }
                    public long Sec80P2e { get; set; }
                    public long Sec80P2eAmt { get; set; }
                    public string Sec80P2fCode { get; set; }
                    public long Sec80P2f { get; set; }
                    public long Sec80P2fAmt { get; set; }
                    /// <summary>
                    /// Sec80PTotal and Sec80PTotalAmt are plain stored values; nothing in this
                    /// class adds up the per-section fields, so whoever fills the object must set
                    /// the totals to match.
                    /// </summary>
                    public long Sec80PTotal { get; set; }
                    public long Sec80PTotalAmt { get; set; }
                }

                /// <summary>
                /// Wraps a single amount so that it appears in JSON as an object with one
                /// DeductAmountSec80 key rather than as a bare number.
                /// </summary>
                public class Sch80DeductAmtDtlsJson
                {
                    public long DeductAmountSec80 { get; set; }
                }

                /// <summary>
                /// Holds two deduction blocks of the same shape. UsrDeductUndChapVIA and
                /// DeductUndChapVIA are written as sibling keys under the schedule object.
                /// </summary>
                public class ScheduleVIAJson
                {
                    public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }

                    /// <summary>
                    /// The declaration of a nested class adds nothing to the JSON; only the
                    /// property that uses it, UsrDeductUndChapVIA, is written.
                    /// </summary>
                    public class UsrDeductUndChapVIAJson
                    {
                        public long Section80G { get; set; }
                        public long Section80GGA { get; set; }
                        public long Section80GGC { get; set; }
                        public long TotPartBchapterVIA { get; set; }
                        public long Section80IA { get; set; }
                        public long Section80IAB { get; set; }
                        public long Section80IAC { get; set; }
                        public long Section80IB { get; set; }
                        public long Section80IBA { get; set; }
                        public long Section80IC { get; set; }
                        public long Section80JJA { get; set; }
                        public long Section80JJAA { get; set; }
                        public long Section80LA { get; set; }
                        public long Section80LA_1A { get; set; }
                        public long Section80P { get; set; }
                        public long TotPartCchapterVIA { get; set; }
                        public long TotalChapVIADeductions { get; set; }

                    }
                    /// <summary>
                    /// DeductUndChapVIAJson lists the same seventeen properties as
                    /// UsrDeductUndChapVIAJson, but the two are separate types. One cannot be
                    /// assigned to the other, so copying between them must go field by field, and a
                    /// field added to one is not added to the other.
                    /// </summary>
                    public DeductUndChapVIAJson DeductUndChapVIA { get; set; }
                    public class DeductUndChapVIAJson
                    {
                        public long Section80G { get; set; }
                        public long Section80GGA { get; set; }
                        public long Section80GGC { get; set; }
                        public long TotPartBchapterVIA { get; set; }
                        public long Section80IA { get; set; }
                        public long Section80IAB { get; set; }
                        public long Section80IAC { get; set; }
                        public long Section80IB { get; set; }
                        public long Section80IBA { get; set; }
                        public long Section80IC { get; set; }
                        public long Section80JJA { get; set; }
                        public long Section80JJAA { get; set; }
                        public long Section80LA { get; set; }
                        public long Section80LA_1A { get; set; }
                        public long Section80P { get; set; }
                        public long TotPartCchapterVIA { get; set; }
                        public long TotalChapVIADeductions { get; set; }
                    }
                }

                /// <summary>
                /// TotalIncItem13, AdjustedUnderSec115JC and TaxPayableUnderSec115JC are stored as
                /// given; the class derives none of them from the adjustment rows.
                /// </summary>
                public class ScheduleAMTJson
                {
                    public long TotalIncItem13 { get; set; }
                    /// <summary>
                    /// This list has no NullValueHandling attribute, so under the serializer's
                    /// default settings a null list is written as "AdjustmentSec115JC": null, while
                    /// an empty list is written as [].
                    /// </summary>
                    public List<AdjustmentSec115JCJson> AdjustmentSec115JC { get; set; }

                    /// <summary>
                    /// Total is a stored field alongside the three claim amounts. It is not
                    /// computed from them, so the caller keeps it consistent.
                    /// </summary>
                    public class AdjustmentSec115JCJson
                    {
                        public long DeductClaimSec6A { get; set; }
                        public long DeductClaimSec10AA { get; set; }
                        public long DeductClaimSec35AD { get; set; }
                        public long Total { get; set; }
                    }
                    public long AdjustedUnderSec115JC { get; set; }
                    public long TaxPayableUnderSec115JC { get; set; }
                }

                /// <summary>
                /// Mixes always-written numeric totals with a row list that is left out when null
                /// and a current-year label that is left out when empty.
                /// </summary>
                public class ScheduleAMTCJson
                {
                    public long TaxSection115JC { get; set; }
                    public long TaxOthProvisions { get; set; }
                    public long AmtTaxCreditAvailable { get; set; }
                    /// <summary>
                    /// With NullValueHandling.Ignore a null list drops the ScheduleAMTCDtls key
                    /// completely. A non-null but empty list is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }

                    /// <summary>
                    /// Each row follows one credit through its steps: credit brought forward,
                    /// set-off, balance brought forward, credit used, and balance carried forward.
                    /// AssYr is a string, so it is written exactly as set, with no date formatting.
                    /// </summary>
                    public class ScheduleAMTCDtlsJson
                    {
                        public string AssYr { get; set; }
                        public long AmtCreditFwd { get; set; }
                        public long AmtCreditSetOfEy { get; set; }
                        public long AmtCreditBalBroughtFwd { get; set; }
                        public long AmtCreditUtilized { get; set; }
                        public long BalAmtCreditCarryFwd { get; set; }
                    }
                    /// <summary>
                    /// CurrAssYr sits among the numeric current-year fields. Its ShouldSerialize
                    /// method controls only this key and leaves the others alone.
                    /// </summary>
                    public string CurrAssYr { get; set; }
                    /// <summary>
                    /// Newtonsoft calls this while writing. It returns false for null and for "",
                    /// so the key is left out; it returns true for any other text, including " ",
                    /// since IsNullOrEmpty does not treat whitespace as empty.
                    /// </summary>
                    public bool ShouldSerializeCurrAssYr()
                    {
                        if (string.IsNullOrEmpty(CurrAssYr)) return false; else return true;
                    }
                    public long CurrYrAmtCreditFwd { get; set; }
                    public long CurrYrCreditBalBF { get; set; }
                    public long CurrYrCreditCarryFwd { get; set; }
                    public long TotAMTGross { get; set; }
                    public long TotSetOffEys { get; set; }
                    public long TotBalBF { get; set; }
                    public long TotAmtCreditUtilisedCY { get; set; }
                    public long TotBalAMTCreditCF { get; set; }
                    public long TaxSection115JD { get; set; }
                    public long AmtLiabilityAvailable { get; set; }
                }

                /// <summary>
                /// One row per special-rate entry, followed by two stored totals. Those totals are
                /// not computed from the rows here.
                /// </summary>
                public class ScheduleSIJson
                {
                    public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                    public long TotSplRateInc { get; set; }
                    public long TotSplRateIncTax { get; set; }

                    public class SplCodeRateTaxJson
                    {
                        public string SecCode { get; set; }
                        /// <summary>
                        /// SplRatePercent is a double, so it can carry a fractional rate such as
                        /// 12.5 and is written as a JSON number. The amount fields beside it are
                        /// whole numbers only.
                        /// </summary>
                        public double SplRatePercent { get; set; }
                        public long SplRateInc { get; set; }
                        public long SplRateIncTax { get; set; }
                        public long SplTaxIncome { get; set; }
                        /// <summary>
                        /// Leaves out SplTaxIncome only when it is exactly 0. For example 5000 is
                        /// written, 0 is not, and -200 is written because it is not 0. When
                        /// reading, a missing key leaves the property at 0, so a zero value
                        /// survives a write-then-read cycle.
                        /// </summary>
                        public bool ShouldSerializeSplTaxIncome()
                        {
                            if (SplTaxIncome == 0) return false; else return true;
                        }
                    }
                }

                /// <summary>
                /// PartnerInNumberOfFirms, TotalProfitShareAmt and TotalFirmCapBalOn31Mar are
                /// stored independently. Nothing here ties the count to the length of
                /// PartnerFirmDetails or the totals to the row amounts.
                /// </summary>
                public class ScheduleIFJson
                {

                    public long PartnerInNumberOfFirms { get; set; }
                    /// <summary>
                    /// The row type PartnerFirmDetailsJson is declared next to this class rather
                    /// than inside it; where a class is declared has no effect on the JSON.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PartnerFirmDetailsJson> PartnerFirmDetails { get; set; }
                    public long TotalProfitShareAmt { get; set; }
                    public long TotalFirmCapBalOn31Mar { get; set; }
                }

                /// <summary>
                /// One partner-firm row. Both string flags are left out when null or empty, while
                /// the three numeric fields are always written.
                /// </summary>
                public class PartnerFirmDetailsJson
                {
                    public string FirmName { get; set; }
                    public string FirmPAN { get; set; }
                    public string IsLiableToAudit { get; set; }
                    public bool ShouldSerializeIsLiableToAudit()
                    {
                        if (string.IsNullOrEmpty(IsLiableToAudit)) return false; else return true;
                    }
                    public string Sec92EFirmFlag { get; set; }
                    public bool ShouldSerializeSec92EFirmFlag()
                    {
                        if (string.IsNullOrEmpty(Sec92EFirmFlag)) return false; else return true;
                    }
                    /// <summary>
                    /// ProfitSharePercent is a long, unlike SplRatePercent in ScheduleSIJson, so it
                    /// holds whole percentages only.
                    /// </summary>
                    public long ProfitSharePercent { get; set; }
                    public long ProfitShareAmt { get; set; }
                    public long FirmCapBalOn31Mar { get; set; }
                }

                /// <summary>
                /// The object-valued sections are left out when null, and the two DTAA-related
                /// amounts are left out when zero; the other amounts are always written, including
                /// 0.
                /// </summary>
                public class ScheduleEIJson
                {
                    public long InterestInc { get; set; }
                    public long GrossAgriRecpt { get; set; }
                    public long ExpIncAgri { get; set; }
                    public long UnabAgriLossPrev8 { get; set; }
                    public long NetAgriIncRelateToRule7 { get; set; }
                    public long NetAgriIncOrOthrIncRule7 { get; set; }
                    /// <summary>
                    /// ExcNetAgriInc, OthersInc and IncNotChrgblAsPerDTAA carry
                    /// NullValueHandling.Ignore, so leaving one unset removes its key instead of
                    /// writing null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ExcNetAgriIncJson ExcNetAgriInc { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                    public long Others { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }
                    public long IncChrgblAsPerDTAA { get; set; }
                    /// <summary>
                    /// Uses != 0 instead of the == 0 test used elsewhere, with the same result: any
                    /// non-zero value, negative ones included, is written, and 0 is not.
                    /// </summary>
                    public bool ShouldSerializeIncChrgblAsPerDTAA()
                    {
                        if (IncChrgblAsPerDTAA != 0) return true; else return false;
                    }
                    public long PassThrIncNotChrgblTax { get; set; }
                    public bool ShouldSerializePassThrIncNotChrgblTax()
                    {
                        if (PassThrIncNotChrgblTax != 0) return true; else return false;
                    }
                    /// <summary>
                    /// TotalExemptInc is a stored field with no ShouldSerialize method, so it is
                    /// always written. It is not added up from the fields above.
                    /// </summary>
                    public long TotalExemptInc { get; set; }

                    #region ExcNetAgriInc

                    /// <summary>
                    /// The region groups the land-detail wrapper. In JSON it becomes an object that
                    /// holds an ExcNetAgriIncDtls array.
                    /// </summary>
                    public class ExcNetAgriIncJson
                    {
                        public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }
                        public class ExcNetAgriIncDtlsJson
                        {
                            public string NameOfDistrict { get; set; }
                            /// <summary>
                            /// PinCode is a long, so it is written as an unquoted number and cannot
                            /// keep leading zeros.
                            /// </summary>
                            public long PinCode { get; set; }
                            public long MeasurementOfLand { get; set; }
                            public string AgriLandOwnedFlag { get; set; }
                            public string AgriLandIrrigatedFlag { get; set; }
                        }
                    }

                    #endregion

                    #region IncNotChrgblAsPerDTAA

                    /// <summary>
                    /// This wrapper object holds the list of income rows claimed as not chargeable
                    /// under a treaty. The rows' string fields are written even when empty, except
                    /// NatureOfIncome and TRCFlag.
                    /// </summary>
                    public class IncNotChrgblAsPerDTAAJson
                    {
                        public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }

                        public class IncNotChrgblAsPerDTAADtlsJson
                        {
                            public long AmountOfIncome { get; set; }
                            public string NatureOfIncome { get; set; }
                            /// <summary>
                            /// NatureOfIncome and TRCFlag are left out when null or "";
                            /// CountryName, CountryCode and HeadOfIncome have no such check and are
                            /// written even when null.
                            /// </summary>
                            public bool ShouldSerializeNatureOfIncome()
                            {
                                if (string.IsNullOrEmpty(NatureOfIncome)) return false; else return true;
                            }
                            public string CountryName { get; set; }
                            public string CountryCode { get; set; }
                            public long ArticleOfDTAA { get; set; }
                            public string HeadOfIncome { get; set; }
                            public string TRCFlag { get; set; }
                            public bool ShouldSerializeTRCFlag()
                            {
                                if (string.IsNullOrEmpty(TRCFlag)) return false; else return true;
                            }
                        }
                    }

                    #endregion
                }

                /// <summary>
                /// Each row describes one business entity. The many optional sub-objects use
                /// NullValueHandling.Ignore, so only the income heads that are set appear in its
                /// JSON.
                /// </summary>
                public class SchedulePTIJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
                    public class SchedulePTIDtlsJson
                    {
                        public string InvstmntCvrdUs115UA115UB { get; set; }
                        public string BusinessName { get; set; }
                        public string BusinessPAN { get; set; }
                        /// <summary>
                        /// SchedulePTITypeJson is the four-amount shape, including
                        /// CurrYrLossShareByInvstFund. IncFromHP and all six capital-gains entries
                        /// use it.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson IncFromHP { get; set; }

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
                        /// All six capital-gains entries are optional. For example, setting only
                        /// LTCG_Sec112A produces a CapitalGainsPTI object with that single key.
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
                        /// TotalSec23FBB and Sec23FBB use the three-amount shape, and
                        /// SecBIncExmptDtl and SecCIncExmptDtl use the shape that adds a section
                        /// code. Each one is left out when null.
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

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson OS_Others { get; set; }

                        /// <summary>
                        /// This is the same as SchedulePTITypeJson minus
                        /// CurrYrLossShareByInvstFund. The types are distinct, so values cannot be
                        /// moved between the two shapes by assignment.
                        /// </summary>
                        public class SchedulePTITypeOS23FBBJson
                        {
                            public long AmountOfInc { get; set; }
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }
                        }

                        /// <summary>
                        /// Pairs a SectionCode string, which is written even when null, with an
                        /// optional nested amount block that is left out when null.
                        /// </summary>
                        public class SchedulePTIIncExmtTypeJson
                        {
                            public string SectionCode { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }
                        }
                    }
                }

                #region TPSA
                /// <summary>
                /// The amounts here are stored, not computed. Nothing in the class checks that
                /// TotalAdditionalTax equals the sum of its parts or that NetTaxPayable equals that
                /// total minus TaxesPaid.
                /// </summary>
                public class ScheduleTPSAJson
                {
                    public long AmtPrimaryAdjUs92CE_2A { get; set; }
                    /// <summary>
                    /// Both lists in this class are left out when null and written as [] when
                    /// empty.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleTPSADtlsJSon> ScheduleTPSADtls { get; set; }
                    public long AdditionalIncTax18PercAbove { get; set; }
                    public long Surcharge12Perc { get; set; }
                    public long HealthEducationCess { get; set; }
                    public long TotalAdditionalTax { get; set; }
                    public long TaxesPaid { get; set; }
                    public long NetTaxPayable { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }
                    public long TotalAmountDeposited { get; set; }

                    public class DtlsTaxesPaidJson
                    {
                        public string BSRCode { get; set; }
                        public string BankBranchName { get; set; }
                        /// <summary>
                        /// DateDep is a string and is written verbatim. SrlNoOfChaln is a long, so
                        /// it is written as an unquoted number without leading zeros.
                        /// </summary>
                        public string DateDep { get; set; }
                        public long SrlNoOfChaln { get; set; }
                        public long Amount { get; set; }
                    }
                   
                    /// <summary>
                    /// One row per financial year. FinYr is kept as text, exactly as supplied.
                    /// </summary>
                    public class ScheduleTPSADtlsJSon
                    {
                        public string FinYr { get; set; }
                        public long Amount { get; set; }
                    }
                }
                #endregion

                #region FSI
                /// <summary>
                /// ScheduleFSIDtls has no NullValueHandling attribute, so under default serializer
                /// settings a null list is written as null rather than left out.
                /// </summary>
                public class ScheduleFSIJson
                {
                    public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }

                    public class ScheduleFSIDtlsJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCode { get; set; }
                        public string TaxIdentificationNo { get; set; }

                        /// <summary>
                        /// The four income heads share ScheduleFSIIncType and have no null-handling
                        /// attribute. An unset head is therefore written as null, not dropped.
                        /// </summary>
                        public ScheduleFSIIncType IncFromHP { get; set; }
                        public class ScheduleFSIIncType
                        {
                            public long IncFrmOutsideInd { get; set; }
                            public long TaxPaidOutsideInd { get; set; }
                            public long TaxPayableinInd { get; set; }
                            public long TaxReliefinInd { get; set; }
                            public string DTAAReliefUs90or90A { get; set; }
                            /// <summary>
                            /// Only DTAAReliefUs90or90A is conditional in this shape. It is left
                            /// out when null or "", while the four amounts are always written.
                            /// </summary>
                            public bool ShouldSerializeDTAAReliefUs90or90A()
                            {
                                if (string.IsNullOrEmpty(DTAAReliefUs90or90A)) return false; else return true;
                            }

                        }

                        public ScheduleFSIIncType IncFromBusiness { get; set; }
                     
                        public ScheduleFSIIncType IncCapGain { get; set; }
                      
                        public ScheduleFSIIncType IncOthSrc { get; set; }

                        /// <summary>
                        /// TotalcountrywiseJSon has the four numeric fields of ScheduleFSIIncType
                        /// but not the relief string. It is a separate type, and the class does not
                        /// fill it from the four heads.
                        /// </summary>
                        public TotalcountrywiseJSon TotalCountryWise { get; set; }
                        public class TotalcountrywiseJSon
                        {
                            public long IncFrmOutsideInd { get; set; }
                            public long TaxPaidOutsideInd { get; set; }
                            public long TaxPayableinInd { get; set; }
                            public long TaxReliefinInd { get; set; }
                        }
                    }

                }
                #endregion

                #region TR1
                /// <summary>
                /// Holds the per-country rows, then stored totals and conditional fields. The
                /// string fields are left out when empty, and AmtTaxRefunded is left out when zero.
                /// </summary>
                public class ScheduleTR1Json
                {
                    /// <summary>
                    /// This list is left out when null and written as [] when empty.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleTRJson> ScheduleTR { get; set; }

                    public class ScheduleTRJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCode { get; set; }
                        public string TaxIdentificationNo { get; set; }
                        public long TaxPaidOutsideIndia { get; set; }
                        public long TaxReliefOutsideIndia { get; set; }
                        public string ReliefClaimedUsSection { get; set; }
                        /// <summary>
                        /// ReliefClaimedUsSection is left out when null or "". The other three
                        /// strings in the row are written even when null.
                        /// </summary>
                        public bool ShouldSerializeReliefClaimedUsSection()
                        {
                            if (string.IsNullOrEmpty(ReliefClaimedUsSection)) return false; else return true;
                        }
                    }
                    public long TotalTaxOutsideIndia { get; set; }
                    public long TotalTaxReliefOutsideIndia { get; set; }
                    public long TaxReliefOutsideIndiaDTAA { get; set; }
                    public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                    public string TaxPaidOutsideIndFlg { get; set; }
                    public bool ShouldSerializeTaxPaidOutsideIndFlg()
                    {
                        if (string.IsNullOrEmpty(TaxPaidOutsideIndFlg)) return false; else return true;
                    }
                    public long AmtTaxRefunded { get; set; }
                    /// <summary>
                    /// Same zero test as elsewhere: a value of 0 drops the AmtTaxRefunded key, and
                    /// any other value, negatives included, is written.
                    /// </summary>
                    public bool ShouldSerializeAmtTaxRefunded()
                    {
                        if (AmtTaxRefunded != 0) return true; else return false;
                    }
                    /// <summary>
                    /// AssmtYrTaxRelief is left out when null or "". When reading, a missing key
                    /// leaves it null.
                    /// </summary>
                    public string AssmtYrTaxRelief { get; set; }
                    public bool ShouldSerializeAssmtYrTaxRelief()
                    {
                        if (string.IsNullOrEmpty(AssmtYrTaxRelief)) return false; else return true;
                    }
                }
                #endregion

                public partial class ScheduleFAJson
                {
                    /// <summary>
                    /// Every list in this class carries NullValueHandling.Ignore, so an unset list
                    /// never appears in the JSON, while an empty one is written as [].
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
                }
            }
        }
    }
}
