/*
 * Holds tax-schedule data as plain property bags that Json.NET maps to and from JSON, using each
 * property name as the JSON key. Most numeric values are Int64, so fractions cannot be held. No
 * method here computes anything: totals such as TotPartBchapterVIA or TotalExemptInc are stored
 * values, and the caller must fill them to match the detail rows. Two mechanisms decide what gets
 * written. NullValueHandling.Ignore drops a property whose value is null, and ShouldSerialize
 * methods, which Json.NET calls by name before writing the matching property, drop empty strings
 * or zero amounts. The classes share no state and need no call order.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR3_24MainJson
    {
        public partial class ITRJSon
        {
            //Schedule VIA
            public partial class ScheduleVIAJSon
            {
                //UnderWhSection
                public partial class UsrDeductUndChapVIAJson
                {
                    /// <summary>
                    /// On reading, a JSON null for this key is skipped and the property stays null.
                    /// On writing, a null value is left out.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDUsrType { get; set; }
                    /// <summary>
                    /// Json.NET calls this before writing Section80DDUsrType. Together with the
                    /// attribute above, the key is left out when the value is null or "" and is
                    /// written otherwise. For example, " " (a single space) is still written,
                    /// because only the exact empty string is filtered here.
                    /// </summary>
                    public bool ShouldSerializeSection80DDUsrType() { if (Section80DDUsrType != "") return true; else return false; }
                    /// <summary>
                    /// Non-nullable with no filter, so it is written even when it is 0.
                    /// </summary>
                    public Int64 Section80DD { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDBUsrType { get; set; }
                    /// <summary>
                    /// Same null-or-empty rule as the Section80DD type above, applied to
                    /// Section80DDBUsrType.
                    /// </summary>
                    public bool ShouldSerializeSection80DDBUsrType() { if (Section80DDBUsrType != "") return true; else return false; }
                    public Int64 Section80DDB { get; set; }
                    public Int64 Section80E { get; set; }
                    public Int64 Section80EE { get; set; }
                    public Int64 Section80EEA { get; set; }
                    public Int64 Section80EEB { get; set; }
                    public Int64 Section80G { get; set; }
                    public Int64 Section80GG { get; set; }
                    public Int64 Section80GGA { get; set; }
                    public Int64 Section80GGC { get; set; }
                    /// <summary>
                    /// A stored subtotal. Nothing here adds up the sections listed before it, so
                    /// whoever fills this object must set it to the sum they intend.
                    /// </summary>
                    public Int64 TotPartBchapterVIA { get; set; }
                    public Int64 Section80IA { get; set; }
                    public Int64 Section80IAB { get; set; }
                    public Int64 Section80IB { get; set; }
                    public Int64 Section80IBA { get; set; }
                    public Int64 Section80IC { get; set; }
                    public Int64 Section80JJA { get; set; }
                    public Int64 Section80JJAA { get; set; }
                    /// <summary>
                    /// Leaves Section80JJAA out of the output when it is 0 and writes it for any
                    /// other value, including negatives. DeductUndChapVIAJson has no such filter,
                    /// so there the same key is written as 0.
                    /// </summary>
                    public bool ShouldSerializeSection80JJAA() { if (Section80JJAA != 0) return true; else return false; }
                    public Int64 Section80QQB { get; set; }
                    public Int64 Section80RRB { get; set; }
                    public Int64 TotPartCchapterVIA { get; set; }
                    public Int64 Section80TTA { get; set; }
                    public Int64 Section80TTB { get; set; }
                    public Int64 Section80U { get; set; }
                    public Int64 AnyOthSec80CCH { get; set; }
                    public Int64 TotPartCAandDchapterVIA { get; set; }
                    /// <summary>
                    /// A stored grand total with no link to the part totals. Changing a section
                    /// amount does not update it.
                    /// </summary>
                    public Int64 TotalChapVIADeductions { get; set; }
                }
                /// <summary>
                /// Has no attributes and no ShouldSerialize methods, so every property in it is
                /// written on each serialization, including zero amounts.
                /// </summary>
                public class DeductUndChapVIAJson
                {
                    /// <summary>
                    /// The value stays 0 when the JSON key is missing on read, because Int64
                    /// defaults to 0.
                    /// </summary>
                    public Int64 Section80C { get; set; }
                    public Int64 Section80CCC { get; set; }
                    public Int64 Section80CCDEmployeeOrSE { get; set; }
                    public Int64 Section80CCD1B { get; set; }
                    public Int64 Section80CCDEmployer { get; set; }
                    public Int64 Section80D { get; set; }
                    public Int64 Section80DD { get; set; }
                    public Int64 Section80DDB { get; set; }
                    public Int64 Section80E { get; set; }
                    public Int64 Section80EE { get; set; }
                    public Int64 Section80EEA { get; set; }
                    public Int64 Section80EEB { get; set; }
                    public Int64 Section80G { get; set; }
                    public Int64 Section80GG { get; set; }
                    public Int64 Section80GGA { get; set; }
                    public Int64 Section80GGC { get; set; }
                    /// <summary>
                    /// A stored value, not derived from the sections above it. The caller sets it.
                    /// </summary>
                    public Int64 TotPartBchapterVIA { get; set; }
                    public Int64 Section80IA { get; set; }
                    public Int64 Section80IAB { get; set; }
                    public Int64 Section80IB { get; set; }
                    public Int64 Section80IBA { get; set; }
                    public Int64 Section80IC { get; set; }
                    public Int64 Section80JJA { get; set; }
                    public Int64 Section80JJAA { get; set; }
                    public Int64 Section80QQB { get; set; }
                    public Int64 Section80RRB { get; set; }
                    public Int64 TotPartCchapterVIA { get; set; }
                    public Int64 Section80TTA { get; set; }
                    public Int64 Section80TTB { get; set; }
                    public Int64 Section80U { get; set; }
                    /// <summary>
                    /// Stored like the other totals. Nothing checks that it equals the part sums.
                    /// </summary>
                    public Int64 TotPartCAandDchapterVIA { get; set; }
                    public Int64 TotalChapVIADeductions { get; set; }
                    /// <summary>
                    /// Plain amount with no zero filter, unlike Section80JJAA in the class above.
                    /// </summary>
                    public Int64 AnyOthSec80CCH { get; set; }
                }
            }
            //AMT Section
            public class ScheduleAMTJSon
            {
                /// <summary>
                /// Written even at 0, since the class has no filters.
                /// </summary>
                public Int64 TotalIncItem11 { get; set; }
                /// <summary>
                /// No NullValueHandling attribute, so a null here follows the serializer's own
                /// setting. Under Json.NET's default that setting writes "AdjustmentSec115JC":
                /// null.
                /// </summary>
                public AdjustmentSec115JCJson AdjustmentSec115JC { get; set; }
                /// <summary>
                /// A stored amount. Nothing here derives it from TotalIncItem11 or from the
                /// adjustment total.
                /// </summary>
                public Int64 AdjustedUnderSec115JC { get; set; }
                public Int64 AdjustedUnderSec115JCIFSC { get; set; }
                public Int64 AdjustedUnderSec115JCOther { get; set; }
                /// <summary>
                /// A stored figure with no computation in this class.
                /// </summary>
                public Int64 TaxPayableUnderSec115JC { get; set; }

                public class AdjustmentSec115JCJson
                {
                    /// <summary>
                    /// One of the three claim amounts that sit beside Total.
                    /// </summary>
                    public Int64 DeductClaimSec6A { get; set; }
                    public Int64 DeductClaimSec10AA { get; set; }
                    public Int64 DeductClaimSec35AD { get; set; }
                    /// <summary>
                    /// Not computed from the three claim amounts above it. For example, setting
                    /// those claims to 10, 20 and 30 leaves Total at whatever the caller assigned.
                    /// </summary>
                    public Int64 Total { get; set; }
                }
            }
            public class ScheduleAMTCJSon
            {
                /// <summary>
                /// Plain stored amount, always written.
                /// </summary>
                public Int64 TaxSection115JC { get; set; }
                public Int64 TaxOthProvisions { get; set; }
                /// <summary>
                /// Stored as given and not derived from the two tax figures above.
                /// </summary>
                public Int64 AmtTaxCreditAvailable { get; set; }

                /// <summary>
                /// A null list is left out, but an empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }

                public string CurrAssYr { get; set; }
                /// <summary>
                /// Leaves CurrAssYr out when it is null or "", so both cases produce no key.
                /// </summary>
                public bool ShouldSerializeCurrAssYr() { if (string.IsNullOrEmpty(CurrAssYr)) return false; else return true; }
                /// <summary>
                /// Always written, even at 0.
                /// </summary>
                public Int64 CurrYrAmtCreditFwd { get; set; }
                public Int64 CurrYrCreditCarryFwd { get; set; }

                /// <summary>
                /// The Tot fields are stored sums. Nothing here totals the ScheduleAMTCDtls rows
                /// into them.
                /// </summary>
                public Int64 TotAMTGross { get; set; }
                public Int64 TotSetOffEys { get; set; }
                public Int64 TotBalBF { get; set; }
                public Int64 TotAmtCreditUtilisedCY { get; set; }
                public Int64 TotBalAMTCreditCF { get; set; }
                /// <summary>
                /// Plain amount with no filter.
                /// </summary>
                public Int64 TaxSection115JD { get; set; }
                public Int64 AmtLiabilityAvailable { get; set; }

                /// <summary>
                /// One row of the ScheduleAMTCDtls list. None of its members is filtered.
                /// </summary>
                public class ScheduleAMTCDtlsJson
                {
                    /// <summary>
                    /// No attribute, so a null year is written according to the serializer's null
                    /// setting.
                    /// </summary>
                    public string AssYr { get; set; }
                    public Int64 AmtCreditFwd { get; set; }
                    public Int64 AmtCreditSetOfEy { get; set; }
                    public Int64 AmtCreditBalBroughtFwd { get; set; }
                    public Int64 AmtCreditUtilized { get; set; }
                    /// <summary>
                    /// A stored balance. Nothing here computes it from the other row amounts.
                    /// </summary>
                    public Int64 BalAmtCreditCarryFwd { get; set; }
                }
            }
            //SpecialTaxIncomeSection
            public class ScheduleSIJson
            {
                /// <summary>
                /// Omitted when null. An empty list serializes as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                /// <summary>
                /// Stored total. It is not summed from the SplCodeRateTax rows.
                /// </summary>
                public Int64 TotSplRateInc { get; set; }
                public Int64 TotSplRateIncTax { get; set; }

                public class SplCodeRateTaxJson
                {
                    /// <summary>
                    /// Always written, because there is no filter.
                    /// </summary>
                    public string SecCode { get; set; }
                    /// <summary>
                    /// Int64, so only whole-number percentages fit. A rate such as 7.5 cannot be
                    /// held.
                    /// </summary>
                    public Int64 SplRatePercent { get; set; }
                    public Int64 SplRateInc { get; set; }
                    /// <summary>
                    /// A stored tax figure. Nothing here multiplies the rate by the income.
                    /// </summary>
                    public Int64 SplRateIncTax { get; set; }

                    public Int64 SplTaxIncome { get; set; }
                    /// <summary>
                    /// Drops SplTaxIncome when it is exactly 0 and writes it for any other value.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome() { if (SplTaxIncome == 0) return false; else return true; }
                }
            }
            //Persons on whose behalf income is to be included
            public class ScheduleSPIJSon
            {
                /// <summary>
                /// Omitted when null, written as [] when empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SpecifiedPersonJson> SpecifiedPerson { get; set; }

                public class SpecifiedPersonJson
                {
                    /// <summary>
                    /// Has no filter, so the name is written even when null or empty.
                    /// </summary>
                    public string SpecifiedPersonName { get; set; }

                    public string PANofSpecPerson { get; set; }
                    /// <summary>
                    /// The PAN key is left out when it is null or "".
                    /// </summary>
                    public bool ShouldSerializePANofSpecPerson() { if (string.IsNullOrEmpty(PANofSpecPerson)) return false; else return true; }

                    public string AaadhaarOfSpecPerson { get; set; }

                    /// <summary>
                    /// The same null-or-empty rule, applied to AaadhaarOfSpecPerson.
                    /// </summary>
                    public bool ShouldSerializeAaadhaarOfSpecPerson() { if (string.IsNullOrEmpty(AaadhaarOfSpecPerson)) return false; else return true; }
                    /// <summary>
                    /// Always written, including as null under the serializer's default null
                    /// handling.
                    /// </summary>
                    public string ReltnShip { get; set; }
                    /// <summary>
                    /// Always written, even at 0.
                    /// </summary>
                    public Int64 AmtIncluded { get; set; }
                    public string HeadIncIncluded { get; set; }
                }
            }
            public class ScheduleIFJSon
            {
                /// <summary>
                /// Each entry uses PartnerFirmDetailsJson, which is declared beside this class
                /// rather than inside it. A null list is omitted.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PartnerFirmDetailsJson> PartnerFirmDetails { get; set; }
                /// <summary>
                /// A stored total. Nothing sums ProfitShareAmt over the list.
                /// </summary>
                public Int64 TotalProfitShareAmt { get; set; }
                public Int64 TotalFirmCapBalOn31Mar { get; set; }
            }
            public class PartnerFirmDetailsJson
            {
                /// <summary>
                /// Written on every serialization, because there is no filter.
                /// </summary>
                public string FirmName { get; set; }
                public string FirmPAN { get; set; }

                public string IsLiableToAudit { get; set; }
                /// <summary>
                /// Leaves IsLiableToAudit out when it is null or "".
                /// </summary>
                public bool ShouldSerializeIsLiableToAudit() { if (string.IsNullOrEmpty(IsLiableToAudit)) return false; else return true; }


                public string Sec92EFirmFlag { get; set; }
                /// <summary>
                /// Leaves Sec92EFirmFlag out when it is null or "".
                /// </summary>
                public bool ShouldSerializeSec92EFirmFlag() { if (string.IsNullOrEmpty(Sec92EFirmFlag)) return false; else return true; }
                /// <summary>
                /// Int64, so only whole-number percentages fit.
                /// </summary>
                public Int64 ProfitSharePercent { get; set; }
                public Int64 ProfitShareAmt { get; set; }
                /// <summary>
                /// Always written, even at 0.
                /// </summary>
                public Int64 FirmCapBalOn31Mar { get; set; }

            }
            //Exempt Income Section

            public class ScheduleEIJSon
            {
                //IncomeItem 4
                public Int64 InterestInc { get; set; }

                //IncomeItem 5
                public Int64 GrossAgriRecpt { get; set; }
                /// <summary>
                /// Written even at 0, like the other plain amounts in this class.
                /// </summary>
                public Int64 ExpIncAgri { get; set; }
                public Int64 UnabAgriLossPrev8 { get; set; }
                /// <summary>
                /// Declared as int rather than Int64, so it holds at most 2,147,483,647. A larger
                /// JSON number fails to read into it.
                /// </summary>
                public int AgriIncRule7and8 { get; set; }
                /// <summary>
                /// A stored result. Nothing here computes it from the gross receipts, the expenses
                /// or the prior losses.
                /// </summary>
                public Int64 NetAgriIncOrOthrIncRule7 { get; set; }

                /// <summary>
                /// The nested object is left out when null. When present, it carries a list that is
                /// itself left out when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJson ExcNetAgriInc { get; set; }
                public class ExcNetAgriIncJson
                {
                    /// <summary>
                    /// A null list is omitted, and an empty list is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }
                    public class ExcNetAgriIncDtlsJson
                    {
                        public string NameOfDistrict { get; set; }
                        /// <summary>
                        /// Numeric, so any leading zero in the JSON value cannot be kept. The value
                        /// is written back without it.
                        /// </summary>
                        public Int64 PinCode { get; set; }
                        public Int64 MeasurementOfLand { get; set; }
                        /// <summary>
                        /// Stored as a string. Nothing here limits which values it may take.
                        /// </summary>
                        public string AgriLandOwnedFlag { get; set; }
                        public string AgriLandIrrigatedFlag { get; set; }
                    }
                }

                //IncomeItem 6

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncDtlsExemptJson OthersInc { get; set; }
                /// <summary>
                /// A separate amount that sits beside the OthersInc object. Nothing here ties the
                /// two together.
                /// </summary>
                public Int64 Others { get; set; }

                /// <summary>
                /// Omitted when null. Its list of detail rows follows the same rule.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }
                /// <summary>
                /// Plain amount, always written.
                /// </summary>
                public Int64 IncChrgblAsPerDTAA { get; set; }

                public Int64 PassThrIncNotChrgblTax { get; set; }
                /// <summary>
                /// Stored total. It is not summed from the fields above.
                /// </summary>
                public Int64 TotalExemptInc { get; set; }

                /// <summary>
                /// Wraps a single list so the JSON has an object level above the detail rows.
                /// </summary>
                public class IncNotChrgblAsPerDTAAJson
                {
                    /// <summary>
                    /// A null list is omitted, and an empty list is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }

                    public class IncNotChrgblAsPerDTAADtlsJson
                    {
                        /// <summary>
                        /// Always written, even at 0.
                        /// </summary>
                        public Int64 AmountOfIncome { get; set; }
                        public string NatureOfIncome { get; set; }
                        /// <summary>
                        /// Leaves NatureOfIncome out when it is null or "".
                        /// </summary>
                        public bool ShouldSerializeNatureOfIncome() { if (string.IsNullOrEmpty(NatureOfIncome)) return false; else return true; }
                        /// <summary>
                        /// This field and the country code below have no filter, so both are always
                        /// written.
                        /// </summary>
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }

                        public string ArticleOfDTAA { get; set; }
                        /// <summary>
                        /// Leaves ArticleOfDTAA out when it is null or "".
                        /// </summary>
                        public bool ShouldSerializeArticleOfDTAA() { if (string.IsNullOrEmpty(ArticleOfDTAA)) return false; else return true; }
                        /// <summary>
                        /// Always written, because there is no filter.
                        /// </summary>
                        public string HeadOfIncome { get; set; }

                        public string TRCFlag { get; set; }

                        /// <summary>
                        /// Leaves TRCFlag out when it is null or "".
                        /// </summary>
                        public bool ShouldSerializeTRCFlag() { if (string.IsNullOrEmpty(TRCFlag)) return false; else return true; }
                    }
                }
            }
            //Partner Income Taxed At Special Rate
            public class SchedulePTIJson
            {
                /// <summary>
                /// Omitted when null, written as [] when empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
                public class SchedulePTIDtlsJson
                {
                    /// <summary>
                    /// A string with no filter. A null value is written according to the
                    /// serializer's null setting.
                    /// </summary>
                    public string InvstmntCvrdUs115UA115UB { get; set; }

                    public string BusinessName { get; set; }
                    /// <summary>
                    /// Always written, like BusinessName.
                    /// </summary>
                    public string BusinessPAN { get; set; }
                    //Income From House Property
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeJson IncFromHP { get; set; }

                    //Capital Gains
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                    /// <summary>
                    /// All six income objects are left out when null, so only the filled ones
                    /// appear in the output.
                    /// </summary>
                    public class CapitalGainsPTIJson
                    {
                        /// <summary>
                        /// Uses the four-amount shape that includes CurrYrLossShareByInvstFund.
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
                    //Income Claimed Exempt
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncClmdPTIJson IncClmdPTI { get; set; }
                    /// <summary>
                    /// Mixes two shapes. The 23FBB entries use the three-amount shape, and the
                    /// section-detail entries use the coded shape.
                    /// </summary>
                    public class IncClmdPTIJson
                    {
                        /// <summary>
                        /// Left out when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }

                        /// <summary>
                        /// Left out when null, independently of TotalSec23FBB.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }

                        //Income Exempt under Section 10
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }
                        /// <summary>
                        /// Omitted when null, like SecBIncExmptDtl.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }

                    }
                    //Income From Other Sources
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
                    /// <summary>
                    /// Uses the three-amount shape with no loss-share field, and is omitted when
                    /// null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
                    /// <summary>
                    /// Omitted when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }
                    /// <summary>
                    /// The four-amount shape. All of its fields are written even at 0.
                    /// </summary>
                    public class SchedulePTITypeJson
                    {
                        public Int64 AmountOfInc { get; set; }
                        public Int64 CurrYrLossShareByInvstFund { get; set; }
                        public Int64 NetIncomeLoss { get; set; }
                        /// <summary>
                        /// Always written, even at 0.
                        /// </summary>
                        public Int64 TDSAmount { get; set; }
                    }
                    /// <summary>
                    /// The same as SchedulePTITypeJson but without CurrYrLossShareByInvstFund, so
                    /// that key never appears in these entries.
                    /// </summary>
                    public class SchedulePTITypeOS23FBBJson
                    {
                        public Int64 AmountOfInc { get; set; }
                        public Int64 NetIncomeLoss { get; set; }
                        public Int64 TDSAmount { get; set; }
                    }

                    /// <summary>
                    /// Pairs a SectionCode string with one four-amount detail object.
                    /// </summary>
                    public class SchedulePTIIncExmtTypeJson
                    {
                        /// <summary>
                        /// Always written, because there is no filter.
                        /// </summary>
                        public string SectionCode { get; set; }
                        /// <summary>
                        /// Left out when null, in which case only SectionCode remains in the entry.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson SecBCIncExmptDtl { get; set; }

                    }
                }
            }

            //Payments And Taxes Paid Section
            public class ScheduleTPSAJson
            {
                /// <summary>
                /// Always written, even at 0.
                /// </summary>
                public Int64 AmtPrimaryAdjUs92CE_2A { get; set; }

                /// <summary>
                /// A non-nullable Int64 holds no null, so on writing it is still output at 0. On
                /// reading, a JSON null for this key is skipped and the value stays 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Int64 AdditionalIncTax18PercAbove { get; set; }

                /// <summary>
                /// This amount and the cess below are stored as given. Nothing here derives them.
                /// </summary>
                public Int64 Surcharge12Perc { get; set; }
                public Int64 HealthEducationCess { get; set; }

                /// <summary>
                /// A stored total. Nothing here sums the tax, surcharge and cess into it.
                /// </summary>
                public Int64 TotalAdditionalTax { get; set; }

                /// <summary>
                /// Plain amount, always written.
                /// </summary>
                public Int64 TaxesPaid { get; set; }

                /// <summary>
                /// A stored figure. It is not computed from TotalAdditionalTax and TaxesPaid.
                /// </summary>
                public Int64 NetTaxPayable { get; set; }

                /// <summary>
                /// Omitted when null, written as [] when empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }

                /// <summary>
                /// A stored total. It is not summed from the Amount values in DtlsTaxesPaid.
                /// </summary>
                public Int64 TotalAmountDeposited { get; set; }
                /// <summary>
                /// One deposit row. None of its fields is filtered.
                /// </summary>
                public class DtlsTaxesPaidJson
                {
                    /// <summary>
                    /// Kept as a string, so leading zeros are preserved.
                    /// </summary>
                    public string BSRCode { get; set; }
                    public string BankBranchName { get; set; }
                    /// <summary>
                    /// Kept as text and never parsed, so the date format is whatever the caller
                    /// supplies.
                    /// </summary>
                    public string DateDep { get; set; }
                    /// <summary>
                    /// Numeric, so any leading zero cannot be kept.
                    /// </summary>
                    public Int64 SrlNoOfChaln { get; set; }
                    /// <summary>
                    /// Always written, even at 0.
                    /// </summary>
                    public Int64 Amount { get; set; }
                }
            }

            //Foreign Source Income And Tax Relief
            public class ScheduleFSIJson
            {
                /// <summary>
                /// Omitted when null, written as [] when empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
                /// <summary>
                /// One country entry. It holds the five income heads plus a country-wise total.
                /// </summary>
                public class ScheduleFSIDtlsJson
                {
                    public string CountryName { get; set; }
                    /// <summary>
                    /// Always written, like CountryName and TaxIdentificationNo.
                    /// </summary>
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }

                    /// <summary>
                    /// The income-head objects have no null attribute, so a null one is written
                    /// according to the serializer's setting rather than being dropped.
                    /// </summary>
                    public ScheduleFSIIncType IncFromSal { get; set; }
                    public ScheduleFSIIncType IncFromHP { get; set; }
                    public ScheduleFSIIncType IncFromBusiness { get; set; }
                    public ScheduleFSIIncType IncCapGain { get; set; }
                    public ScheduleFSIIncType IncOthSrc { get; set; }

                    /// <summary>
                    /// A stored total. Nothing here sums the five heads into it.
                    /// </summary>
                    public TotalScheduleFSIIncTypeJSon TotalCountryWise { get; set; }
                    /// <summary>
                    /// The per-head shape. Its four amounts are always written, and the relief
                    /// section string is conditional.
                    /// </summary>
                    public class ScheduleFSIIncType
                    {
                        public Int64 IncFrmOutsideInd { get; set; }
                        public Int64 TaxPaidOutsideInd { get; set; }
                        /// <summary>
                        /// Stored as given. Nothing here computes it from the income.
                        /// </summary>
                        public Int64 TaxPayableinInd { get; set; }
                        public Int64 TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A { get; set; }
                        /// <summary>
                        /// Leaves DTAAReliefUs90or90A out when it is null or "".
                        /// </summary>
                        public bool ShouldSerializeDTAAReliefUs90or90A() { if (string.IsNullOrEmpty(DTAAReliefUs90or90A)) return false; else return true; }

                    }
                    /// <summary>
                    /// The same four amounts as ScheduleFSIIncType but without the relief section
                    /// string.
                    /// </summary>
                    public class TotalScheduleFSIIncTypeJSon
                    {
                        public Int64 IncFrmOutsideInd { get; set; }
                        public Int64 TaxPaidOutsideInd { get; set; }
                        public Int64 TaxPayableinInd { get; set; }
                        /// <summary>
                        /// A stored sum. Nothing here adds the per-head reliefs into it.
                        /// </summary>
                        public Int64 TaxReliefinInd { get; set; }
                    }
                }
            }

            //Tax Relief In Respect Of Taxes On Income
            public class ScheduleTR1Json
            {
                /// <summary>
                /// Omitted when null, written as [] when empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJson> ScheduleTR { get; set; }

                /// <summary>
                /// Stored total, not summed from the ScheduleTR rows.
                /// </summary>
                public Int64 TotalTaxPaidOutsideIndia { get; set; }
                public Int64 TotalTaxReliefOutsideIndia { get; set; }
                /// <summary>
                /// The DTAA and non-DTAA split is stored separately, and nothing here checks it
                /// against TotalTaxReliefOutsideIndia.
                /// </summary>
                public Int64 TaxReliefOutsideIndiaDTAA { get; set; }
                public Int64 TaxReliefOutsideIndiaNotDTAA { get; set; }

                /// <summary>
                /// Always written, even when null or empty.
                /// </summary>
                public string TaxPaidOutsideIndFlg { get; set; }
                public Int64 AmtTaxRefunded { get; set; }
                /// <summary>
                /// Drops AmtTaxRefunded when it is 0 and writes it for any other value.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded() { if (AmtTaxRefunded != 0) return true; else return false; }
                public string AssmtYrTaxRelief { get; set; }
                /// <summary>
                /// Leaves AssmtYrTaxRelief out when it is null or "".
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief() { if (string.IsNullOrEmpty(AssmtYrTaxRelief)) return false; else return true; }


                /// <summary>
                /// One country row of ScheduleTR.
                /// </summary>
                public class ScheduleTRJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    public Int64 TaxPaidOutsideIndia { get; set; }
                    /// <summary>
                    /// Plain amount, always written.
                    /// </summary>
                    public Int64 TaxReliefOutsideIndia { get; set; }
                    public string ReliefClaimedUsSection { get; set; }

                    /// <summary>
                    /// Leaves ReliefClaimedUsSection out when it is null or "".
                    /// </summary>
                    public bool ShouldSerializeReliefClaimedUsSection() { if (string.IsNullOrEmpty(ReliefClaimedUsSection)) return false; else return true; }
                }
            }

            //Schedule FA
            public partial class ScheduleFAJson
            {
                /// <summary>
                /// Each of the five lists is left out when null. A list that is present but empty
                /// is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsForiegnBankJson> DetailsForiegnBank { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCustodialAccJson> DtlsForeignCustodialAcc { get; set; }
                /// <summary>
                /// Omitted when null, like the other lists in this class.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignEquityDebtInterestJson> DtlsForeignEquityDebtInterest { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCashValueInsuranceJson> DtlsForeignCashValueInsurance { get; set; }
                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsFinancialInterestJson> DetailsFinancialInterest { get; set; }
            }
        }
    }
}
