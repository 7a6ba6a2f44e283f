/*
 * Declares data classes, nested in ITR3U_25MainJson.ITRJSon, that Newtonsoft.Json writes to and
 * reads from JSON; with the default contract resolver each property name becomes the JSON member
 * name. Callers fill the objects and then serialize them, so totals such as TotSchedule80_IB go
 * out exactly as set and nothing here computes or checks them. Optional members are dropped in two
 * ways: JsonProperty with NullValueHandling.Ignore removes them when null, and a public
 * ShouldSerialize method named after the property removes them when empty or zero. Many nested
 * types share one shape: a code string plus a list of Sch80DeductAmtDtlsJson rows.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Serialization;
using System.Runtime.Serialization.Formatters.Binary;
using Newtonsoft.Json.Linq;

namespace BriteRex.API21
{
    public partial class ITR3U_25MainJson
    {
        public partial class ITRJSon
        {

            #region "Schedule 80-IB"
            public partial class Schedule80_IBJSon
            {
                /// <summary>
                /// This property has no NullValueHandling attribute, so when it is null the
                /// serializer's own settings decide whether it is written. The location types
                /// declared below all share its code-plus-list shape.
                /// </summary>
                public DeductFoodGrainUs80_IB_11A_UndJson DeductFoodGrainUs80_IB_11A_Und { get; set; }
                /// <summary>
                /// A plain long is written on every serialization, as 0 when it was never set.
                /// Nothing in this class adds the location lists into it.
                /// </summary>
                public long TotSchedule80_IB { get; set; }

                /// <summary>
                /// The code string has no ignore rule, so it is written even when null or "". The
                /// detail list is dropped only when null; an empty list is not null and is written
                /// as [].
                /// </summary>
                public class DeductMinOilUs80_IB_9_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    /// <summary>
                    /// The fully qualified name points to the same Sch80DeductAmtDtlsJson that the
                    /// 80-IC types below reach by its short name through the enclosing ITRJSon
                    /// scope.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ITR3U_25MainJson.ITRJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                /// <summary>
                /// Same members as DeductMinOilUs80_IB_9_UndJson but a separate type, so a change
                /// to one does not carry over to the others.
                /// </summary>
                public class DeductHousUs80_IB_10_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ITR3U_25MainJson.ITRJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                /// <summary>
                /// Same code-plus-list shape; only its null list is dropped from the output.
                /// </summary>
                public class DeductFruitVegUs80_IB_11A_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ITR3U_25MainJson.ITRJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                /// <summary>
                /// This is the only one of these nested types that is used by a property shown in
                /// this class.
                /// </summary>
                public class DeductFoodGrainUs80_IB_11A_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ITR3U_25MainJson.ITRJSon.Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
            }
            #endregion

            #region "80-IC"
            /// <summary>
            /// This class is not partial, so the members shown are all it has. Its three
            /// single-region blocks are optional, while DeductInNorthEast and the total are always
            /// handed to the serializer.
            /// </summary>
            public class Schedule80_ICJSon
            {
                /// <summary>
                /// This string has neither an ignore attribute nor a ShouldSerialize method, so it
                /// is written even when null or "".
                /// </summary>
                public string Sch80SectionCode { get; set; }

                /// <summary>
                /// When null, this block is left out of the JSON. On reading, a missing or null
                /// member leaves the property null, so callers must null-check it before reaching
                /// its list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInSikkim_UndJson DeductInSikkim_Und { get; set; }

                /// <summary>
                /// Follows the same rule as DeductInSikkim_Und: it is omitted when null and stays
                /// null after reading JSON that lacks it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInHimachalP_UndJson DeductInHimachalP_Und { get; set; }

                /// <summary>
                /// Follows the same rule again: a null Uttaranchal block produces no member at all.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInUttaranchal_UndJson DeductInUttaranchal_Und { get; set; }

                /// <summary>
                /// There is no NullValueHandling attribute here, so a null DeductInNorthEast
                /// follows the serializer's default null handling instead of being dropped like the
                /// three blocks above.
                /// </summary>
                public DeductInNorthEastJson DeductInNorthEast { get; set; }

                /// <summary>
                /// The value is stored as given; the region totals are not summed into it by this
                /// class.
                /// </summary>
                public long TotSchedule80_IC { get; set; }

                public class DeductInSikkim_UndJson
                {
                    /// <summary>
                    /// Written even when null. Only the list below is guarded by the ignore
                    /// attribute.
                    /// </summary>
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
                /// Groups seven per-state blocks of the code-plus-list shape with their own total.
                /// None of the state properties carries an ignore attribute, so unset states go
                /// through the serializer's null handling.
                /// </summary>
                public class DeductInNorthEastJson
                {
                    public Assam_UndJson Assam_Und { get; set; }
                    public ArunachalPradesh_UndJson ArunachalPradesh_Und { get; set; }
                    public Manipur_UndJson Manipur_Und { get; set; }
                    public Mizoram_UndJson Mizoram_Und { get; set; }
                    public Meghalaya_UndJson Meghalaya_Und { get; set; }
                    public Nagaland_UndJson Nagaland_Und { get; set; }
                    public Tripura_UndJson Tripura_Und { get; set; }
                    /// <summary>
                    /// Held separately from the state lists and not derived from them here; a
                    /// caller that edits a state list must update this total itself.
                    /// </summary>
                    public long TotDeductInNorthEast { get; set; }

                    /// <summary>
                    /// Each state type keeps the same rule: the code string is always written and
                    /// the list is dropped when null.
                    /// </summary>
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
                }
            }
            #endregion

            #region "Schedule VIA"
            /// <summary>
            /// Pairs two deduction blocks that cover the same section amounts. Only
            /// UsrDeductUndChapVIA carries the optional type strings, disease name and
            /// acknowledgement numbers.
            /// </summary>
            public class ScheduleVIAJSon
            {
                public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }
                public DeductUndChapVIAJson DeductUndChapVIA { get; set; }

                /// <summary>
                /// Every long here is written on each serialization, zero included, except
                /// Section80JJAA, which its ShouldSerialize method drops when it is 0.
                /// </summary>
                public class UsrDeductUndChapVIAJson
                {
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    /// <summary>
                    /// Dropped only when null. There is no ShouldSerialize check, so an empty
                    /// string is written as "".
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string PRANNum { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    public long Section80D { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDUsrType { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json finds this method by its name, ShouldSerialize plus the
                    /// property name, so renaming Section80DDUsrType alone silently loses the
                    /// check. It rejects only "": for null, null != "" is true, and the
                    /// NullValueHandling.Ignore attribute drops the member instead. Example: ""
                    /// gives false and no member; null gives true but still no member; "X" gives
                    /// true and the member is written.
                    /// </summary>
                    public bool ShouldSerializeSection80DDUsrType()
                    {
                        if (Section80DDUsrType != "")
                            return true;
                        else
                            return false;

                    }
                    public long Section80DD { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDBUsrType { get; set; }
                    /// <summary>
                    /// Uses the same two-step omission as ShouldSerializeSection80DDUsrType: this
                    /// method removes "" and the attribute removes null.
                    /// </summary>
                    public bool ShouldSerializeSection80DDBUsrType()
                    {
                        if (Section80DDBUsrType != "")
                            return true;
                        else
                            return false;
                    }
                    public string NameOfSpecDisease80DDB { get; set; }
                    /// <summary>
                    /// IsNullOrEmpty covers both null and "", which is why this property needs no
                    /// NullValueHandling attribute to stay out of the output when unset.
                    /// </summary>
                    public bool ShouldSerializeNameOfSpecDisease80DDB()
                    {
                        if (string.IsNullOrEmpty(NameOfSpecDisease80DDB))
                            return false;
                        else
                            return true;
                    }
                    public long Section80DDB { get; set; }
                    public long Section80E { get; set; }
                    public long Section80EE { get; set; }
                    public long Section80EEA { get; set; }
                    public long Section80EEB { get; set; }
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Form10BAAckNum { get; set; }
                    /// <summary>
                    /// This method and the attribute overlap, because IsNullOrEmpty already returns
                    /// false for null. Either one alone would keep a null Form10BAAckNum out of the
                    /// JSON.
                    /// </summary>
                    public bool ShouldSerializeForm10BAAckNum()
                    {
                        if (string.IsNullOrEmpty(Form10BAAckNum))
                            return false;
                        else
                            return true;
                    }
                    public long Section80GGA { get; set; }
                    public long Section80GGC { get; set; }
                    /// <summary>
                    /// Part totals and TotalChapVIADeductions are stored values; no code here sums
                    /// the section fields into them.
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
                    /// This is the only numeric member in this class with a ShouldSerialize method.
                    /// A value of 0 drops Section80JJAA, while any other value, negative included,
                    /// is written. The same field in DeductUndChapVIAJson has no such check and
                    /// always appears.
                    /// </summary>
                    public bool ShouldSerializeSection80JJAA()
                    {
                        if (Section80JJAA != 0)
                            return true;
                        else
                            return false;
                    }
                    public long Section80QQB { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Form10CCDAckNum { get; set; }
                    /// <summary>
                    /// Omits the acknowledgement number when it is null or "", the same way as
                    /// Form10BAAckNum.
                    /// </summary>
                    public bool ShouldSerializeForm10CCDAckNum()
                    {
                        if (string.IsNullOrEmpty(Form10CCDAckNum))
                            return false;
                        else
                            return true;
                    }
                    public long Section80RRB { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Form10CCEAckNum { get; set; }
                    /// <summary>
                    /// Follows the same null-or-empty rule; the paired Section80RRB amount above it
                    /// is written regardless.
                    /// </summary>
                    public bool ShouldSerializeForm10CCEAckNum()
                    {
                        if (string.IsNullOrEmpty(Form10CCEAckNum))
                            return false;
                        else
                            return true;
                    }
                    public long TotPartCchapterVIA { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long Section80U { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    public long TotPartCAandDchapterVIA { get; set; }
                    public long TotalChapVIADeductions { get; set; }
                }

                /// <summary>
                /// Holds the section amounts of UsrDeductUndChapVIAJson with none of the optional
                /// strings or checks. Each property is written on every serialization, as 0 when
                /// unset, including Section80JJAA.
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
                    public long Section80JJAA { get; set; }
                    public long Section80QQB { get; set; }
                    public long Section80RRB { get; set; }
                    public long TotPartCchapterVIA { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long Section80U { get; set; }
                    public long TotPartCAandDchapterVIA { get; set; }
                    public long TotalChapVIADeductions { get; set; }
                    /// <summary>
                    /// Declared after the totals here but before them in UsrDeductUndChapVIAJson;
                    /// both bind by name, so the position does not change which member it maps to.
                    /// </summary>
                    public long AnyOthSec80CCH { get; set; }
                }
            }
            #endregion

            #region "ScheduleAMT"
            /// <summary>
            /// Every amount is a plain long written as set. The adjustment block has no ignore
            /// attribute, so a null one follows the serializer's null handling.
            /// </summary>
            public class ScheduleAMTJSon
            {
                public long TotalIncItem11 { get; set; }
                public AdjustmentSec115JCJson  AdjustmentSec115JC { get; set; }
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
                    /// A stored value, not computed here from the three claim amounts beside it.
                    /// </summary>
                    public long Total { get; set; }
                }
            }
            #endregion

            #region "ScheduleAMTC"
            /// <summary>
            /// Carries per-year credit rows plus current-year and total figures. The Tot* members
            /// are set by callers and are not summed from the rows in this class.
            /// </summary>
            public class ScheduleAMTCJSon
            {
                public long TaxSection115JC { get; set; }
                public long TaxOthProvisions { get; set; }
                public long AmtTaxCreditAvailable { get; set; }
                /// <summary>
                /// The row list is dropped when null; an empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }
                public string CurrAssYr { get; set; }
                /// <summary>
                /// Omits CurrAssYr when it is null or "", so a schedule without a current year
                /// still serializes with all of its amounts.
                /// </summary>
                public bool ShouldSerializeCurrAssYr()
                {
                    if (string.IsNullOrEmpty(CurrAssYr))
                        return false;
                    else
                        return true;
                }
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
                /// One row per AssYr string. All five amounts are longs and are always written,
                /// zero included.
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
            #endregion

            #region "Schedule SI"
            /// <summary>
            /// The list of rate rows is optional; the two totals are always written and are not
            /// derived from the rows here.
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
                    /// A double, so a fractional rate such as 12.5 round-trips as a JSON number,
                    /// while the amounts beside it are whole longs.
                    /// </summary>
                    public double SplRatePercent { get; set; }
                    public long SplRateInc { get; set; }
                    public long SplRateIncTax { get; set; }
                    public long SplTaxIncome { get; set; }
                    /// <summary>
                    /// When SplTaxIncome is zero it is left out; any non-zero value, negative
                    /// included, is written. SplRateInc and SplRateIncTax have no such check and
                    /// appear as 0.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    {
                        if (SplTaxIncome == 0)
                            return false;
                        else
                            return true;
                    }
                }
            }
            #endregion

            #region "Schedule SPI"
            public class ScheduleSPIJSon
            {
                /// <summary>
                /// Dropped when null. Each row in the list stands alone, with no cross-row checks.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SpecifiedPersonJson> SpecifiedPerson { get; set;}
                public class SpecifiedPersonJson
                {
                    public string SpecifiedPersonName { get; set; }
                    public string PANofSpecPerson { get; set; }
                    /// <summary>
                    /// PANofSpecPerson and AaadhaarOfSpecPerson are each dropped independently when
                    /// null or "", so a row may carry either, both or neither. Name, relationship,
                    /// amount and head are always written.
                    /// </summary>
                    public bool ShouldSerializePANofSpecPerson()
                    {
                        if (string.IsNullOrEmpty(PANofSpecPerson))
                            return false;
                        else
                            return true;
                    }
                    public string AaadhaarOfSpecPerson { get; set; }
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
            #endregion
          
            #region "ScheduleIF"
            /// <summary>
            /// Totals are written as set and are not computed from PartnerFirmDetails, which is
            /// itself dropped when null.
            /// </summary>
            public class ScheduleIFJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PartnerFirmDetailsJson> PartnerFirmDetails { get; set; }
                public long TotalProfitShareAmt { get; set; }
                public long TotalFirmCapBalOn31Mar { get; set; }
            }
            /// <summary>
            /// Declared directly in ITRJSon rather than inside ScheduleIFJSon, so the list above
            /// refers to it by its short name.
            /// </summary>
            public class PartnerFirmDetailsJson
            {
                public string FirmName { get; set; }
                public string FirmPAN { get; set; }
                public string IsLiableToAudit { get; set; }
                /// <summary>
                /// An unanswered flag, null or "", produces no member rather than an empty string;
                /// Sec92EFirmFlag below follows the same rule.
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
                /// A long, so only whole-number percentages can be held; a fractional JSON value
                /// here does not deserialize into this property.
                /// </summary>
                public long ProfitSharePercent { get; set; }
                public long ProfitShareAmt { get; set; }
                public long FirmCapBalOn31Mar { get; set; }
            }
            #endregion

            #region "ScheduleEI"
            /// <summary>
            /// The three nested blocks are dropped when null. Every other amount, zero included, is
            /// always written.
            /// </summary>
            public class ScheduleEIJSon
            {
                public long InterestInc { get; set; }
                public long GrossAgriRecpt { get; set; }
                public long ExpIncAgri { get; set; }
                public long UnabAgriLossPrev8 { get; set; }
                /// <summary>
                /// An int, unlike its long neighbours, so an input value above Int32.MaxValue fails
                /// to deserialize into it.
                /// </summary>
                public int AgriIncRule7and8 { get; set; }
                public long NetAgriIncOrOthrIncRule7 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJson ExcNetAgriInc { get; set; }
                /// <summary>
                /// Like ExcNetAgriInc and IncNotChrgblAsPerDTAA, a null OthersInc produces no
                /// member; the plain Others amount beside it is always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncDtlsExemptJson OthersInc { get; set; }
                public long Others { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }
                /// <summary>
                /// This plain long is always written, even though the matching not-chargeable block
                /// above it is optional.
                /// </summary>
                public long IncChrgblAsPerDTAA { get; set; }
                public long PassThrIncNotChrgblTax { get; set; }
                public long TotalExemptInc { get; set; }

                public class ExcNetAgriIncJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }
                    public class ExcNetAgriIncDtlsJson
                    {
                        public string NameOfDistrict { get; set; }
                        /// <summary>
                        /// Held as a long, so it serializes as a JSON number and cannot keep a
                        /// leading zero.
                        /// </summary>
                        public long PinCode { get; set; }
                        /// <summary>
                        /// A double, so fractional land measurements are kept.
                        /// </summary>
                        public double MeasurementOfLand { get; set; }
                        public string AgriLandOwnedFlag { get; set; }
                        public string AgriLandIrrigatedFlag { get; set; }
                    }
                }

                public class IncNotChrgblAsPerDTAAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }
                    /// <summary>
                    /// Each row drops NatureOfIncome, ArticleOfDTAA and TRCFlag when they are null
                    /// or "". The amount, country fields and head of income are always written.
                    /// </summary>
                    public class IncNotChrgblAsPerDTAADtlsJson
                    {
                        public long AmountOfIncome { get; set; }
                        public string NatureOfIncome { get; set; }
                        public bool ShouldSerializeNatureOfIncome()
                        {
                            if (string.IsNullOrEmpty(NatureOfIncome))
                                return false;
                            else
                                return true;
                        }
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ArticleOfDTAA { get; set; }
                        public bool ShouldSerializeArticleOfDTAA()
                        {
                            if (string.IsNullOrEmpty(ArticleOfDTAA))
                                return false;
                            else
                                return true;
                        }
                        public string HeadOfIncome { get; set; }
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
            }
            #endregion

            #region "SchedulePTI"
            public partial class SchedulePTIJson
            {
                /// <summary>
                /// Dropped when null, so a schedule with no rows set produces no SchedulePTIDtls
                /// member.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }

                public partial class SchedulePTIDtlsJson
                {
                    /// <summary>
                    /// This string and the business name and PAN have no ignore rule, so they are
                    /// written even when null.
                    /// </summary>
                    public string InvstmntCvrdUs115UA115UB { get; set; }
                    public string BusinessName { get; set; }
                    public string BusinessPAN { get; set; }
                    /// <summary>
                    /// Each income block is dropped when null, so a row lists only the blocks a
                    /// caller set.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeJson IncFromHP { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncClmdPTIJson IncClmdPTI { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
                    /// <summary>
                    /// IncOthSrc, OS_Dividend and OS_Others share one type, so a change to that
                    /// type affects all three members.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }



                    public partial class SchedulePTITypeJson
                    {
                        /// <summary>
                        /// This is the type's only member; a long written as 0 when unset.
                        /// </summary>
                        public long AmountOfInc { get; set; }
                    }
                }

            }
            #endregion
        }
    }
}
