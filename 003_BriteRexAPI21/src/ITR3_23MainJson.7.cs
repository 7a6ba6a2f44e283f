/*
 * These classes map further return schedules to JSON through Newtonsoft.Json and hold data only,
 * with no calculation. Two mechanisms decide what gets written: a [JsonProperty(NullValueHandling
 * = NullValueHandling.Ignore)] attribute drops a property whose value is null, and a public bool
 * ShouldSerializeX() method is found by Json.NET by its name and is asked before property X is
 * written. Properties with neither follow the serializer's own settings, and long fields always
 * write their value, 0 included. Totals sit next to their detail rows as plain stored numbers, so
 * whatever fills these objects must keep them consistent.
 */
using Microsoft.CSharp;
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3_23MainJson
    {
        public partial class ITRJSon
        {
            public partial class Schedule80_IBJSon
            {
                public partial class DeductFruitVegUs80_IB_11A_UndJson
                {
                }
                /// <summary>
                /// Pairs a location or description code with a list of amount rows of the shared
                /// Sch80DeductAmtDtlsJson type, the same shape used by every per-state block below.
                /// </summary>
                public class DeductFoodGrainUs80_IB_11A_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    /// <summary>
                    /// With Ignore, a list left null leaves the key out of the JSON entirely. A
                    /// list that is set but empty is still written as []. When reading, a JSON null
                    /// is skipped and the property keeps its current value.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
            }
            /// <summary>
            /// Holds a section code, three optional single-state blocks, a grouped block for seven
            /// more states, and an overall total.
            /// </summary>
            public class Schedule80_ICJSon
            {
                /// <summary>
                /// This class and the two after it share the same two members but are separate
                /// types. A change to one shape has to be repeated in each of the others.
                /// </summary>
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
                /// Groups seven nested classes that are identical in shape, plus a total. The JSON
                /// key for each comes from the property name further down, not from the class name.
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
                    /// Nothing in this class adds up the seven state blocks into this total; it is
                    /// only a stored value, written as 0 when it was never set.
                    /// </summary>
                    public long TotDeductInNorthEast { get; set; }
                    /// <summary>
                    /// These seven properties have no NullValueHandling attribute, unlike the
                    /// Sikkim, Himachal and Uttaranchal blocks. An unset state therefore follows
                    /// the serializer settings, and under Json.NET defaults it is written as null.
                    /// </summary>
                    public Assam_UndJson Assam_Und { get; set; }
                    public ArunachalPradesh_UndJson ArunachalPradesh_Und { get; set; }
                    public Manipur_UndJson Manipur_Und { get; set; }
                    public Mizoram_UndJson Mizoram_Und { get; set; }
                    public Meghalaya_UndJson Meghalaya_Und { get; set; }
                    public Nagaland_UndJson Nagaland_Und { get; set; }
                    public Tripura_UndJson Tripura_Und { get; set; }
                }
                /// <summary>
                /// This code has no ShouldSerialize method or attribute, so with default settings a
                /// null value is written as a JSON null.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInSikkim_UndJson DeductInSikkim_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInHimachalP_UndJson DeductInHimachalP_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInUttaranchal_UndJson DeductInUttaranchal_Und { get; set; }
                /// <summary>
                /// Unlike the three blocks above, this group has no Ignore attribute, so it is
                /// written even when it is null.
                /// </summary>
                public DeductInNorthEastJson DeductInNorthEast { get; set; }
                /// <summary>
                /// This is stored as given and is not derived from the state blocks.
                /// </summary>
                public long TotSchedule80_IC { get; set; }
            }
            /// <summary>
            /// Holds two blocks with the same list of section amounts. Only the first block has the
            /// extra user-type strings and the conditional output methods.
            /// </summary>
            public class ScheduleVIAJSon
            {
                public class UsrDeductUndChapVIAJson
                {
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    public long Section80D { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDUsrType { get; set; }
                    public bool ShouldSerializeSection80DDUsrType()
                    {
                        if (Section80DDUsrType != "") { return true; }
                        return false;
                    }
                    /// <summary>
                    /// This and every other plain long in this class is always written, so a
                    /// section that was never filled appears as 0.
                    /// </summary>
                    public long Section80DD { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDBUsrType { get; set; }
                    public bool ShouldSerializeSection80DDBUsrType()
                    {
                        if (Section80DDBUsrType != "") { return true; }
                        return false;
                    }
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
                    /// These part totals and TotalChapVIADeductions sit between the section fields
                    /// as stored numbers. No member here sums the sections into them.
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
                    /// Section80JJAA is left out when it is exactly 0. Any non-zero value,
                    /// negatives included, is written. The matching field in DeductUndChapVIAJson
                    /// has no such method, so there it is written even at 0.
                    /// </summary>
                    public bool ShouldSerializeSection80JJAA()
                    {
                        if (Section80JJAA != 0) { return true; }
                        return false;
                    }
                    public long Section80QQB { get; set; }
                    public long Section80RRB { get; set; }
                    public long TotPartCchapterVIA { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80UUsrType { get; set; }
                    public bool ShouldSerializeSection80UUsrType()
                    {
                        if (Section80UUsrType != "") { return true; }
                        return false;
                    }
                    public long Section80U { get; set; }
                    public long TotPartCAandDchapterVIA { get; set; }
                    public long TotalChapVIADeductions { get; set; }
                }
                /// <summary>
                /// Has the same section fields as the user block but no user-type strings and no
                /// ShouldSerialize methods, so every field, zeros included, is always written.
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
                }
                public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }
                public DeductUndChapVIAJson DeductUndChapVIA { get; set; }
            }
            public class ScheduleAMTJSon
            {
                /// <summary>
                /// Total is a separate stored field. For example, 100, 200 and 0 in the three
                /// claims do not fill Total with 300 unless a caller sets it.
                /// </summary>
                public class AdjustmentSec115JCJson
                {
                    public long DeductClaimSec6A { get; set; }
                    public long DeductClaimSec10AA { get; set; }
                    public long DeductClaimSec35AD { get; set; }
                    public long Total { get; set; }
                }
                /// <summary>
                /// All fields in this class are plain longs with no conditions, so each is written,
                /// defaulting to 0.
                /// </summary>
                public long TotalIncItem11 { get; set; }
                public AdjustmentSec115JCJson AdjustmentSec115JC { get; set; }
                public long AdjustedUnderSec115JC { get; set; }
                public long AdjustedUnderSec115JCIFSC { get; set; }
                public long AdjustedUnderSec115JCOther { get; set; }
                public long TaxPayableUnderSec115JC { get; set; }
            }
            public class ScheduleAMTCJSon
            {
                /// <summary>
                /// One entry per assessment year. AssYr is a plain string with no check, so it is
                /// written as null when unset under default settings.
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
                /// The list of year rows is left out when null. An empty list is still written as
                /// [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }
                public string CurrAssYr { get; set; }
                /// <summary>
                /// This string has no Ignore attribute, so it needs its own IsNullOrEmpty test to
                /// drop both null and "".
                /// </summary>
                public bool ShouldSerializeCurrAssYr()
                {
                    return !string.IsNullOrEmpty(CurrAssYr);
                }
                public long CurrYrAmtCreditFwd { get; set; }
                public long CurrYrCreditCarryFwd { get; set; }
                /// <summary>
                /// These totals are stored alongside the year rows and are not computed from
                /// ScheduleAMTCDtls.
                /// </summary>
                public long TotAMTGross { get; set; }
                public long TotSetOffEys { get; set; }
                public long TotBalBF { get; set; }
                public long TotAmtCreditUtilisedCY { get; set; }
                public long TotBalAMTCreditCF { get; set; }
                public long TaxSection115JD { get; set; }
                public long AmtLiabilityAvailable { get; set; }
            }
            public class ScheduleSIJson
            {
                /// <summary>
                /// One row per special-rate code. The rate is a long, so fractional percentages
                /// cannot be held.
                /// </summary>
                public class SplCodeRateTaxJson
                {
                    public string SecCode { get; set; }
                    public long SplRatePercent { get; set; }
                    public long SplRateInc { get; set; }
                    public long SplRateIncTax { get; set; }
                    public long SplTaxIncome { get; set; }
                    /// <summary>
                    /// SplTaxIncome is dropped only when it equals 0. A negative amount still makes
                    /// the method return true and is written.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    {
                        if (SplTaxIncome == 0) { return false; } else { return true; }
                    }
                }
                /// <summary>
                /// This list has no Ignore attribute, so when null it follows the serializer
                /// settings instead of being omitted.
                /// </summary>
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                public long TotSplRateInc { get; set; }
                public long TotSplRateIncTax { get; set; }
            }
            public class ScheduleSPIJSon
            {
                /// <summary>
                /// Each person row always writes the name, relationship, amount and income head.
                /// The two identifier strings below are each written only when non-empty.
                /// </summary>
                public class SpecifiedPersonJson
                {
                    public string SpecifiedPersonName { get; set; }
                    public string PANofSpecPerson { get; set; }
                    /// <summary>
                    /// The two identifier checks are independent, so a row can carry one
                    /// identifier, both, or neither.
                    /// </summary>
                    public bool ShouldSerializePANofSpecPerson()
                    {
                        return !string.IsNullOrEmpty(PANofSpecPerson);
                    }
                    /// <summary>
                    /// Omitted when null or "", the same test as the line above written as an
                    /// if/else.
                    /// </summary>
                    public string AaadhaarOfSpecPerson { get; set; }
                    public bool ShouldSerializeAaadhaarOfSpecPerson()
                    {
                        if (string.IsNullOrEmpty(AaadhaarOfSpecPerson)) { return false; } else { return true; }
                    }
                    public string ReltnShip { get; set; }
                    public long AmtIncluded { get; set; }
                    public string HeadIncIncluded { get; set; }
                }
                /// <summary>
                /// The whole list of persons is left out when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SpecifiedPersonJson> SpecifiedPerson { get; set; }
            }
            public class ScheduleIFJSon
            {
                /// <summary>
                /// Each row is a PartnerFirmDetailsJson, which is declared beside this class rather
                /// than nested in it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PartnerFirmDetailsJson> PartnerFirmDetails { get; set; }
                /// <summary>
                /// Both totals are stored values and are not summed from PartnerFirmDetails.
                /// </summary>
                public long TotalProfitShareAmt { get; set; }
                public long TotalFirmCapBalOn31Mar { get; set; }
            }
            /// <summary>
            /// FirmName and FirmPAN are always written, even when null, while the two flags below
            /// are written only when non-empty.
            /// </summary>
            public class PartnerFirmDetailsJson
            {
                public string FirmName { get; set; }
                public string FirmPAN { get; set; }
                public string IsLiableToAudit { get; set; }
                public bool ShouldSerializeIsLiableToAudit()
                {
                    if (string.IsNullOrEmpty(IsLiableToAudit)) { return false; } else { return true; }
                }
                public string Sec92EFirmFlag { get; set; }
                public bool ShouldSerializeSec92EFirmFlag()
                {
                    if (string.IsNullOrEmpty(Sec92EFirmFlag)) { return false; } else { return true; }
                }
                /// <summary>
                /// Percent and amounts are whole-number longs and are always written, so a firm
                /// with nothing filled in shows 0 for each.
                /// </summary>
                public long ProfitSharePercent { get; set; }
                public long ProfitShareAmt { get; set; }
                public long FirmCapBalOn31Mar { get; set; }
            }
            public class ScheduleEIJSon
            {
                public class ExcNetAgriIncJson
                {
                    public class ExcNetAgriIncDtlsJson
                    {
                        public string NameOfDistrict { get; set; }
                        /// <summary>
                        /// Held as a long, so any leading zero is lost and an unset code is written
                        /// as 0.
                        /// </summary>
                        public long PinCode { get; set; }
                        public long MeasurementOfLand { get; set; }
                        /// <summary>
                        /// Both land flags are plain strings with no suppression, so under default
                        /// settings they are written as null when unset.
                        /// </summary>
                        public string AgriLandOwnedFlag { get; set; }
                        public string AgriLandIrrigatedFlag { get; set; }
                    }
                    public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }
                }
                public class IncNotChrgblAsPerDTAAJson
                {
                    public class IncNotChrgblAsPerDTAADtlsJson
                    {
                        public long AmountOfIncome { get; set; }
                        public string NatureOfIncome { get; set; }
                        /// <summary>
                        /// NatureOfIncome is dropped when null or "".
                        /// </summary>
                        public bool ShouldSerializeNatureOfIncome()
                        {
                            return !string.IsNullOrEmpty(NatureOfIncome);
                        }
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public long ArticleOfDTAA { get; set; }
                        /// <summary>
                        /// ArticleOfDTAA is dropped when it is 0, so an article number of 0 can
                        /// never be written.
                        /// </summary>
                        public bool ShouldSerializeArticleOfDTAA()
                        {
                            if (ArticleOfDTAA != 0) { return true; } else { return false; }
                        }
                        public string HeadOfIncome { get; set; }
                        public string TRCFlag { get; set; }
                        /// <summary>
                        /// TRCFlag is dropped when null or "". The country and head-of-income
                        /// strings above and below have no such check.
                        /// </summary>
                        public bool ShouldSerializeTRCFlag()
                        {
                            if (string.IsNullOrEmpty(TRCFlag)) { return false; } else { return true; }
                        }
                    }
                    public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }
                }
                public long InterestInc { get; set; }
                public long GrossAgriRecpt { get; set; }
                public long ExpIncAgri { get; set; }
                public long UnabAgriLossPrev8 { get; set; }
                /// <summary>
                /// This is an int, unlike the long amounts around it, so values beyond the int
                /// range cannot be held.
                /// </summary>
                public int AgriIncRule7and8 { get; set; }
                public long NetAgriIncOrOthrIncRule7 { get; set; }
                /// <summary>
                /// The three nested blocks marked Ignore are left out when null. The plain longs
                /// and totals in this class are always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJson ExcNetAgriInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncDtlsExemptJson OthersInc { get; set; }
                public long Others { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }
                public long IncChrgblAsPerDTAA { get; set; }
                public long PassThrIncNotChrgblTax { get; set; }
                /// <summary>
                /// TotalExemptInc is stored as given. Nothing here adds the exempt items into it.
                /// </summary>
                public long TotalExemptInc { get; set; }
            }
            public partial class SchedulePTIJson
            {
                public partial class SchedulePTIDtlsJson
                {
                    /// <summary>
                    /// This one four-amount shape is reused for house property and for each
                    /// capital-gains bucket. NetIncomeLoss is not computed from the other two
                    /// amounts.
                    /// </summary>
                    public class SchedulePTITypeJson
                    {
                        public long AmountOfInc { get; set; }
                        public long CurrYrLossShareByInvstFund { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    /// <summary>
                    /// Each of the six buckets is optional and left out when null, so a return can
                    /// fill only the buckets it needs.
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
                    public partial class IncClmdPTIJson
                    {
                        /// <summary>
                        /// These three sub-blocks use the shared SchedulePTITypeOS23FBBJson and
                        /// SchedulePTIIncExmtTypeJson types, and each is omitted when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }
                    }
                    /// <summary>
                    /// The three identifying strings have no suppression, so under default settings
                    /// they are written even when null.
                    /// </summary>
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
                    /// The three other-source blocks share the SchedulePTITypeOS23FBBJson shape
                    /// with IncClmdPTI and are each omitted when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }
                }
                /// <summary>
                /// The detail list is left out when null. Each entry then writes only the income
                /// blocks that were set.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
            }
        }
    }
}
