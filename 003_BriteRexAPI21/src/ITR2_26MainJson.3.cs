/*
 * Defines nested data classes that Newtonsoft.Json writes to and reads from JSON. They cover gains
 * on land and building sales, several other long-term gain layouts, deduction claims, loss
 * set-offs, accrual date ranges and a per-security schedule. No member computes an amount: every
 * long, int, double and string is filled in by a caller, and each public property is written under
 * its exact C# name, so renaming a property renames its JSON key. Fields are dropped from output
 * in two ways: NullValueHandling.Ignore on reference-typed properties, and ShouldSerialize methods
 * that Json.NET matches to a property by name and calls before writing it. When reading JSON back,
 * any absent key leaves the property at its default of zero or null.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR2_26MainJson
    {
        public partial class ITRJson
        {
            #region Schedule CG
            public partial class ScheduleCGFor23Json
            {
                public partial class LongTermCapGain23Json
                {
                    public partial class SaleofLandBuildJson
                    {
                        public partial class SaleofLandBuildDtlsJson
                        {
                            /// <summary>
                            /// Kept as a string, not a DateTime, so the serializer writes exactly
                            /// the text the caller stored, with no parsing, format check or
                            /// time-zone conversion.
                            /// </summary>
                            public string DateofPurchase { get; set; }
                            /// <summary>
                            /// Json.NET pairs this with DateofPurchase through the ShouldSerialize
                            /// plus property-name convention. Null or "" returns false, so the key
                            /// is left out entirely instead of appearing as null or an empty
                            /// string. A single space is not empty and is still written.
                            /// </summary>
                            public bool ShouldSerializeDateofPurchase()
                            {
                                if (string.IsNullOrEmpty(DateofPurchase))
                                    return false;
                                else
                                    return true;
                            }
                            public string DateofSale { get; set; }

                            public bool ShouldSerializeDateofDateofSale()
                            {
                                if (string.IsNullOrEmpty(DateofSale))
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// These four amounts are always written. Nothing here links
                            /// AquisitCost to AquisitCostIndex, so the caller must fill both.
                            /// </summary>
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            public long AquisitCostIndex { get; set; }
                            /// <summary>
                            /// When null, the key is omitted. A non-null object is written with its
                            /// totals and list even if the list is empty.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public CostOfImprovementsJson CostOfImprovements { get; set; }
                            public long ExpOnTrans { get; set; }
                            /// <summary>
                            /// The plain and ForEiB pairs of TotalDedn and Balance are independent
                            /// stored numbers. Nothing in this class keeps them consistent with the
                            /// acquisition, improvement and transfer amounts above, so the code
                            /// that fills them must compute both of each pair.
                            /// </summary>
                            public long TotalDedn { get; set; }
                            public long TotalDednForEiB { get; set; }
                            public long Balance { get; set; }
                            public long BalanceForEiB { get; set; }
                            /// <summary>
                            /// Typed with the exemption class nested in LongTermCapGain23Json
                            /// further down; omitted from output when null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ExemptionOrDednUs54SaleLandTypeJson ExemptionOrDednUs54 { get; set; }
                            /// <summary>
                            /// The gain and tax amounts from here to ExcessAmtSec1121a are always
                            /// written, including zeros.
                            /// </summary>
                            public long LTCGonImmvblPrprty { get; set; }
                            public long LTCGonImmvblPrprtyBE { get; set; }
                            public long TaxSec1121aiiB { get; set; }
                            public long TaxSec1121a { get; set; }
                            public long ExcessAmtSec1121a { get; set; }
                            /// <summary>
                            /// Uses the fully qualified type from ITRJson rather than a nested
                            /// class; omitted when null, as is TrnsfImmblPrprty below.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ITR2_26MainJson.ITRJson.DeductSec48Json DeductSec48 { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ITR2_26MainJson.ITRJson.TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }

                            /// <summary>
                            /// Groups improvement entries with two totals. TotalImprovecost and
                            /// TotalindexImprovecost are not summed from the list here; whoever
                            /// builds the object must set them. For example, two entries of 10000
                            /// and 5000 still leave TotalImprovecost at 0 unless it is assigned.
                            /// </summary>
                            public class CostOfImprovementsJson
                            {
                                /// <summary>
                                /// Has no NullValueHandling attribute, so a null list follows the
                                /// serializer's own null setting instead of always being skipped.
                                /// Entries are written in list order.
                                /// </summary>
                                public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                                public long TotalImprovecost { get; set; }
                                public long TotalindexImprovecost { get; set; }
                                public class CostOfImprovementsDtlsJson
                                {

                                    /// <summary>
                                    /// Written under the lowercase key slno as an int, unlike the
                                    /// long amounts around it.
                                    /// </summary>
                                    public int slno { get; set; }
                                    public long ImproveCost { get; set; }
                                    /// <summary>
                                    /// Always considered for output even when null or empty, unlike
                                    /// the date fields that have ShouldSerialize methods.
                                    /// </summary>
                                    public string ImproveDate { get; set; }

                                    public long CostOfImpIndex { get; set; }
                                }
                            }
                        }
                    }
                    /// <summary>
                    /// Compact gain layout: full consideration, deductions, balance, a 54F
                    /// deduction and resulting gain. Its DeductSec48 has no NullValueHandling
                    /// attribute, so a null value follows the serializer setting instead of being
                    /// omitted as it is in the other classes here.
                    /// </summary>
                    public class EquityOrUnitSec54TypeDebn112Json
                    {
                        public long FullConsideration { get; set; }
                        public ITR2_26MainJson.ITRJson.DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// Variant of the class above that takes DeductSec48_1121_BEJson and adds
                    /// ForExcess balances and three tax amounts. All its longs are written even
                    /// when zero.
                    /// </summary>
                    public class EquityOrUnitSec54TypeDebn112_BEJson
                    {
                        public long FullConsideration { get; set; }
                        public ITR2_26MainJson.ITRJson.DeductSec48_1121_BEJson DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long BalanceCGForExcess { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                        public long CapgainonAssetsForExcess { get; set; }
                        public long Tax_S1121_20 { get; set; }
                        public long Tax_S1121P_10 { get; set; }
                        public long ExcessTax { get; set; }

                    }
                    /// <summary>
                    /// Pairs a section code string with one detail object. Neither property carries
                    /// an attribute, so nulls follow the serializer setting.
                    /// </summary>
                    public class Proviso112ApplicableJson
                    {
                        public string Proviso112SectionCode { get; set; }
                        public EquityOrUnitSec54TypeDebn112Json Proviso112Applicabledtls { get; set; }
                    }
                    /// <summary>
                    /// Three always-written amounts with no consideration or cost fields.
                    /// </summary>
                    public class EquityShareUs112AJson
                    {
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// Three always-written amounts; no ShouldSerialize method, so zeros appear as
                    /// 0.
                    /// </summary>
                    public class NRIProvisoSec48Json
                    {
                        public long LTCGWithoutBenefit { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long BalanceCG { get; set; }
                    }
                    public class NRIOnSec112and115Json
                    {
                        /// <summary>
                        /// The list is omitted when null. An empty list is written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }
                        public class NRIOnSec112and115DtlsJson
                        {
                            /// <summary>
                            /// Each entry carries its own section code string, written as given.
                            /// </summary>
                            public string SectionCode { get; set; }
                            /// <summary>
                            /// The four unquoted-share amounts and FullConsideration are separate
                            /// stored values. FullConsideration is not derived from them here.
                            /// </summary>
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ITR2_26MainJson.ITRJson.DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                            public long DeductionUs54F { get; set; }
                            public long CapgainonAssets { get; set; }
                        }
                    }
                    /// <summary>
                    /// Three always-written amounts, none computed from the others.
                    /// </summary>
                    public class NRISaleofForeignAssetJson
                    {
                        public long SaleonSpecAsset { get; set; }
                        public long DednSpecAssetus115 { get; set; }
                        public long BalonSpeciAsset { get; set; }
                    }
                    /// <summary>
                    /// Same field set as NRIOnSec112and115DtlsJson minus SectionCode, used as a
                    /// single object rather than a list entry.
                    /// </summary>
                    public class EquityOrUnitSec54TypeJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITR2_26MainJson.ITRJson.DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    public class UnutilizedCgPrvYrLtcgJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
                        public class UnutilizedCgPrvYrDtlsJson
                        {
                            /// <summary>
                            /// Both this and SectionClmd are always written, unlike
                            /// YrInWhichAssetAcq below.
                            /// </summary>
                            public string PrvYrInWhichAsstTrnsfrd { get; set; }
                            public string SectionClmd { get; set; }
                            public string YrInWhichAssetAcq { get; set; }
                            /// <summary>
                            /// Null or "" returns false, so the year key is dropped from that
                            /// entry.
                            /// </summary>
                            public bool ShouldSerializeYrInWhichAssetAcq()
                            {
                                if (!string.IsNullOrEmpty(YrInWhichAssetAcq))
                                    return true;
                                else
                                    return false;
                            }
                            public long AmtUtilized { get; set; }
                            /// <summary>
                            /// Drops only an exact zero; a negative amount such as -200 is non-zero
                            /// and is still written. With AmtUtilized 0 and AmtUnutilized 50000,
                            /// the entry holds AmtUnutilized: 50000 and has no AmtUtilized key.
                            /// </summary>
                            public bool ShouldSerializeAmtUtilized()
                            {
                                if (AmtUtilized != 0)
                                    return true;
                                else
                                    return false;
                            }

                            /// <summary>
                            /// No ShouldSerialize method, so this is written even when 0.
                            /// </summary>
                            public long AmtUnutilized { get; set; }
                        }
                    }
                    public class NRITaxUsDTAALtcgTypeJson
                    {
                        /// <summary>
                        /// Omitted when null; an empty list is still written.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                        public class NRIDTAADtlsJson
                        {
                            /// <summary>
                            /// The amount is a long, but the three rates below are doubles, so they
                            /// serialize as JSON numbers that may carry a fraction, for example
                            /// 12.5.
                            /// </summary>
                            public long DTAAamt { get; set; }
                            public string ItemNoincl { get; set; }
                            public string CountryName { get; set; }
                            public string CountryCodeExcludingIndia { get; set; }
                            public string DTAAarticle { get; set; }
                            public double RateAsPerTreaty { get; set; }
                            /// <summary>
                            /// Stored as a string, not a bool, so the JSON holds whatever text the
                            /// caller assigns.
                            /// </summary>
                            public string TaxRescertifiedFlag { get; set; }
                            public string SecITAct { get; set; }
                            public double RateAsPerITAct { get; set; }
                            public double ApplicableRate { get; set; }

                        }
                    }
                    public class ExemptionOrDednUs54SaleLandTypeJson
                    {
                        /// <summary>
                        /// Omitted when null. ExemptionGrandTotal is a separate always-written long
                        /// and is not summed from this list here.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                        public long ExemptionGrandTotal { get; set; }
                        public class ExemptionOrDednUs54DtlsJson
                        {
                            public string ExemptionSecCode { get; set; }
                            public long ExemptionAmount { get; set; }

                        }

                    }
                }
                /// <summary>
                /// Holds one list per deduction kind plus a grand total. Each list is omitted when
                /// null, and each list type decides per entry which zero or empty fields to drop.
                /// </summary>
                public class DeducClaimInfoJson
                {
                    /// <summary>
                    /// The 54 list and the 54F list use the same entry class, so both write an
                    /// identical set of keys.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54BJson> DeducClaimDtlsUs54B { get; set; }  //Section 54B
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54ECn115FJson> DeducClaimDtlsUs54EC { get; set; } //Section 54EC
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54F { get; set; } //Section 54F
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls115FJson> DeducClaimDtlsUs115F { get; set; }

                    /// <summary>
                    /// Always written and not summed from the lists, so it must be set separately
                    /// from AmtDeducted in each entry.
                    /// </summary>
                    public long TotDeductClaim { get; set; }

                    public class DeducClaimDtls54n54FJson
                    {
                        /// <summary>
                        /// Has no ShouldSerialize method, so it is always considered for output,
                        /// unlike the other dates in this class.
                        /// </summary>
                        public string DateofTransfer { get; set; }
                        public long CostofNewResHouse { get; set; }
                        /// <summary>
                        /// An exact zero drops the key. Any non-zero value, negative included, is
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeCostofNewResHouse()
                        {
                            if (CostofNewResHouse != 0)
                                return true;
                            else
                                return false;
                        }
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// Null or "" returns false and omits the key; whitespace is still written.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (!string.IsNullOrEmpty(DateofPurchase))
                                return true;
                            else
                                return false;
                        }
                        public long AmtDeposited { get; set; }
                        /// <summary>
                        /// A zero deposit is left out of the entry; a non-zero one is written.
                        /// </summary>
                        public bool ShouldSerializeAmtDeposited()
                        {
                            if (AmtDeposited != 0)
                                return true;
                            else
                                return false;
                        }
                        public string DepositDate { get; set; }
                        /// <summary>
                        /// Empty or null deposit dates are left out.
                        /// </summary>
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!string.IsNullOrEmpty(DepositDate))
                                return true;
                            else
                                return false;
                        }

                        public string AccountNo { get; set; }
                        /// <summary>
                        /// AccountNo and IFSC below are each dropped when null or "", checked
                        /// separately, so one may appear without the other.
                        /// </summary>
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!string.IsNullOrEmpty(AccountNo))
                                return true;
                            else
                                return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!string.IsNullOrEmpty(IFSC))
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Always written, even as 0.
                        /// </summary>
                        public long AmtDeducted { get; set; }

                    }

                    /// <summary>
                    /// Same omission rules as the 54 and 54F entry class, but with
                    /// CostofNewAgriLand in place of CostofNewResHouse and the fields declared in a
                    /// different order.
                    /// </summary>
                    public class DeducClaimDtls54BJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAgriLand { get; set; }
                        /// <summary>
                        /// Exact zero omits the key.
                        /// </summary>
                        public bool ShouldSerializeCostofNewAgriLand()
                        {
                            if (CostofNewAgriLand != 0)
                                return true;
                            else
                                return false;
                        }
                        public string DateofPurchase { get; set; }
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (!string.IsNullOrEmpty(DateofPurchase))
                                return true;
                            else
                                return false;
                        }
                        public string DepositDate { get; set; }
                        /// <summary>
                        /// Null or "" omits the deposit date.
                        /// </summary>
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!string.IsNullOrEmpty(DepositDate))
                                return true;
                            else
                                return false;
                        }

                        public string AccountNo { get; set; }
                        /// <summary>
                        /// AccountNo and IFSC are tested on their own, so either can be written
                        /// without the other.
                        /// </summary>
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!string.IsNullOrEmpty(AccountNo))
                                return true;
                            else
                                return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!string.IsNullOrEmpty(IFSC))
                                return true;
                            else
                                return false;
                        }
                        public long AmtDeposited { get; set; }
                        /// <summary>
                        /// A zero deposit is dropped; any other value is written.
                        /// </summary>
                        public bool ShouldSerializeAmtDeposited()
                        {
                            if (AmtDeposited != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Always written, including 0.
                        /// </summary>
                        public long AmtDeducted { get; set; }


                    }

                    /// <summary>
                    /// Drops a zero AmtInvested and a null or empty DateofInvestment, but always
                    /// writes DateofTransfer and AmtDeducted.
                    /// </summary>
                    public class DeducClaimDtls54ECn115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public bool ShouldSerializeAmtInvested()
                        {
                            if (AmtInvested != 0)
                                return true;
                            else
                                return false;
                        }
                        public string DateofInvestment { get; set; }
                        public bool ShouldSerializeDateofInvestment()
                        {
                            if (!string.IsNullOrEmpty(DateofInvestment))
                                return true;
                            else
                                return false;
                        }
                        public long AmtDeducted { get; set; }

                    }
                    /// <summary>
                    /// Same four fields as the class above but with no ShouldSerialize methods, so
                    /// zeros and nulls are handled by the serializer's defaults.
                    /// </summary>
                    public class DeducClaimDtls115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }

                    }
                }
                /// <summary>
                /// Each section object is omitted when null, so a caller sets only the categories
                /// that have figures.
                /// </summary>
                public class CurrYrLossesJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InLossSetOffJson InLossSetOff { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InStcg20PerJson InStcg20Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InStcg30PerJson InStcg30Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InStcgAppRateJson InStcgAppRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InStcgDTAARateJson InStcgDTAARate { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InLtcg12_5PerJson InLtcg12_5Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InLtcgDTAARateJson InLtcgDTAARate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TotLossSetOffJson TotLossSetOff { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossRemainSetOffJson LossRemainSetOff { get; set; }

                    /// <summary>
                    /// Six always-written set-off columns, one per short-term and long-term
                    /// category.
                    /// </summary>
                    public class InLossSetOffJson
                    {
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff12_5Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }

                    }
                    public class InStcg15PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Each InStcg or InLtcg class leaves out the set-off column for its own
                    /// category; this one has no StclSetoff20Per.
                    /// </summary>
                    public class InStcg20PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Has no StclSetoff30Per, matching its own category.
                    /// </summary>
                    public class InStcg30PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Has no StclSetoffAppRate column.
                    /// </summary>
                    public class InStcgAppRateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Has no StclSetoffDTAARate column.
                    /// </summary>
                    public class InStcgDTAARateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get;set; }
                        public long StclSetoffAppRate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    public class InLtcg10PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff12_5Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Carries every short-term column and the DTAA long-term column, but not
                    /// LtclSetOff12_5Per.
                    /// </summary>
                    public class InLtcg12_5PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    public class InLtcg20PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff12_5Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Carries LtclSetOff12_5Per but not LtclSetOffDTAARate.
                    /// </summary>
                    public class InLtcgDTAARateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff12_5Per { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Same six column names as InLossSetOffJson. Nothing here ties these totals to
                    /// the per-category sections, so each value must be set directly.
                    /// </summary>
                    public class TotLossSetOffJson
                    {
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff12_5Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }

                    }
                    /// <summary>
                    /// Same six columns again, always written once this object is non-null.
                    /// </summary>
                    public class LossRemainSetOffJson
                    {
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff12_5Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }

                    }
                }
                /// <summary>
                /// Seven properties of one shared date-range type, one per category. Each is
                /// omitted from the JSON when null.
                /// </summary>
                public class AccruOrRecOfCGJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnder20Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnder30Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnderAppRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnderDTAARate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson LongTermUnder12_5Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson LongTermUnderDTAARate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson VDATrnsfGainsUnder30Per { get; set; }
                }
            }
            #endregion
            #region Schedule 112A
            /// <summary>
            /// One list of detail entries plus nine totals. The totals are separate stored numbers,
            /// not computed from the list here, so they must be set consistently by the caller.
            /// </summary>
            public class Schedule112AJson
            {
                /// <summary>
                /// Omitted when null; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112A115ADTypeJson> Schedule112ADtls { get; set; }
                

                /// <summary>
                /// All nine totals from here down are written even when zero, since they have no
                /// ShouldSerialize methods.
                /// </summary>
                public long SaleValue112A { get; set; }
                public long CostAcqWithoutIndx112A { get; set; }
                public long AcquisitionCost112A { get; set; }
                public long LTCGBeforelowerB1B2112A { get; set; }
                public long FairMktValueCapAst112A { get; set; }
                public long ExpExclCnctTransfer112A { get; set; }
                public long Deductions112A { get; set; }
                /// <summary>
                /// Balance112A and TotalBalance112A are independent values; nothing here sets one
                /// from the other.
                /// </summary>
                public long Balance112A { get; set; }
                public long TotalBalance112A { get; set; }


            }
            #endregion
           
        }
    }
}
