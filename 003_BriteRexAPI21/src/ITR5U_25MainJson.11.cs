/*
 * Defines the object model that Newtonsoft.Json reads from and writes to JSON for the North-East,
 * 80P, Chapter VI-A, AMT, AMT credit, special-rate, firm, exempt-income and pass-through
 * schedules, all nested inside ITR5U_25MainJson.ITRJson.ITR5Json. The classes hold data only and
 * compute nothing, so every total field must be set by whoever fills the object before it is
 * serialized. Output shape is controlled in two ways: ShouldSerialize methods, which Json.NET
 * calls to drop empty strings and zero numbers, and NullValueHandling.Ignore attributes, which
 * drop null lists and child objects. Several nested types share one shape and are reused under
 * different property names, so a change to such a type affects each JSON object that uses it.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    #region ITR json class Structure
    public partial class ITR5U_25MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                //E&F : SECTION VIA (Chapter VIA) - Deductions
               
                // Schedule 80-IC
                public partial class Schedule80_ICJson
                {

                    public partial class DeductInNorthEastJson
                    {
                        /// <summary>
                        /// Each region property holds a code string and an optional list of amount
                        /// rows. These properties have no NullValueHandling attribute, so under
                        /// default serializer settings a region that was never set is written as a
                        /// JSON null rather than left out.
                        /// </summary>
                        public Mizoram_UndJson Mizoram_Und { get; set; }
                        public Meghalaya_UndJson Meghalaya_Und { get; set; }
                        public Nagaland_UndJson Nagaland_Und { get; set; }
                        public Tripura_UndJson Tripura_Und { get; set; }
                        /// <summary>
                        /// Not derived from the region lists: nothing in this class sums the
                        /// Sch80DeductAmtDtls rows, so the caller must set this total. As a plain
                        /// long with no ShouldSerialize method, it is always written, and appears
                        /// as 0 when never set.
                        /// </summary>
                        public long TotDeductInNorthEast { get; set; }

                        /// <summary>
                        /// Has the same two-member layout as every other region class in
                        /// DeductInNorthEastJson. The region classes share no base type, so a value
                        /// of one cannot be assigned to a property typed with another even though
                        /// their members match.
                        /// </summary>
                        public class Assam_UndJson
                        {
                            /// <summary>
                            /// Has no ShouldSerialize guard, so an empty string is written as ""
                            /// and a null as null under default settings.
                            /// </summary>
                            public string Sch80LocOrDescCode { get; set; }
                            /// <summary>
                            /// Ignore leaves the list out of the output when it is null, and leaves
                            /// the property null when the input JSON has null there. An empty list
                            /// is still written as []. Each row carries a single amount.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }

                        public class ArunachalPradesh_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                        public class Manipur_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }

                        /// <summary>
                        /// The Mizoram, Meghalaya, Nagaland and Tripura classes back the four
                        /// properties declared above. Because they share no base type, a change to
                        /// the row shape has to be repeated in each class.
                        /// </summary>
                        public class Mizoram_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                        public class Meghalaya_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                        public class Nagaland_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }

                        public class Tripura_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                    }
                }

                //Schedule80P
                public class Schedule80PJson
                {
                    // Sec 80P sub-sections co-op societies etc
                    public string Sec80P2aiCode { get; set; }
                    /// <summary>
                    /// Json.NET looks for a public bool method named ShouldSerialize plus the
                    /// property name, and skips the property when that method returns false. Here
                    /// null and empty both count as absent, so a code of "" never reaches the JSON.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiCode() { if (string.IsNullOrEmpty(Sec80P2aiCode)) return false; else return true; }

                    public long Sec80P2ai { get; set; }
                    /// <summary>
                    /// All numeric fields with a guard in this class follow the same rule: they are
                    /// written only when not zero. A negative amount such as -500 passes the != 0
                    /// test and is written. A real 0 cannot be told apart from a value that was
                    /// never set, so it is left out.
                    /// </summary>
                    public bool ShouldSerializeSec80P2ai() { if (Sec80P2ai != 0) return true; else return false; }

                    /// <summary>
                    /// Each sub-section is a triple of a code string, a base figure and an Amt
                    /// figure, and each of the three is guarded on its own. The JSON may therefore
                    /// carry an amount without its code, or a code with neither number, depending
                    /// on which values are set.
                    /// </summary>
                    public long Sec80P2aiAmt { get; set; }
                    public bool ShouldSerializeSec80P2aiAmt() { if (Sec80P2aiAmt != 0) return true; else return false; }

                    public string Sec80P2aiiCode { get; set; }
                    public bool ShouldSerializeSec80P2aiiCode() { if (string.IsNullOrEmpty(Sec80P2aiiCode)) return false; else return true; }
                    public long Sec80P2aii { get; set; }
                    public bool ShouldSerializeSec80P2aii() { if (Sec80P2aii != 0) return true; else return false; }
                    public long Sec80P2aiiAmt { get; set; }
                    public bool ShouldSerializeSec80P2aiiAmt() { if (Sec80P2aiiAmt != 0) return true; else return false; }

                    public string Sec80P2aiiiCode { get; set; }
                    public bool ShouldSerializeSec80P2aiiiCode() { if (string.IsNullOrEmpty(Sec80P2aiiiCode)) return false; else return true; }

                    public long Sec80P2aiii { get; set; }
                    public bool ShouldSerializeSec80P2aiii() { if (Sec80P2aiii != 0) return true; else return false; }

                    public long Sec80P2aiiiAmt { get; set; }
                    public bool ShouldSerializeSec80P2aiiiAmt() { if (Sec80P2aiiiAmt != 0) return true; else return false; }

                    public string Sec80P2aivCode { get; set; }
                    public bool ShouldSerializeSec80P2aivCode() { if (string.IsNullOrEmpty(Sec80P2aivCode)) return false; else return true; }

                    public long Sec80P2aiv { get; set; }
                    public bool ShouldSerializeSec80P2aiv() { if (Sec80P2aiv != 0) return true; else return false; }

                    public long Sec80P2aivAmt { get; set; }
                    public bool ShouldSerializeSec80P2aivAmt() { if (Sec80P2aivAmt != 0) return true; else return false; }

                    public string Sec80P2avCode { get; set; }
                    public bool ShouldSerializeSec80P2avCode() { if (string.IsNullOrEmpty(Sec80P2avCode)) return false; else return true; }
                    public long Sec80P2av { get; set; }
                    public bool ShouldSerializeSec80P2av() { if (Sec80P2av != 0) return true; else return false; }
                    public long Sec80P2avAmt { get; set; }
                    public bool ShouldSerializeSec80P2avAmt() { if (Sec80P2avAmt != 0) return true; else return false; }

                    public string Sec80P2aviCode { get; set; }
                    public bool ShouldSerializeSec80P2aviCode() { if (string.IsNullOrEmpty(Sec80P2aviCode)) return false; else return true; }
                    public long Sec80P2avi { get; set; }
                    public bool ShouldSerializeSec80P2avi() { if (Sec80P2avi != 0) return true; else return false; }
                    public long Sec80P2aviAmt { get; set; }
                    public bool ShouldSerializeSec80P2aviAmt() { if (Sec80P2aviAmt != 0) return true; else return false; }

                    public string Sec80P2aviiCode { get; set; }
                    public bool ShouldSerializeSec80P2aviiCode() { if (string.IsNullOrEmpty(Sec80P2aviiCode)) return false; else return true; }

                    public long Sec80P2avii { get; set; }
                    public bool ShouldSerializeSec80P2avii() { if (Sec80P2avii != 0) return true; else return false; }

                    public long Sec80P2aviiAmt { get; set; }
                    public bool ShouldSerializeSec80P2aviiAmt() { if (Sec80P2aviiAmt != 0) return true; else return false; }

                    public string Sec80P2bCode { get; set; }
                    public bool ShouldSerializeSec80P2bCode() { if (string.IsNullOrEmpty(Sec80P2bCode)) return false; else return true; }

                    public long Sec80P2b { get; set; }
                    public bool ShouldSerializeSec80P2b() { if (Sec80P2b != 0) return true; else return false; }

                    public long Sec80P2bAmt { get; set; }
                    public bool ShouldSerializeSec80P2bAmt() { if (Sec80P2bAmt != 0) return true; else return false; }

                    public string Sec80P2ciCode { get; set; }
                    public bool ShouldSerializeSec80P2ciCode() { if (string.IsNullOrEmpty(Sec80P2ciCode)) return false; else return true; }
                    public long Sec80P2ci { get; set; }
                    public bool ShouldSerializeSec80P2ci() { if (Sec80P2ci != 0) return true; else return false; }
                    public long Sec80P2ciAmt { get; set; }
                    public bool ShouldSerializeSec80P2ciAmt() { if (Sec80P2ciAmt != 0) return true; else return false; }

                    public string Sec80P2ciiCode { get; set; }
                    public bool ShouldSerializeSec80P2ciiCode() { if (string.IsNullOrEmpty(Sec80P2ciiCode)) return false; else return true; }
                    public long Sec80P2cii { get; set; }
                    public bool ShouldSerializeSec80P2cii() { if (Sec80P2cii != 0) return true; else return false; }
                    public long Sec80P2ciiAmt { get; set; }
                    public bool ShouldSerializeSec80P2ciiAmt() { if (Sec80P2ciiAmt != 0) return true; else return false; }

                    public string Sec80P2dCode { get; set; }
                    public bool ShouldSerializeSec80P2dCode() { if (string.IsNullOrEmpty(Sec80P2dCode)) return false; else return true; }
                    public long Sec80P2d { get; set; }
                    public bool ShouldSerializeSec80P2d() { if (Sec80P2d != 0) return true; else return false; }
                    public long Sec80P2dAmt { get; set; }
                    public bool ShouldSerializeSec80P2dAmt() { if (Sec80P2dAmt != 0) return true; else return false; }

                    public string Sec80P2eCode { get; set; }
                    public bool ShouldSerializeSec80P2eCode() { if (string.IsNullOrEmpty(Sec80P2eCode)) return false; else return true; }
                    public long Sec80P2e { get; set; }
                    public bool ShouldSerializeSec80P2e() { if (Sec80P2e != 0) return true; else return false; }
                    public long Sec80P2eAmt { get; set; }
                    public bool ShouldSerializeSec80P2eAmt() { if (Sec80P2eAmt != 0) return true; else return false; }

                    public string Sec80P2fCode { get; set; }
                    public bool ShouldSerializeSec80P2fCode() { if (string.IsNullOrEmpty(Sec80P2fCode)) return false; else return true; }
                    public long Sec80P2f { get; set; }
                    public bool ShouldSerializeSec80P2f() { if (Sec80P2f != 0) return true; else return false; }
                    public long Sec80P2fAmt { get; set; }
                    public bool ShouldSerializeSec80P2fAmt() { if (Sec80P2fAmt != 0) return true; else return false; }

                    /// <summary>
                    /// Unlike the sub-section fields, the two totals have no ShouldSerialize method
                    /// and are always written, including when they are 0. Nothing here adds the
                    /// sub-section values into them, so the caller keeps them in step. For example,
                    /// 2ai of 1000 and 2d of 500 leave Sec80PTotal at 0 unless the caller sets it
                    /// to 1500.
                    /// </summary>
                    public long Sec80PTotal { get; set; }
                    public long Sec80PTotalAmt { get; set; }
                }
  

                /// <summary>
                /// Row type for the region lists of DeductInNorthEastJson. It is declared at the
                /// ITR5Json level, so the nested region classes refer to it by its simple name.
                /// </summary>
                public class Sch80DeductAmtDtlsJson
                {
                    /// <summary>
                    /// Always written, even when 0, because it has no ShouldSerialize method.
                    /// </summary>
                    public long DeductAmountSec80 { get; set; }
                }
                // Schedule VIA - Deduction details under Chapter VI-A
                public class ScheduleVIAJson
                {
                    /// <summary>
                    /// UsrDeductUndChapVIA and DeductUndChapVIA have identical members but are
                    /// separate types. One cannot be assigned to the other, so moving values
                    /// between them means setting each field. Neither property has
                    /// NullValueHandling, so an unset block is written as null under default
                    /// settings.
                    /// </summary>
                    public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }
                    public DeductUndChapVIAJson DeductUndChapVIA { get; set; }

                    public class UsrDeductUndChapVIAJson
                    {
                        /// <summary>
                        /// Every field in this block is a plain long with no ShouldSerialize
                        /// method, so all of them appear in the JSON, including when they are 0.
                        /// </summary>
                        public long Section80G { get; set; }
                        public long Section80GGA { get; set; }
                        public long Section80GGC { get; set; }
                        /// <summary>
                        /// This part total is stored as given. Nothing in the class checks it
                        /// against the section fields above it.
                        /// </summary>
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

                        /// <summary>
                        /// Both remaining totals are caller-set values. Nothing in the class
                        /// derives them from the part C sections or from the part B total.
                        /// </summary>
                        public long TotPartCchapterVIA { get; set; }
                        public long TotalChapVIADeductions { get; set; }
                    }
                    public class DeductUndChapVIAJson
                    {
                        /// <summary>
                        /// Has the same member list and the same always-written behaviour as
                        /// UsrDeductUndChapVIAJson. A field added to one block has to be added to
                        /// the other as well, or the two JSON objects stop matching.
                        /// </summary>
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

                //Schedule AMT
                public class ScheduleAMTJson
                {
                    /// <summary>
                    /// Every figure in ScheduleAMTJson is a stored value. No member derives
                    /// TaxPayableUnderSec115JC or the adjusted amounts from the adjustment rows.
                    /// </summary>
                    public long TotalIncItem13 { get; set; }

                    /// <summary>
                    /// This list has no NullValueHandling attribute. Under default settings a null
                    /// list is written as null and an empty one as []. In either case the row
                    /// totals are not summed into the fields below.
                    /// </summary>
                    public List<AdjustmentSec115JCJson> AdjustmentSec115JC { get; set; }
                    public long AdjustedUnderSec115JC { get; set; }
                    public long AdjustedUnderSec115JCIFSC { get; set; }
                    public long AdjustedUnderSec115JCOther { get; set; }
                    public long TaxPayableUnderSec115JC { get; set; }

                    public class AdjustmentSec115JCJson
                    {
                        public long DeductClaimSec6A { get; set; }
                        public long DeductClaimSec10AA { get; set; }
                        public long DeductClaimSec35AD { get; set; }
                        /// <summary>
                        /// Total is a plain stored value. If it is to equal the three claims of its
                        /// row, for example 100 + 200 + 300 = 600, the caller must set it.
                        /// </summary>
                        public long Total { get; set; }
                    }

                }
              

                //ScheduleAMTC  (Alternate Minimum Tax - Credit)
                public class ScheduleAMTCJson
                {
                    /// <summary>
                    /// Every amount in this class is a plain long and is written even when it is 0.
                    /// </summary>
                    public long TaxSection115JC { get; set; }
                    public long TaxOthProvisions { get; set; }
                    public long AmtTaxCreditAvailable { get; set; }

                    /// <summary>
                    /// The per-year list is dropped when null. CurrAssYr below is the only member
                    /// of ScheduleAMTCJson with a ShouldSerialize guard, and that guard drops null
                    /// or empty text.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }

                    public string CurrAssYr { get; set; }
                    public bool ShouldSerializeCurrAssYr() { if (string.IsNullOrEmpty(CurrAssYr)) return false; else return true; }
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


                    /// <summary>
                    /// Each row covers one assessment year. AssYr is an unguarded string, so a null
                    /// value is written as null, and the five amounts are written even when they
                    /// are zero.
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


                }

                //Type of Income for which tax is to be charged at Special Rates
                // Schedule SI
                public class ScheduleSIJson
                {
                    /// <summary>
                    /// The row list has no NullValueHandling attribute, so under default settings a
                    /// null list is written as null.
                    /// </summary>
                    public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }

                    /// <summary>
                    /// The two totals are not summed from the rows here. They are written as
                    /// whatever the caller stored, 0 included.
                    /// </summary>
                    public long TotSplRateInc { get; set; }
                    public long TotSplRateIncTax { get; set; }

                     public class SplCodeRateTaxJson
                    {
                        public string SecCode { get; set; }
                        /// <summary>
                        /// The only floating-point member of the row. A rate such as 12.5 keeps its
                        /// fraction, unlike the long amounts, which hold whole numbers only.
                        /// </summary>
                        public double SplRatePercent { get; set; }

                        public long SplRateInc { get; set; }
                        public long SplRateIncTax { get; set; }

                        /// <summary>
                        /// SplTaxIncome is the single guarded field in the row and is dropped when
                        /// it is 0. SplRateInc and SplRateIncTax stay in the output even when they
                        /// are 0.
                        /// </summary>
                        public long SplTaxIncome { get; set; }
                        public bool ShouldSerializeSplTaxIncome() { if (SplTaxIncome == 0) return false; else return true; }

                    }
                }


                //Schedule IF -  Firm details
                public class ScheduleIFJson
                {
                    /// <summary>
                    /// PartnerInNumberOfFirms is a separate figure, and nothing ties it to the
                    /// length of the list. A count of 2 alongside three rows is accepted by this
                    /// class.
                    /// </summary>
                    public long PartnerInNumberOfFirms { get; set; }
                    /// <summary>
                    /// Dropped when null, but written as [] when empty.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PartnerFirmDetailsJson> PartnerFirmDetails { get; set; }
                    public long TotalProfitShareAmt { get; set; }
                    public long TotalFirmCapBalOn31Mar { get; set; }
                }

                /// <summary>
                /// Declared at the ITR5Json level, so ScheduleIFJson refers to it by its simple
                /// name.
                /// </summary>
                public class PartnerFirmDetailsJson
                {
                    public string FirmName { get; set; }
                    public string FirmPAN { get; set; }
                 
                    public string IsLiableToAudit { get; set; }
                    /// <summary>
                    /// The flag is left out of the JSON when null or empty. FirmName and FirmPAN
                    /// have no such guard and are always written.
                    /// </summary>
                    public bool ShouldSerializeIsLiableToAudit()
                    {
                        if (string.IsNullOrEmpty(IsLiableToAudit))
                            return false;
                        else
                            return true;
                    }
 
                   
                    public string Sec92EFirmFlag { get; set; }
                    public bool ShouldSerializeSec92EFirmFlag()
                    {
                        if (string.IsNullOrEmpty(Sec92EFirmFlag))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Holds whole numbers only because it is a long. A share of 33.33 cannot be
                    /// stored; only 33 can.
                    /// </summary>
                    public long ProfitSharePercent { get; set; }
                    public long ProfitShareAmt { get; set; }
                    public long FirmCapBalOn31Mar { get; set; }
                }

                //Schedule-EI Income Exempt under the Act
                public class ScheduleEIJson
                {
                    /// <summary>
                    /// All top-level amounts in ScheduleEIJson are plain longs and are written even
                    /// at 0, except the two guarded amounts further down.
                    /// </summary>
                    public long InterestInc { get; set; }

                    public long GrossAgriRecpt { get; set; }
                    public long ExpIncAgri { get; set; }
                    public long UnabAgriLossPrev8 { get; set; }
                    public long NetAgriIncRelateToRule7 { get; set; }
                    public long NetAgriIncOrOthrIncRule7 { get; set; }

                    /// <summary>
                    /// The whole object is dropped when null. Its details list has no Ignore
                    /// attribute, so an ExcNetAgriInc object with a null list writes that list as
                    /// null under default settings.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ExcNetAgriIncJson ExcNetAgriInc { get; set; }

                    public class ExcNetAgriIncJson
                    {
                        public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }

                        public class ExcNetAgriIncDtlsJson
                        {
                            public string NameOfDistrict { get; set; }
                            /// <summary>
                            /// Stored as a number, so it is written without quotes, and no length
                            /// check is made here.
                            /// </summary>
                            public long PinCode { get; set; }
                            /// <summary>
                            /// A double, so fractional land measurements such as 2.5 are kept.
                            /// </summary>
                            public double MeasurementOfLand { get; set; }

                            public string AgriLandOwnedFlag { get; set; }
                            public string AgriLandIrrigatedFlag { get; set; }
                        }
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                    /// <summary>
                    /// Others sits beside OthersInc, not inside it, and is written even when it is
                    /// 0.
                    /// </summary>
                    public long Others { get; set; }

                    public class OthersIncJson
                    {
                        public long OthDividendAmt { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsEIJson> OthersIncDtls { get; set; }

                        /// <summary>
                        /// Set when the object is constructed, so every new OthersIncJson
                        /// serializes with this text unless it is replaced. Reading JSON that
                        /// contains this property overwrites it.
                        /// </summary>
                        public string NatureofDescDivName { get; set; } = "Dividend";

                        public class OthersIncDtlsEIJson
                        {
                            /// <summary>
                            /// NatureExempt and OthAmount have no guard and are always written.
                            /// OthNatOfInc, FormFiled and DateofFormFiled are dropped when null or
                            /// empty, and AcknowledgementNum is dropped when it is 0.
                            /// </summary>
                            public string NatureExempt { get; set; }
                            public string OthNatOfInc { get; set; }
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc))
                                    return false;
                                else
                                    return true;
                            }
                            public long OthAmount { get; set; }
                            public long AcknowledgementNum { get; set; }
                            /// <summary>
                            /// The same != 0 rule used elsewhere, so an acknowledgement number of 0
                            /// is omitted rather than written.
                            /// </summary>
                            public bool ShouldSerializeAcknowledgementNum()
                            {
                                if (AcknowledgementNum != 0)
                                    return true;
                                else
                                    return false;
                            }
    
                            public string FormFiled { get; set; }
                            public bool ShouldSerializeFormFiled()
                            {
                                if (string.IsNullOrEmpty(FormFiled))
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// The date is kept as text, and no format is checked here. Only a null
                            /// or empty value hides it.
                            /// </summary>
                            public string DateofFormFiled { get; set; }
                            public bool ShouldSerializeDateofFormFiled()
                            {
                                if (string.IsNullOrEmpty(DateofFormFiled))
                                    return false;
                                else
                                    return true;
                            }
                        }
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }
                    /// <summary>
                    /// This amount is dropped when it is 0, unlike most amounts in ScheduleEIJson.
                    /// </summary>
                    public long IncChrgblAsPerDTAA { get; set; }
                    public bool ShouldSerializeIncChrgblAsPerDTAA() { if (IncChrgblAsPerDTAA != 0) return true; else return false; }
                    
                    public long PassThrIncNotChrgblTax { get; set; }
                    public bool ShouldSerializePassThrIncNotChrgblTax() { if (PassThrIncNotChrgblTax != 0) return true; else return false; }

                    public class IncNotChrgblAsPerDTAAJson
                    {
                        /// <summary>
                        /// The inner list has no Ignore attribute. Only the outer
                        /// IncNotChrgblAsPerDTAA object is dropped when null.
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
                            /// <summary>
                            /// TRCFlag is the only guarded field of a DTAA row. The six other
                            /// fields are written even when they are null or 0.
                            /// </summary>
                            public string TRCFlag { get; set; }
                            public bool ShouldSerializeTRCFlag()
                            {
                                if (string.IsNullOrEmpty(TRCFlag))
                                    return false;
                                else
                                    return true;
                            }

                        }
                    }

                    /// <summary>
                    /// Stored as given and always written. Nothing here adds InterestInc, the
                    /// agricultural figures, Others or the DTAA amounts into it.
                    /// </summary>
                    public long TotalExemptInc { get; set; }


                }

                // Schedule PTI - Pass through income
                public partial class SchedulePTIJson
                {

                    /// <summary>
                    /// The row list is dropped from the output when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }

                    public partial class SchedulePTIDtlsJson
                    {
                        

                        /// <summary>
                        /// These three strings have no guard and are written as given, null
                        /// included under default settings.
                        /// </summary>
                        public string InvstmntCvrdUs115UA115UB { get; set; }
                        public string BusinessName { get; set; }
                        public string BusinessPAN { get; set; }

                        /// <summary>
                        /// The same SchedulePTITypeJson shape serves IncFromHP here and ShortTermCG
                        /// inside CapitalGainsPTI, so changing that type changes both JSON objects.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson IncFromHP { get; set; }

                        public class SchedulePTITypeJson
                        {
                            public long AmountOfInc { get; set; }
                            public long CurrYrLossShareByInvstFund { get; set; }
                            /// <summary>
                            /// Stored rather than computed. Nothing here derives it from
                            /// AmountOfInc and CurrYrLossShareByInvstFund, and all four fields are
                            /// written even at 0.
                            /// </summary>
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }
                        }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CapitalGainsPTIJson CapitalGainsPTI { get; set; }

                        public partial class CapitalGainsPTIJson
                        {
                            /// <summary>
                            /// Dropped when null, so a CapitalGainsPTI object whose ShortTermCG was
                            /// never set serializes as an empty object.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson ShortTermCG { get; set; }
                       
                            
                        }

                        /// <summary>
                        /// IncClmdPTI and the three SchedulePTITypeOS23FBBJson members are each
                        /// dropped from the output when null, so a row carries only the blocks that
                        /// were filled.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public IncClmdPTIJson IncClmdPTI { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }

                        /// <summary>
                        /// IncOthSrc, OS_Dividend and OS_Others share one type, so a change to
                        /// SchedulePTITypeOS23FBBJson alters all three JSON objects.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson OS_Others { get; set; }
                    }
                }
            }
        }
        #endregion
    }
}
