/*
 * Declares plain property bags that Newtonsoft.Json maps to and from the JSON of the ITR5
 * schedules, nested inside ITR5Json so that each class's nesting matches the nesting of objects in
 * the document. No method here computes or checks a figure: totals such as TotalAdditionalTax,
 * FMVTotal or TotalTI hold exactly what callers assign. Output size is controlled in two ways.
 * [JsonProperty(NullValueHandling = Ignore)] drops a reference-typed property when it is null.
 * ShouldSerializeX methods, which Json.NET finds by name and calls before writing X, drop a string
 * that is null or empty or a long that is zero. Properties with neither rule are written whatever
 * their value under default settings, and keys equal the C# property names because nothing renames
 * them.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class SchedulePTIJson
                {
                    public partial class SchedulePTIDtlsJson
                    {
                        public partial class CapitalGainsPTIJson
                        {
                            /// <summary>
                            /// All four properties of CapitalGainsPTIJson carry Ignore. An instance
                            /// with only LTCG_Sec112A set therefore serialises with that single
                            /// key, and the other three are left out rather than written as null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson STCG_Others { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson LongTermCG { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson LTCG_Sec112A { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson LTCG_Others { get; set; }
                        }
                        /// <summary>
                        /// Holds two SchedulePTITypeOS23FBBJson slots and two
                        /// SchedulePTIIncExmtTypeJson slots, and each is dropped when null. An
                        /// instance with all four left null still serialises as {}; whether the
                        /// whole object disappears depends on the property that holds it.
                        /// </summary>
                        public class IncClmdPTIJson
                        {
                            /// <summary>
                            /// TotalSec23FBB is a separate stored object with the same shape as
                            /// Sec23FBB. Nothing here derives it from Sec23FBB, so a caller that
                            /// changes one must set the other itself.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }
                            /// <summary>
                            /// SecBIncExmptDtl and SecCIncExmptDtl share one type. They differ only
                            /// by key name in the JSON, and either can be set without the other.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }
                        }
                        /// <summary>
                        /// Has three whole-number amounts with no Ignore rule and no
                        /// ShouldSerialize method. Each is written on every serialisation, so an
                        /// unset amount appears as 0 rather than being absent. A long holds values
                        /// far past int's 2,147,483,647 limit.
                        /// </summary>
                        public class SchedulePTITypeOS23FBBJson
                        {
                            public long AmountOfInc { get; set; }
                            /// <summary>
                            /// Being a signed long, this value can carry a negative figure; nothing
                            /// in this class restricts the sign.
                            /// </summary>
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }
                        }
                        /// <summary>
                        /// Pairs a SectionCode string, which is written even when null, with an
                        /// optional nested amounts object that is omitted when null.
                        /// </summary>
                        public class SchedulePTIIncExmtTypeJson
                        {
                            public string SectionCode { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }
                        }
                    }
                }

                /// <summary>
                /// Every long here is written even when it is 0, and the only optional member is
                /// the DtlsTaxesPaid list. No code in this class computes TotalAdditionalTax,
                /// NetTaxPayable or TotalAmountDeposited from the other fields; each holds whatever
                /// the caller assigned.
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
                    /// A null list is omitted. An empty list is not null, so it is still written as
                    /// [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }

                    /// <summary>
                    /// This value is not summed from the DtlsTaxesPaid rows. For example, rows with
                    /// Amount 1000 and 2500 leave it at 0 until a caller stores 3500.
                    /// </summary>
                    public long TotalAmountDeposited { get; set; }
                    /// <summary>
                    /// Represents one deposit row. DateDep is a plain string, so its format is
                    /// whatever the caller supplies, and it is never parsed or validated here. All
                    /// five fields are written, and the strings are written as null when unset.
                    /// </summary>
                    public class DtlsTaxesPaidJson
                    {
                        public string BSRCode { get; set; }
                        public string BankBranchName { get; set; }
                        public string DateDep { get; set; }
                        /// <summary>
                        /// Because this is a long, a serial typed with leading zeros, such as
                        /// 00123, is stored and written as 123.
                        /// </summary>
                        public long SrlNoOfChaln { get; set; }
                        public long Amount { get; set; }
                    }
                    public class ScheduleTPSADtlsJSon
                    {
                        public string FinYr { get; set; }
                        public long Amount { get; set; }
                    }
                }

                /// <summary>
                /// Every long member is written unconditionally. The only conditional members are
                /// SpecifiedDateUs115TD, through its ShouldSerialize method, and
                /// DepositofTaxAccInc, through Ignore. Fields such as NetValAsst, FMVTotal and
                /// NetPaybleRefble are stored values with no calculation behind them here.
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

                    /// <summary>
                    /// The date is kept as free text, and no parsing or format check happens in
                    /// this class.
                    /// </summary>
                    public string SpecifiedDateUs115TD { get; set; }
                    /// <summary>
                    /// Json.NET calls this before writing SpecifiedDateUs115TD and skips the key
                    /// when it returns false. Null and "" both omit the key, but a value of only
                    /// spaces, such as " ", is still written because IsNullOrEmpty does not trim.
                    /// Reading JSON is unaffected: a missing key simply leaves the property null.
                    /// </summary>
                    public bool ShouldSerializeSpecifiedDateUs115TD()
                    {
                        if (string.IsNullOrEmpty(SpecifiedDateUs115TD))
                            return false;
                        else
                            return true;
                    }
                    public long AddIncIntstPayb { get; set; }

                    /// <summary>
                    /// This value and the amount above are written even at 0, unlike the date,
                    /// which is dropped when empty.
                    /// </summary>
                    public long TaxIntstPaid { get; set; }
                    /// <summary>
                    /// As a signed long this can hold a negative result; the class applies no sign
                    /// rule.
                    /// </summary>
                    public long NetPaybleRefble { get; set; }

                    /// <summary>
                    /// The whole deposit block is omitted when this property is null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DepositofTaxAccIncJson DepositofTaxAccInc { get; set; }
                    /// <summary>
                    /// Wraps a single list. If the wrapper is set but its list is null, the output
                    /// is {}. The key disappears entirely only when DepositofTaxAccInc itself is
                    /// null.
                    /// </summary>
                    public class DepositofTaxAccIncJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DepositofTaxAccIncDtlsJson> DepositofTaxAccIncDtls { get; set; }

                        /// <summary>
                        /// Has the same five fields as ScheduleTPSAJson.DtlsTaxesPaidJson, except
                        /// the branch key is named NameBankBranch instead of BankBranchName. JSON
                        /// keys are matched by name, so rows of one type do not map into the other
                        /// without losing the branch value.
                        /// </summary>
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
                /// <summary>
                /// Unlike most lists in this file, ScheduleFSIDtls has no Ignore attribute. Under
                /// default settings an unset list is written as null rather than omitted.
                /// </summary>
                public class ScheduleFSIJson
                {
                    public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
                    public class ScheduleFSIDtlsJson
                    {
                        /// <summary>
                        /// The three identifying strings have no guard, so each row writes them
                        /// even when they are null.
                        /// </summary>
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string TaxIdentificationNo { get; set; }

                        /// <summary>
                        /// Four income heads share ScheduleFSIIncType, so each country row carries
                        /// four copies of the same four amounts plus an optional relief string. Any
                        /// head left unset is written as null.
                        /// </summary>
                        public ScheduleFSIIncType IncFromHP { get; set; }
                        public ScheduleFSIIncType IncFromBusiness { get; set; }
                        public ScheduleFSIIncType IncCapGain { get; set; }
                        public ScheduleFSIIncType IncOthSrc { get; set; }

                        /// <summary>
                        /// TotalCountryWise has the four amounts of ScheduleFSIIncType without the
                        /// relief string. Nothing here sums the heads into it: IncFrmOutsideInd
                        /// values of 100, 0, 50 and 0 leave it at 0 until a caller writes 150.
                        /// </summary>
                        public TotalcountrywiseJSon TotalCountryWise { get; set; }

                        public class ScheduleFSIIncType
                        {
                            /// <summary>
                            /// These four amounts are always written, including 0, for every head
                            /// that is present.
                            /// </summary>
                            public long IncFrmOutsideInd { get; set; }
                            public long TaxPaidOutsideInd { get; set; }
                            public long TaxPayableinInd { get; set; }
                            public long TaxReliefinInd { get; set; }

                            public string DTAAReliefUs90or90A { get; set; }
                            /// <summary>
                            /// Omits DTAAReliefUs90or90A when it is null or "". Any other text,
                            /// whitespace included, is written as given.
                            /// </summary>
                            public bool ShouldSerializeDTAAReliefUs90or90A()
                            {
                                if (string.IsNullOrEmpty(DTAAReliefUs90or90A))
                                    return false;
                                else
                                    return true;
                            }
                        }
                        public class TotalcountrywiseJSon
                        {
                            public long IncFrmOutsideInd { get; set; }
                            public long TaxPaidOutsideInd { get; set; }
                            public long TaxPayableinInd { get; set; }
                            public long TaxReliefinInd { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Combines three output rules. The ScheduleTR list is dropped when null, the four
                /// totals are always written, and three members are guarded by ShouldSerialize
                /// methods.
                /// </summary>
                public class ScheduleTR1Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleTRJson> ScheduleTR { get; set; }

                    /// <summary>
                    /// The totals are stored separately from the rows and are not derived from the
                    /// TaxPaidOutsideIndia or TaxReliefOutsideIndia values in ScheduleTR.
                    /// </summary>
                    public long TotalTaxOutsideIndia { get; set; }
                    public long TotalTaxReliefOutsideIndia { get; set; }
                    public long TaxReliefOutsideIndiaDTAA { get; set; }
                    public long TaxReliefOutsideIndiaNotDTAA { get; set; }

                    public string TaxPaidOutsideIndFlg { get; set; }
                    /// <summary>
                    /// Drops the flag key when the string is null or ""; the flag's content is not
                    /// checked here.
                    /// </summary>
                    public bool ShouldSerializeTaxPaidOutsideIndFlg()
                    {
                        if (string.IsNullOrEmpty(TaxPaidOutsideIndFlg))
                            return false;
                        else
                            return true;
                    }
                    public long AmtTaxRefunded { get; set; }
                    /// <summary>
                    /// This is the only guard in this class on a long. It returns true for any
                    /// non-zero value, negatives included, so 0 omits the key while -1 or 5000
                    /// write it. A JSON reader therefore cannot tell an explicit 0 from an unset
                    /// amount, because both deserialise as 0.
                    /// </summary>
                    public bool ShouldSerializeAmtTaxRefunded()
                    {
                        if (AmtTaxRefunded != 0)
                            return true;
                        else
                            return false;
                    }
                    public string AssmtYrTaxRelief { get; set; }
                    /// <summary>
                    /// Same rule as the flag above: null or "" leaves AssmtYrTaxRelief out of the
                    /// output.
                    /// </summary>
                    public bool ShouldSerializeAssmtYrTaxRelief()
                    {
                        if (string.IsNullOrEmpty(AssmtYrTaxRelief))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// In each row, the country, code and identification strings and both amounts
                    /// are written even when empty or 0. Only ReliefClaimedUsSection is
                    /// conditional.
                    /// </summary>
                    public class ScheduleTRJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string TaxIdentificationNo { get; set; }

                        public long TaxPaidOutsideIndia { get; set; }
                        public long TaxReliefOutsideIndia { get; set; }

                        public string ReliefClaimedUsSection { get; set; }
                        /// <summary>
                        /// Skips ReliefClaimedUsSection when it is null or "", so a row without a
                        /// section still serialises with its other five keys.
                        /// </summary>
                        public bool ShouldSerializeReliefClaimedUsSection()
                        {
                            if (string.IsNullOrEmpty(ReliefClaimedUsSection))
                                return false;
                            else
                                return true;
                        }
                    }
                }
                /// <summary>
                /// Holds ten independent optional lists, each omitted when null. Leaving a category
                /// null removes its key, whereas an empty list still writes [].
                /// </summary>
                public class ScheduleFAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsForiegnBankJson> DetailsForiegnBank { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsForeignCustodialAccJson> DtlsForeignCustodialAcc { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsForeignEquityDebtInterestJson> DtlsForeignEquityDebtInterest { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsForeignCashValueInsuranceJson> DtlsForeignCashValueInsurance { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsFinancialInterestJson> DetailsFinancialInterest { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsImmovablePropertyJson> DetailsImmovableProperty { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOthAssetsJson> DetailsOthAssets { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOfAccntsHvngSigningAuthJson> DetailsOfAccntsHvngSigningAuth { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOfTrustOutIndiaTrusteeJson> DetailsOfTrustOutIndiaTrustee { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }
                    /// <summary>
                    /// All fields are unconditional. ForeignAccountNumber and ZipCode are strings,
                    /// so leading zeros and letters survive, unlike values held in long fields.
                    /// </summary>
                    public class DetailsForiegnBankJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string Bankname { get; set; }
                        public string AddressOfBank { get; set; }
                        public string ZipCode { get; set; }
                        public string ForeignAccountNumber { get; set; }
                        public string OwnerStatus { get; set; }
                        public string AccOpenDate { get; set; }
                        public long PeakBalanceDuringYear { get; set; }
                        public long ClosingBalance { get; set; }
                        public long IntrstAccured { get; set; }
                    }
                    /// <summary>
                    /// Every field, including NatureOfAmount, is written on each row even when null
                    /// or 0.
                    /// </summary>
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
                        public long PeakBalanceDuringPeriod { get; set; }
                        public long ClosingBalance { get; set; }
                        public long GrossAmtPaidCredited { get; set; }
                        public string NatureOfAmount { get; set; }
                    }
                    /// <summary>
                    /// There are no conditional members. Each of the five amounts is a separate
                    /// stored long, and none is derived from another.
                    /// </summary>
                    public class DtlsForeignEquityDebtInterestJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string NameOfEntity { get; set; }
                        public string AddressOfEntity { get; set; }
                        public string ZipCode { get; set; }
                        public string NatureOfEntity { get; set; }
                        public string InterestAcquiringDate { get; set; }
                        public long InitialValOfInvstmnt { get; set; }
                        public long PeakBalanceDuringPeriod { get; set; }
                        public long ClosingBalance { get; set; }
                        public long TotGrossAmtPaidCredited { get; set; }
                        public long TotGrossProceeds { get; set; }
                    }
                    /// <summary>
                    /// Holds eight fields, all written unconditionally. ContractDate is free text,
                    /// like the other dates in this file.
                    /// </summary>
                    public class DtlsForeignCashValueInsuranceJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string FinancialInstName { get; set; }
                        public string FinancialInstAddress { get; set; }
                        public string ZipCode { get; set; }
                        public string ContractDate { get; set; }
                        public long CashValOrSurrenderVal { get; set; }
                        public long TotGrossAmtPaidCredited { get; set; }              
                    }
                    /// <summary>
                    /// Only NatureOfEntity is conditional. IncTaxSch and IncTaxSchNo are written
                    /// even when null here, while the similarly placed IncOfferedSch and
                    /// IncOfferedSchNo in the signing-authority, trust and other-source rows are
                    /// guarded.
                    /// </summary>
                    public class DetailsFinancialInterestJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        public string NatureOfEntity { get; set; }
                        /// <summary>
                        /// Returns false for null or "", which removes NatureOfEntity from that
                        /// row's JSON.
                        /// </summary>
                        public bool ShouldSerializeNatureOfEntity()
                        {
                            if (string.IsNullOrEmpty(NatureOfEntity))
                                return false;
                            else
                                return true;
                        }
                        public string NameOfEntity { get; set; }
                        public string AddressOfEntity { get; set; }
                        public string NatureOfInt { get; set; }
                        public string DateHeld { get; set; }
                        public long TotalInvestment { get; set; }
                        public long IncFromInt { get; set; }
                        public string NatureOfInc { get; set; }
                        public long IncTaxAmt { get; set; }
                        public string IncTaxSch { get; set; }
                        public string IncTaxSchNo { get; set; }
                    }
                    /// <summary>
                    /// Only AddressOfProperty is conditional; Ownership, DateOfAcq and the income
                    /// fields are written regardless.
                    /// </summary>
                    public class DetailsImmovablePropertyJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        public string AddressOfProperty { get; set; }
                        /// <summary>
                        /// When the address is null or "", the row serialises without the
                        /// AddressOfProperty key at all.
                        /// </summary>
                        public bool ShouldSerializeAddressOfProperty()
                        {
                            if (string.IsNullOrEmpty(AddressOfProperty))
                                return false;
                            else
                                return true;
                        }
                        public string Ownership { get; set; }
                        public string DateOfAcq { get; set; }
                        public long TotalInvestment { get; set; }
                        public long IncDrvProperty { get; set; }
                        public string NatureOfInc { get; set; }
                        public long IncTaxAmt { get; set; }
                        public string IncTaxSch { get; set; }
                        public string IncTaxSchNo { get; set; }
                    }
                    /// <summary>
                    /// Has no conditional members, so all twelve fields are written on every row,
                    /// with strings as null and amounts as 0 when unset.
                    /// </summary>
                    public class DetailsOthAssetsJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        public string NatureOfAsset { get; set; }
                        public string Ownership { get; set; }
                        public string DateOfAcq { get; set; }
                        public long TotalInvestment { get; set; }
                        public long IncDrvAsset { get; set; }
                        public string NatureOfInc { get; set; }
                        public long IncTaxAmt { get; set; }
                        public string IncTaxSch { get; set; }
                        public string IncTaxSchNo { get; set; }
                    }
                    /// <summary>
                    /// IncAccuredTaxFlag and IncAccuredInAcc are always written, and the three
                    /// IncOffered members are conditional. Each guard looks only at its own
                    /// property, so the flag's value neither clears nor forces any offered field.
                    /// </summary>
                    public class DetailsOfAccntsHvngSigningAuthJson
                    {
                        public string NameOfInstitution { get; set; }
                        public string AddressOfInstitution { get; set; }
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        public string NameMentionedInAccnt { get; set; }
                        public string InstitutionAccountNumber { get; set; }
                        public long PeakBalanceOrInvestment { get; set; }
                        public string IncAccuredTaxFlag { get; set; }
                        public long IncAccuredInAcc { get; set; }
                        public long IncOfferedAmt { get; set; }
                        /// <summary>
                        /// Omits IncOfferedAmt when it is 0. A negative amount is non-zero and is
                        /// still written.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            if (IncOfferedAmt != 0)
                                return true;
                            else
                                return false;
                        }
                        public string IncOfferedSch { get; set; }
                        /// <summary>
                        /// Drops the schedule name when it is null or "". This happens
                        /// independently of IncOfferedAmt, so an amount can appear without a
                        /// schedule or the reverse.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSch()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSch))
                                return false;
                            else
                                return true;
                        }
                        public string IncOfferedSchNo { get; set; }
                        /// <summary>
                        /// Same rule for the schedule number: null or "" omits it.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSchNo()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSchNo))
                                return false;
                            else
                                return true;
                        }                        
                    }
                    /// <summary>
                    /// Uses the same offered-income trio as the signing-authority rows, plus
                    /// IncDrvFromTrust, which is also dropped at 0. IncDrvTaxFlag and all the name
                    /// and address strings are written unconditionally.
                    /// </summary>
                    public class DetailsOfTrustOutIndiaTrusteeJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        public string NameOfTrust { get; set; }
                        public string AddressOfTrust { get; set; }
                        public string NameOfOtherTrustees { get; set; }
                        public string AddressOfOtherTrustees { get; set; }
                        public string NameOfSettlor { get; set; }
                        public string AddressOfSettlor { get; set; }
                        public string NameOfBeneficiaries { get; set; }
                        public string AddressOfBeneficiaries { get; set; }
                        public string DateHeld { get; set; }
                        public string IncDrvTaxFlag { get; set; }
                        public long IncDrvFromTrust { get; set; }
                        /// <summary>
                        /// Any non-zero income, such as 1 or -1, writes IncDrvFromTrust; 0 omits
                        /// it.
                        /// </summary>
                        public bool ShouldSerializeIncDrvFromTrust()
                        {
                            if (IncDrvFromTrust != 0)
                                return true;
                            else
                                return false;
                        }
                        public long IncOfferedAmt { get; set; }
                        /// <summary>
                        /// Follows the zero rule used in the other two classes that carry
                        /// IncOfferedAmt.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            if (IncOfferedAmt != 0)
                                return true;
                            else
                                return false;
                        }
                        public string IncOfferedSch { get; set; }
                        /// <summary>
                        /// Omits the schedule name when it is null or "".
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSch()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSch))
                                return false;
                            else
                                return true;
                        }
                        public string IncOfferedSchNo { get; set; }
                        /// <summary>
                        /// Omits the schedule number when it is null or "".
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSchNo()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSchNo))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// IncDerived and the offered-income trio are conditional. NatureOfInc and
                    /// IncDrvTaxFlag are always written, so a row with no income still carries
                    /// those two keys.
                    /// </summary>
                    public class DetailsOfOthSourcesIncOutsideIndiaJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        public string NameOfPerson { get; set; }
                        public string AddressOfPerson { get; set; }
                        public long IncDerived { get; set; }
                        /// <summary>
                        /// Drops IncDerived at 0 and writes it for any other value.
                        /// </summary>
                        public bool ShouldSerializeIncDerived()
                        {
                            if (IncDerived != 0)
                                return true;
                            else
                                return false;
                        }
                        public string NatureOfInc { get; set; }
                        public string IncDrvTaxFlag { get; set; }
                        public long IncOfferedAmt { get; set; }
                        /// <summary>
                        /// Drops IncOfferedAmt at 0 and writes it for any other value.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            if (IncOfferedAmt != 0)
                                return true;
                            else
                                return false;
                        }
                        public string IncOfferedSch { get; set; }
                        /// <summary>
                        /// Omits the schedule name when it is null or "".
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSch()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSch))
                                return false;
                            else
                                return true;
                        }
                        public string IncOfferedSchNo { get; set; }
                        /// <summary>
                        /// Omits the schedule number when it is null or "".
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSchNo()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSchNo))
                                return false;
                            else
                                return true;
                        }
                    }
                }
                /// <summary>
                /// TurnoverGrsRcptForGSTIN has no Ignore attribute, so under default settings an
                /// unset list is written as null.
                /// </summary>
                public class ScheduleGSTJson
                {
                    public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
                    public class TurnoverGrsRcptForGSTINJson
                    {
                        /// <summary>
                        /// GSTINNo is a string, so any mix of letters and digits is kept exactly as
                        /// supplied.
                        /// </summary>
                        public string GSTINNo { get; set; }
                        public long AmtTurnGrossRcptGSTIN { get; set; }
                    }
                }
                public partial class PartB_TIJson
                {
                    /// <summary>
                    /// No member of PartB_TIJson has Ignore or a ShouldSerialize method. Every long
                    /// is written even at 0, and the nested objects ProfBusGain, CapGain, IncFromOS
                    /// and DeductionsUndSchVIADtl are written as null when unset.
                    /// </summary>
                    public long IncomeFromHP { get; set; }
                    public ProfBusGainJson ProfBusGain { get; set; }
                    public CapGainJson CapGain { get; set; }
                    public IncFromOSJson IncFromOS { get; set; }
                    /// <summary>
                    /// TotalTI is stored as given; this class does not add IncomeFromHP and the
                    /// nested heads to produce it.
                    /// </summary>
                    public long TotalTI { get; set; }
                    /// <summary>
                    /// These loss and balance figures are independent stored longs, and their
                    /// relationship to TotalTI and GrossTotalIncome is not enforced here.
                    /// </summary>
                    public long CurrentYearLoss { get; set; }
                    public long BalanceAfterSetoffLosses { get; set; }
                    public long BroughtFwdLossesSetoff { get; set; }
                    public long GrossTotalIncome { get; set; }
                    public long IncChargeTaxSplRate111A112 { get; set; }
                    public DeductionsUndSchVIADtlJson DeductionsUndSchVIADtl { get; set; }
                    public long DeductionsUnder10Aor10AA { get; set; }
                    /// <summary>
                    /// TotalIncome, AggregateIncome and the special-rate amounts are caller-set
                    /// values with no calculation in this class.
                    /// </summary>
                    public long TotalIncome { get; set; }
                    public long IncChargeableTaxSplRates { get; set; }
                    public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                    public long AggregateIncome { get; set; }
                    public long LossesOfCurrentYearCarriedFwd { get; set; }
                    public long DeemedTotIncSec115JC { get; set; }
                    /// <summary>
                    /// The four components are not summed into TotProfBusGain; for example, 100, 0,
                    /// 20 and 0 leave it at 0 until a caller assigns 120.
                    /// </summary>
                    public class ProfBusGainJson
                    {
                        public long ProfGainNoSpecBus { get; set; }
                        public long ProfGainSpecBus { get; set; }
                        public long ProfGainSpecifiedBus { get; set; }
                        public long IncChrgblTaxSplRate { get; set; }
                        public long TotProfBusGain { get; set; }
                    }
                    public partial class CapGainJson
                    {
                        /// <summary>
                        /// ShortTerm is written as null when unset because it carries no Ignore
                        /// attribute.
                        /// </summary>
                        public ShortTermJson ShortTerm { get; set; }
                    }
                }
            }
        }
    }
}
