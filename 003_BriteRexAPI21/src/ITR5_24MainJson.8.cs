/*
 * Declares nested data classes that Newtonsoft.Json writes to and reads from JSON objects for
 * several schedules: north-east deductions, the Sec80P clauses, Chapter VI-A totals, AMT and AMT
 * credit, special-rate income, partner firms, exempt income and pass-through income. The classes
 * hold only property storage. Output is shaped in two ways: properties marked
 * NullValueHandling.Ignore are left out when null, and public bool ShouldSerializeX methods drop
 * empty strings and zero amounts. Json.NET finds each of those methods by name and calls it before
 * writing property X. The JSON nesting comes from the properties; the class nesting only scopes
 * type names.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5_24MainJson
    {
        
        public partial class ITRJson
        {
          
            public partial class ITR5Json
            {
                public partial class Schedule80_ICJson
                {
                    public partial class DeductInNorthEastJson
                    {
                        /// <summary>
                        /// Holds a location or description code and its list of deduction amounts.
                        /// When the list is null its key is omitted. The code has no such
                        /// attribute, so a null code is handled as the serializer settings decide.
                        /// </summary>
                        public class Assam_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                        /// <summary>
                        /// Has the same two-property shape as Assam_UndJson, but each state has its
                        /// own class. A property added to one class does not appear in the others.
                        /// </summary>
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
                        /// <summary>
                        /// The Meghalaya, Nagaland and Tripura entries are reachable from this
                        /// object through these properties. They carry no NullValueHandling
                        /// attribute, so a null entry is handled as the serializer settings decide
                        /// rather than always dropped.
                        /// </summary>
                        public Meghalaya_UndJson Meghalaya_Und { get; set; }
                        public Nagaland_UndJson Nagaland_Und { get; set; }
                        public Tripura_UndJson Tripura_Und { get; set; }
                        /// <summary>
                        /// As a long it is always written, as 0 when unset. It holds whatever the
                        /// caller stores and is not summed from the state lists here.
                        /// </summary>
                        public long TotDeductInNorthEast { get; set; }
                    }
                }

                /// <summary>
                /// Each Sec80P2 suffix has three properties: a Code string, an amount and an Amt
                /// amount, each with its own ShouldSerialize method. Json.NET calls those methods
                /// only when writing, so reading JSON still sets whichever keys are present. When
                /// writing, an empty code or a zero amount is left out, so a real zero and an unset
                /// value look the same in the output.
                /// </summary>
                public class Schedule80PJson
                {
                    public string Sec80P2aiCode { get; set; }
                    /// <summary>
                    /// Returns false for null or empty, so the code is written only when it has at
                    /// least one character. A string of spaces still counts and is written.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aiCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2ai { get; set; }
                    /// <summary>
                    /// Zero is the default for long, so both an unset amount and an explicit 0 are
                    /// skipped. Any nonzero value, negative included, is written.
                    /// </summary>
                    public bool ShouldSerializeSec80P2ai()
                    {
                        if (Sec80P2ai != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// This is checked apart from Sec80P2ai, so one of the pair can appear without
                    /// the other. For example, Sec80P2ai = 500 with Sec80P2aiAmt = 0 writes only
                    /// Sec80P2ai.
                    /// </summary>
                    public long Sec80P2aiAmt { get; set; }
                    public bool ShouldSerializeSec80P2aiAmt()
                    {
                        if (Sec80P2aiAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string Sec80P2aiiCode { get; set; }
                    public bool ShouldSerializeSec80P2aiiCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aiiCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2aii { get; set; }
                    public bool ShouldSerializeSec80P2aii()
                    {
                        if (Sec80P2aii != 0)
                            return true;
                        else
                            return false;
                    }
                    public long Sec80P2aiiAmt { get; set; }
                    public bool ShouldSerializeSec80P2aiiAmt()
                    {
                        if (Sec80P2aiiAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string Sec80P2aiiiCode { get; set; }
                    public bool ShouldSerializeSec80P2aiiiCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aiiiCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2aiii { get; set; }
                    public bool ShouldSerializeSec80P2aiii()
                    {
                        if (Sec80P2aiii != 0)
                            return true;
                        else
                            return false;
                    }
                    public long Sec80P2aiiiAmt { get; set; }
                    public bool ShouldSerializeSec80P2aiiiAmt()
                    {
                        if (Sec80P2aiiiAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// The same Code, amount and Amt pattern repeats for every suffix through
                    /// Sec80P2f. A new property needs a method named exactly ShouldSerialize plus
                    /// its property name; otherwise Json.NET always writes it, zeros included.
                    /// </summary>
                    public string Sec80P2aivCode { get; set; }
                    public bool ShouldSerializeSec80P2aivCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aivCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2aiv { get; set; }
                    public bool ShouldSerializeSec80P2aiv()
                    {
                        if (Sec80P2aiv != 0)
                            return true;
                        else
                            return false;
                    }
                    public long Sec80P2aivAmt { get; set; }
                    public bool ShouldSerializeSec80P2aivAmt()
                    {
                        if (Sec80P2aivAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string Sec80P2avCode { get; set; }
                    public bool ShouldSerializeSec80P2avCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2avCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2av { get; set; }
                    public bool ShouldSerializeSec80P2av()
                    {
                        if (Sec80P2av != 0)
                            return true;
                        else
                            return false;
                    }
                    public long Sec80P2avAmt { get; set; }
                    public bool ShouldSerializeSec80P2avAmt()
                    {
                        if (Sec80P2avAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string Sec80P2aviCode { get; set; }
                    public bool ShouldSerializeSec80P2aviCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aviCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2avi { get; set; }
                    public bool ShouldSerializeSec80P2avi()
                    {
                        if (Sec80P2avi != 0)
                            return true;
                        else
                            return false;
                    }
                    public long Sec80P2aviAmt { get; set; }
                    public bool ShouldSerializeSec80P2aviAmt()
                    {
                        if (Sec80P2aviAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string Sec80P2aviiCode { get; set; }
                    public bool ShouldSerializeSec80P2aviiCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2aviiCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2avii { get; set; }
                    public bool ShouldSerializeSec80P2avii()
                    {
                        if (Sec80P2avii != 0)
                            return true;
                        else
                            return false;
                    }
                    public long Sec80P2aviiAmt { get; set; }
                    public bool ShouldSerializeSec80P2aviiAmt()
                    {
                        if (Sec80P2aviiAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// The b, ci, cii, d, e and f suffixes follow the same three rules as the a
                    /// series. Changing one rule for one suffix does not affect the others, because
                    /// each method tests only its own property.
                    /// </summary>
                    public string Sec80P2bCode { get; set; }
                    public bool ShouldSerializeSec80P2bCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2bCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2b { get; set; }
                    public bool ShouldSerializeSec80P2b()
                    {
                        if (Sec80P2b != 0)
                            return true;
                        else
                            return false;
                    }
                    public long Sec80P2bAmt { get; set; }
                    public bool ShouldSerializeSec80P2bAmt()
                    {
                        if (Sec80P2bAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string Sec80P2ciCode { get; set; }
                    public bool ShouldSerializeSec80P2ciCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2ciCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2ci { get; set; }
                    public bool ShouldSerializeSec80P2ci()
                    {
                        if (Sec80P2ci != 0)
                            return true;
                        else
                            return false;
                    }
                    public long Sec80P2ciAmt { get; set; }
                    public bool ShouldSerializeSec80P2ciAmt()
                    {
                        if (Sec80P2ciAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string Sec80P2ciiCode { get; set; }
                    public bool ShouldSerializeSec80P2ciiCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2ciiCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2cii { get; set; }
                    public bool ShouldSerializeSec80P2cii()
                    {
                        if (Sec80P2cii != 0)
                            return true;
                        else
                            return false;
                    }
                    public long Sec80P2ciiAmt { get; set; }
                    public bool ShouldSerializeSec80P2ciiAmt()
                    {
                        if (Sec80P2ciiAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string Sec80P2dCode { get; set; }
                    public bool ShouldSerializeSec80P2dCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2dCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2d { get; set; }
                    public bool ShouldSerializeSec80P2d()
                    {
                        if (Sec80P2d != 0)
                            return true;
                        else
                            return false;
                    }
                    public long Sec80P2dAmt { get; set; }
                    public bool ShouldSerializeSec80P2dAmt()
                    {
                        if (Sec80P2dAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string Sec80P2eCode { get; set; }
                    public bool ShouldSerializeSec80P2eCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2eCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2e { get; set; }
                    public bool ShouldSerializeSec80P2e()
                    {
                        if (Sec80P2e != 0)
                            return true;
                        else
                            return false;
                    }
                    public long Sec80P2eAmt { get; set; }
                    public bool ShouldSerializeSec80P2eAmt()
                    {
                        if (Sec80P2eAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string Sec80P2fCode { get; set; }
                    public bool ShouldSerializeSec80P2fCode()
                    {
                        if (string.IsNullOrEmpty(Sec80P2fCode))
                            return false;
                        else
                            return true;
                    }
                    public long Sec80P2f { get; set; }
                    public bool ShouldSerializeSec80P2f()
                    {
                        if (Sec80P2f != 0)
                            return true;
                        else
                            return false;
                    }
                    public long Sec80P2fAmt { get; set; }
                    public bool ShouldSerializeSec80P2fAmt()
                    {
                        if (Sec80P2fAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// The two totals have no ShouldSerialize method, so they are always written,
                    /// as 0 when nothing is claimed. Nothing here adds the clause amounts into
                    /// them, so keeping them consistent rests with whoever fills the object.
                    /// </summary>
                    public long Sec80PTotal { get; set; }
                    public long Sec80PTotalAmt { get; set; }
                }

                /// <summary>
                /// Single-amount entry used by the lists in the north-east state classes, which
                /// find it through the enclosing ITR5Json scope. The amount is always written, 0
                /// included.
                /// </summary>
                public class Sch80DeductAmtDtlsJson
                {
                    public long DeductAmountSec80 { get; set; }
                }

                /// <summary>
                /// Wraps two objects that carry the same set of section amounts and part totals.
                /// </summary>
                public class ScheduleVIAJson
                {
                    /// <summary>
                    /// Declares the same properties in the same order as DeductUndChapVIAJson.
                    /// Json.NET writes properties in declaration order by default, so both produce
                    /// the same keys in the same sequence. They are still distinct types, so an
                    /// instance of one cannot be assigned to a property of the other.
                    /// </summary>
                    public class UsrDeductUndChapVIAJson
                    {
                        public long Section80G { get; set; }
                        public long Section80GGA { get; set; }
                        public long Section80GGC { get; set; }
                        /// <summary>
                        /// Part totals sit among the section fields rather than at the end. Each is
                        /// a stored long, not computed, so it matches the sum of its sections only
                        /// if the caller sets it that way.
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
                        public long TotalChapVIADeductions { get; set; }
                    }
                    /// <summary>
                    /// Kept field for field in step with UsrDeductUndChapVIAJson. A field added to
                    /// only one of them makes the two JSON objects differ.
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
                    /// <summary>
                    /// Both objects are written under their own keys. Neither has a
                    /// NullValueHandling attribute, so a null one follows the serializer settings.
                    /// </summary>
                    public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }
                    public DeductUndChapVIAJson DeductUndChapVIA { get; set; }
                }

                /// <summary>
                /// No member here has a ShouldSerialize method, so every amount is written, zeros
                /// included.
                /// </summary>
                public class ScheduleAMTJson
                {
                    public class AdjustmentSec115JCJson
                    {   
                        public long DeductClaimSec6A { get; set; }
                        public long DeductClaimSec10AA { get; set; }
                        public long DeductClaimSec35AD { get; set; }
                        /// <summary>
                        /// A stored value only; the three claim fields above are not added into it
                        /// here.
                        /// </summary>
                        public long Total { get; set; }
                    }
                    public long TotalIncItem13 { get; set; }
                    /// <summary>
                    /// Unlike the lists marked NullValueHandling.Ignore elsewhere in this file, a
                    /// null list here follows the serializer settings. An empty list is written as
                    /// [].
                    /// </summary>
                    public List<AdjustmentSec115JCJson> AdjustmentSec115JC { get; set; }
                    public long AdjustedUnderSec115JC { get; set; }
                    public long AdjustedUnderSec115JCIFSC { get; set; }
                    public long AdjustedUnderSec115JCOther { get; set; }
                    public long TaxPayableUnderSec115JC { get; set; }
                }

                /// <summary>
                /// Holds the AMT credit summary: current-year figures and totals at this level,
                /// plus one detail row per assessment year in ScheduleAMTCDtls.
                /// </summary>
                public class ScheduleAMTCJson
                {
                    public class ScheduleAMTCDtlsJson
                    {
                        /// <summary>
                        /// Kept as a string, so the year is written exactly as set, without any
                        /// format check here.
                        /// </summary>
                        public string AssYr { get; set; }
                        public long AmtCreditFwd { get; set; }
                        public long AmtCreditSetOfEy { get; set; }
                        public long AmtCreditBalBroughtFwd { get; set; }
                        public long AmtCreditUtilized { get; set; }
                        public long BalAmtCreditCarryFwd { get; set; }
                    }
                    public long TaxSection115JC { get; set; }
                    public long TaxOthProvisions { get; set; }
                    public long AmtTaxCreditAvailable { get; set; }
                    /// <summary>
                    /// A null list is omitted, but an empty list is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }
                    /// <summary>
                    /// Left out when null or empty. The AssYr field in the detail rows has no such
                    /// method, so it is always passed to the serializer.
                    /// </summary>
                    public string CurrAssYr { get; set; }
                    public bool ShouldSerializeCurrAssYr()
                    {
                        if (string.IsNullOrEmpty(CurrAssYr))
                            return false;
                        else
                            return true;
                    }
                    public long CurrYrAmtCreditFwd { get; set; }
                    public long CurrYrCreditBalBF { get; set; }
                    public long CurrYrCreditCarryFwd { get; set; }
                    /// <summary>
                    /// The Tot fields are stored, not derived here from the detail rows, so they
                    /// change only when a caller sets them.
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
                /// Lists one SplCodeRateTaxJson entry per section code, with two totals that are
                /// stored as given.
                /// </summary>
                public class ScheduleSIJson
                {
                    public class SplCodeRateTaxJson
                    {
                        public string SecCode { get; set; }
                        public long SplRatePercent { get; set; }
                        public long SplRateInc { get; set; }
                        public long SplRateIncTax { get; set; }
                        public long SplTaxIncome { get; set; }
                        /// <summary>
                        /// Only SplTaxIncome is dropped at 0; SplRatePercent, SplRateInc and
                        /// SplRateIncTax are written even when zero. The rate is a long, so a
                        /// fractional percent cannot be held without rounding by the caller.
                        /// </summary>
                        public bool ShouldSerializeSplTaxIncome()
                        {
                            if (SplTaxIncome == 0)
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// Has no NullValueHandling attribute, unlike most of the lists in this file.
                    /// </summary>
                    public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                    public long TotSplRateInc { get; set; }
                    public long TotSplRateIncTax { get; set; }
                }
                /// <summary>
                /// Holds the partner-firm count and totals, with one PartnerFirmDetailsJson per
                /// firm.
                /// </summary>
                public class ScheduleIFJson
                {
                    /// <summary>
                    /// Stored apart from PartnerFirmDetails and never checked against its length,
                    /// so a count of 3 with two list entries is written as is.
                    /// </summary>
                    public long PartnerInNumberOfFirms { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PartnerFirmDetailsJson> PartnerFirmDetails { get; set; }
                    public long TotalProfitShareAmt { get; set; }
                    public long TotalFirmCapBalOn31Mar { get; set; }
                }
                /// <summary>
                /// One firm row: its identity strings, two optional flags and the share and capital
                /// amounts.
                /// </summary>
                public class PartnerFirmDetailsJson
                {
                    /// <summary>
                    /// Name and PAN have no ShouldSerialize method, so they are always passed to
                    /// the serializer, even when null or empty.
                    /// </summary>
                    public string FirmName { get; set; }
                    public string FirmPAN { get; set; }
                    public string IsLiableToAudit { get; set; }
                    /// <summary>
                    /// Any non-empty text is written unchanged; null or empty leaves the key out.
                    /// The same rule applies to Sec92EFirmFlag below.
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
                    /// The percent is a long, so a share such as 33.5 must be rounded before it is
                    /// stored.
                    /// </summary>
                    public long ProfitSharePercent { get; set; }
                    public long ProfitShareAmt { get; set; }
                    public long FirmCapBalOn31Mar { get; set; }
                }

                /// <summary>
                /// Gathers exempt-income amounts with three optional sub-objects: agricultural land
                /// details, other exempt income, and DTAA income.
                /// </summary>
                public class ScheduleEIJson
                {
                    public class ExcNetAgriIncJson
                    {
                        /// <summary>
                        /// One land entry. Its string flags have no ShouldSerialize methods, so
                        /// each is passed to the serializer even when empty.
                        /// </summary>
                        public class ExcNetAgriIncDtlsJson
                        {
                            public string NameOfDistrict { get; set; }
                            /// <summary>
                            /// Stored as a number, so any leading zero in the input is lost when
                            /// written.
                            /// </summary>
                            public long PinCode { get; set; }
                            public long MeasurementOfLand { get; set; }
                            public string AgriLandOwnedFlag { get; set; }
                            public string AgriLandIrrigatedFlag { get; set; }
                        }
                        /// <summary>
                        /// This list has no NullValueHandling attribute. The enclosing
                        /// ExcNetAgriInc property does have one, so a null wrapper drops the whole
                        /// object.
                        /// </summary>
                        public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }
                    }
                    public class IncNotChrgblAsPerDTAAJson
                    {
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
                            /// Left out when null or empty; any other text is written unchanged.
                            /// </summary>
                            public bool ShouldSerializeTRCFlag()
                            {
                                if (string.IsNullOrEmpty(TRCFlag))
                                    return false;
                                else
                                    return true;
                            }
                        }
                        public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }
                    }
                    public class OthersIncJson
                    {
                        /// <summary>
                        /// A nested type declaration writes no JSON key. So the output order is
                        /// OthDividendAmt, then OthersIncDtls, then NatureofDescDivName.
                        /// </summary>
                        public long OthDividendAmt { get; set; }
                        public class OthersIncDtlsEIJson
                        {
                            /// <summary>
                            /// NatureExempt and OthAmount are always written; the other four fields
                            /// each have their own skip rule.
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
                            /// A long, so it is dropped at 0 and written as a number otherwise.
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
                            /// The date is kept as a string with no format enforced here. Null or
                            /// empty leaves the key out.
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
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsEIJson> OthersIncDtls { get; set; }
                        /// <summary>
                        /// Starts with fixed text, so every new OthersIncJson writes this key with
                        /// that value unless a caller changes it. When reading, a value present in
                        /// the JSON replaces the default.
                        /// </summary>
                        public string NatureofDescDivName { set; get; } = "Dividend";
                    }

                    /// <summary>
                    /// The amounts from here through Others have no ShouldSerialize methods and are
                    /// always written, 0 included.
                    /// </summary>
                    public long InterestInc { get; set; }
                    public long GrossAgriRecpt { get; set; }
                    public long ExpIncAgri { get; set; }
                    public long UnabAgriLossPrev8 { get; set; }
                    public long NetAgriIncRelateToRule7 { get; set; }
                    public long NetAgriIncOrOthrIncRule7 { get; set; }
                    
                    /// <summary>
                    /// These sub-objects are dropped only when null. An instance with no data is
                    /// still written, so create one only when it has something to hold.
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
                    /// IncChrgblAsPerDTAA and PassThrIncNotChrgblTax are the only amounts directly
                    /// on ScheduleEIJson that are left out at 0.
                    /// </summary>
                    public bool ShouldSerializeIncChrgblAsPerDTAA()
                    {
                        if (IncChrgblAsPerDTAA != 0)
                            return true;
                        else
                            return false;

                    }
                    public long PassThrIncNotChrgblTax { get; set; }
                    public bool ShouldSerializePassThrIncNotChrgblTax()
                    {
                        if (PassThrIncNotChrgblTax != 0)
                            return true;
                        else
                            return false;

                    }
                    /// <summary>
                    /// Stored, not summed here from the fields above; nonzero values elsewhere do
                    /// not change it.
                    /// </summary>
                    public long TotalExemptInc { get; set; }
                }

                public partial class SchedulePTIJson
                {
                    public partial class SchedulePTIDtlsJson
                    {
                        /// <summary>
                        /// A four-amount block reused by IncFromHP and both capital gains entries.
                        /// None of its fields has a ShouldSerialize method, so any instance writes
                        /// all four amounts, zeros included.
                        /// </summary>
                        public class SchedulePTITypeJson
                        {
                            public long AmountOfInc { get; set; }
                            public long CurrYrLossShareByInvstFund { get; set; }
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }
                        }
                        public partial class CapitalGainsPTIJson
                        {
                            /// <summary>
                            /// Each capital gains kind is omitted when null. Set only the ones that
                            /// apply, because an empty instance still writes four zeros.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson ShortTermCG { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson STCG_Sec111A { get; set; }
                        }
                        /// <summary>
                        /// These identity strings have no attribute or ShouldSerialize method, so
                        /// they are passed to the serializer every time.
                        /// </summary>
                        public string InvstmntCvrdUs115UA115UB { get; set; }
                        public string BusinessName { get; set; }
                        public string BusinessPAN { get; set; }


                        /// <summary>
                        /// Each income head is optional and dropped when null. IncOthSrc,
                        /// OS_Dividend and OS_Others share one type, and IncClmdPTI has its own.
                        /// </summary>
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
                    }
                    /// <summary>
                    /// A null list is omitted. Each list entry is written as one
                    /// SchedulePTIDtlsJson object, in list order.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
                }
            }
        }
    }
}
