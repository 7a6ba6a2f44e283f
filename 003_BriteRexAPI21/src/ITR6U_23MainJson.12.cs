/*
 * Defines plain data classes that Newtonsoft.Json maps to and from nested JSON objects for a
 * return's schedules: region and section deductions, partner firms, special-rate income, exempt
 * income, pass-through income and book-profit figures. JSON keys are the C# property names as
 * written, because no attribute renames them. Output shape is controlled in two ways. A
 * [JsonProperty(NullValueHandling.Ignore)] attribute drops a null reference property.
 * ShouldSerializeX methods, which Newtonsoft calls by naming convention before writing X, drop
 * zero numbers or empty strings. Long properties without such a method are always written, 0
 * included.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6U_23MainJson
    {
        public partial class ITRJSon
        {
            public partial class Schedule80_ICJSon
            {
                public partial class DeductInNorthEastJSon
                {
                    public partial class ArunachalPradesh_UndJson
                    {
                        /// <summary>
                        /// With Ignore, a null list is left out when writing, and a JSON null is
                        /// skipped when reading, so the property keeps its current value.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    /// <summary>
                    /// Mizoram, Meghalaya, Nagaland and Tripura below repeat this shape: a code
                    /// string plus a list of amount rows. The classes share no base type, so a
                    /// change to one shape has to be copied to each of them.
                    /// </summary>
                    public class Manipur_UndJson
                    {
                        /// <summary>
                        /// This property has no JsonProperty attribute, so whether a null code is
                        /// written or left out depends on the serializer's own NullValueHandling
                        /// setting.
                        /// </summary>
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
                }
            }

            /// <summary>
            /// Holds two parallel deduction blocks with the same per-section fields. Either block
            /// can be null, and a null block is omitted from the output.
            /// </summary>
            public class ScheduleVIAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UsrDeductUndChapVIAJSon UsrDeductUndChapVIA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUndChapVIAJSon DeductUndChapVIA { get; set; }
                /// <summary>
                /// Unlike DeductUndChapVIAJSon, this block also carries the Section80MDtls row
                /// list. The long fields have no attributes or ShouldSerialize methods, so each one
                /// is written even when it is 0.
                /// </summary>
                public class UsrDeductUndChapVIAJSon
                {
                    public long Section80G { get; set; }
                    public long Section80GGA { get; set; }
                    public long Section80GGB { get; set; }
                    public long Section80GGC { get; set; }
                    /// <summary>
                    /// This total is set like any other property; the class itself does not derive
                    /// it from the section fields above, so the caller keeps it consistent.
                    /// </summary>
                    public long TotPartBchapterVIA { get; set; }
                    public long Section80IA { get; set; }
                    public long Section80IAB { get; set; }
                    public long Section80IAC { get; set; }
                    public long Section80IBA { get; set; }
                    public long Section80IB { get; set; }
                    public long Section80IC { get; set; }
                    public long Section80JJA { get; set; }
                    public long Section80JJAA { get; set; }
                    /// <summary>
                    /// Writing the accessors as set then get has no effect; the property behaves
                    /// like the other auto-properties.
                    /// </summary>
                    public long Section80LA { set; get; }
                    public long Section80LA_1A { set; get; }
                    /// <summary>
                    /// A null row list is omitted on output, while an empty list is still written
                    /// as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Section80MDtlsJson> Section80MDtls { get; set; }
                    public long Section80M { get; set; }
                    public long Section80M_OS { get; set; }
                    public long Section80M_BP { get; set; }
                    public long Section80PA { get; set; }
                    public long TotPartCchapterVIA { get; set; }
                    public long TotalChapVIADeductions { get; set; }
                    /// <summary>
                    /// Each row pairs a date kept as a string with a whole-number amount and a type
                    /// string; nothing here checks the values.
                    /// </summary>
                    public class Section80MDtlsJson
                    {
                        public string Section80MDate { get; set; }
                        public long Section80MAmnt { get; set; }
                        public string Section80MType { get; set; }
                    }
                }
                /// <summary>
                /// Has the same section fields as UsrDeductUndChapVIAJSon but no Section80MDtls
                /// list. The two are unrelated types, so values move between them only by copying
                /// each field.
                /// </summary>
                public class DeductUndChapVIAJSon
                {
                    public long Section80G { get; set; }
                    public long Section80GGA { get; set; }
                    public long Section80GGB { get; set; }
                    public long Section80GGC { get; set; }
                    public long TotPartBchapterVIA { get; set; }
                    public long Section80IA { get; set; }
                    public long Section80IAB { get; set; }
                    public long Section80IAC { get; set; }
                    public long Section80IBA { get; set; }
                    public long Section80IB { get; set; }
                    public long Section80IC { get; set; }
                    public long Section80JJA { get; set; }
                    public long Section80JJAA { get; set; }
                     public long Section80LA { set; get; }
                     public long Section80LA_1A { set; get; }
                    public long Section80M { get; set; }
                    public long Section80M_OS { get; set; }
                    public long Section80M_BP { get; set; }
                    public long Section80PA { get; set; }
                    public long TotPartCchapterVIA { get; set; }
                    public long TotalChapVIADeductions { get; set; }
                }
            }

            /// <summary>
            /// PartnerFirmDetails has no Ignore attribute, so a null list follows the serializer's
            /// null setting, while an empty list is written as []. The two totals are stored
            /// values, not sums taken over the rows.
            /// </summary>
            public class ScheduleIFJSon
            {
                public List<PartnerFirmDetailsJSon> PartnerFirmDetails { get; set; }
                public long TotalProfitShareAmt { get; set; }
                public long TotalFirmCapBalOn31Mar { get; set; }
                /// <summary>
                /// IsLiableToAudit and Sec92EFirmFlag are plain strings with no value check here.
                /// ProfitSharePercent is a long, so it can hold only whole numbers.
                /// </summary>
                public class PartnerFirmDetailsJSon
                {
                    public string FirmName { get; set; }
                    public string FirmType { get; set; }
                    public string FirmPAN { get; set; }
                    public string IsLiableToAudit { get; set; }
                    public string Sec92EFirmFlag { get; set; }
                    public long ProfitSharePercent { get; set; }
                    public long ProfitShareAmt { get; set; }
                    public long FirmCapBalOn31Mar { get; set; }
                }
            }

            /// <summary>
            /// The totals are stored alongside the rows and are not recomputed from SplCodeRateTax.
            /// A null row list is dropped from the output.
            /// </summary>
            public class ScheduleSIJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJSon> SplCodeRateTax { get; set; }
                public long TotSplRateInc { get; set; }
                public long TotSplRateIncTax { get; set; }
            }

            public class SplCodeRateTaxJSon
            {
                /// <summary>
                /// Typed as object, so the JSON value can be text or a number. Newtonsoft hands
                /// back primitive values as CLR values and objects or arrays as its own token
                /// types, so readers must check the runtime type.
                /// </summary>
                public System.Object SecCode { get; set; }
                /// <summary>
                /// The rate is a double while the amounts are long, so a fractional rate such as
                /// 7.5 keeps its fraction.
                /// </summary>
                public double SplRatePercent { get; set; }
                public long SplRateInc { get; set; }
                public long SplRateIncTax { get; set; }
                public long SplTaxIncome { get; set; }
                /// <summary>
                /// Newtonsoft finds this method by its name and writes SplTaxIncome only when it
                /// returns true. A value of 0 drops the key; any other value, negatives included,
                /// keeps it, so 1200 is written as SplTaxIncome: 1200. Reading JSON is not
                /// affected.
                /// </summary>
                public bool ShouldSerializeSplTaxIncome()
                {
                    if (SplTaxIncome != 0)
                        return true;
                    else
                        return false;
                }
            }

            /// <summary>
            /// Mixes flat long amounts, which are always written, with three optional nested
            /// blocks, which are dropped when null.
            /// </summary>
            public class ScheduleEIJSon
            {
                public long InterestInc { get; set; }
                public long GrossAgriRecpt { get; set; }
                public long ExpIncAgri { get; set; }
                public long UnabAgriLossPrev8 { get; set; }
                public long NetAgriIncRelateToRule7 { get; set; }
                public long NetAgriIncOrOthrIncRule7 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJSon ExcNetAgriInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJSon OthersInc { get; set; }
                /// <summary>
                /// Others is a single long kept separately from the OthersInc detail block; the
                /// class does not link the two values.
                /// </summary>
                public long Others { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJSon IncNotChrgblAsPerDTAA { get; set; }
                public long IncChrgblAsPerDTAA { get; set; }
                public long PassThrIncNotChrgblTax { get; set; }
                /// <summary>
                /// This total is stored as given and is not summed from the fields above.
                /// </summary>
                public long TotalExemptInc { get; set; }
                public class ExcNetAgriIncJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExcNetAgriIncDtlsJSon> ExcNetAgriIncDtls { get; set; }
                    /// <summary>
                    /// PinCode is held as a number and MeasurementOfLand as a double. The owned and
                    /// irrigated flags are free strings.
                    /// </summary>
                    public class ExcNetAgriIncDtlsJSon
                    {
                        public string NameOfDistrict { get; set; }
                        public long PinCode { get; set; }
                        public double MeasurementOfLand { get; set; }
                        public string AgriLandOwnedFlag { get; set; }
                        public string AgriLandIrrigatedFlag { get; set; }
                    }
                }
                public class OthersIncJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersIncDtlEiJson> OthersIncDtls { get; set; }
                    /// <summary>
                    /// Only NatureExempt and OthAmount are written unconditionally. For example,
                    /// with OthNatOfInc "", AcknowledgementNum 0 and FormFiled null, the output
                    /// object holds just NatureExempt and OthAmount.
                    /// </summary>
                    public class OthersIncDtlEiJson
                    {
                        public string NatureExempt { get; set; }
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// The key is left out for null or "". A string of spaces is still written,
                        /// because IsNullOrEmpty does not trim.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (String.IsNullOrEmpty(OthNatOfInc))
                                return false;
                            else
                                return true;
                        }
                        public long OthAmount { get; set; }
                        public long AcknowledgementNum { get; set; }
                        /// <summary>
                        /// An acknowledgement number of 0 is treated as absent and left out; any
                        /// other value is written.
                        /// </summary>
                        public bool ShouldSerializeAcknowledgementNum()
                        {
                            if (AcknowledgementNum != 0)
                                return true;
                            else
                                return false;
                        }
                        public string FormFiled { get; set; }
                        /// <summary>
                        /// Follows the same null-or-empty rule as OthNatOfInc, applied to
                        /// FormFiled.
                        /// </summary>
                        public bool ShouldSerializeFormFiled()
                        {
                            if (String.IsNullOrEmpty(FormFiled))
                                return false;
                            else
                                return true;
                        }
                    }
                }
            }

            /// <summary>
            /// A wrapper around the row list. When the list is null, the wrapper serializes as an
            /// empty object {}.
            /// </summary>
            public class IncNotChrgblAsPerDTAAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<IncNotChrgblAsPerDTAADtlsJSon> IncNotChrgblAsPerDTAADtls { get; set; }
            }

            /// <summary>
            /// CountryName, CountryCodeExcludingIndia, HeadOfIncome and AmountOfIncome are always
            /// written. NatureOfIncome, ArticleOfDTAA and TRCFlag are written only when they are
            /// non-empty.
            /// </summary>
            public class IncNotChrgblAsPerDTAADtlsJSon
            {
                public long AmountOfIncome { get; set; }
                public string NatureOfIncome { get; set; }
                /// <summary>
                /// Returns false for null or "", which tells Newtonsoft to skip NatureOfIncome on
                /// output.
                /// </summary>
                public bool ShouldSerializeNatureOfIncome()
                {
                    if (String.IsNullOrEmpty(NatureOfIncome))
                        return false;
                    else
                        return true;
                }
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
                public string ArticleOfDTAA { get; set; }
                /// <summary>
                /// The same null-or-empty check, applied to ArticleOfDTAA.
                /// </summary>
                public bool ShouldSerializeArticleOfDTAA()
                {
                    if (String.IsNullOrEmpty(ArticleOfDTAA))
                        return false;
                    else
                        return true;
                }
                public string HeadOfIncome { get; set; }
                public string TRCFlag { get; set; }
                /// <summary>
                /// The same null-or-empty check, applied to TRCFlag.
                /// </summary>
                public bool ShouldSerializeTRCFlag()
                {
                    if (String.IsNullOrEmpty(TRCFlag))
                        return false;
                    else
                        return true;
                }
            }

            public class SchedulePTIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
                /// <summary>
                /// This nested row type marks every sub-block with Ignore, so a row with only a
                /// name and PAN set serializes without any income keys.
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
                    /// <summary>
                    /// IncOthSrc, OS_Dividend and OS_Others share the three-field type
                    /// SchedulePTITypeOS23FBBJson, which has no CurrYrLossShareByInvstFund.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }

                    /// <summary>
                    /// The four-field shape is reused for house property and for each of the six
                    /// capital-gains slots.
                    /// </summary>
                    public class SchedulePTITypeJson
                    {
                        public long AmountOfInc { get; set; }
                        public long CurrYrLossShareByInvstFund { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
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
                    /// TotalSec23FBB and Sec23FBB use the three-field type. SecBIncExmptDtl and
                    /// SecCIncExmptDtl use the exempt type, which adds a section code.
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
                    public class SchedulePTITypeOS23FBBJson
                    {
                        public long AmountOfInc { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }

                    }
                    /// <summary>
                    /// SectionCode is always written, following the serializer's null setting. The
                    /// nested amounts are dropped when null.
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
            /// This near-duplicate of the nested SchedulePTIDtlsJson differs from it in name only
            /// by the casing of its ending, so the type a caller names decides the output. Here no
            /// property carries Ignore, so null sub-objects follow the serializer's null setting.
            /// IncClmdPTI offers only the two 23FBB entries, without the SecB and SecC details.
            /// </summary>
            public class SchedulePTIDtlsJSon
            {
                public string InvstmntCvrdUs115UA115UB { get; set; }
                public string BusinessName { get; set; }
                public string BusinessPAN { get; set; }
                public IncFromHPJSon IncFromHP { get; set; }
                public CapitalGainsPTIJSon CapitalGainsPTI { get; set; }
                public IncOthSrcJSon IncOthSrc { get; set; }
                public OS_DividendJSon OS_Dividend { get; set; }
                public OS_OthersJSon OS_Others { get; set; }
                public IncClmdPTIJSon IncClmdPTI { get; set; }
            }

            /// <summary>
            /// IncFromHPJSon has the same four fields as ShortTermCGJSOn and the other gains
            /// classes below. They are distinct types, so their values can be moved between them
            /// only by copying each field.
            /// </summary>
            public class IncFromHPJSon
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }

            /// <summary>
            /// Each of the six gains slots has its own class, even though the classes hold
            /// identical fields.
            /// </summary>
            public class CapitalGainsPTIJSon
            {
                public ShortTermCGJSOn ShortTermCG { get; set; }
                public STCG_Sec111AJSOn STCG_Sec111A { get; set; }
                public STCG_OthersJSon STCG_Others { get; set; }
                public LongTermCGJSon LongTermCG { get; set; }
                public LTCG_Sec112AJSon LTCG_Sec112A { get; set; }
                public LTCG_OthersJSOn LTCG_Others { get; set; }
            }

            public class ShortTermCGJSOn
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }

            public class STCG_Sec111AJSOn
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }

            public class STCG_OthersJSon
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }

            public class LongTermCGJSon
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }

            public class LTCG_Sec112AJSon
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }

            public class LTCG_OthersJSOn
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }

            /// <summary>
            /// IncOthSrcJSon, OS_DividendJSon and OS_OthersJSon share one three-field shape but are
            /// unrelated classes.
            /// </summary>
            public class IncOthSrcJSon
            {
                public long AmountOfInc { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }

            public class OS_DividendJSon
            {
                public long AmountOfInc { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }

            public class OS_OthersJSon
            {
                public long AmountOfInc { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }

            /// <summary>
            /// Holds only the two 23FBB entries, each with its own class of identical shape.
            /// </summary>
            public class IncClmdPTIJSon
            {
                public Totalsec23fbb TotalSec23FBB { get; set; }
                public Sec23fbb Sec23FBB { get; set; }
            }
            /// <summary>
            /// Totalsec23fbb and Sec23fbb carry the same three amounts. The class name, not the
            /// content, tells the two entries apart.
            /// </summary>
            public class Totalsec23fbb
            {
                public long AmountOfInc { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            public class Sec23fbb
            {
                public long AmountOfInc { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }

            /// <summary>
            /// Additions, Deducts and AdditionsProfUs115JB have no Ignore attribute, so null values
            /// for them follow the serializer's null setting. Only DeductionsProfUs115JB is dropped
            /// when null.
            /// </summary>
            public class ScheduleMATJSon
            {
                public string PLAcntPrepSchedVICompAct { get; set; }
                public string PLAcctFlg { get; set; }
                public string PLAcntPrepAsperAGM { get; set; }
                public long ProfAfterTaxPLAcnt { get; set; }
                public AdditionsJSon Additions { get; set; }
                public DeductsJSOn Deducts { get; set; }
                /// <summary>
                /// Book profit is stored as given. This class does not derive it from
                /// ProfAfterTaxPLAcnt, Additions or Deducts.
                /// </summary>
                public long BookProfUs115JB { get; set; }
                public string FinancialStamentFlag { get; set; }
                public AdditionsProfUs115JBJSon AdditionsProfUs115JB { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsProfUs115JBJSon DeductionsProfUs115JB { get; set; }
                /// <summary>
                /// The total and its two parts are three independent stored values; nothing here
                /// keeps them in step.
                /// </summary>
                public long DeemedTotalIncUs115JB { get; set; }
                public long DeemedTotalIncUs115JBIFSC { get; set; }
                public long DeemedTotalIncUs115JBOther { get; set; }
                public long TaxPayableUs115JB { get; set; }
            }

            /// <summary>
            /// Every field is a long that is always written, 0 included. TotAdditions is stored,
            /// not summed from the fields above it.
            /// </summary>
            public class AdditionsJSon
            {
                public long ITPaidInclDefTax { get; set; }
                public long ResvrNo33AC { get; set; }
                public long ProvUncertainLiab { get; set; }
                public long ProvLossOfSubsComp { get; set; }
                public long DividendPaidOrProposed { get; set; }
                public long ExpendExempIncUs10s { get; set; }
                public long ExpAopBoi { get; set; }
                public long ExpClauseFb { get; set; }
                public long NotLossClauseFc { get; set; }
                public long NotLossUs115bbf { get; set; }
                public long DepreciatAttribToRevalAsset { get; set; }
                public long GainClauseK { get; set; }
                public long Others { get; set; }
                public long TotAdditions { get; set; }
            }
            public partial class DeductsJSOn
            {
                /// <summary>
                /// Like AdditionsJSon, each field is a long that is written even when it is 0. The
                /// class is partial, so members from other declarations of DeductsJSOn serialize
                /// alongside these.
                /// </summary>
                public long AmtWithdrawFromResvrIfCredPL { get; set; }
                public long IncExempIncUs10s { get; set; }
                public long AmtWithdrawFromResvrIfCredPLNoAttrib { get; set; }
                public long ShareIncAopBoi { get; set; }
                public long IncClauseiid { get; set; }
                public long NotGainClauseiie { get; set; }
            }
        }
    }
}
