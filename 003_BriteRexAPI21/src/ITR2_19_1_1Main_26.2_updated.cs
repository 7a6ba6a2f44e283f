/*
 * Defines the nested classes that Newtonsoft.Json maps to and from the JSON of an ITR5 return, one
 * class per schedule, with each JSON key taken unchanged from its C# property name. The classes
 * hold values only and compute, check or total nothing, so the caller must fill every total to
 * match its parts before serializing. Output size is kept down in two ways: a ShouldSerialize
 * method per property that drops zero numbers or null/empty strings, and NullValueHandling.Ignore
 * on optional objects and lists. These rules act only when writing; when reading, keys that are
 * absent leave longs at 0 and strings, lists and objects at null.
 */
using System.Dynamic;
using Newtonsoft.Json;
using System.Collections.Generic;
using Newtonsoft.Json.Linq;

namespace BriteRex.API21
{
#pragma warning disable
    public partial class ITR5_25MainJson
    {


        public partial class ITRJson
        {

            public partial class ITR5Json
            {







                public partial class Schedule80PJson
                {
                    /// <summary>
                    /// Written only when Json.NET finds it nonzero through the matching
                    /// ShouldSerializeSec80P2aiv method below, so a value of 0 produces no key at
                    /// all rather than "Sec80P2aiv": 0.
                    /// </summary>
                    public long Sec80P2aiv { get; set; }

                    /// <summary>
                    /// Json.NET finds this method by its name pattern ShouldSerialize plus the
                    /// property name and calls it for each instance before writing that property.
                    /// Renaming the property without renaming the method separates them, and the
                    /// property is then always written. The test is != 0, so negative values are
                    /// still written.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiv()
                    {
                        if (this.Sec80P2aiv != 0) return true;
                        else return false;
                    }





                    /// <summary>
                    /// Each numeric property in this class has its own zero test, so Sec80P2aiv and
                    /// Sec80P2aivAmt are dropped independently; for example, Sec80P2aiv = 3 with
                    /// Sec80P2aivAmt = 0 writes only "Sec80P2aiv": 3.
                    /// </summary>
                    public long Sec80P2aivAmt { get; set; }
                    public bool ShouldSerializeSec80P2aivAmt()
                    {
                        if (this.Sec80P2aivAmt != 0) return true;
                        else return false;
                    }

                    /// <summary>
                    /// From here on the properties come in groups of three: a Code string, a bare
                    /// long and an Amt long. Each is tested on its own, so the JSON may hold any
                    /// subset of a group's keys.
                    /// </summary>
                    public string Sec80P2avCode { get; set; }
                    /// <summary>
                    /// String properties are dropped when null or "" but kept when they hold only
                    /// whitespace, since IsNullOrEmpty does not trim. For example, " " is written
                    /// as is.
                    /// </summary>
                    public bool ShouldSerializeSec80P2avCode()
                    {
                        if (string.IsNullOrEmpty(this.Sec80P2avCode)) return false;
                        else return true;
                    }
                    /// <summary>
                    /// Example of a partial group: Sec80P2avCode = "X", Sec80P2av = 0 and
                    /// Sec80P2avAmt = 500 serialize as the two keys Sec80P2avCode and Sec80P2avAmt,
                    /// with no Sec80P2av key.
                    /// </summary>
                    public long Sec80P2av { get; set; }
                    public bool ShouldSerializeSec80P2av()
                    {
                        if (this.Sec80P2av != 0) return true;
                        else return false;
                    }

                    /// <summary>
                    /// An amount of 0 is dropped even if this group's Code and value are set, so
                    /// readers of the output must treat an absent Amt key as zero.
                    /// </summary>
                    public long Sec80P2avAmt { get; set; }
                    public bool ShouldSerializeSec80P2avAmt()
                    {
                        if (this.Sec80P2avAmt != 0) return true;
                        else return false;
                    }


                    /// <summary>
                    /// The avi group follows the same three-part pattern and omission rules as the
                    /// av group above.
                    /// </summary>
                    public string Sec80P2aviCode { get; set; }
                    public bool ShouldSerializeSec80P2aviCode()
                    {
                        if (string.IsNullOrEmpty(this.Sec80P2aviCode)) return false;
                        else return true;
                    }
                    public long Sec80P2avi { get; set; }
                    public bool ShouldSerializeSec80P2avi()
                    {
                        if (this.Sec80P2avi != 0) return true;
                        else return false;
                    }

