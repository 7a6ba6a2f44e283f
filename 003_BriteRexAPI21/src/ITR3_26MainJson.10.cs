/*
 * Plain data classes, nested under ITR3_26MainJson.ITRJSon, whose public properties Json.NET maps
 * onto JSON keys of the same name, so the object graph follows the JSON nesting: schedules hold
 * amounts, nested objects and lists of detail rows. No method here computes or checks a figure, so
 * totals are ordinary properties that hold whatever the caller assigned. Two Json.NET rules decide
 * what is written: NullValueHandling.Ignore drops a key whose value is null, and a public bool
 * ShouldSerializeX method is called before property X is written and drops it when it returns
 * false. Neither rule affects reading, where an absent key leaves a string null and a number 0.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR3_26MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleVIAJSon
            {
                public partial class UsrDeductUndChapVIAJson
                {
                    /// <summary>
                    /// Each long here has no omission rule, so it is always written and a deduction
                    /// of 0 appears as 0. On reading, a missing key also leaves 0, so after a round
                    /// trip 0 and absent look the same.
                    /// </summary>
                    public long Section80GGA { get; set; }
                    public long Section80GGC { get; set; }
                    /// <summary>
                    /// Nothing in this class adds the section amounts into this total, so the value
                    /// written is whatever the caller assigned, even if it disagrees with the
                    /// sections.
                    /// </summary>
                    public long TotPartBchapterVIA { get; set; }
                    public long Section80IA { get; set; }
                    public long Section80IAB { get; set; }
                    public long Section80IB { get; set; }
                    public long Section80IBA { get; set; }
                    public long Section80IC { get; set; }
                    public long Section80JJA { get; set; }
                    public long Section80JJAA { get; set; }
                    public long Section80QQB { get; set; }

                    /// <summary>
                    /// The attribute alone drops the key only for null;
                    /// ShouldSerializeForm10CCDAckNum below also drops it for an empty string, so
                    /// both null and "" leave the key out.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Form10CCDAckNum { get; set; }

                    /// <summary>
                    /// Json.NET finds this method by its name, ShouldSerialize plus the exact
                    /// property name. If either side is renamed without the other, the check is
                    /// silently skipped, and an empty string would then be written as "" because
                    /// only the attribute's null rule remains.
                    /// </summary>
                    public bool ShouldSerializeForm10CCDAckNum()
                    {
                        // string.IsNullOrEmpty treats only null and "" as empty, so a value of one
                        // space passes and is written as " ".
                        if (string.IsNullOrEmpty(Form10CCDAckNum))
                            return false;
                        else
                            return true;
                    }
                    public long Section80RRB { get; set; }

                    /// <summary>
                    /// Same pairing as Form10CCDAckNum: the attribute covers null and the method
                    /// below adds the empty-string case.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Form10CCEAckNum { get; set; }

                    public bool ShouldSerializeForm10CCEAckNum()
                    {
                        if (string.IsNullOrEmpty(Form10CCEAckNum))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Like the Part B total, this is a stored figure that is written even when 0
                    /// and is never recomputed from the sections above it.
                    /// </summary>
                    public long TotPartCchapterVIA { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long Section80U { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    public long TotPartCAandDchapterVIA { get; set; }
                    /// <summary>
                    /// The grand total is also only stored; for example, 80TTA of 10000 and 80U of
                    /// 75000 still serialize TotalChapVIADeductions as 0 unless the caller sets it.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }

                    public partial class PensionContributionFundJson
                    {
                        /// <summary>
                        /// Neither string has an omission rule, so under default serializer
                        /// settings an unset name or type is written as null rather than left out.
                        /// </summary>
                        public string TypeofIdentifier { get; set; }
                        public string NameofIdentifier { get; set; }
                        public long Amount { get; set; }
                    }

                    public partial class PRANDtlsJson
                    {
                        /// <summary>
                        /// With no attribute here, the whole omission rule lives in
                        /// ShouldSerializePRANNum: null or "" drops the key and any other text is
                        /// written as is.
                        /// </summary>
                        public string PRANNum { get; set; }

                        public bool ShouldSerializePRANNum()
                        {
                            if (string.IsNullOrEmpty(PRANNum))
                                return false;
                            else
                                return true;
                        }
                    }

                }

                public partial class DeductUndChapVIAJson
                {
                    /// <summary>
                    /// Each property below is a plain long with no omission rule, so every key is
                    /// always written, 0 included, and a key missing on reading leaves 0.
                    /// </summary>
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
                    /// <summary>
                    /// Stored beside the sections it names; no code here sums them into it.
                    /// </summary>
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
                    public long AnyOthSec80CCH { get; set; }
                }
            }

            public partial class ScheduleAMTJSon
            {               
                /// <summary>
                /// The longs in this schedule are always written. AdjustmentSec115JC has no
                /// attribute, so when unset it is written as null under default settings instead of
                /// being dropped.
                /// </summary>
                public long TotalIncItem11 { get; set; }
                public AdjustmentSec115JCJson AdjustmentSec115JC { get; set; }

                public partial class AdjustmentSec115JCJson
                {
                    /// <summary>
                    /// Total is stored next to the three claims, not derived: claims of 100, 200
                    /// and 300 still serialize Total as 0 unless the caller sets it to 600.
                    /// </summary>
                    public long DeductClaimSec6A { get; set; }
                    public long DeductClaimSec10AA { get; set; }
                    public long DeductClaimSec35AD { get; set; }
                    public long Total { get; set; }
                }

                public long AdjustedUnderSec115JC { get; set; }
                public long AdjustedUnderSec115JCIFSC { get; set; }
                public long AdjustedUnderSec115JCOther { get; set; }
                /// <summary>
                /// Written as assigned; nothing here derives it from the adjusted amounts above.
                /// </summary>
                public long TaxPayableUnderSec115JC { get; set; }
            }


            public partial class ScheduleAMTCJSon
            {
                public long TaxSection115JC { get; set; }
                public long TaxOthProvisions { get; set; }
                /// <summary>
                /// Always written, so a credit of 0 appears as 0 in the JSON.
                /// </summary>
                public long AmtTaxCreditAvailable { get; set; }
                               
                /// <summary>
                /// Ignore drops the list only when it is null; an empty list is still written as
                /// [], so it must be left null for the key to vanish.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]                                                                                                   
                public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }

                public partial class ScheduleAMTCDtlsJson
                {
                    /// <summary>
                    /// No omission rule on this string, so a row with no year is written with AssYr
                    /// null under default settings.
                    /// </summary>
                    public string AssYr { get; set; }
                    public long AmtCreditFwd { get; set; }
                    public long AmtCreditSetOfEy { get; set; }
                    public long AmtCreditBalBroughtFwd { get; set; }
                    public long AmtCreditUtilized { get; set; }
                    /// <summary>
                    /// Each row's carry-forward balance is stored as given; nothing here subtracts
                    /// the utilised credit from the brought-forward amount.
                    /// </summary>
                    public long BalAmtCreditCarryFwd { get; set; }
                }

                public string CurrAssYr { get; set; }

                /// <summary>
                /// Null or "" drops the CurrAssYr key; any other text, even a space, is written.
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
                /// <summary>
                /// The Tot* fields are stored, not summed from the ScheduleAMTCDtls rows, so they
                /// match the rows only if the caller makes them.
                /// </summary>
                public long TotAMTGross { get; set; }
                public long TotSetOffEys { get; set; }
                public long TotBalBF { get; set; }
                public long TotAmtCreditUtilisedCY { get; set; }
                public long TotBalAMTCreditCF { get; set; }
                public long TaxSection115JD { get; set; }
                public long AmtLiabilityAvailable { get; set; }
            }

            public partial class ScheduleSIJson
            {
                /// <summary>
                /// Null drops the key; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }

                public partial class SplCodeRateTaxJson
                {
                    public string SecCode { get; set; }
                    /// <summary>
                    /// A double rather than a long, so Json.NET writes it with a decimal point: 30
                    /// becomes 30.0 and 7.5 stays 7.5.
                    /// </summary>
                    public double SplRatePercent { get; set; }
                    public long SplRateInc { get; set; }
                    public long SplRateIncTax { get; set; }
                    public long SplTaxIncome { get; set; }

                    /// <summary>
                    /// The test is equality with zero, not sign: SplTaxIncome of 0 drops the key,
                    /// while 1500 or -1500 writes it. Reading JSON without the key leaves 0, so the
                    /// omission survives a round trip.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    { 
                        if(this.SplTaxIncome == 0)
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                }
                /// <summary>
                /// Both totals are always written and are not summed from the SplCodeRateTax rows.
                /// </summary>
                public long TotSplRateInc { get; set; }
                public long TotSplRateIncTax { get; set; }
            }

            public partial class ScheduleSPIJSon
            {
                /// <summary>
                /// Null drops the key; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SpecifiedPersonJson> SpecifiedPerson { get; set; }

                public partial class SpecifiedPersonJson
                {
                    /// <summary>
                    /// No omission rule, so an unset name is written as null under default
                    /// settings.
                    /// </summary>
                    public string SpecifiedPersonName { get; set; }

                    public string PANofSpecPerson { get; set; }

                    /// <summary>
                    /// The PAN and Aadhaar keys have separate checks, so a row can carry either,
                    /// both or neither.
                    /// </summary>
                    public bool ShouldSerializePANofSpecPerson()
                    {
                        if (string.IsNullOrEmpty(PANofSpecPerson))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// The JSON key comes from this property name exactly as spelled, and the
                    /// ShouldSerialize method below must repeat that spelling to be found.
                    /// </summary>
                    public string AaadhaarOfSpecPerson { get; set; }

                    public bool ShouldSerializeAaadhaarOfSpecPerson()
                    {
                        if (string.IsNullOrEmpty(AaadhaarOfSpecPerson))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// These two strings have no omission rule and are written as null when unset.
                    /// </summary>
                    public string ReltnShip { get; set; }
                    public long AmtIncluded { get; set; }
                    public string HeadIncIncluded { get; set; }
                }
            }

            public partial class ScheduleIFJSon
            {
                /// <summary>
                /// The element type is declared beside this class at the ITRJSon level, not nested
                /// inside it; a null list drops the key and an empty one is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PartnerFirmDetailsJson> PartnerFirmDetails { get; set; }

                /// <summary>
                /// Both totals are stored and always written, not summed from the partner rows.
                /// </summary>
                public long TotalProfitShareAmt { get; set; }
                public long TotalFirmCapBalOn31Mar { get; set; }
            }

            public partial class PartnerFirmDetailsJson
            {
                public string FirmName { get; set; }
                public string FirmPAN { get; set; }
                /// <summary>
                /// Null or "" drops this flag through the method below; the text itself is written
                /// unchecked.
                /// </summary>
                public string IsLiableToAudit { get; set; }

                public bool ShouldSerializeIsLiableToAudit()
                {
                    if (string.IsNullOrEmpty(IsLiableToAudit))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Same empty-string rule as IsLiableToAudit, applied to this flag on its own.
                /// </summary>
                public string Sec92EFirmFlag { get; set; }

                public bool ShouldSerializeSec92EFirmFlag()
                {
                    if (string.IsNullOrEmpty(Sec92EFirmFlag))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// A long, so it holds only whole numbers.
                /// </summary>
                public long ProfitSharePercent { get; set; }
                public long ProfitShareAmt { get; set; }
                public long FirmCapBalOn31Mar { get; set; }
            }

            public partial class ScheduleEIJSon
            {
                public long InterestInc { get; set; }
                public long GrossAgriRecpt { get; set; }
                public long ExpIncAgri { get; set; }
                public long UnabAgriLossPrev8 { get; set; }
                /// <summary>
                /// The only int in this schedule: its range stops at 2,147,483,647, and a larger
                /// JSON number fails on reading, where the long fields would not.
                /// </summary>
                public int AgriIncRule7and8 { get; set; }
                public long NetAgriIncOrOthrIncRule7 { get; set; }

                /// <summary>
                /// Null drops the key; when present, its inner list has its own null rule.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJson ExcNetAgriInc { get; set; }

                public partial class ExcNetAgriIncJson
                {
                    /// <summary>
                    /// Because this list is checked separately, an ExcNetAgriInc whose list is null
                    /// is written as an empty object {}.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }

                    public partial class ExcNetAgriIncDtlsJson
                    {
                        public string NameOfDistrict { get; set; }
                        /// <summary>
                        /// Stored as a number, so it is written without quotes.
                        /// </summary>
                        public long PinCode { get; set; }
                        /// <summary>
                        /// A double, written with a decimal point, for example 2 as 2.0.
                        /// </summary>
                        public double MeasurementOfLand { get; set; }
                        public string AgriLandOwnedFlag { get; set; }
                        public string AgriLandIrrigatedFlag { get; set; }
                    }
                }

                /// <summary>
                /// Null drops the key; the long Others beside it is always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncDtlsExemptJson OthersInc { get; set; }
                public long Others { get; set; }

                /// <summary>
                /// Null drops the key, and the inner list is again dropped separately, so a
                /// non-null holder with a null list becomes {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }

                public partial class IncNotChrgblAsPerDTAAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }

                    public partial class IncNotChrgblAsPerDTAADtlsJson
                    {
                        /// <summary>
                        /// Always written, 0 included.
                        /// </summary>
                        public long AmountOfIncome { get; set; }

                        public string NatureOfIncome { get; set; }

                        /// <summary>
                        /// Null or "" drops the key; the text is otherwise written unchecked.
                        /// </summary>
                        public bool ShouldSerializeNatureOfIncome()
                        {
                            if (string.IsNullOrEmpty(NatureOfIncome))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// These strings have no omission rule and are written as null when unset.
                        /// </summary>
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ArticleOfDTAA { get; set; }

                        /// <summary>
                        /// Same empty-string rule as NatureOfIncome, applied on its own.
                        /// </summary>
                        public bool ShouldSerializeArticleOfDTAA()
                        {
                            if (string.IsNullOrEmpty(ArticleOfDTAA))
                                return false;
                            else
                                return true;
                        }

                        public string HeadOfIncome { get; set; }
                        public string TRCFlag { get; set; }

                        /// <summary>
                        /// Null or "" drops TRCFlag, as for the other optional strings in this row.
                        /// </summary>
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
                /// These three amounts are always written and are not derived from the DTAA rows
                /// above.
                /// </summary>
                public long IncChrgblAsPerDTAA { get; set; }
                public long PassThrIncNotChrgblTax { get; set; }
                public long TotalExemptInc { get; set; }
            }

            public partial class SchedulePTIJson
            {
                /// <summary>
                /// Null drops the key; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }

                public partial class SchedulePTIDtlsJson
                {
                    /// <summary>
                    /// No omission rule on these strings, so unset values are written as null.
                    /// </summary>
                    public string InvstmntCvrdUs115UA115UB { get; set; }
                    public string BusinessName { get; set; }
                    public string BusinessPAN { get; set; }

                    /// <summary>
                    /// SchedulePTITypeJson is reused by IncFromHP, every capital-gains slot and
                    /// SecBCIncExmptDtl, so a field added to it appears in all of them.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeJson IncFromHP { get; set; }

                    public partial class SchedulePTITypeJson
                    {
                        public long AmountOfInc { get; set; }
                        public long CurrYrLossShareByInvstFund { get; set; }
                        /// <summary>
                        /// Stored, not computed from the amount and the loss share beside it.
                        /// </summary>
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }

                    public partial class CapitalGainsPTIJson
                    {
                        /// <summary>
                        /// Each of the six slots is dropped on its own when null, so a
                        /// CapitalGainsPTI with all six unset is written as {}.
                        /// </summary>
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

                    public partial class IncClmdPTIJson
                    {
                        /// <summary>
                        /// The four slots follow the same per-slot null rule, so a holder with none
                        /// set is written as {}.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }
                    }

                    public partial class SchedulePTIIncExmtTypeJson
                    {
                        /// <summary>
                        /// No omission rule, so a missing section code is written as null.
                        /// </summary>
                        public string SectionCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson SecBCIncExmptDtl { get; set; }
                    }

                    public partial class SchedulePTITypeOS23FBBJson
                    {
                        public long AmountOfInc { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }

                    /// <summary>
                    /// Each of these three slots is dropped when null and otherwise written with
                    /// all three numbers, zeros included.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }

                }
            }

            public partial class ScheduleTPSAJson
            {
                /// <summary>
                /// The amounts in this schedule are stored as assigned; nothing here adds the tax,
                /// surcharge and cess into TotalAdditionalTax or subtracts TaxesPaid to reach
                /// NetTaxPayable.
                /// </summary>
                public long AmtPrimaryAdjUs92CE_2A { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long AdditionalIncTax18PercAbove { get; set; }
                public long Surcharge12Perc { get; set; }
                public long HealthEducationCess { get; set; }
                public long TotalAdditionalTax { get; set; }
                public long TaxesPaid { get; set; }
                public long NetTaxPayable { get; set; }

                /// <summary>
                /// Null drops the key; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }
                public partial class DtlsTaxesPaidJson
                {
                    public string BSRCode { get; set; }
                    public string BankBranchName { get; set; }
                    /// <summary>
                    /// Held as text, so whatever string is assigned is written unchanged with no
                    /// date format check.
                    /// </summary>
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amount { get; set; }
                }

                /// <summary>
                /// Stored and always written; not summed from the DtlsTaxesPaid rows.
                /// </summary>
                public long TotalAmountDeposited { get; set; }
            }

            public partial class ScheduleFSIJson
            {
                /// <summary>
                /// Null drops the key; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }

                public partial class ScheduleFSIDtlsJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }

                    /// <summary>
                    /// The five income slots share one type and have no attribute, so an unset slot
                    /// is written as null under default settings instead of being dropped.
                    /// </summary>
                    public ScheduleFSIIncType IncFromSal { get; set; }

                    public ScheduleFSIIncType IncFromHP { get; set; }

                    public ScheduleFSIIncType IncFromBusiness { get; set; }

                    public ScheduleFSIIncType IncCapGain { get; set; }

                    public ScheduleFSIIncType IncOthSrc { get; set; }

                    public partial class ScheduleFSIIncType
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }

                        /// <summary>
                        /// Null or "" drops the key through the method below; any other text is
                        /// written.
                        /// </summary>
                        public string DTAAReliefUs90or90A { get; set; }

                        public bool ShouldSerializeDTAAReliefUs90or90A()
                        {
                            if (string.IsNullOrEmpty(DTAAReliefUs90or90A))
                                return false;
                            else
                                return true;
                        }

                    }

                    /// <summary>
                    /// Has the same four numbers as ScheduleFSIIncType but no relief string; the
                    /// values are stored, not summed from the five slots, and an unset total is
                    /// written as null.
                    /// </summary>
                    public TotalScheduleFSIIncTypeJSon TotalCountryWise { get; set; }

                    public partial class TotalScheduleFSIIncTypeJSon
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                    }
                }
            }

            public partial class ScheduleTR1Json
            {
                /// <summary>
                /// Null drops the key; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJson> ScheduleTR { get; set; }

                public partial class ScheduleTRJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    public long TaxPaidOutsideIndia { get; set; }
                    public long TaxReliefOutsideIndia { get; set; }
                    public string ReliefClaimedUsSection { get; set; }

                    /// <summary>
                    /// Null or "" drops the section text; the numbers in the row are always
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeReliefClaimedUsSection()
                    {
                        if (string.IsNullOrEmpty(ReliefClaimedUsSection))
                            return false;
                        else
                            return true;
                    }

                }

                /// <summary>
                /// These totals are stored and always written, not summed from the ScheduleTR rows.
                /// </summary>
                public long TotalTaxPaidOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                /// <summary>
                /// Unlike AssmtYrTaxRelief below, this flag has no omission rule and is written as
                /// null when unset.
                /// </summary>
                public string TaxPaidOutsideIndFlg { get; set; }

                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// The reverse of SplTaxIncome's test but with the same outcome: 0 drops the key
                /// and any other value, such as 2500 or -2500, is written.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                {
                    if(this.AmtTaxRefunded != 0)
                        return true;
                    else
                        return false;
                }

                public string AssmtYrTaxRelief { get; set; }

                /// <summary>
                /// Null or "" drops the key; any other text is written.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (string.IsNullOrEmpty(AssmtYrTaxRelief))
                        return false;
                    else
                        return true;
                }
            }

            public partial class ScheduleFAJson
            {
                /// <summary>
                /// Each of the four lists is left out only when null and written as [] when empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsForiegnBankJson> DetailsForiegnBank { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCustodialAccJson> DtlsForeignCustodialAcc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignEquityDebtInterestJson> DtlsForeignEquityDebtInterest { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCashValueInsuranceJson> DtlsForeignCashValueInsurance { get; set; }
            }
        }
    }
}
