/*
 * Declares nested data classes that Newtonsoft.Json maps to and from JSON objects, with each
 * property a key, each nested class a nested object and each list an array. The classes hold no
 * logic beyond choosing what to leave out when writing. Properties marked NullValueHandling.Ignore
 * are dropped when null, and each ShouldSerialize method drops a zero number or a null or empty
 * string. These rules only affect writing: on reading, an absent key leaves a long at 0 and a
 * string, list or object at null. Several small classes fill many properties, so changing one
 * reshapes every JSON object built from it.
 */
using Newtonsoft.Json;
using System.Collections.Generic;
namespace BriteRex.API21
{
    public partial class ITR5_26MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleAMTCJson
                {
                    public partial class ScheduleAMTCDtlsJson
                    {
                        /// <summary>
                        /// None of these three longs has a ShouldSerialize method or attribute, so
                        /// each is always written, as 0 when it was never set.
                        /// </summary>
                        public long AmtCreditBalBroughtFwd { get; set; }

                        public long AmtCreditUtilized { get; set; }

                        public long BalAmtCreditCarryFwd { get; set; }
                    }
                }

                /// <summary>
                /// One list of per-code rows plus two totals. Nothing in this class computes
                /// TotSplRateInc or TotSplRateIncTax from the rows, so whoever fills the object
                /// must keep them in step with SplCodeRateTax.
                /// </summary>
                public class ScheduleSIJson
                {
                    /// <summary>
                    /// No attribute here, so a null list follows the serializer's own null setting,
                    /// while an empty list is written as [].
                    /// </summary>
                    public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }

                    public long TotSplRateInc { get; set; }

                    public long TotSplRateIncTax { get; set; }

                    public class SplCodeRateTaxJson
                    {
                        public string SecCode { get; set; }

                        /// <summary>
                        /// A double, unlike the long amounts around it, so a rate such as 7.5 keeps
                        /// its fraction. It has no omission rule and is written even when zero.
                        /// </summary>
                        public double SplRatePercent { get; set; }

                        public long SplRateInc { get; set; }

                        public long SplRateIncTax { get; set; }