                    public long Sec80P2aviAmt { get; set; }
                    public bool ShouldSerializeSec80P2aviAmt()
                    {
                        if (this.Sec80P2aviAmt != 0) return true;
                        else return false;
                    }


                    /// <summary>
                    /// The avii group uses the same Code, value and Amt layout, each part dropped
                    /// on its own when empty or zero.
                    /// </summary>
                    public string Sec80P2aviiCode { get; set; }
                    public bool ShouldSerializeSec80P2aviiCode()
                    {
                        if (string.IsNullOrEmpty(this.Sec80P2aviiCode)) return false;
                        else return true;
                    }
                    public long Sec80P2avii { get; set; }
                    public bool ShouldSerializeSec80P2avii()
                    {
                        if (this.Sec80P2avii != 0) return true;
                        else return false;
                    }

                    public long Sec80P2aviiAmt { get; set; }
                    public bool ShouldSerializeSec80P2aviiAmt()
                    {
                        if (this.Sec80P2aviiAmt != 0) return true;
                        else return false;
                    }


                    /// <summary>
                    /// The b group begins the lettered groups. Each one repeats the three-part
                    /// layout and the null/empty and nonzero tests used above.
                    /// </summary>
                    public string Sec80P2bCode { get; set; }
                    public bool ShouldSerializeSec80P2bCode()
                    {
                        if (string.IsNullOrEmpty(this.Sec80P2bCode)) return false;
                        else return true;
                    }
                    public long Sec80P2b { get; set; }
                    public bool ShouldSerializeSec80P2b()
                    {
                        if (this.Sec80P2b != 0) return true;
                        else return false;
                    }

                    public long Sec80P2bAmt { get; set; }
                    public bool ShouldSerializeSec80P2bAmt()
                    {
                        if (this.Sec80P2bAmt != 0) return true;
                        else return false;
                    }


                    /// <summary>
                    /// The ci and cii groups differ only in their names. Both drop an empty Code
                    /// and zero numbers independently.
                    /// </summary>
                    public string Sec80P2ciCode { get; set; }
                    public bool ShouldSerializeSec80P2ciCode()
                    {
                        if (string.IsNullOrEmpty(this.Sec80P2ciCode)) return false;
                        else return true;
                    }
                    public long Sec80P2ci { get; set; }
                    public bool ShouldSerializeSec80P2ci()
                    {
                        if (this.Sec80P2ci != 0) return true;
                        else return false;
                    }

                    public long Sec80P2ciAmt { get; set; }
                    public bool ShouldSerializeSec80P2ciAmt()
                    {
                        if (this.Sec80P2ciAmt != 0) return true;
                        else return false;
                    }


                    public string Sec80P2ciiCode { get; set; }
                    public bool ShouldSerializeSec80P2ciiCode()
                    {
                        if (string.IsNullOrEmpty(this.Sec80P2ciiCode)) return false;
                        else return true;
                    }
                    public long Sec80P2cii { get; set; }
                    public bool ShouldSerializeSec80P2cii()
                    {
                        if (this.Sec80P2cii != 0) return true;
                        else return false;
                    }

                    public long Sec80P2ciiAmt { get; set; }
                    public bool ShouldSerializeSec80P2ciiAmt()
                    {
                        if (this.Sec80P2ciiAmt != 0) return true;
                        else return false;
                    }


                    /// <summary>
                    /// The d group uses the same independent omission rules, so a Code with no
                    /// value or amount serializes as the Code key alone.
                    /// </summary>
                    public string Sec80P2dCode { get; set; }
                    public bool ShouldSerializeSec80P2dCode()
                    {
                        if (string.IsNullOrEmpty(this.Sec80P2dCode)) return false;
                        else return true;
                    }
                    public long Sec80P2d { get; set; }
                    public bool ShouldSerializeSec80P2d()
                    {
                        if (this.Sec80P2d != 0) return true;
                        else return false;
                    }

                    public long Sec80P2dAmt { get; set; }
                    public bool ShouldSerializeSec80P2dAmt()
                    {
                        if (this.Sec80P2dAmt != 0) return true;
                        else return false;
                    }


