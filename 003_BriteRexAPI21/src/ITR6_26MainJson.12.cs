/*
 * Defines data classes, nested inside ITR6_26MainJson.ITRJSon, that Newtonsoft.Json maps to and
 * from parts of a JSON document. The deductions under Schedule80_IA, Schedule80_IB and
 * Schedule80_IC, the two ScheduleVIA blocks, partner firms, special-rate income and exempt income
 * are each a nested class. Data moves only through serialization: each property name is the JSON
 * key, nested classes become nested objects, and List properties become arrays. Many object and
 * list properties carry NullValueHandling.Ignore, so a null is left out of the output and a JSON
 * null leaves the property unset. No member computes anything: totals are plain values that
 * whoever fills these objects must keep consistent with the amounts beneath them.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
namespace BriteRex.API21
{
    public partial class ITR6_26MainJson
    {
        public partial class ITRJSon
        {

            public partial class Schedule80_IAJSon
            {
                /// <summary>
                /// With Ignore, an instance whose DeductUs80_IA_4_v is null and whose total is 0
                /// serializes as {"TotSchedule80_IA":0}, without the key "DeductUs80_IA_4_v".
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_vJSon DeductUs80_IA_4_v { get; set; }
                /// <summary>
                /// Stored as given: nothing here sums Sch80DeductAmtDtls into it, so lists holding
                /// 500 and 300 leave it at 0 unless the caller sets 800.
                /// </summary>
                public Int64 TotSchedule80_IA { get; set; }
                /// <summary>
                /// Each Deduct… class below has the same JSON shape, for example
                /// {"Sch80LocOrDescCode":"X","Sch80DeductAmtDtls":[{"DeductAmountSec80":500}]}.
                /// They are still distinct types, so one cannot be assigned where another is
                /// expected.
                /// </summary>
                public class DeductUs80_IA_4_iJSon
                {
                    /// <summary>
                    /// Has no Ignore attribute, so with default settings a null code is written as
                    /// "Sch80LocOrDescCode":null rather than omitted.
                    /// </summary>
                    public string Sch80LocOrDescCode { get; set; }

                    /// <summary>
                    /// One entry per amount, and a location or description may hold several. A null
                    /// list drops the key, while an empty list is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductUs80_IA_4_iiJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductUs80_IA_4_iiiJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductUs80_IA_4_ivJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductUs80_IA_4_vJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }

                }
                /// <summary>
                /// Wraps a single whole-number amount. This type is declared separately from the
                /// same-shaped classes in Schedule80_IBJSon and Schedule80_ICJSon, and from
                /// Sch80deductamtdtls.
                /// </summary>
                public class Sch80DeductAmtDtlsJSon
                {
                    public Int64 DeductAmountSec80 { get; set; }

                }
            }

            /// <summary>
            /// Declared directly in ITRJSon and written in the same JSON shape as the nested amount
            /// classes. Lists of the nested types cannot be assigned to a list of this type.
            /// </summary>
            public class Sch80deductamtdtls
            {
                public Int64 DeductAmountSec80 { get; set; }
            }

            /// <summary>
            /// Same pattern as Schedule80_IAJSon, but adds a section code and has one optional
            /// property per deduction class. The four properties below are all it declares.
            /// </summary>
            public class Schedule80_IBJSon
            {
                /// <summary>
                /// No Ignore attribute, so a null code is written as null with default settings.
                /// </summary>
                public string Sch80SectionCode { get; set; }

                /// <summary>
                /// Each of the four Ignore-marked properties below is omitted from output when
                /// null, so only the categories that are set appear in the JSON.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductMinOilUs80_IB_9_UndJSon DeductMinOilUs80_IB_9_Und { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductHousUs80_IB_10_UndJSon DeductHousUs80_IB_10_Und { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFruitVegUs80_IB_11A_UndJSon DeductFruitVegUs80_IB_11A_Und { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFoodGrainUs80_IB_11A_UndJSon DeductFoodGrainUs80_IB_11A_Und { get; set; }

                /// <summary>
                /// Not derived from the four properties above: the caller supplies it, and it is
                /// written as 0 if never set.
                /// </summary>
                public Int64 TotSchedule80_IB { get; set; }

                /// <summary>
                /// Each class from here to Sch80DeductAmtDtlsJson uses the location-or-description
                /// plus amount-list shape. Inside this class the unqualified name
                /// Sch80DeductAmtDtlsJson resolves to the nested type declared at the end.
                /// </summary>
                public class DeductBackStatesUs80_IB_4_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductBackDisttUs80_IB_5_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductMultiplexUs80_IB_7A_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductConvCentUs80_IB_7B_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductCmpnyCarryUs80_IB_8A_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductMinOilUs80_IB_9_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductHousUs80_IB_10_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductColdChainUs80_IB_11_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductFruitVegUs80_IB_11A_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductFoodGrainUs80_IB_11A_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductRurHospUs80_IB_11B_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductHospAnyAreaUs80IB_11C_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                /// <summary>
                /// Schedule80_ICJSon declares its own type with this same name. The two are
                /// different types, because each resolves within its own enclosing class.
                /// </summary>
                public class Sch80DeductAmtDtlsJson
                {
                    public Int64 DeductAmountSec80 { get; set; }

                }
            }

            /// <summary>
            /// Same pattern again, with a section code, one optional grouped object and a total.
            /// </summary>
            public class Schedule80_ICJSon
            {
                public string Sch80SectionCode { get; set; }

                /// <summary>
                /// Holds eight optional per-state objects plus their own total; it is left out when
                /// null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInNorthEastJSon DeductInNorthEast { get; set; }

                /// <summary>
                /// A separate value from DeductInNorthEast.TotDeductInNorthEast. The code does not
                /// link the two, so the caller must keep them consistent.
                /// </summary>
                public Int64 TotSchedule80_IC { get; set; }

                /// <summary>
                /// These three classes share the location-or-description plus amount-list shape
                /// with the classes inside DeductInNorthEastJSon.
                /// </summary>
                public class DeductInSikkim_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductInHimachalP_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                public class DeductInUttaranchal_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                }
                /// <summary>
                /// This is the amount type used by every list in this class, including the lists in
                /// the classes nested inside DeductInNorthEastJSon, which find it through the
                /// enclosing scope.
                /// </summary>
                public class Sch80DeductAmtDtlsJson
                {
                    public Int64 DeductAmountSec80 { get; set; }

                }

                /// <summary>
                /// Each property is an object of its own class, and any that is null is left out.
                /// For example, with only Assam_Und set, the output holds "Assam_Und" and
                /// "TotDeductInNorthEast" and no other keys.
                /// </summary>
                public class DeductInNorthEastJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Assam_UndJson Assam_Und { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ArunachalPradesh_UndJson ArunachalPradesh_Und { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Manipur_UndJson Manipur_Und { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Mizoram_UndJson Mizoram_Und { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Meghalaya_UndJson Meghalaya_Und { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Nagaland_UndJson Nagaland_Und { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Tripura_UndJson Tripura_Und { get; set; }

                    /// <summary>
                    /// A Sikkim_UndJson nested here is a different type from DeductInSikkim_UndJSon
                    /// declared one level up, although both have the same JSON shape.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sikkim_UndJson Sikkim_Und { get; set; }

                    /// <summary>
                    /// Entered by the caller, not summed from the eight state objects, and written
                    /// even when 0.
                    /// </summary>
                    public Int64 TotDeductInNorthEast { get; set; }

                    /// <summary>
                    /// The eight state classes below differ only in name, and each serializes as a
                    /// code plus a list of amounts.
                    /// </summary>
                    public class Assam_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }

                    }
                    public class Sikkim_UndJson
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
                }
            }

            /// <summary>
            /// Holds two blocks with matching amount properties. Only the block under
            /// UsrDeductUndChapVIA can carry Section80MDtls entries.
            /// </summary>
            public class ScheduleVIAJSon
            {
                /// <summary>
                /// Either block may be null and is then omitted, so the JSON can contain one block,
                /// both blocks or neither.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UsrDeductUndChapVIAJSon UsrDeductUndChapVIA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUndChapVIAJSon DeductUndChapVIA { get; set; }

                /// <summary>
                /// Every Int64 property has no attribute and so is always written, as 0 when unset.
                /// </summary>
                public class UsrDeductUndChapVIAJSon
                {
                    public Int64 Section80G { get; set; }
                    public Int64 Section80GGA { get; set; }
                    public Int64 Section80GGB { get; set; }
                    public Int64 Section80GGC { get; set; }
                    /// <summary>
                    /// A subtotal kept as a plain property. Nothing here adds Section80G,
                    /// Section80GGA, Section80GGB and Section80GGC into it.
                    /// </summary>
                    public Int64 TotPartBchapterVIA { get; set; }
                    public Int64 Section80IA { get; set; }
                    public Int64 Section80IAB { get; set; }
                    public Int64 Section80IAC { get; set; }
                    public Int64 Section80IBA { get; set; }
                    public Int64 Section80IB { get; set; }
                    public Int64 Section80IC { get; set; }
                    public Int64 Section80JJA { get; set; }
                    public Int64 Section80JJAA { get; set; }
                    public Int64 Section80LA { get; set; }

                    /// <summary>
                    /// The underscore and suffix are part of the JSON key, so the key is
                    /// "Section80LA_1A" exactly.
                    /// </summary>
                    public Int64 Section80LA_1A { get; set; }

                    /// <summary>
                    /// Itemized entries that appear only in this block. A null list is omitted, and
                    /// nothing here checks that the entries add up to Section80M.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Section80MDtlsJson> Section80MDtls { get; set; }

                    public Int64 Section80M { get; set; }
                    public Int64 Section80M_OS { get; set; }
                    public Int64 Section80M_BP { get; set; }
                    public Int64 Section80PA { get; set; }
                    public Int64 TotPartCchapterVIA { get; set; }
                    /// <summary>
                    /// A grand total kept as a separate value. The caller must set it to match the
                    /// two part totals if it is meant to equal them.
                    /// </summary>
                    public Int64 TotalChapVIADeductions { get; set; }

                    /// <summary>
                    /// Each entry pairs a whole-number amount with two text fields.
                    /// </summary>
                    public class Section80MDtlsJson
                    {
                        /// <summary>
                        /// Declared as a string rather than a DateTime, so this class does not
                        /// check or convert its format.
                        /// </summary>
                        public string Section80MDate { get; set; }

                        public Int64 Section80MAmnt { get; set; }

                        public string Section80MType { get; set; }

                    }
                }

                /// <summary>
                /// Has the same keys as UsrDeductUndChapVIAJSon minus Section80MDtls. The two
                /// classes are not related by inheritance, so values must be copied field by field.
                /// </summary>
                public class DeductUndChapVIAJSon
                {
                    public Int64 Section80G { get; set; }
                    public Int64 Section80GGA { get; set; }
                    public Int64 Section80GGB { get; set; }
                    public Int64 Section80GGC { get; set; }
                    public Int64 TotPartBchapterVIA { get; set; }
                    public Int64 Section80IA { get; set; }
                    public Int64 Section80IAB { get; set; }
                    public Int64 Section80IAC { get; set; }
                    public Int64 Section80IBA { get; set; }
                    public Int64 Section80IB { get; set; }
                    public Int64 Section80IC { get; set; }
                    public Int64 Section80JJA { get; set; }
                    public Int64 Section80JJAA { get; set; }
                    public Int64 Section80LA { get; set; }

                    public Int64 Section80LA_1A { get; set; }
                    public Int64 Section80M { get; set; }
                    public Int64 Section80M_OS { get; set; }
                    public Int64 Section80M_BP { get; set; }
                    public Int64 Section80PA { get; set; }
                    public Int64 TotPartCchapterVIA { get; set; }
                    public Int64 TotalChapVIADeductions { get; set; }

                }


            }

            /// <summary>
            /// Carries a list of firms and two totals, which the caller must set to match the list.
            /// </summary>
            public class ScheduleIFJSon
            {
                /// <summary>
                /// Unlike most lists in this document, this one has no Ignore attribute, so a null
                /// list is written as "PartnerFirmDetails":null with default settings.
                /// </summary>
                public List<PartnerFirmDetailsJSon> PartnerFirmDetails { get; set; }

                /// <summary>
                /// Stored, not computed. Firms with ProfitShareAmt 1000 and 2500 still leave this
                /// at 0 unless it is set to 3500.
                /// </summary>
                public Int64 TotalProfitShareAmt { get; set; }
                public Int64 TotalFirmCapBalOn31Mar { get; set; }

                /// <summary>
                /// One entry per firm. Text fields serialize as null when unset, and Int64 fields
                /// as 0.
                /// </summary>
                public class PartnerFirmDetailsJSon
                {
                    public string FirmName { get; set; }

                    public string FirmType { get; set; }
                    public string FirmPAN { get; set; }
                    /// <summary>
                    /// The flag fields are free strings, and this class enforces no set of allowed
                    /// values.
                    /// </summary>
                    public string IsLiableToAudit { get; set; }
                    public string Sec92EFirmFlag { get; set; }
                    /// <summary>
                    /// An Int64, so it holds whole-number percentages only. Compare SplRatePercent,
                    /// which is a double.
                    /// </summary>
                    public Int64 ProfitSharePercent { get; set; }
                    public Int64 ProfitShareAmt { get; set; }
                    public Int64 IntrstAmtDueOrRecv { get; set; }
                    public Int64 FirmCapBalOn31Mar { get; set; }


                }

            }

            /// <summary>
            /// A list of code, rate and amount rows plus two totals that nothing here derives from
            /// the rows.
            /// </summary>
            public class ScheduleSIJSon
            {
                /// <summary>
                /// Omitted when null. The empty constructor does not create the list, so it stays
                /// null until assigned.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJSon> SplCodeRateTax { get; set; }

                public Int64 TotSplRateInc { get; set; }
                public Int64 TotSplRateIncTax { get; set; }

                /// <summary>
                /// Has an empty body, so every property keeps its default value: null for the list
                /// and 0 for the totals.
                /// </summary>
                public ScheduleSIJSon()
                {
                }

            }
            /// <summary>
            /// Declared directly in ITRJSon rather than inside ScheduleSIJSon, and it is the row
            /// type of SplCodeRateTax.
            /// </summary>
            public class SplCodeRateTaxJSon
            {
                /// <summary>
                /// Typed as object, so deserializing accepts any JSON value here, and serializing
                /// writes whatever value was assigned.
                /// </summary>
                public object SecCode { get; set; }
                /// <summary>
                /// A double, so it can hold fractional rates such as 2.5. The code does not compute
                /// SplRateIncTax from this rate and SplRateInc.
                /// </summary>
                public double SplRatePercent { get; set; }
                public Int64 SplRateInc { get; set; }
                public Int64 SplRateIncTax { get; set; }
            }

            public partial class ScheduleEIJSon
            {
                /// <summary>
                /// Partial, so the properties shown here are joined by any members that other
                /// partial declarations add.
                /// </summary>
                public Int64 InterestInc { get; set; }

                public Int64 GrossAgriRecpt { get; set; }
                public Int64 ExpIncAgri { get; set; }
                public Int64 UnabAgriLossPrev8 { get; set; }
                public Int64 NetAgriIncRelateToRule7 { get; set; }
                /// <summary>
                /// Held independently of GrossAgriRecpt, ExpIncAgri and UnabAgriLossPrev8. Nothing
                /// here derives one from the others.
                /// </summary>
                public Int64 NetAgriIncOrOthrIncRule7 { get; set; }

                /// <summary>
                /// A wrapper holding only a list of land details, and it is omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJSon ExcNetAgriInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJSon OthersInc { get; set; }
                /// <summary>
                /// A plain amount written next to the optional OthersInc object. The code does not
                /// tie it to the sum of any entries.
                /// </summary>
                public Int64 Others { get; set; }

                /// <summary>
                /// An object of a class that is not declared in this document, left out when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJSon IncNotChrgblAsPerDTAA { get; set; }

                public Int64 IncChrgblAsPerDTAA { get; set; }
                public Int64 PassThrIncNotChrgblTax { get; set; }

                /// <summary>
                /// Stored as given rather than summed from the fields above.
                /// </summary>
                public Int64 TotalExemptInc { get; set; }

                /// <summary>
                /// Each entry describes a piece of land. A null list is omitted from the wrapper
                /// object.
                /// </summary>
                public class ExcNetAgriIncJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExcNetAgriIncDtlsJSon> ExcNetAgriIncDtls { get; set; }
                    public class ExcNetAgriIncDtlsJSon
                    {
                        public string NameOfDistrict { get; set; }
                        /// <summary>
                        /// Held as an Int64, so the JSON must carry it as a number, not a quoted
                        /// string.
                        /// </summary>
                        public Int64 PinCode { get; set; }
                        /// <summary>
                        /// A double, so it accepts fractional measurements.
                        /// </summary>
                        public double MeasurementOfLand { get; set; }
                        public string AgriLandOwnedFlag { get; set; }
                        public string AgriLandIrrigatedFlag { get; set; }
                    }
                }
                public partial class OthersIncJSon
                {
                    /// <summary>
                    /// Omitted when null. The entry class is partial, so other parts can add
                    /// members to each entry.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersIncDtlEiJson> OthersIncDtls { get; set; }
                    public partial class OthersIncDtlEiJson
                    {
                        public string Category { get; set; }
                        /// <summary>
                        /// Newtonsoft calls a public method named ShouldSerialize plus the property
                        /// name before writing that property. Here the key is dropped when Category
                        /// is null or "".
                        /// </summary>
                        public Boolean ShouldSerializeCategory()
                        {
                            return !String.IsNullOrEmpty(Category);
                        }
                        public string SubCategory { get; set; }
                        /// <summary>
                        /// Works like ShouldSerializeCategory, so SubCategory "A" is written while
                        /// "" or null leaves the key out.
                        /// </summary>
                        public Boolean ShouldSerializeSubCategory()
                        {
                            return !String.IsNullOrEmpty(SubCategory);
                        }
                        /// <summary>
                        /// Has no ShouldSerialize method or attribute, so with default settings a
                        /// null Description is still written as null.
                        /// </summary>
                        public string Description { get; set; }
                    }
                }
            }

        }
    
        }
    }