                        public long SplTaxIncome { get; set; }
                        /// <summary>
                        /// Json.NET finds this method by name: a public bool method named
                        /// ShouldSerialize followed by the exact property name. Renaming
                        /// SplTaxIncome without renaming this method turns the rule off without any
                        /// error. Only exact zero is dropped, so -250 and 250 are both written
                        /// while 0 leaves the key out.
                        /// </summary>
                        public bool ShouldSerializeSplTaxIncome()
                        {
                            // Do not serialize if the value is zero
                            if (SplTaxIncome == 0)
                                return false;
                            else
                                return true;
                        }
                    }
                }

                /// <summary>
                /// A count, a list of firm rows and two totals. Nothing here ties
                /// PartnerInNumberOfFirms to the number of rows or sums ProfitShareAmt into
                /// TotalProfitShareAmt, so the caller must keep them consistent.
                /// </summary>
                public class ScheduleIFJson
                {
                    public long PartnerInNumberOfFirms { get; set; }

                    /// <summary>
                    /// Ignore drops the key only when the list is null. An empty list is still
                    /// written as []. On reading, a JSON null for this key is skipped, leaving the
                    /// property as it was.
                    /// </summary>
                    [JsonProperty("PartnerFirmDetails", NullValueHandling = NullValueHandling.Ignore)]
                    public List<PartnerFirmDetailsJson> PartnerFirmDetails { get; set; }

                    public long TotalProfitShareAmt { get; set; }

                    public long TotalFirmCapBalOn31Mar { get; set; }
                }

                /// <summary>
                /// Declared beside ScheduleIFJson rather than inside it. In this document it is
                /// used only as the item type of PartnerFirmDetails.
                /// </summary>
                public class PartnerFirmDetailsJson
                {
                    public string FirmName { get; set; }

                    public string FirmPAN { get; set; }

                    public string IsLiableToAudit { get; set; }
                    /// <summary>
                    /// IsNullOrEmpty treats a whitespace-only value such as " " as present, so that
                    /// value is written. Only null and "" leave the key out.
                    /// </summary>
                    public bool ShouldSerializeIsLiableToAudit()
                    {
                        // Do not serialize if the value is empty
                        if (string.IsNullOrEmpty(IsLiableToAudit))
                            return false;
                        else
                            return true;
                    }

                    public string Sec92EFirmFlag { get; set; }
                    /// <summary>
                    /// Works the same way as the IsLiableToAudit rule but is checked independently,
                    /// so either flag can appear without the other.
                    /// </summary>
                    public bool ShouldSerializeSec92EFirmFlag()
                    {
                        // Do not serialize if the value is empty
                        if (string.IsNullOrEmpty(Sec92EFirmFlag))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Stored as a whole number, unlike SplRatePercent, so a fractional share
                    /// cannot be held. This long and the two after it are always written.
                    /// </summary>
                    public long ProfitSharePercent { get; set; }

                    public long ProfitShareAmt { get; set; }

                    public long FirmCapBalOn31Mar { get; set; }
                }

                /// <summary>
                /// Mixes always-written longs, three optional nested objects and two amounts that
                /// are dropped when zero. TotalExemptInc is stored as assigned and is not computed
                /// here from the other members.
                /// </summary>
                public class ScheduleEIJson
                {
                    public long InterestInc { get; set; }

                    public long GrossAgriRecpt { get; set; }

                    public long ExpIncAgri { get; set; }

                    public long UnabAgriLossPrev8 { get; set; }

                    public long NetAgriIncRelateToRule7 { get; set; }

                    public long NetAgriIncOrOthrIncRule7 { get; set; }

                    /// <summary>
                    /// Ignore applies only to the wrapper object. If the wrapper exists but its
                    /// inner list is null, that list has no attribute and follows the serializer's
                    /// null setting.
                    /// </summary>
                    [JsonProperty("ExcNetAgriInc", NullValueHandling = NullValueHandling.Ignore)]
                    public ExcNetAgriIncJson ExcNetAgriInc { get; set; }
                    public class ExcNetAgriIncJson
                    {
                        public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }

                        public class ExcNetAgriIncDtlsJson
                        {
                            public string NameOfDistrict { get; set; }

                            /// <summary>
                            /// As a long this is written as a bare number, so any leading zeros in
                            /// source text are not kept. The ZipCode fields further down are
                            /// strings and keep their text.
                            /// </summary>
                            public long PinCode { get; set; }

                            /// <summary>
                            /// A double, so fractional measurements such as 2.25 are kept. It is
                            /// always written, including when zero.
                            /// </summary>
                            public double MeasurementOfLand { get; set; }

                            /// <summary>
                            /// Unlike the flags in PartnerFirmDetailsJson, these two flags have no
                            /// ShouldSerialize method. An empty string is written as "", and null
                            /// follows the serializer's null setting.
                            /// </summary>
                            public string AgriLandOwnedFlag { get; set; }

                            public string AgriLandIrrigatedFlag { get; set; }
                        }
                    }

                    /// <summary>
                    /// Both this wrapper and its inner list carry Ignore, so a wrapper whose list
                    /// is null is written as an empty object {}.
                    /// </summary>
                    [JsonProperty("OthersInc", NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                    public class OthersIncJson
                    {
                        [JsonProperty("OthersIncDtls", NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsEIJson> OthersIncDtls { get; set; }

                        /// <summary>
                        /// Three optional strings around one always-written amount. For example, a
                        /// row with OthAmount 1200 and every string null or empty serializes as
                        /// {"OthAmount":1200}.
                        /// </summary>
                        public class OthersIncDtlsEIJson
                        {
                            public string Category { get; set; }
                            public bool ShouldSerializeCategory()
                            {
                                // Do not serialize if the value is empty
                                if (string.IsNullOrEmpty(Category))
                                    return false;
                                else
                                    return true;
                            }

                            public string SubCategory { get; set; }
                            public bool ShouldSerializeSubCategory()
                            {
                                // Do not serialize if the value is empty
                                if (string.IsNullOrEmpty(SubCategory))
                                    return false;
                                else
                                    return true;
                            }

                            public long OthAmount { get; set; }

                            public string Description { get; set; }
                            public bool ShouldSerializeDescription()
                            {
                                // Do not serialize if the value is empty
                                if (string.IsNullOrEmpty(Description))
                                    return false;
                                else
                                    return true;
                            }
                        }
                    }

                    /// <summary>
                    /// A separate stored amount. It is not summed from the OthersInc rows, and the
                    /// two can disagree if the caller does not keep them aligned.
                    /// </summary>
                    public long Others { get; set; }

                    [JsonProperty("IncNotChrgblAsPerDTAA", NullValueHandling = NullValueHandling.Ignore)]
                    public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }
                    /// <summary>
                    /// Same wrapper shape as ExcNetAgriIncJson. The inner list has no attribute, so
                    /// only the wrapper is dropped when null.
                    /// </summary>
                    public class IncNotChrgblAsPerDTAAJson
                    {
                        public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }

                        public class IncNotChrgblAsPerDTAADtlsJson
                        {
                            public long AmountOfIncome { get; set; }

                            public string NatureOfIncome { get; set; }

                            public string CountryName { get; set; }

                            public string CountryCodeExcludingIndia { get; set; }

                            public string ArticleOfDTAA { get; set; }

                            public string HeadOfIncome { get; set; }

                            public string TRCFlag { get; set; }
                            /// <summary>
                            /// Only TRCFlag in each row is optional. The other six members of the
                            /// row are written whatever their value.
                            /// </summary>
                            public bool ShouldSerializeTRCFlag()
                            {
                                // Do not serialize if the value is empty
                                if (string.IsNullOrEmpty(TRCFlag))
                                    return false;
                                else
                                    return true;
                            }
                        }
                    }

                    public long IncChrgblAsPerDTAA { get; set; }
                    /// <summary>
                    /// Uses the reversed form of the zero test in ShouldSerializeSplTaxIncome, with
                    /// the same result: any non-zero value, negative ones included, is written.
                    /// </summary>
                    public bool ShouldSerializeIncChrgblAsPerDTAA()
                    {
                        // Do not serialize if the value is zero
                        if (IncChrgblAsPerDTAA != 0)
                            return true;
                        else
                            return false;
                    }

                    public long PassThrIncNotChrgblTax { get; set; }
                    /// <summary>
                    /// The same non-zero test applies here, so a value of 0 removes the
                    /// PassThrIncNotChrgblTax key from the output rather than writing 0.
                    /// </summary>
                    public bool ShouldSerializePassThrIncNotChrgblTax()
                    {
                        // Do not serialize if the value is zero
                        if (PassThrIncNotChrgblTax != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Unlike the two amounts just above, this total has no rule and is written as
                    /// 0 when zero.
                    /// </summary>
                    public long TotalExemptInc { get; set; }
                }

                public class SchedulePTIJson
                {
                    [JsonProperty("SchedulePTIDtls", NullValueHandling = NullValueHandling.Ignore)]
                    public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
                    /// <summary>
                    /// Each row joins three always-written strings with optional nested blocks.
                    /// Every block that is left null is dropped from that row's JSON.
                    /// </summary>
                    public class SchedulePTIDtlsJson
                    {
                        public string InvstmntCvrdUs115UA115UB { get; set; }

                        public string BusinessName { get; set; }

                        public string BusinessPAN { get; set; }

                        [JsonProperty("IncFromHP", NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson IncFromHP { get; set; }
                        /// <summary>
                        /// Shared by seven properties: IncFromHP and all six slots of
                        /// CapitalGainsPTIJson. Adding or removing a member here changes all seven
                        /// JSON objects. NetIncomeLoss is stored as assigned and is not derived
                        /// from the other two amounts.
                        /// </summary>
                        public class SchedulePTITypeJson
                        {
                            public long AmountOfInc { get; set; }

                            public long CurrYrLossShareByInvstFund { get; set; }

                            public long NetIncomeLoss { get; set; }

                            public long TDSAmount { get; set; }
                        }

                        [JsonProperty("CapitalGainsPTI", NullValueHandling = NullValueHandling.Ignore)]
                        public CapitalGainsPTIJson CapitalGainsPTI { get; set; }

                        /// <summary>
                        /// Each of the six slots is dropped independently when null. For example,
                        /// setting only ShortTermCG yields {"ShortTermCG":{...}} with the other
                        /// five keys absent.
                        /// </summary>
                        public class CapitalGainsPTIJson
                        {
                            [JsonProperty("ShortTermCG", NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson ShortTermCG { get; set; }

                            [JsonProperty("STCG_Sec111A", NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson STCG_Sec111A { get; set; }

                            [JsonProperty("STCG_Others", NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson STCG_Others { get; set; }

                            [JsonProperty("LongTermCG", NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson LongTermCG { get; set; }

                            [JsonProperty("LTCG_Sec112A", NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson LTCG_Sec112A { get; set; }

                            [JsonProperty("LTCG_Others", NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson LTCG_Others { get; set; }
                        }

                        [JsonProperty("IncClmdPTI", NullValueHandling = NullValueHandling.Ignore)]
                        public IncClmdPTIJson IncClmdPTI { get; set; }

                        /// <summary>
                        /// Four optional blocks. The two Sec23FBB slots use the three-amount type,
                        /// and the two exemption slots pair a code with that same type.
                        /// </summary>
                        public class IncClmdPTIJson
                        {
                            [JsonProperty("TotalSec23FBB", NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }

                            [JsonProperty("Sec23FBB", NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }

                            [JsonProperty("SecBIncExmptDtl", NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }

                            [JsonProperty("SecCIncExmptDtl", NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }
                        }

                        /// <summary>
                        /// The same as SchedulePTITypeJson without CurrYrLossShareByInvstFund. It
                        /// is the type of six properties: TotalSec23FBB, Sec23FBB,
                        /// SecBCIncExmptDtl, IncOthSrc, OS_Dividend and OS_Others.
                        /// </summary>
                        public class SchedulePTITypeOS23FBBJson
                        {
                            public long AmountOfInc { get; set; }

                            public long NetIncomeLoss { get; set; }

                            public long TDSAmount { get; set; }
                        }

                        /// <summary>
                        /// Used by both SecBIncExmptDtl and SecCIncExmptDtl. SectionCode has no
                        /// omission rule, while the nested amounts are dropped when null.
                        /// </summary>
                        public class SchedulePTIIncExmtTypeJson
                        {
                            public string SectionCode { get; set; }

                            [JsonProperty("SecBCIncExmptDtl", NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }
                        }

                        /// <summary>
                        /// IncOthSrc, OS_Dividend and OS_Others are separate objects of the same
                        /// type. Nothing here makes the first equal the sum of the other two.
                        /// </summary>
                        [JsonProperty("IncOthSrc", NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }

                        [JsonProperty("OS_Dividend", NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }

                        [JsonProperty("OS_Others", NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson OS_Others { get; set; }
                    }
                }

                /// <summary>
                /// Every amount is stored as assigned. TotalAdditionalTax, NetTaxPayable and
                /// TotalAmountDeposited are not computed here from the other members or from
                /// DtlsTaxesPaid.
                /// </summary>
                public class ScheduleTPSAJson
                {
                    public long AmtPrimaryAdjUs92CE_2A { get; set; }

                    public long AdditionalIncTax18PercAbove { get; set; }

                    public long Surcharge12Perc { get; set; }

                    public long HealthEducationCess { get; set; }

                    public long TotalAdditionalTax { get; set; }

                    public long TaxesPaid { get; set; }

                    public long NetTaxPayable { get; set; }

                    /// <summary>
                    /// Dropped when null. An empty list is still written as [].
                    /// </summary>
                    [JsonProperty("DtlsTaxesPaid", NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }

                    public class DtlsTaxesPaidJson
                    {
                        public string BSRCode { get; set; }

                        public string BankBranchName { get; set; }

                        /// <summary>
                        /// Kept as text with no parsing or format check in this class, so it is
                        /// written exactly as assigned.
                        /// </summary>
                        public string DateDep { get; set; }

                        /// <summary>
                        /// A long, so it is written as a bare number and leading zeros from source
                        /// text are not kept. BSRCode stays a string.
                        /// </summary>
                        public long SrlNoOfChaln { get; set; }

                        public long Amount { get; set; }
                    }

                    public long TotalAmountDeposited { get; set; }

                    public class ScheduleTPSADtlsJSon
                    {
                        public string FinYr { get; set; }

                        public long Amount { get; set; }
                    }
                }

                /// <summary>
                /// Every long here is written as assigned, and none is derived from another inside
                /// this class. Only SpecifiedDateUs115TD can be left out, and only
                /// DepositofTaxAccInc can be dropped for being null.
                /// </summary>
                public class Schedule115TDJson
                {
                    public long FMVTotTrustInst { get; set; }

                    public long LessTotLiaTrustInst { get; set; }

                    public long NetValAsst { get; set; }

                    public long FMVAsstAcqrdRfrdSec101 { get; set; }

                    public long FMVAsstAcqPeriodFromDateCrtn { get; set; }

                    public long FMVAsstTrnfsrdSec115TD2 { get; set; }

                    public long FMVTotal { get; set; }

                    public long LiabilityRespectofAsset4Above { get; set; }

                    public long AccretedIncomeSection115TD { get; set; }

                    public long AddIncPay115TDMarginalRate { get; set; }

                    public long InterestPayable115TE { get; set; }

                    public string SpecifiedDateUs115TD { get; set; }
                    /// <summary>
                    /// An empty or null date string leaves the key out entirely, rather than
                    /// writing "".
                    /// </summary>
                    public bool ShouldSerializeSpecifiedDateUs115TD()
                    {
                        // Do not serialize if the value is empty
                        if (string.IsNullOrEmpty(SpecifiedDateUs115TD))
                            return false;
                        else
                            return true;
                    }

                    public long AddIncIntstPayb { get; set; }

                    public long TaxIntstPaid { get; set; }

                    public long NetPaybleRefble { get; set; }

                    [JsonProperty("DepositofTaxAccInc", NullValueHandling = NullValueHandling.Ignore)]
                    public DepositofTaxAccIncJson DepositofTaxAccInc { get; set; }
                    /// <summary>
                    /// Wrapper and list both carry Ignore, so a wrapper with a null list is written
                    /// as {}. The row type repeats the fields of DtlsTaxesPaidJson, but under the
                    /// name NameBankBranch instead of BankBranchName.
                    /// </summary>
                    public class DepositofTaxAccIncJson
                    {
                        [JsonProperty("DepositofTaxAccIncDtls", NullValueHandling = NullValueHandling.Ignore)]
                        public List<DepositofTaxAccIncDtlsJson> DepositofTaxAccIncDtls { get; set; }

                        public class DepositofTaxAccIncDtlsJson
                        {
                            public string DateDep { get; set; }

                            public string NameBankBranch { get; set; }

                            public string BSRCode { get; set; }

                            public long SrlNoOfChaln { get; set; }

                            public long Amount { get; set; }
                        }
                    }
                }

                public class ScheduleFSIJson
                {
                    /// <summary>
                    /// No member of this schedule carries a NullValueHandling attribute. Any null
                    /// list or nested object follows the serializer's own null setting.
                    /// </summary>
                    public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
                    public class ScheduleFSIDtlsJson
                    {
                        public string CountryName { get; set; }

                        public string CountryCodeExcludingIndia { get; set; }

                        public string TaxIdentificationNo { get; set; }

                        /// <summary>
                        /// IncFromHP, IncFromBusiness, IncCapGain and IncOthSrc share
                        /// ScheduleFSIIncType. A change to that class reshapes all four blocks in
                        /// every row.
                        /// </summary>
                        public ScheduleFSIIncType IncFromHP { get; set; }

                        public ScheduleFSIIncType IncFromBusiness { get; set; }

                        public ScheduleFSIIncType IncCapGain { get; set; }

                        public ScheduleFSIIncType IncOthSrc { get; set; }

                        public class ScheduleFSIIncType
                        {
                            public long IncFrmOutsideInd { get; set; }

                            public long TaxPaidOutsideInd { get; set; }

                            public long TaxPayableinInd { get; set; }

                            public long TaxReliefinInd { get; set; }

                            public string DTAAReliefUs90or90A { get; set; }
                            /// <summary>
                            /// Only this string is optional. The four amounts of each block are
                            /// always written, as 0 when unset.
                            /// </summary>
                            public bool ShouldSerializeDTAAReliefUs90or90A()
                            {
                                // Do not serialize if the value is empty
                                if (string.IsNullOrEmpty(DTAAReliefUs90or90A))
                                    return false;
                                else
                                    return true;
                            }
                        }

                        /// <summary>
                        /// Holds the same four longs as ScheduleFSIIncType but no relief string. It
                        /// is a separate class, so edits to one do not reach the other, and its
                        /// values are not summed from the four income blocks.
                        /// </summary>
                        public TotalcountrywiseJSon TotalCountryWise { get; set; }
                        public class TotalcountrywiseJSon
                        {

                            public long IncFrmOutsideInd { get; set; }

                            public long TaxPaidOutsideInd { get; set; }

                            public long TaxPayableinInd { get; set; }

                            public long TaxReliefinInd { get; set; }
                        }
                    }
                }

                public class ScheduleTR1Json
                {
                    /// <summary>
                    /// Dropped when null. Each row carries a relief section that is itself omitted
                    /// when empty.
                    /// </summary>
                    [JsonProperty("ScheduleTR", NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleTRJson> ScheduleTR { get; set; }
                    public class ScheduleTRJson
                    {
                        public string CountryName { get; set; }

                        public string CountryCodeExcludingIndia { get; set; }

                        public string TaxIdentificationNo { get; set; }

                        public long TaxPaidOutsideIndia { get; set; }

                        public long TaxReliefOutsideIndia { get; set; }

                        public string ReliefClaimedUsSection { get; set; }
                        /// <summary>
                        /// A whitespace-only value passes IsNullOrEmpty and is written. Only null
                        /// or "" drop it.
                        /// </summary>
                        public bool ShouldSerializeReliefClaimedUsSection()
                        {
                            // Do not serialize if the value is empty
                            if (string.IsNullOrEmpty(ReliefClaimedUsSection))
                                return false;
                            else
                                return true;
                        }
                    }

                    /// <summary>
                    /// These four totals are stored as assigned. Nothing here adds them up from the
                    /// ScheduleTR rows.
                    /// </summary>
                    public long TotalTaxOutsideIndia { get; set; }

                    public long TotalTaxReliefOutsideIndia { get; set; }

                    public long TaxReliefOutsideIndiaDTAA { get; set; }

                    public long TaxReliefOutsideIndiaNotDTAA { get; set; }

                    public string TaxPaidOutsideIndFlg { get; set; }
                    /// <summary>
                    /// This flag and AssmtYrTaxRelief are omitted when empty, and AmtTaxRefunded is
                    /// omitted when zero. The three are checked independently of one another.
                    /// </summary>
                    public bool ShouldSerializeTaxPaidOutsideIndFlg()
                    {
                        // Do not serialize if the value is empty
                        if (string.IsNullOrEmpty(TaxPaidOutsideIndFlg))
                            return false;
                        else
                            return true;
                    }

                    public long AmtTaxRefunded { get; set; }
                    /// <summary>
                    /// Non-zero values, negative ones included, are written. A refund of 0 leaves
                    /// the AmtTaxRefunded key out.
                    /// </summary>
                    public bool ShouldSerializeAmtTaxRefunded()
                    {
                        // Do not serialize if the value is zero
                        if (AmtTaxRefunded != 0)
                            return true;
                        else
                            return false;
                    }

                    public string AssmtYrTaxRelief { get; set; }
                    public bool ShouldSerializeAssmtYrTaxRelief()
                    {
                        // Do not serialize if the value is empty
                        if (string.IsNullOrEmpty(AssmtYrTaxRelief))
                            return false;
                        else
                            return true;
                    }
                }

                public partial class ScheduleFAJson
                {
                    /// <summary>
                    /// Each list in this schedule is dropped when null and written as [] when
                    /// empty. The row classes have no omission rules, so every row member is
                    /// written.
                    /// </summary>
                    [JsonProperty("DetailsForiegnBank", NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsForiegnBankJson> DetailsForiegnBank { get; set; }
                    public class DetailsForiegnBankJson
                    {
                        public string CountryName { get; set; }

                        public string CountryCodeExcludingIndia { get; set; }

                        public string Bankname { get; set; }

                        public string AddressOfBank { get; set; }

                        /// <summary>
                        /// Kept as a string, so leading zeros and letters pass through unchanged.
                        /// </summary>
                        public string ZipCode { get; set; }

                        /// <summary>
                        /// Kept as a string, so an account number is never reformatted as a number.
                        /// </summary>
                        public string ForeignAccountNumber { get; set; }

                        public string OwnerStatus { get; set; }

                        public string AccOpenDate { get; set; }

                        /// <summary>
                        /// Three always-written amounts. Each is 0 when unset.
                        /// </summary>
                        public long PeakBalanceDuringYear { get; set; }

                        public long ClosingBalance { get; set; }

                        public long IntrstAccured { get; set; }
                    }

                    [JsonProperty("DtlsForeignCustodialAcc", NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsForeignCustodialAccJson> DtlsForeignCustodialAcc { get; set; }
                    public class DtlsForeignCustodialAccJson
                    {
                        public string CountryName { get; set; }

                        public string CountryCodeExcludingIndia { get; set; }

                        public string FinancialInstName { get; set; }

                        public string FinancialInstAddress { get; set; }

                        public string ZipCode { get; set; }

                        public string AccountNumber { get; set; }

                        public string Status { get; set; }

                        public string AccOpenDate { get; set; }

                        /// <summary>
                        /// Like the bank rows, these amounts have no rule and appear even when
                        /// zero.
                        /// </summary>
                        public long PeakBalanceDuringPeriod { get; set; }

                        public long ClosingBalance { get; set; }

                        public long GrossAmtPaidCredited { get; set; }

                        public string NatureOfAmount { get; set; }
                    }

                    [JsonProperty("DtlsForeignEquityDebtInterest", NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsForeignEquityDebtInterestJson> DtlsForeignEquityDebtInterest { get; set; }
                    public partial class DtlsForeignEquityDebtInterestJson
                    {
                        public string CountryName { get; set; }

                        public string CountryCodeExcludingIndia { get; set; }

                        public string NameOfEntity { get; set; }

                        public string AddressOfEntity { get; set; }

                        public string ZipCode { get; set; }

                        public string NatureOfEntity { get; set; }

                        /// <summary>
                        /// A date kept as text with no format check, like the other date fields in
                        /// this file.
                        /// </summary>
                        public string InterestAcquiringDate { get; set; }

                        public long InitialValOfInvstmnt { get; set; }

                        public long PeakBalanceDuringPeriod { get; set; }
                    }

                    [JsonProperty("DtlsForeignCashValueInsurance", NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsForeignCashValueInsuranceJson> DtlsForeignCashValueInsurance { get; set; }

                    [JsonProperty("DetailsFinancialInterest", NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsFinancialInterestJson> DetailsFinancialInterest { get; set; }

                    [JsonProperty("DetailsImmovableProperty", NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsImmovablePropertyJson> DetailsImmovableProperty { get; set; }

                    [JsonProperty("DetailsOthAssets", NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOthAssetsJson> DetailsOthAssets { get; set; }

                    [JsonProperty("DetailsOfAccntsHvngSigningAuth", NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOfAccntsHvngSigningAuthJson> DetailsOfAccntsHvngSigningAuth { get; set; }

                    [JsonProperty("DetailsOfTrustOutIndiaTrustee", NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOfTrustOutIndiaTrusteeJson> DetailsOfTrustOutIndiaTrustee { get; set; }

                    [JsonProperty("DetailsOfOthSourcesIncOutsideIndia", NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }
                }
            }
        }
    }
}