                    /// <summary>
                    /// The e group uses the same three-part layout, each part dropped on its own
                    /// when empty or zero.
                    /// </summary>
                    public string Sec80P2eCode { get; set; }
                    public bool ShouldSerializeSec80P2eCode()
                    {
                        if (string.IsNullOrEmpty(this.Sec80P2eCode)) return false;
                        else return true;
                    }
                    public long Sec80P2e { get; set; }
                    public bool ShouldSerializeSec80P2e()
                    {
                        if (this.Sec80P2e != 0) return true;
                        else return false;
                    }

                    public long Sec80P2eAmt { get; set; }
                    public bool ShouldSerializeSec80P2eAmt()
                    {
                        if (this.Sec80P2eAmt != 0) return true;
                        else return false;
                    }


                    /// <summary>
                    /// The f group is the last lettered group, with the same per-property tests as
                    /// the others.
                    /// </summary>
                    public string Sec80P2fCode { get; set; }
                    public bool ShouldSerializeSec80P2fCode()
                    {
                        if (string.IsNullOrEmpty(this.Sec80P2fCode)) return false;
                        else return true;
                    }
                    public long Sec80P2f { get; set; }
                    public bool ShouldSerializeSec80P2f()
                    {
                        if (this.Sec80P2f != 0) return true;
                        else return false;
                    }

                    public long Sec80P2fAmt { get; set; }
                    public bool ShouldSerializeSec80P2fAmt()
                    {
                        if (this.Sec80P2fAmt != 0) return true;
                        else return false;
                    }

                    /// <summary>
                    /// Neither total has a ShouldSerialize method, so both are written even when 0.
                    /// Neither is summed from the groups above, so the caller must set them.
                    /// </summary>
                    public long Sec80PTotal { get; set; }
                    public long Sec80PTotalAmt { get; set; }


                }
                /// <summary>
                /// A single number wrapper. With no ShouldSerialize method, DeductAmountSec80 is
                /// written even when 0.
                /// </summary>
                public class Sch80DeductAmtDtlsJson
                {
                    public long DeductAmountSec80 { get; set; }
                }
                /// <summary>
                /// Holds two objects with the same shape side by side; nothing here copies or
                /// compares values between them.
                /// </summary>
                public class ScheduleVIAJson
                {

                    /// <summary>
                    /// Has no NullValueHandling attribute, so under default serializer settings a
                    /// null object is written as JSON null rather than left out.
                    /// </summary>
                    public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }
                    /// <summary>
                    /// Like UsrDeductUndChapVIA, a null value is written as null under default
                    /// settings, and its fields are filled separately.
                    /// </summary>
                    public DeductUndChapVIAJson DeductUndChapVIA { get; set; }

                    /// <summary>
                    /// Every field is a plain long with no omission method, so all seventeen keys
                    /// appear in the output, zeros included.
                    /// </summary>
                    public class UsrDeductUndChapVIAJson
                    {
                        public long Section80G { get; set; }
                        public long Section80GGA { get; set; }
                        public long Section80GGC { get; set; }
                        /// <summary>
                        /// TotPartBchapterVIA sits after the three fields before it but is not
                        /// derived from them. Keeping it equal to their sum is the caller's job.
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
                        public long TotPartCchapterVIA { get; set; }
                        /// <summary>
                        /// TotalChapVIADeductions is likewise a stored value, not a sum of the part
                        /// totals.
                        /// </summary>
                        public long TotalChapVIADeductions { get; set; }

                    }
                    /// <summary>
                    /// Has the same property names as UsrDeductUndChapVIAJson but is a separate
                    /// class, so a change to one must be repeated in the other to keep both JSON
                    /// shapes alike.
                    /// </summary>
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
                /// All longs here are always written. The list of adjustments is the only
                /// reference-type member.
                /// </summary>
                public class ScheduleAMTJson
                {

