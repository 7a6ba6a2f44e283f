// Nested classes that ITR3U_23MainJson's own classes use but only sibling years declare; each is
// copied from the nearest year of the same return that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR3U_23MainJson
    {
        partial class ITRJSon
        {
            // Taken from ITR3_23MainJson (BriteRex.API21.cs), the nearest year that declares it.
public class Schedule80GGAJson
{
/// <summary>
/// Json.NET leaves this key out only when the list is null; an empty list is still written as [],
/// so dropping the key needs null, not an empty list.
/// </summary>
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
/// <summary>
/// Nothing in this class sums the donation rows, so whatever fills DonationDtlsSciRsrchRuralDev
/// must also set these four totals; left unset they are written as 0, not omitted.
/// </summary>
public long TotalDonationAmtCash80GGA { get; set; }
public long TotalDonationAmtOtherMode80GGA { get; set; }
public long TotalDonationsUs80GGA { get; set; }
public long TotalEligibleDonationAmt80GGA { get; set; }
/// <summary>
/// Each row's amounts are plain longs with no conditional output, so the cash date below is the
/// only value that can drop out of a written row.
/// </summary>
public class DonationDtlsSciRsrchRuralDevJson
{
public string RelevantClauseUndrDedClaimed { get; set; }
public string NameOfDonee { get; set; }
/// <summary>
/// No null handling is set here, so under default serializer settings a row with no address writes
/// "AddressDetail": null instead of dropping the key.
/// </summary>
public AddressDetail80GJson AddressDetail { get; set; }
public string DoneePAN { get; set; }
public long DonationAmtCash { get; set; }
public string DonationAmtCashDate { get; set; }
/// <summary>
/// The date is a free string with no format check here; a null or empty value drops the key, so a
/// row can carry DonationAmtCash with no DonationAmtCashDate beside it.
/// </summary>
public bool ShouldSerializeDonationAmtCashDate() { if (!string.IsNullOrEmpty(DonationAmtCashDate)) return true; else return false; }
public long DonationAmtOtherMode { get; set; }
public long DonationAmt { get; set; }
public long EligibleDonationAmt { get; set; }
}
}
            // Taken from ITR3_23MainJson (BriteRex.API21.cs), the nearest year that declares it.
public class Schedule80RAJson
{
/// <summary>
/// Unlike the 80GGA list, this one has no NullValueHandling, so under default settings a null list
/// is written as "DonationDtlsRsrchAssctn": null rather than left out.
/// </summary>
public List<DonationDtlsRsrchAssctnJson> DonationDtlsRsrchAssctn { get; set; }
/// <summary>
/// As with 80GGA, these totals are set directly and not derived from the rows, and each one is
/// written even when it is 0.
/// </summary>
public long TotalDonationAmtCash80RA { get; set; }
public long TotalDonationAmtOtherMode80RA { get; set; }
public long TotalDonationsUs80RA { get; set; }
public long TotalEligibleDonationAmt80RA { get; set; }
/// <summary>
/// Has the same amount fields as the 80GGA row but no clause code or cash date, and no member here
/// is conditionally omitted.
/// </summary>
public class DonationDtlsRsrchAssctnJson
{
public string NameOfDonee { get; set; }
public AddressDetail80GJson AddressDetail { get; set; }
public string DoneePAN { get; set; }
public long DonationAmtCash { get; set; }
public long DonationAmtOtherMode { get; set; }
public long DonationAmt { get; set; }
public long EligibleDonationAmt { get; set; }
}
}
            // Taken from ITR3_23MainJson (BriteRex.API21.cs), the nearest year that declares it.
public class Schedule80_IAJSon
{
/// <summary>
/// The section code and total are always written; the total is a stored value, not a sum over the
/// amounts in DeductUs80_IA_4_iv.
/// </summary>
public string Sch80SectionCode { get; set; }
public DeductUs80_IA_4_ivJson DeductUs80_IA_4_iv { get; set; }
public long TotSchedule80_IA { get; set; }
/// <summary>
/// The 4_ii, 4_iii, 4_iv and 4_v classes share one shape but are distinct types, so a value built
/// as one cannot be assigned where another is expected.
/// </summary>
public class DeductUs80_IA_4_iiJson
{
public string Sch80LocOrDescCode { get; set; }
public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
}
public class DeductUs80_IA_4_iiiJson
{
public string Sch80LocOrDescCode { get; set; }
public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
}
public class DeductUs80_IA_4_ivJson
{
public string Sch80LocOrDescCode { get; set; }
public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
}
public class DeductUs80_IA_4_vJson
{
public string Sch80LocOrDescCode { get; set; }
public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
}
}
            // Taken from ITR3_23MainJson (BriteRex.API21.cs), the nearest year that declares it.
public partial class Schedule80_IBJSon
{
/// <summary>
/// This is a partial class: DeductFoodGrainUs80_IB_11A_UndJson is declared in the second part of
/// Schedule80_IBJSon further down, and both parts compile into one type.
/// </summary>
public string Sch80SectionCode { get; set; }
public DeductMinOilUs80_IB_9_UndJson DeductMinOilUs80_IB_9_Und { get; set; }
public DeductHousUs80_IB_10_UndJson DeductHousUs80_IB_10_Und { get; set; }
/// <summary>
/// Only DeductFruitVegUs80_IB_11A_Und is dropped when null; the other three blocks have no such
/// setting and are written as null when unset, under default settings.
/// </summary>
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
public DeductFruitVegUs80_IB_11A_UndJson DeductFruitVegUs80_IB_11A_Und { get; set; }
public DeductFoodGrainUs80_IB_11A_UndJson DeductFoodGrainUs80_IB_11A_Und { get; set; }
/// <summary>
/// This total is stored, not computed, so changing a block's amounts leaves it as it was until it
/// is set again.
/// </summary>
public long TotSchedule80_IB { get; set; }
/// <summary>
/// Inside each block the amount list is dropped when null, but the block itself is still written
/// with its Sch80LocOrDescCode and no list key.
/// </summary>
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
public partial class DeductFruitVegUs80_IB_11A_UndJson
{
public string Sch80LocOrDescCode { get; set; }
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
}
}
            // Taken from ITR3_23MainJson (ITR3_23MainJson.7.cs), the nearest year that declares it.
            public class Schedule80_ICJSon
            {
                /// <summary>
                /// Each state block pairs a location code with an amount list that is dropped when
                /// null; the outer properties below also drop the first three blocks when null.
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
                /// Groups seven state blocks under one key. Unlike the three blocks before it, this
                /// block and its seven state properties have no null handling, so unset states are
                /// written as null.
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
                    /// This figure is held, not summed; no code in this class adds the seven state
                    /// amount lists into it.
                    /// </summary>
                    public long TotDeductInNorthEast { get; set; }
                    public Assam_UndJson Assam_Und { get; set; }
                    public ArunachalPradesh_UndJson ArunachalPradesh_Und { get; set; }
                    public Manipur_UndJson Manipur_Und { get; set; }
                    public Mizoram_UndJson Mizoram_Und { get; set; }
                    public Meghalaya_UndJson Meghalaya_Und { get; set; }
                    public Nagaland_UndJson Nagaland_Und { get; set; }
                    public Tripura_UndJson Tripura_Und { get; set; }
                }
                /// <summary>
                /// The section code has no conditional output, so a null code is written as null.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                /// <summary>
                /// When DeductInSikkim_Und is null, the key is left out. On reading, a JSON null is
                /// skipped, which leaves the property as it was: null on a new object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInSikkim_UndJson DeductInSikkim_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInHimachalP_UndJson DeductInHimachalP_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInUttaranchal_UndJson DeductInUttaranchal_Und { get; set; }
                public DeductInNorthEastJson DeductInNorthEast { get; set; }
                /// <summary>
                /// Like the other schedule totals, this is set by whatever fills the blocks and is
                /// written even when it is 0.
                /// </summary>
                public long TotSchedule80_IC { get; set; }
            }
            // Taken from ITR3_23MainJson (ITR3_23MainJson.7.cs), the nearest year that declares it.
            public class ScheduleAMTCJSon
            {
                /// <summary>
                /// Each row's five amounts are always written, so a row with only AmtCreditFwd set
                /// still carries the other four as 0.
                /// </summary>
                public class ScheduleAMTCDtlsJson
                {
                    /// <summary>
                    /// AssYr is kept as a string, so no year format is checked here.
                    /// </summary>
                    public string AssYr { get; set; }
                    public long AmtCreditFwd { get; set; }
                    public long AmtCreditSetOfEy { get; set; }
                    public long AmtCreditBalBroughtFwd { get; set; }
                    public long AmtCreditUtilized { get; set; }
                    public long BalAmtCreditCarryFwd { get; set; }
                }
                /// <summary>
                /// These top-level figures are always written, as 0 when unset, and none of them is
                /// derived from the rows below.
                /// </summary>
                public long TaxSection115JC { get; set; }
                public long TaxOthProvisions { get; set; }
                public long AmtTaxCreditAvailable { get; set; }
                /// <summary>
                /// A null row list is left out; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }
                public string CurrAssYr { get; set; }
                /// <summary>
                /// Drops CurrAssYr when it is null or empty. An unset year therefore leaves
                /// CurrYrAmtCreditFwd and CurrYrCreditCarryFwd written as 0 with no year key beside
                /// them.
                /// </summary>
                public bool ShouldSerializeCurrAssYr()
                {
                    return !string.IsNullOrEmpty(CurrAssYr);
                }
                public long CurrYrAmtCreditFwd { get; set; }
                public long CurrYrCreditCarryFwd { get; set; }
                /// <summary>
                /// These totals are not summed from ScheduleAMTCDtls here; if a row's
                /// AmtCreditUtilized changes, TotAmtCreditUtilisedCY must be set again to match.
                /// </summary>
                public long TotAMTGross { get; set; }
                public long TotSetOffEys { get; set; }
                public long TotBalBF { get; set; }
                public long TotAmtCreditUtilisedCY { get; set; }
                public long TotBalAMTCreditCF { get; set; }
                public long TaxSection115JD { get; set; }
                public long AmtLiabilityAvailable { get; set; }
            }
            // Taken from ITR3_23MainJson (ITR3_23MainJson.7.cs), the nearest year that declares it.
            public class ScheduleAMTJSon
            {
                /// <summary>
                /// Total is stored beside the three claims and not computed from them. For example,
                /// claims of 100, 200 and 0 leave Total at 0 until it is set to 300.
                /// </summary>
                public class AdjustmentSec115JCJson
                {
                    public long DeductClaimSec6A { get; set; }
                    public long DeductClaimSec10AA { get; set; }
                    public long DeductClaimSec35AD { get; set; }
                    public long Total { get; set; }
                }
                public long TotalIncItem11 { get; set; }
                /// <summary>
                /// No null handling is set here, so an unset adjustment block is written as null
                /// while the long fields around it are written as 0.
                /// </summary>
                public AdjustmentSec115JCJson AdjustmentSec115JC { get; set; }
                /// <summary>
                /// The three AdjustedUnderSec115JC figures and TaxPayableUnderSec115JC are
                /// independent stored values; nothing here ties the IFSC and Other parts to the
                /// overall figure.
                /// </summary>
                public long AdjustedUnderSec115JC { get; set; }
                public long AdjustedUnderSec115JCIFSC { get; set; }
                public long AdjustedUnderSec115JCOther { get; set; }
                public long TaxPayableUnderSec115JC { get; set; }
            }
            // Taken from ITR3_23MainJson (ITR3_23MainJson.7.cs), the nearest year that declares it.
            public class ScheduleIFJSon
            {
                /// <summary>
                /// A null firm list is dropped, but the two totals below are always written and are
                /// not summed from the list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PartnerFirmDetailsJson> PartnerFirmDetails { get; set; }
                public long TotalProfitShareAmt { get; set; }
                public long TotalFirmCapBalOn31Mar { get; set; }
            }
            // Taken from ITR3_23MainJson (ITR3_23MainJson.7.cs), the nearest year that declares it.
            public class ScheduleSIJson
            {
                /// <summary>
                /// SplRatePercent is a long, so each row can hold only whole-number rates.
                /// </summary>
                public class SplCodeRateTaxJson
                {
                    public string SecCode { get; set; }
                    public long SplRatePercent { get; set; }
                    public long SplRateInc { get; set; }
                    public long SplRateIncTax { get; set; }
                    public long SplTaxIncome { get; set; }
                    /// <summary>
                    /// Only SplTaxIncome is conditional: 0 drops the key, while SplRateInc and
                    /// SplRateIncTax are written even at 0. Any non-zero value, negatives included,
                    /// is written.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    {
                        if (SplTaxIncome == 0) { return false; } else { return true; }
                    }
                }
                /// <summary>
                /// This list has no null handling, so under default settings a null list is written
                /// as null.
                /// </summary>
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                public long TotSplRateInc { get; set; }
                public long TotSplRateIncTax { get; set; }
            }
            // Taken from ITR3_23MainJson (ITR3_23MainJson.7.cs), the nearest year that declares it.
            public class ScheduleSPIJSon
            {
                /// <summary>
                /// PAN and Aadhaar are each dropped on their own when null or empty, so a row can
                /// carry one, both or neither.
                /// </summary>
                public class SpecifiedPersonJson
                {
                    public string SpecifiedPersonName { get; set; }
                    public string PANofSpecPerson { get; set; }
                    public bool ShouldSerializePANofSpecPerson()
                    {
                        return !string.IsNullOrEmpty(PANofSpecPerson);
                    }
                    public string AaadhaarOfSpecPerson { get; set; }
                    public bool ShouldSerializeAaadhaarOfSpecPerson()
                    {
                        if (string.IsNullOrEmpty(AaadhaarOfSpecPerson)) { return false; } else { return true; }
                    }
                    /// <summary>
                    /// ReltnShip, AmtIncluded and HeadIncIncluded have no conditional output, so
                    /// they are written as null or 0 when unset.
                    /// </summary>
                    public string ReltnShip { get; set; }
                    public long AmtIncluded { get; set; }
                    public string HeadIncIncluded { get; set; }
                }
                /// <summary>
                /// A null person list is left out; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SpecifiedPersonJson> SpecifiedPerson { get; set; }
            }
            // Taken from ITR3_23MainJson (ITR3_23MainJson.7.cs), the nearest year that declares it.
            public class ScheduleVIAJSon
            {
                /// <summary>
                /// Holds the same amounts as DeductUndChapVIAJson plus three UsrType strings;
                /// unlike that class, some of its members are written only conditionally.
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
                    /// Two checks apply together here: NullValueHandling.Ignore drops null, and
                    /// ShouldSerializeSection80DDUsrType drops "". Traced: null makes the method
                    /// return true, since null != "", but the null setting drops it; "" makes the
                    /// method return false; " " passes both and is written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDUsrType { get; set; }
                    public bool ShouldSerializeSection80DDUsrType()
                    {
                        if (Section80DDUsrType != "") { return true; }
                        return false;
                    }
                    public long Section80DD { get; set; }
                    /// <summary>
                    /// Uses the same pair of checks as Section80DDUsrType: null and "" are dropped,
                    /// and any other string, whitespace included, is written.
                    /// </summary>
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
                    /// The part totals are stored values; nothing here adds up the section amounts
                    /// above them, so editing Section80C alone leaves TotPartBchapterVIA unchanged.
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
                    /// Here Section80JJAA is dropped at 0 and written at any other value, while the
                    /// same field in DeductUndChapVIAJson is always written.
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
                    /// <summary>
                    /// Uses the same null-and-empty pair of checks as the other two UsrType
                    /// strings.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80UUsrType { get; set; }
                    public bool ShouldSerializeSection80UUsrType()
                    {
                        if (Section80UUsrType != "") { return true; }
                        return false;
                    }
                    public long Section80U { get; set; }
                    public long TotPartCAandDchapterVIA { get; set; }
                    /// <summary>
                    /// TotalChapVIADeductions is stored, not derived from the three part totals.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }
                }
                /// <summary>
                /// Every field here is a long with no conditional output, so each one is written, 0
                /// included.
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
                /// <summary>
                /// Under default settings, each block is written as null when unset; filling one
                /// does not fill the other.
                /// </summary>
                public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }
                public DeductUndChapVIAJson DeductUndChapVIA { get; set; }
            }
            // Taken from ITR3_23MainJson (ITR3_23MainJson.7.cs), the nearest year that declares it.
            /// <summary>
            /// This class sits beside ScheduleIFJSon rather than inside it, so PartnerFirmDetails
            /// refers to it by its simple name.
            /// </summary>
            public class PartnerFirmDetailsJson
            {
                /// <summary>
                /// FirmName and FirmPAN are always written, while IsLiableToAudit and
                /// Sec92EFirmFlag are each dropped when null or empty.
                /// </summary>
                public string FirmName { get; set; }
                public string FirmPAN { get; set; }
                /// <summary>
                /// The flag is held as a string, so no value check applies here; the method below
                /// treats null and "" alike.
                /// </summary>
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
                /// ProfitSharePercent is a long, so a fractional share cannot be held.
                /// ProfitShareAmt is stored beside it and is not computed from the percent.
                /// </summary>
                public long ProfitSharePercent { get; set; }
                public long ProfitShareAmt { get; set; }
                public long FirmCapBalOn31Mar { get; set; }
            }
            partial class Schedule80_IBJSon
            {
                // Taken from ITR3_23MainJson (ITR3_23MainJson.7.cs), the nearest year that declares it.
                /// <summary>
                /// Uses the same location-code and amount-list shape as the Schedule80_IC state
                /// blocks; the list is left out when null.
                /// </summary>
                public class DeductFoodGrainUs80_IB_11A_UndJson
                {
                    /// <summary>
                    /// The location code has no null handling, so under default settings a block
                    /// with no code is written with "Sch80LocOrDescCode": null.
                    /// </summary>
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
            }
        }
    }
}
