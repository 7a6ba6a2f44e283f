/*
 * Declares Json.NET data classes for a set of schedules, nested inside ITR3U_22MainJson.ITRJSon.
 * Each public property becomes a JSON key with exactly its C# name, so renaming a property changes
 * the document's shape. The classes hold no logic of their own. Output is controlled in two ways:
 * JsonProperty with NullValueHandling.Ignore drops a member when it is null, and public
 * ShouldSerializeX methods drop empty strings or zero amounts. Nothing here computes or checks any
 * total or count, so whatever a caller sets is what gets written.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3U_22MainJson
    {
        public partial class ITRJSon
        {
            public partial class Schedule80_IAJSon
            {
                public partial class DeductUs80_IA_4_ivJson
                {
                    /// <summary>
                    /// This list has no per-property null handling, so a null here follows the
                    /// serializer's configured NullValueHandling. An empty list is not null and is
                    /// written as [].
                    /// </summary>
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                /// <summary>
                /// Has the same code-plus-list shape as the location classes below, but with no
                /// Ignore attribute on its list. A null list here is therefore handled differently
                /// from theirs.
                /// </summary>
                public class DeductUs80_IA_4_vJson
                {
                    /// <summary>
                    /// Written as-is, including an empty string. Nothing in this class validates
                    /// the code against the section it sits under.
                    /// </summary>
                    public string Sch80LocOrDescCode { get; set; }
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
            }
            /// <summary>
            /// Each of the five nested classes has an identical two-member shape. Only the property
            /// names in this class reach the JSON, never the class names, so the separate types
            /// serve the C# side alone.
            /// </summary>
            public class Schedule80_IBJSon
            {
                public class DeductJKLocUs80_IB_4_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    /// <summary>
                    /// With Ignore, a null list is left out of the output, while an empty list is
                    /// still written as []. On reading, a JSON null is skipped, so a fresh instance
                    /// keeps this property null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductMinOilUs80_IB_9_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductHousUs80_IB_10_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductFruitVegUs80_IB_11A_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductFoodGrainUs80_IB_11A_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                /// <summary>
                /// Carries no attribute, so a null code follows the serializer's configured null
                /// handling instead of being dropped here.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                /// <summary>
                /// This member and the two after it carry no Ignore attribute, even though their
                /// inner lists do. An unset location object therefore follows serializer settings,
                /// while a null list inside a present object is dropped.
                /// </summary>
                public DeductJKLocUs80_IB_4_UndJson DeductJKLocUs80_IB_4_Und { get; set; }
                public DeductMinOilUs80_IB_9_UndJson DeductMinOilUs80_IB_9_Und { get; set; }
                public DeductHousUs80_IB_10_UndJson DeductHousUs80_IB_10_Und { get; set; }
                /// <summary>
                /// Of the five location members, only this one is explicitly omitted when null.
                /// Leaving it unset removes the key entirely rather than writing null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFruitVegUs80_IB_11A_UndJson DeductFruitVegUs80_IB_11A_Und { get; set; }
                public DeductFoodGrainUs80_IB_11A_UndJson DeductFoodGrainUs80_IB_11A_Und { get; set; }
                /// <summary>
                /// Being a long, this total is always written, as 0 when never set. Nothing sums
                /// the nested lists into it, so keeping it consistent is up to whoever fills the
                /// object.
                /// </summary>
                public long TotSchedule80_IB { get; set; }
            }
            /// <summary>
            /// Follows the same pattern as Schedule80_IBJSon. The three single-location members are
            /// dropped when null, but the grouped north-east member is not.
            /// </summary>
            public class Schedule80_ICJSon
            {
                public class DeductInSikkim_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductInHimachalP_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductInUttaranchal_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                /// <summary>
                /// Groups seven location objects of identical shape with one total. The whole group
                /// is written as a single nested JSON object.
                /// </summary>
                public class DeductInNorthEastJson
                {
                    public class Assam_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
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
                    /// None of these seven declarations carries Ignore, unlike the lists inside
                    /// them. A null location object therefore follows serializer settings, while
                    /// its null inner list would be dropped.
                    /// </summary>
                    public Assam_UndJson Assam_Und { get; set; }
                    public ArunachalPradesh_UndJson ArunachalPradesh_Und { get; set; }
                    public Manipur_UndJson Manipur_Und { get; set; }
                    public Mizoram_UndJson Mizoram_Und { get; set; }
                    public Meghalaya_UndJson Meghalaya_Und { get; set; }
                    public Nagaland_UndJson Nagaland_Und { get; set; }
                    public Tripura_UndJson Tripura_Und { get; set; }
                    /// <summary>
                    /// Stored as given and always written. It is not derived from the seven
                    /// location objects above.
                    /// </summary>
                    public long TotDeductInNorthEast { get; set; }
                }
                /// <summary>
                /// Has no attribute, so a null section code is not dropped by this class.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInSikkim_UndJson DeductInSikkim_Und { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInHimachalP_UndJson DeductInHimachalP_Und { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInUttaranchal_UndJson DeductInUttaranchal_Und { get; set; }
                /// <summary>
                /// Unlike the three single-location members above, this group has no Ignore. When
                /// it is null, the outcome depends on serializer settings.
                /// </summary>
                public DeductInNorthEastJson DeductInNorthEast { get; set; }
                /// <summary>
                /// Always written and never computed here. The north-east total does not flow into
                /// it automatically.
                /// </summary>
                public long TotSchedule80_IC { get; set; }
            }
            /// <summary>
            /// Holds two objects with the same section amounts under different keys. They are
            /// independent instances, and changing one does not update the other.
            /// </summary>
            public class ScheduleVIAJSon
            {
                /// <summary>
                /// Differs from DeductUndChapVIAJson only by three user-type strings and by
                /// dropping Section80JJAA when it is zero. Every other amount is a long and is
                /// always written.
                /// </summary>
                public class UsrDeductUndChapVIAJson
                {
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    public long Section80D { get; set; }
                    /// <summary>
                    /// The Ignore attribute and the ShouldSerialize method below work together.
                    /// With a null value, the method returns true, but the attribute still drops
                    /// the key. With "", the method returns false. With "1", the key is written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDUsrType { get; set; }
                    public bool ShouldSerializeSection80DDUsrType()
                    {
                        // Compares against "" by value, so null passes this test and is left to
                        // the attribute above. A whitespace-only string such as " " is not equal
                        // to "" and is written.
                        if (Section80DDUsrType != "") return true;
                        else return false;
                    }
                    public long Section80DD { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDBUsrType { get; set; }
                    public bool ShouldSerializeSection80DDBUsrType()
                    {
                        if (Section80DDBUsrType != "") return true;
                        else return false;
                    }
                    /// <summary>
                    /// Written even when 0, and not tied to the user-type string above. A type can
                    /// therefore appear without an amount, and an amount without a type.
                    /// </summary>
                    public long Section80DDB { get; set; }
                    public long Section80E { get; set; }
                    public long Section80EE { get; set; }
                    public long Section80EEA { get; set; }
                    public long Section80EEB { get; set; }
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    public long Section80GGA { get; set; }
                    public long Section80GGC { get; set; }
                    /// <summary>
                    /// This subtotal sits between the section amounts as a plain field. Nothing
                    /// adds the preceding sections into it.
                    /// </summary>
                    public long TotPartBchapterVIA { get; set; }
                    public long Section80IA { get; set; }
                    public long Section80IAB { get; set; }
                    public long Section80IB { get; set; }
                    public long Section80IBA { get; set; }
                    public long Section80IC { get; set; }
                    public long Section80JJA { get; set; }
                    public long Section80JJAA { get; set; }
                    /// <summary>
                    /// Json.NET calls this by naming convention, so it must stay public, return
                    /// bool and match the property name exactly. If the property is renamed, the
                    /// key silently reverts to always being written.
                    /// </summary>
                    public bool ShouldSerializeSection80JJAA()
                    {
                        // Only the value 0 suppresses the key. Any nonzero value, negative ones
                        // included, is written.
                        if (Section80JJAA != 0) return true;
                        else return false;
                    }
                    public long Section80QQB { get; set; }
                    public long Section80RRB { get; set; }
                    public long TotPartCchapterVIA { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    /// <summary>
                    /// Follows the same null-or-empty omission as the other two user-type strings.
                    /// The Section80U amount itself is always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80UUsrType { get; set; }
                    public bool ShouldSerializeSection80UUsrType()
                    {
                        if (Section80UUsrType != "") return true;
                        else return false;
                    }
                    public long Section80U { get; set; }
                    public long TotPartCAandDchapterVIA { get; set; }
                    /// <summary>
                    /// Always written, and never checked against the three part totals above it.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }
                }
                /// <summary>
                /// Has no ShouldSerialize methods or attributes, so every amount, including zeros,
                /// appears in the output. It also carries no user-type strings.
                /// </summary>
                public class DeductUndChapVIAJson
                {
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    public long Section80D { get; set; }
                    public long Section80DD { get; set; }
                    public long Section80DDB { get; set; }
                    public long Section80E { get; set; }
                    public long Section80EE { get; set; }
                    public long Section80EEA { get; set; }
                    public long Section80EEB { get; set; }
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    public long Section80GGA { get; set; }
                    public long Section80GGC { get; set; }
                    public long TotPartBchapterVIA { get; set; }
                    public long Section80IA { get; set; }
                    public long Section80IAB { get; set; }
                    public long Section80IB { get; set; }
                    public long Section80IBA { get; set; }
                    public long Section80IC { get; set; }
                    public long Section80JJA { get; set; }
                    /// <summary>
                    /// Unlike the same-named field in UsrDeductUndChapVIAJson, this one is written
                    /// even when 0.
                    /// </summary>
                    public long Section80JJAA { get; set; }
                    public long Section80QQB { get; set; }
                    public long Section80RRB { get; set; }
                    public long TotPartCchapterVIA { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long Section80U { get; set; }
                    public long TotPartCAandDchapterVIA { get; set; }
                    public long TotalChapVIADeductions { get; set; }
                }
                public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }
                public DeductUndChapVIAJson DeductUndChapVIA { get; set; }
            }
            /// <summary>
            /// Consists of flat long amounts plus one nested adjustment object. That object has no
            /// Ignore attribute, so a null follows serializer settings.
            /// </summary>
            public class ScheduleAMTJSon
            {
                /// <summary>
                /// Total is an ordinary field. Setting the three claims does not change it, and
                /// nothing checks that it equals their sum.
                /// </summary>
                public class AdjustmentSec115JCJson
                {
                    public long DeductClaimSec6A { get; set; }
                    public long DeductClaimSec10AA { get; set; }
                    public long DeductClaimSec35AD { get; set; }
                    public long Total { get; set; }
                }
                public long TotalIncItem11 { get; set; }
                public AdjustmentSec115JCJson AdjustmentSec115JC { get; set; }
                public long AdjustedUnderSec115JC { get; set; }
                public long AdjustedUnderSec115JCIFSC { get; set; }
                public long AdjustedUnderSec115JCOther { get; set; }
                public long TaxPayableUnderSec115JC { get; set; }
            }
            /// <summary>
            /// Combines header amounts, a per-year detail list, current-year figures and column
            /// totals. None of the totals is derived from the list.
            /// </summary>
            public class ScheduleAMTCJSon
            {
                /// <summary>
                /// One entry per assessment year. AssYr is free text, and nothing prevents two
                /// entries from sharing the same year.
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
                public long TaxSection115JC { get; set; }
                public long TaxOthProvisions { get; set; }
                public long AmtTaxCreditAvailable { get; set; }
                /// <summary>
                /// A null list is omitted, while an empty list is written as []. Callers that want
                /// the key absent must leave this null rather than empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }
                public string CurrAssYr { get; set; }
                /// <summary>
                /// Omits the key for both null and "". Unlike the user-type strings, this needs no
                /// attribute, because IsNullOrEmpty covers null itself.
                /// </summary>
                public bool ShouldSerializeCurrAssYr() { if (string.IsNullOrEmpty(CurrAssYr)) return false; else return true; }
                public long CurrYrAmtCreditFwd { get; set; }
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
            /// Holds a list of per-code rows with two totals. The totals are not computed from the
            /// rows.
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
                    /// Only this field of the row is suppressed at 0. SplRatePercent, SplRateInc
                    /// and SplRateIncTax are written even when zero.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    {
                        if (SplTaxIncome == 0) return false;
                        else return true;
                    }
                }
                /// <summary>
                /// Has no Ignore attribute, so a null list follows serializer settings.
                /// </summary>
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                public long TotSplRateInc { get; set; }
                public long TotSplRateIncTax { get; set; }
            }
            /// <summary>
            /// Its single list is dropped when null. Each entry always writes its name,
            /// relationship, amount and head of income.
            /// </summary>
            public class ScheduleSPIJSon
            {
                public class SpecifiedPersonJson
                {
                    public string SpecifiedPersonName { get; set; }
                    public string PANofSpecPerson { get; set; }
                    /// <summary>
                    /// The PAN and Aadhaar-style identifiers are each omitted independently when
                    /// null or "". An entry can therefore carry either one, both or neither.
                    /// </summary>
                    public bool ShouldSerializePANofSpecPerson() { if (string.IsNullOrEmpty(PANofSpecPerson)) return false; else return true; }
                    /// <summary>
                    /// The spelling of this property name is the JSON key. Correcting it in C#
                    /// would change the key that is read and written.
                    /// </summary>
                    public string AaadhaarOfSpecPerson { get; set; }
                    public bool ShouldSerializeAaadhaarOfSpecPerson() { if (string.IsNullOrEmpty(AaadhaarOfSpecPerson)) return false; else return true; }
                    public string ReltnShip { get; set; }
                    public long AmtIncluded { get; set; }
                    public string HeadIncIncluded { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SpecifiedPersonJson> SpecifiedPerson { get; set; }
            }
            /// <summary>
            /// Refers to PartnerFirmDetailsJson, which is declared beside it rather than nested.
            /// The list is omitted when null.
            /// </summary>
            public class ScheduleIFJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PartnerFirmDetailsJson> PartnerFirmDetails { get; set; }
                /// <summary>
                /// These totals are always written and are not summed from the firm entries.
                /// </summary>
                public long TotalProfitShareAmt { get; set; }
                public long TotalFirmCapBalOn31Mar { get; set; }
            }
            /// <summary>
            /// Each firm entry always writes its name, PAN and the three long amounts. The two flag
            /// strings are written only when they are non-empty.
            /// </summary>
            public class PartnerFirmDetailsJson
            {
                public string FirmName { get; set; }
                public string FirmPAN { get; set; }
                public string IsLiableToAudit { get; set; }
                /// <summary>
                /// This and the next ShouldSerialize method drop their flag when it is null or "".
                /// Any other string, including " ", is written.
                /// </summary>
                public bool ShouldSerializeIsLiableToAudit() { if (string.IsNullOrEmpty(IsLiableToAudit)) return false; else return true; }
                public string Sec92EFirmFlag { get; set; }
                public bool ShouldSerializeSec92EFirmFlag() { if (string.IsNullOrEmpty(Sec92EFirmFlag)) return false; else return true; }
                public long ProfitSharePercent { get; set; }
                public long ProfitShareAmt { get; set; }
                public long FirmCapBalOn31Mar { get; set; }
            }
            /// <summary>
            /// Mixes flat long amounts with three nested objects. ExcNetAgriInc, OthersInc and
            /// IncNotChrgblAsPerDTAA are each omitted when null.
            /// </summary>
            public class ScheduleEIJSon
            {
                public class ExcNetAgriIncJson
                {
                    public class ExcNetAgriIncDtlsJson
                    {
                        public string NameOfDistrict { get; set; }
                        /// <summary>
                        /// Stored as a long, so any leading zero in a code is lost when it is
                        /// written back out.
                        /// </summary>
                        public long PinCode { get; set; }
                        public long MeasurementOfLand { get; set; }
                        public string AgriLandOwnedFlag { get; set; }
                        public string AgriLandIrrigatedFlag { get; set; }
                    }
                    /// <summary>
                    /// Has no Ignore attribute. When ExcNetAgriInc is present but this list is
                    /// null, serializer settings decide the output.
                    /// </summary>
                    public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }
                }
                public long InterestInc { get; set; }
                public long GrossAgriRecpt { get; set; }
                public long ExpIncAgri { get; set; }
                public long UnabAgriLossPrev8 { get; set; }
                /// <summary>
                /// This is an int while the neighbouring amounts are long. It holds at most
                /// 2,147,483,647, and a larger JSON number cannot be read into it.
                /// </summary>
                public int AgriIncRule7and8 { get; set; }
                public long NetAgriIncOrOthrIncRule7 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJson ExcNetAgriInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncDtlsExemptJson OthersInc { get; set; }
                public long Others { get; set; }
                /// <summary>
                /// Declaring a nested class between properties has no effect on the JSON. Only the
                /// properties of this class are written.
                /// </summary>
                public class IncNotChrgblAsPerDTAAJson
                {
                    public class IncNotChrgblAsPerDTAADtlsJson
                    {
                        public long AmountOfIncome { get; set; }
                        public string NatureOfIncome { get; set; }
                        /// <summary>
                        /// Omitted when null or "". CountryName, CountryCodeExcludingIndia and
                        /// HeadOfIncome have no such check and are always written.
                        /// </summary>
                        public bool ShouldSerializeNatureOfIncome() { if (string.IsNullOrEmpty(NatureOfIncome)) return false; else return true; }
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public long ArticleOfDTAA { get; set; }
                        public bool ShouldSerializeArticleOfDTAA()
                        {
                            // A value of 0 drops the key, and any other number writes it. There is
                            // therefore no way to emit an explicit 0 for this field.
                            if (ArticleOfDTAA != 0) return true;
                            else return false;
                        }
                        public string HeadOfIncome { get; set; }
                        public string TRCFlag { get; set; }
                        /// <summary>
                        /// Follows the same null-or-empty rule as NatureOfIncome.
                        /// </summary>
                        public bool ShouldSerializeTRCFlag() { if (string.IsNullOrEmpty(TRCFlag)) return false; else return true; }
                    }
                    /// <summary>
                    /// Has no Ignore attribute, unlike the wrapper property that holds this object.
                    /// </summary>
                    public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }
                /// <summary>
                /// These three amounts are always written. TotalExemptInc is not computed from the
                /// others.
                /// </summary>
                public long IncChrgblAsPerDTAA { get; set; }
                public long PassThrIncNotChrgblTax { get; set; }
                public long TotalExemptInc { get; set; }
            }

            public partial class SchedulePTIJson
            {
                public partial class SchedulePTIDtlsJson
                {
                    /// <summary>
                    /// All three strings carry no attribute or ShouldSerialize method, so they are
                    /// written even when empty.
                    /// </summary>
                    public string InvstmntCvrdUs115UA115UB { get; set; }
                    public string BusinessName { get; set; }
                    public string BusinessPAN { get; set; }
                    /// <summary>
                    /// Each of the five income members of an entry is omitted independently when
                    /// null. An entry can therefore carry any combination of them.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeJson IncFromHP { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncClmdPTIJson IncClmdPTI { get; set; }
                    /// <summary>
                    /// IncOthSrc and OS_Dividend share one type but are separate keys. Filling one
                    /// does not fill the other.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
                }
                /// <summary>
                /// Omitted when null. An empty list still produces an empty array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
            }
        }
    }
}