                    public long TotalIncItem13 { get; set; }
                    /// <summary>
                    /// Has no NullValueHandling attribute, so a null list is written as null under
                    /// default settings, while an empty list is written as [].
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
                        /// Total is a stored field set by the caller and is not worked out from the
                        /// three DeductClaim fields.
                        /// </summary>
                        public long Total { get; set; }

                    }


                }
                /// <summary>
                /// Mixes always-written totals with two optional members: the details list and
                /// CurrAssYr.
                /// </summary>
                public class ScheduleAMTCJson
                {
                    public long TaxSection115JC { get; set; }
                    public long TaxOthProvisions { get; set; }
                    public long AmtTaxCreditAvailable { get; set; }

                    /// <summary>
                    /// The property-level Ignore setting means a null list is left out of the
                    /// output entirely. An empty list is not null, so it is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }

                    /// <summary>
                    /// Kept as a string with no format check. Null or empty drops the key through
                    /// the method below.
                    /// </summary>
                    public string CurrAssYr { get; set; }
                    public bool ShouldSerializeCurrAssYr()
                    {
                        if (string.IsNullOrEmpty(this.CurrAssYr)) return false;
                        else return true;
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

                    /// <summary>
                    /// One row per entry in ScheduleAMTCDtls. All fields are written, including a
                    /// null AssYr, which becomes JSON null under default settings.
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
                /// <summary>
                /// The SplCodeRateTax list has no Ignore attribute, so null is written as null
                /// under default settings. The two totals are not summed from the list.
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
                        /// A double, so fractional rates survive. When written, Json.NET keeps a
                        /// decimal point on whole values, for example 30 becomes 30.0.
                        /// </summary>
                        public double SplRatePercent { get; set; }
                        public long SplRateInc { get; set; }
                        public long SplRateIncTax { get; set; }
                        public long SplTaxIncome { get; set; }

                        /// <summary>
                        /// Tests == 0 and returns false, which has the same effect as the != 0
                        /// checks elsewhere: only nonzero SplTaxIncome is written.
                        /// </summary>
                        public bool ShouldSerializeSplTaxIncome()
                        {
                            if (this.SplTaxIncome == 0) return false;
                            else return true;
                        }
                    }

                }
                /// <summary>
                /// PartnerInNumberOfFirms is a stored count that nothing here ties to the size of
                /// PartnerFirmDetails.
                /// </summary>
                public class ScheduleIFJson
                {
                    public long PartnerInNumberOfFirms { get; set; }

                    /// <summary>
                    /// Left out when null. The element class is declared beside ScheduleIFJson
                    /// rather than inside it, so it is referred to directly as
                    /// PartnerFirmDetailsJson.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PartnerFirmDetailsJson> PartnerFirmDetails { get; set; }

                    public long TotalProfitShareAmt { get; set; }
                    public long TotalFirmCapBalOn31Mar { get; set; }

                }


                /// <summary>
                /// FirmName and FirmPAN are always written, as null if unset under default
                /// settings. The two flag strings are dropped when null or empty.
                /// </summary>
                public class PartnerFirmDetailsJson
                {
                    public string FirmName { get; set; }
                    public string FirmPAN { get; set; }
                    public string IsLiableToAudit { get; set; }
                    public bool ShouldSerializeIsLiableToAudit()
                    {
                        if (string.IsNullOrEmpty(this.IsLiableToAudit)) return false;
                        else return true;
                    }
                    public string Sec92EFirmFlag { get; set; }
                    public bool ShouldSerializeSec92EFirmFlag()
                    {
                        if (string.IsNullOrEmpty(this.Sec92EFirmFlag)) return false;
                        else return true;
                    }
                    /// <summary>
                    /// A long, so only whole-number percentages can be held; a fractional share in
                    /// the JSON will not fit this type when read.
                    /// </summary>
                    public long ProfitSharePercent { get; set; }
                    public long ProfitShareAmt { get; set; }
                    public long FirmCapBalOn31Mar { get; set; }

                }
                /// <summary>
                /// The scalar longs are always written, except IncChrgblAsPerDTAA and
                /// PassThrIncNotChrgblTax, which are dropped at 0. The three nested objects are
                /// dropped when null.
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
                    /// Marked Ignore, so a schedule with no agricultural detail can leave this null
                    /// and produce no key at all.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ExcNetAgriIncJson ExcNetAgriInc { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                    /// <summary>
                    /// Others is a plain long written even when 0, separate from the OthersInc
                    /// object above it.
                    /// </summary>
                    public long Others { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }
                    /// <summary>
                    /// Unlike its neighbours, this value has a zero-omission method, so 0 produces
                    /// no key.
                    /// </summary>
                    public long IncChrgblAsPerDTAA { get; set; }
                    public bool ShouldSerializeIncChrgblAsPerDTAA()
                    {
                        if (this.IncChrgblAsPerDTAA != 0) return true;
                        else return false;
                    }

