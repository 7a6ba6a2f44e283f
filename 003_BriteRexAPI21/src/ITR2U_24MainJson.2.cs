/*
 * Declares plain data classes that Newtonsoft.Json maps to and from the nested JSON of a return
 * document. They are nested under ITR2U_24MainJson.ITRJson, so each class path mirrors the JSON
 * object path. None of the classes computes anything: amounts are Int64, rates are double, and
 * dates and codes are strings carried as text with no parsing or format check. Output is trimmed
 * in two ways. NullValueHandling.Ignore drops a key whose object or list is null, and public
 * ShouldSerializeX methods, which the serializer calls before writing property X, drop zero
 * amounts or empty strings. Properties with neither rule are always written, so an unset Int64
 * appears as 0.
 */
using System;
using System.Collections.Generic;
using System.Net.Configuration;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR2U_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleCGFor23Json
            {
                public partial class LongTermCapGain23Json
                {
                    public partial class SaleofLandBuildJson
                    {
                        public partial class SaleofLandBuildDtlsJson
                        {
                            public partial class CostOfImprovementsJson
                            {
                                /// <summary>
                                /// One row of an improvement-cost list. All four members are always
                                /// written, so a row built without ImproveDate emits a null date
                                /// unless the serializer settings ignore nulls.
                                /// </summary>
                                public class CostOfImprovementsDtlsJson
                                {
                                    /// <summary>
                                    /// This is an int, not Int64 like the amounts beside it, so a
                                    /// value above 2,147,483,647 in incoming JSON cannot be read
                                    /// into it.
                                    /// </summary>
                                    public int slno { get; set; }
                                    public Int64 ImproveCost { get; set; }
                                    /// <summary>
                                    /// The date stays a raw string. Whatever format the caller
                                    /// supplies goes into the JSON unchanged.
                                    /// </summary>
                                    public string ImproveDate { get; set; }
                                    public Int64 CostOfImpIndex { get; set; }
                                }
                            }
                        }
                    }

                    /// <summary>
                    /// A reduced form of EquityOrUnitSec54TypeJson below. It lacks the four
                    /// unquoted-share consideration fields and keeps only the totals from
                    /// FullConsideration onward.
                    /// </summary>
                    public class EquityOrUnitSec54TypeDebn112Json
                    {
                        public Int64 FullConsideration { get; set; }

                        /// <summary>
                        /// Unlike the same property in EquityOrUnitSec54TypeJson, this one has no
                        /// null-ignore attribute. A null DeductSec48 therefore follows the
                        /// serializer's own null setting, which by default writes "DeductSec48":
                        /// null.
                        /// </summary>
                        public ITR2U_24MainJson.ITRJson.DeductSec48Json DeductSec48 { get; set; }//s48  
                        public Int64 BalanceCG { get; set; }
                        public Int64 DeductionUs54F { get; set; }

                        public Int64 CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// Pairs a section code with one EquityOrUnitSec54TypeDebn112Json block.
                    /// Neither member ignores null, so both keys appear in the output even when
                    /// unset.
                    /// </summary>
                    public class Proviso112ApplicableJson
                    {
                        public string Proviso112SectionCode { get; set; }
                        /// <summary>
                        /// This is referenced by its full nested path, which resolves to the
                        /// sibling class declared above inside LongTermCapGain23Json.
                        /// </summary>
                        public ITR2U_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeDebn112Json Proviso112Applicabledtls { get; set; }
                    }
                    /// <summary>
                    /// Holds just three totals and no consideration or deduction breakdown. All
                    /// three are written even when 0.
                    /// </summary>
                    public class EquityShareUs112AJson
                    {
                        public Int64 BalanceCG { get; set; }
                        public Int64 DeductionUs54F { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// Three amounts with no conditional serialization. A zero is written as 0
                    /// rather than omitted.
                    /// </summary>
                    public class NRIProvisoSec48Json
                    {
                        public Int64 LTCGWithoutBenefit { get; set; }
                        public Int64 DeductionUs54F { get; set; }
                        public Int64 BalanceCG { get; set; }
                    }
                    /// <summary>
                    /// A wrapper whose only data is a list. With the attribute, a null list drops
                    /// the NRIOnSec112and115Dtls key completely, while an empty list is still
                    /// written as [].
                    /// </summary>
                    public class NRIOnSec112and115Json
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }
                        /// <summary>
                        /// Has the same fields as EquityOrUnitSec54TypeJson plus a leading
                        /// SectionCode, so one row per section code can repeat that block inside
                        /// the list.
                        /// </summary>
                        public class NRIOnSec112and115DtlsJson
                        {
                            public string SectionCode { get; set; }
                            public Int64 FullValueConsdRecvUnqshr { get; set; }
                            public Int64 FairMrktValueUnqshr { get; set; }
                            public Int64 FullValueConsdSec50CA { get; set; }
                            public Int64 FullValueConsdOthUnqshr { get; set; }
                            public Int64 FullConsideration { get; set; }
                            /// <summary>
                            /// Only this nested object is null-ignored in the row. Every Int64 here
                            /// is written even when 0.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ITR2U_24MainJson.ITRJson.DeductSec48Json DeductSec48 { get; set; }
                            public Int64 BalanceCG { get; set; }
                            public Int64 DeductionUs54F { get; set; }
                            public Int64 CapgainonAssets { get; set; }
                        }

                    }

                    /// <summary>
                    /// Six amounts in two groups of three, one group for the specified asset and
                    /// one for the other asset. No member derives the balance fields from the sale
                    /// and deduction fields, so whatever fills this object must keep them
                    /// consistent.
                    /// </summary>
                    public class NRISaleofForeignAssetJson
                    {
                        public Int64 SaleonSpecAsset { get; set; }
                        public Int64 DednSpecAssetus115 { get; set; }
                        public Int64 BalonSpeciAsset { get; set; }
                        public Int64 SaleOtherSpecAsset { get; set; }
                        public Int64 DednOtherSpecAssetus115 { get; set; }
                        public Int64 BalOtherthanSpecAsset { get; set; }
                    }
                    /// <summary>
                    /// The full consideration block. The four unquoted-share amounts come first,
                    /// then FullConsideration, the DeductSec48 breakdown and the resulting balance,
                    /// deduction and gain figures.
                    /// </summary>
                    public class EquityOrUnitSec54TypeJson
                    {
                        public Int64 FullValueConsdRecvUnqshr { get; set; }
                        public Int64 FairMrktValueUnqshr { get; set; }
                        public Int64 FullValueConsdSec50CA { get; set; }
                        public Int64 FullValueConsdOthUnqshr { get; set; }
                        public Int64 FullConsideration { get; set; }
                        /// <summary>
                        /// Here a null DeductSec48 is left out of the JSON rather than written as
                        /// null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITR2U_24MainJson.ITRJson.DeductSec48Json DeductSec48 { get; set; }
                        public Int64 BalanceCG { get; set; }
                        public Int64 DeductionUs54F { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// A wrapper for a null-ignored list of rows about amounts carried from earlier
                    /// years.
                    /// </summary>
                    public class UnutilizedCgPrvYrLtcgJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
                        public class UnutilizedCgPrvYrDtlsJson
                        {
                            public string PrvYrInWhichAsstTrnsfrd { get; set; }
                            public string SectionClmd { get; set; }
                            public string YrInWhichAssetAcq { get; set; }
                            /// <summary>
                            /// Newtonsoft.Json calls this before writing YrInWhichAssetAcq. Both
                            /// null and "" return false, so the key is left out; "2019" would
                            /// return true and be written.
                            /// </summary>
                            public bool ShouldSerializeYrInWhichAssetAcq() { if (!string.IsNullOrEmpty(YrInWhichAssetAcq)) return true; else return false; }
                            public Int64 AmtUtilized { get; set; }
                            /// <summary>
                            /// Drops the key when the amount is exactly 0. For example, AmtUtilized
                            /// = 0 gives no key, while 2500 gives "AmtUtilized":2500. Negative
                            /// values are still written.
                            /// </summary>
                            public bool ShouldSerializeAmtUtilized() { if (AmtUtilized != 0) return true; else return false; }
                            /// <summary>
                            /// AmtUnutilized has no matching ShouldSerialize method, so it is
                            /// always emitted, including as 0.
                            /// </summary>
                            public Int64 AmtUnutilized { get; set; }
                        }

                    }
                    /// <summary>
                    /// A wrapper for a null-ignored list of treaty detail rows.
                    /// </summary>
                    public class NRITaxUsDTAALtcgTypeJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                        public class NRIDTAADtlsJson
                        {
                            public Int64 DTAAamt { get; set; }
                            public string ItemNoincl { get; set; }
                            public string CountryName { get; set; }
                            public string CountryCodeExcludingIndia { get; set; }
                            public string DTAAarticle { get; set; }
                            /// <summary>
                            /// The three rate fields are double, not Int64, so fractional rates
                            /// such as 12.5 keep their decimals. A rate left unset is written as 0.
                            /// </summary>
                            public double RateAsPerTreaty { get; set; }
                            public string TaxRescertifiedFlag { get; set; }
                            public string SecITAct { get; set; }
                            public double RateAsPerITAct { get; set; }
                            public double ApplicableRate { get; set; }
                        }
                    }
                    /// <summary>
                    /// Combines a null-ignored list of per-code exemption rows with a grand total.
                    /// The total is stored, not summed from the list.
                    /// </summary>
                    public class ExemptionOrDednUs54SaleLandTypeJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                        public class ExemptionOrDednUs54DtlsJson
                        {
                            public string ExemptionSecCode { get; set; }
                            public Int64 ExemptionAmount { get; set; }
                        }
                        /// <summary>
                        /// It is always written. Nothing here checks that it equals the sum of the
                        /// ExemptionAmount values in the list.
                        /// </summary>
                        public Int64 ExemptionGrandTotal { get; set; }
                    }

                }
                /// <summary>
                /// Groups deduction-claim lists by section, each list null-ignored so absent
                /// sections produce no key, plus a stored total. The lists for 54 and 54F share one
                /// row type, while the 54EC and 115F lists use different row types.
                /// </summary>
                public class DeducClaimInfoJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54BJson> DeducClaimDtlsUs54B { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54ECn115FJson> DeducClaimDtlsUs54EC { get; set; }

                    /// <summary>
                    /// Uses the same row class as DeducClaimDtlsUs54. A change to
                    /// DeducClaimDtls54n54FJson changes both lists' JSON.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54F { get; set; }

                    /// <summary>
                    /// Its row type is DeducClaimDtls115FJson, which has no ShouldSerialize
                    /// methods, unlike the 54EC row type above.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls115FJson> DeducClaimDtlsUs115F { get; set; }
                    /// <summary>
                    /// TotDeductClaim is always written and is not computed from the lists.
                    /// </summary>
                    public Int64 TotDeductClaim { get; set; }
                    /// <summary>
                    /// Its rows always write DateofTransfer and AmtDeducted. The purchase, deposit
                    /// and bank fields are written only when non-zero or non-empty, so a row may
                    /// carry house-purchase data, deposit data, both or neither.
                    /// </summary>
                    public class DeducClaimDtls54n54FJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 CostofNewResHouse { get; set; }
                        /// <summary>
                        /// Returning false for 0 removes the key rather than writing
                        /// "CostofNewResHouse":0.
                        /// </summary>
                        public bool ShouldSerializeCostofNewResHouse() { if (CostofNewResHouse != 0) return true; else return false; }
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// The string checks use IsNullOrEmpty, so a whitespace-only value such as
                        /// " " still counts as present and is written.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase() { if (!string.IsNullOrEmpty(DateofPurchase)) return true; else return false; }
                        public Int64 AmtDeposited { get; set; }
                        public bool ShouldSerializeAmtDeposited() { if (AmtDeposited != 0) return true; else return false; }
                        public string DepositDate { get; set; }
                        public bool ShouldSerializeDepositDate() { if (!string.IsNullOrEmpty(DepositDate)) return true; else return false; }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo() { if (!string.IsNullOrEmpty(AccountNo)) return true; else return false; }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC() { if (!string.IsNullOrEmpty(IFSC)) return true; else return false; }
                        public Int64 AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// The same conditional pattern as the 54/54F row, with CostofNewAgriLand in
                    /// place of the house cost. DateofTransfer and AmtDeducted are unconditional.
                    /// </summary>
                    public class DeducClaimDtls54BJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 CostofNewAgriLand { get; set; }
                        public bool ShouldSerializeCostofNewAgriLand() { if (CostofNewAgriLand != 0) return true; else return false; }
                        public string DateofPurchase { get; set; }
                        public bool ShouldSerializeDateofPurchase() { if (!string.IsNullOrEmpty(DateofPurchase)) return true; else return false; }
                        public string DepositDate { get; set; }
                        public bool ShouldSerializeDepositDate() { if (!string.IsNullOrEmpty(DepositDate)) return true; else return false; }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo() { if (!string.IsNullOrEmpty(AccountNo)) return true; else return false; }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC() { if (!string.IsNullOrEmpty(IFSC)) return true; else return false; }
                        public Int64 AmtDeposited { get; set; }
                        /// <summary>
                        /// Only an exact 0 is suppressed. Any non-zero amount, including a negative
                        /// one, is written.
                        /// </summary>
                        public bool ShouldSerializeAmtDeposited() { if (AmtDeposited != 0) return true; else return false; }
                        public Int64 AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// The row type for the 54EC list. The invested amount and investment date are
                    /// optional in the output, while the transfer date and deducted amount are
                    /// always emitted.
                    /// </summary>
                    public class DeducClaimDtls54ECn115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 AmtInvested { get; set; }
                        /// <summary>
                        /// Applies the zero check to AmtInvested.
                        /// </summary>
                        public bool ShouldSerializeAmtInvested() { if (AmtInvested != 0) return true; else return false; }
                        public string DateofInvestment { get; set; }
                        public bool ShouldSerializeDateofInvestment() { if (!string.IsNullOrEmpty(DateofInvestment)) return true; else return false; }
                        public Int64 AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// It has the same four fields as DeducClaimDtls54ECn115FJson but no
                    /// ShouldSerialize methods. Every field is written, so a 0 amount appears as 0
                    /// and an unset date appears per the serializer's null setting.
                    /// </summary>
                    public class DeducClaimDtls115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public Int64 AmtDeducted { get; set; }
                    }

                }
                /// <summary>
                /// Holds one object per loss or gain bucket, each null-ignored, so only the
                /// populated buckets appear in the JSON.
                /// </summary>
                public class CurrYrLossesJson
                {
                    /// <summary>
                    /// Holds the seven set-off columns: four short-term ones and three long-term
                    /// ones. TotLossSetOff and LossRemainSetOff below use the same seven names.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InLossSetOffJson InLossSetOff { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InStcg15PerJson InStcg15Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InStcg30PerJson InStcg30Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InStcgAppRateJson InStcgAppRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InStcgDTAARateJson InStcgDTAARate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InLtcg10PerJson InLtcg10Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InLtcg20PerJson InLtcg20Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InLtcgDTAARateJson InLtcgDTAARate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TotLossSetOffJson TotLossSetOff { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossRemainSetOffJson LossRemainSetOff { get; set; }

                    /// <summary>
                    /// Every field is Int64 and always written, so an unset column appears as 0.
                    /// </summary>
                    public class InLossSetOffJson
                    {
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 LtclSetOff10Per { get; set; }
                        public Int64 LtclSetOff20Per { get; set; }
                        public Int64 LtclSetOffDTAARate { get; set; }
                    }
                    /// <summary>
                    /// Carries set-off columns for the other three short-term buckets but not its
                    /// own 15% column. The three short-term classes that follow each omit their own
                    /// column in the same way.
                    /// </summary>
                    public class InStcg15PerJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }
                    public class InStcg30PerJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }
                    public class InStcgAppRateJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }
                    public class InStcgDTAARateJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// Takes all four short-term columns and the two other long-term columns,
                    /// leaving out LtclSetOff10Per. The 20% and DTAA classes below likewise omit
                    /// their own long-term column.
                    /// </summary>
                    public class InLtcg10PerJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 LtclSetOff20Per { get; set; }
                        public Int64 LtclSetOffDTAARate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }
                    public class InLtcg20PerJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 LtclSetOff10Per { get; set; }
                        public Int64 LtclSetOffDTAARate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }
                    public class InLtcgDTAARateJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 LtclSetOff10Per { get; set; }
                        public Int64 LtclSetOff20Per { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// The same seven columns as InLossSetOffJson. The values are stored as given
                    /// and not summed from the bucket objects above.
                    /// </summary>
                    public class TotLossSetOffJson
                    {
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 LtclSetOff10Per { get; set; }
                        public Int64 LtclSetOff20Per { get; set; }
                        public Int64 LtclSetOffDTAARate { get; set; }
                    }
                    /// <summary>
                    /// The same seven-column layout as the set-off total. Each value is stored as
                    /// supplied, and nothing here subtracts set-offs from losses.
                    /// </summary>
                    public class LossRemainSetOffJson
                    {
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 LtclSetOff10Per { get; set; }
                        public Int64 LtclSetOff20Per { get; set; }
                        public Int64 LtclSetOffDTAARate { get; set; }
                    }



                }
                /// <summary>
                /// Has eight optional date-range blocks of the shared DateRangeTypeJson type, one
                /// per bucket, and each is dropped from the JSON when null.
                /// </summary>
                public class AccruOrRecOfCGJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR2U_24MainJson.ITRJson.DateRangeTypeJson ShortTermUnder15Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR2U_24MainJson.ITRJson.DateRangeTypeJson ShortTermUnder30Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR2U_24MainJson.ITRJson.DateRangeTypeJson ShortTermUnderAppRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR2U_24MainJson.ITRJson.DateRangeTypeJson ShortTermUnderDTAARate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR2U_24MainJson.ITRJson.DateRangeTypeJson LongTermUnder10Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR2U_24MainJson.ITRJson.DateRangeTypeJson LongTermUnder20Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR2U_24MainJson.ITRJson.DateRangeTypeJson LongTermUnderDTAARate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR2U_24MainJson.ITRJson.DateRangeTypeJson VDATrnsfGainsUnder30Per { get; set; }
                }

            }
            /// <summary>
            /// Pairs a null-ignored list of shared Schedule112A115ADTypeJson rows with eight stored
            /// totals. Nothing here sums the rows into the totals.
            /// </summary>
            public class Schedule112AJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITR2U_24MainJson.ITRJson.Schedule112A115ADTypeJson> Schedule112ADtls { get; set; }
                public Int64 SaleValue112A { get; set; }
                public Int64 CostAcqWithoutIndx112A { get; set; }
                public Int64 AcquisitionCost112A { get; set; }
                public Int64 LTCGBeforelowerB1B2112A { get; set; }
                public Int64 FairMktValueCapAst112A { get; set; }
                public Int64 ExpExclCnctTransfer112A { get; set; }
                public Int64 Deductions112A { get; set; }
                public Int64 Balance112A { get; set; }
            }
            /// <summary>
            /// Uses the same row type as Schedule112AJson but with totals suffixed 115AD. A change
            /// to Schedule112A115ADTypeJson affects both schedules.
            /// </summary>
            public class Schedule115ADJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITR2U_24MainJson.ITRJson.Schedule112A115ADTypeJson> Schedule115ADDtls { get; set; }
                public Int64 SaleValue115AD { get; set; }
                public Int64 CostAcqWithoutIndx115AD { get; set; }
                public Int64 AcquisitionCost115AD { get; set; }
                public Int64 LTCGBeforelowerB1B2115AD { get; set; }
                public Int64 FairMktValueCapAst115AD { get; set; }
                public Int64 ExpExclCnctTransfer115AD { get; set; }
                public Int64 Deductions115AD { get; set; }
                public Int64 Balance115AD { get; set; }
            }
            /// <summary>
            /// Holds a null-ignored list of rows and a stored total, TotIncCapGain, which is not
            /// derived from the rows.
            /// </summary>
            public class ScheduleVDAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
                public Int64 TotIncCapGain { get; set; }

                /// <summary>
                /// Each row holds two raw date strings, a text field and three always-written
                /// amounts. IncomeFromVDA is stored as supplied rather than calculated from cost
                /// and consideration.
                /// </summary>
                public class ScheduleVDADtlsJson
                {
                    public string DateofAcquisition { get; set; }
                    public string DateofTransfer { get; set; }
                    public string HeadUndIncTaxed { get; set; }
                    public Int64 AcquisitionCost { get; set; }
                    public Int64 ConsidReceived { get; set; }
                    public Int64 IncomeFromVDA { get; set; }

                }
            }
            public partial class ScheduleOSJson
            {
                /// <summary>
                /// When these nested objects are null they are left out of the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                /// <summary>
                /// The totals TotOthSrcNoRaceHorse and IncChargeable sit between the optional
                /// objects and are always written.
                /// </summary>
                public Int64 TotOthSrcNoRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                public Int64 IncChargeable { get; set; }
                /// <summary>
                /// Five of the six DateRangeTypeJson properties here carry the null-ignore
                /// attribute.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson IncFrmLottery { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson IncFrmOnGames { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115BBDA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115A1ai { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115A1aA { get; set; }
                /// <summary>
                /// This is the only one without the attribute, so a null DividendIncUs115AC follows
                /// the serializer's null setting. By default that writes "DividendIncUs115AC": null
                /// instead of dropping the key.
                /// </summary>
                public DateRangeTypeJson DividendIncUs115AC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115ACA { get; set; }

            }


        }
    }
}