                    public long PassThrIncNotChrgblTax { get; set; }
                    public bool ShouldSerializePassThrIncNotChrgblTax()
                    {
                        if (this.PassThrIncNotChrgblTax != 0) return true;
                        else return false;
                    }
                    /// <summary>
                    /// TotalExemptInc is stored, not derived from the fields above. The caller
                    /// keeps it consistent.
                    /// </summary>
                    public long TotalExemptInc { get; set; }

                    /// <summary>
                    /// A wrapper object around one list. The list itself has no Ignore attribute,
                    /// so a wrapper whose list is null writes the list as null.
                    /// </summary>
                    public class ExcNetAgriIncJson
                    {
                        public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }

                        public class ExcNetAgriIncDtlsJson
                        {
                            public string NameOfDistrict { get; set; }
                            /// <summary>
                            /// Stored as a long, so any leading zeros in the source text are lost
                            /// once the value is converted.
                            /// </summary>
                            public long PinCode { get; set; }
                            public double MeasurementOfLand { get; set; }
                            public string AgriLandOwnedFlag { get; set; }
                            public string AgriLandIrrigatedFlag { get; set; }
                        }
                    }
                    /// <summary>
                    /// The details list inside is written even when null, but the wrapper object
                    /// itself is dropped when null by the attribute on IncNotChrgblAsPerDTAA.
                    /// </summary>
                    public class IncNotChrgblAsPerDTAAJson
                    {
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
                            /// <summary>
                            /// TRCFlag is the only optional key in a details row. The other five
                            /// strings are always written.
                            /// </summary>
                            public bool ShouldSerializeTRCFlag()
                            {
                                if (string.IsNullOrEmpty(this.TRCFlag)) return false;
                                else return true;
                            }
                        }
                    }
                    /// <summary>
                    /// OthDividendAmt and NatureofDescDivName are always written. The details list
                    /// is dropped when null.
                    /// </summary>
                    public class OthersIncJson
                    {
                        public long OthDividendAmt { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsEIJson> OthersIncDtls { get; set; }

                        /// <summary>
                        /// Starts as "Dividend" on every new instance. Reading JSON that contains
                        /// this key overwrites it, and assigning null makes it serialize as null.
                        /// </summary>
                        public string NatureofDescDivName { get; set; } = "Dividend";

                        public class OthersIncDtlsEIJson
                        {
                            public string NatureExempt { get; set; }
                            public string OthNatOfInc { get; set; }
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(this.OthNatOfInc)) return false;
                                else return true;
                            }
                            public long OthAmount { get; set; }
                            /// <summary>
                            /// A long with a zero test, so an unset number is left out rather than
                            /// written as 0.
                            /// </summary>
                            public long AcknowledgementNum { get; set; }
                            public bool ShouldSerializeAcknowledgementNum()
                            {
                                if (this.AcknowledgementNum != 0) return true;
                                else return false;
                            }
                            public string FormFiled { get; set; }
                            public bool ShouldSerializeFormFiled()
                            {
                                if (string.IsNullOrEmpty(this.FormFiled)) return false;
                                else return true;
                            }
                            /// <summary>
                            /// Held as text with no parsing or format check. An empty string drops
                            /// the key.
                            /// </summary>
                            public string DateofFormFiled { get; set; }
                            public bool ShouldSerializeDateofFormFiled()
                            {
                                if (string.IsNullOrEmpty(this.DateofFormFiled)) return false;
                                else return true;
                            }
                        }
                    }

                }
                /// <summary>
                /// A container whose only member is the details list, left out when null.
                /// </summary>
                public class SchedulePTIJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }

                    /// <summary>
                    /// Every nested object in a row is marked Ignore, so a row carries only the
                    /// income categories the caller has set. The three identifying strings are
                    /// always written.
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

                        /// <summary>
                        /// IncOthSrc, OS_Dividend and OS_Others share the
                        /// SchedulePTITypeOS23FBBJson shape, so a change to that class changes all
                        /// three JSON objects, and the two under IncClmdPTI too.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson OS_Others { get; set; }

                        /// <summary>
                        /// Differs from SchedulePTITypeOS23FBBJson only by
                        /// CurrYrLossShareByInvstFund. All four fields are always written once the
                        /// object exists.
                        /// </summary>
                        public class SchedulePTITypeJson
                        {
                            public long AmountOfInc { get; set; }
                            public long CurrYrLossShareByInvstFund { get; set; }
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }
                        }
                        /// <summary>
                        /// The six capital-gains objects are independent. Nothing makes the
                        /// combined entries hold the sum of the split ones, for example LongTermCG
                        /// against LTCG_Sec112A plus LTCG_Others.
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
                        /// Each of the four members is dropped when null, so an empty
                        /// IncClmdPTIJson serializes as {}.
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
                        /// A three-field shape reused by several properties. Its fields have no
                        /// omission methods, so a present object always writes all three.
                        /// </summary>
                        public class SchedulePTITypeOS23FBBJson
                        {
                            public long AmountOfInc { get; set; }
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }
                        }
                        /// <summary>
                        /// SectionCode is always written, while the nested SecBCIncExmptDtl object
                        /// is dropped when null.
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
                /// The tax amounts are stored fields with no arithmetic here. For example,
                /// NetTaxPayable is not computed from TotalAdditionalTax and TaxesPaid.
                /// </summary>
                public class ScheduleTPSAJson
                {
                    public long AmtPrimaryAdjUs92CE_2A { get; set; }
                    public long AdditionalIncTax18PercAbove { get; set; }
                    public long Surcharge12Perc { get; set; }
                    public long HealthEducationCess { get; set; }
                    public long TotalAdditionalTax { get; set; }
                    public long TaxesPaid { get; set; }
                    public long NetTaxPayable { get; set; }

                    /// <summary>
                    /// Left out when null. TotalAmountDeposited below is a separate field, not a
                    /// sum of this list's Amount values.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }

                    public long TotalAmountDeposited { get; set; }

                    public class DtlsTaxesPaidJson
                    {
                        public string BSRCode { get; set; }
                        public string BankBranchName { get; set; }
                        /// <summary>
                        /// The deposit date stays a string with no parsing. The serial number and
                        /// amount are longs written even when 0.
                        /// </summary>
                        public string DateDep { get; set; }
                        public long SrlNoOfChaln { get; set; }
                        public long Amount { get; set; }
                    }
                    public class ScheduleTPSADtlsJSon
                    {
                        public string FinYr { get; set; }
                        public long Amount { get; set; }
                    }

                }


                #region Schedule 115TD
                public partial class Schedule115TDJson
                {
                    /// <summary>
                    /// All asset and liability values here are plain longs written even when 0.
                    /// None is derived from another.
                    /// </summary>
                    public long FMVTotTrustInst { get; set; }
                    public long LessTotLiaTrustInst { get; set; }
                    public long NetValAsst { get; set; }
                    public long FMVAsstAcqrdRfrdSec101 { get; set; }
                    public long FMVAsstAcqPeriodFromDateCrtn { get; set; }
                    public long FMVAsstTrnfsrdSec115TD2 { get; set; }
                    /// <summary>
                    /// FMVTotal is stored as given, not added up from the FMV fields above it.
                    /// </summary>
                    public long FMVTotal { get; set; }
                    public long LiabilityRespectofAsset4Above { get; set; }
                    public long AccretedIncomeSection115TD { get; set; }
                    public long AddIncPay115TDMarginalRate { get; set; }
                    public long InterestPayable115TE { get; set; }

                    /// <summary>
                    /// The only optional member of this schedule: null or empty drops the key, and
                    /// any other text is written unchecked.
                    /// </summary>
                    public string SpecifiedDateUs115TD { get; set; }
                    public bool ShouldSerializeSpecifiedDateUs115TD()
                    {
                        if (string.IsNullOrEmpty(this.SpecifiedDateUs115TD)) return false;
                        else return true;
                    }
                }

                #endregion
            }
        }
    }
}
