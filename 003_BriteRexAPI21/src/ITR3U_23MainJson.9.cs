/*
 * Declares nested data classes that Json.NET turns into, and reads back from, the JSON for the
 * return's schedules: ScheduleEI, SchedulePTI, ScheduleTPSA, ScheduleFSI, ScheduleTR1 and
 * ScheduleFA. They hold no logic and share no state, and no call order is required: the caller
 * fills the object graph or deserializes into it, then serializes it. Outer classes hold single
 * nested objects or lists of nested row classes, so the JSON nests the same way. Two rules decide
 * when a key is left out. Properties marked NullValueHandling.Ignore are dropped when null, and
 * ShouldSerialize methods drop zero longs and null or empty strings.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR3U_23MainJson
    {
        public partial class ITRJSon
        {
         
            public partial class ScheduleEIJSon
            {
                /// <summary>
                /// A null ExcNetAgriInc leaves the key out of the output. On reading, a JSON null
                /// for it is skipped, so the property keeps its current value, which is null on a
                /// new instance.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJson ExcNetAgriInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncDtlsExemptJson OthersInc { get; set; }

                /// <summary>
                /// A plain long with no predicate, so it is always written, and a value of 0
                /// appears as "Others": 0.
                /// </summary>
                public long Others { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }

                public long IncChrgblAsPerDTAA { get; set; }

                public long PassThrIncNotChrgblTax { get; set; }
                
                /// <summary>
                /// TotalExemptInc is only stored. Nothing in this class adds up the other fields
                /// into it, so the caller must keep it consistent with them.
                /// </summary>
                public long TotalExemptInc { get; set; }

               
                /// <summary>
                /// Wraps the list of agricultural-income rows. The list has no null-handling
                /// attribute, so a null list follows the serializer's own settings.
                /// </summary>
                public class ExcNetAgriIncJson
                {
                    public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }

                    public class ExcNetAgriIncDtlsJson
                    {
                        public string NameOfDistrict { get; set; }

                        public long PinCode { get; set; }

                        public long MeasurementOfLand { get; set; }

                        /// <summary>
                        /// Both flags are free strings, written exactly as set; nothing here limits
                        /// them to particular values.
                        /// </summary>
                        public string AgriLandOwnedFlag { get; set; }

                        public string AgriLandIrrigatedFlag { get; set; }
                    }
                }

                public class IncNotChrgblAsPerDTAAJson
                {
                    /// <summary>
                    /// Each row becomes one object in the IncNotChrgblAsPerDTAADtls array, in list
                    /// order.
                    /// </summary>
                    public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }

                    public class IncNotChrgblAsPerDTAADtlsJson
                    {
                        public long AmountOfIncome { get; set; }

                        public string NatureOfIncome { get; set; }
                        /// <summary>
                        /// Json.NET calls this method before writing NatureOfIncome and leaves the
                        /// key out when it returns false. A null or "" value is dropped, but "  "
                        /// is still written because IsNullOrEmpty does not treat whitespace as
                        /// empty.
                        /// </summary>
                        public bool ShouldSerializeNatureOfIncome()
                        {
                            if (string.IsNullOrEmpty(NatureOfIncome))
                                return (false);
                            else
                                return (true);
                        }

                        public string CountryName { get; set; }

                        public string CountryCodeExcludingIndia { get; set; }

                        public long ArticleOfDTAA { get; set; }
                        /// <summary>
                        /// Drops ArticleOfDTAA when it is 0. For example, 0 gives no key and 11
                        /// gives "ArticleOfDTAA": 11, so an explicit zero can never be sent. On
                        /// reading, an absent key leaves the default 0.
                        /// </summary>
                        public bool ShouldSerializeArticleOfDTAA()
                        {
                            if (ArticleOfDTAA == 0)
                                return (false);
                            else
                                return (true);
                        }

                        public string HeadOfIncome { get; set; }

                        public string TRCFlag { get; set; }
                        /// <summary>
                        /// Same rule as NatureOfIncome: TRCFlag is written only when it is neither
                        /// null nor empty.
                        /// </summary>
                        public bool ShouldSerializeTRCFlag()
                        {
                            if (string.IsNullOrEmpty(TRCFlag))
                                return (false);
                            else
                                return (true);
                        }
                    }
                }
                
            }

            /// <summary>
            /// Holds the pass-through income rows. A null list drops the SchedulePTIDtls key
            /// completely, whereas an empty list is written as [].
            /// </summary>
            public class SchedulePTIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }

                public class SchedulePTIDtlsJson
                {
                    public string InvstmntCvrdUs115UA115UB { get; set; }

                    public string BusinessName { get; set; }

                    public string BusinessPAN { get; set; }

                    /// <summary>
                    /// House-property income uses the four-field SchedulePTITypeJson, which
                    /// includes CurrYrLossShareByInvstFund.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeJson IncFromHP { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncClmdPTIJson IncClmdPTI { get; set; }

                    /// <summary>
                    /// IncOthSrc, OS_Dividend and OS_Others use SchedulePTITypeOS23FBBJson, which
                    /// has no CurrYrLossShareByInvstFund, so those sections cannot carry that
                    /// amount.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }

                    /// <summary>
                    /// None of the four amounts has a predicate, so all of them are written, zeros
                    /// included, whenever the containing object is written.
                    /// </summary>
                    public class SchedulePTITypeJson
                    {
                        public long AmountOfInc { get; set; }

                        public long CurrYrLossShareByInvstFund { get; set; }

                        public long NetIncomeLoss { get; set; }

                        public long TDSAmount { get; set; }
                    }

                    /// <summary>
                    /// Each of the six capital-gains sections is optional and drops out when null.
                    /// If all six are null, the object is still written, as {}.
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

                    /// <summary>
                    /// The two 23FBB sections share one type, and so do the two exemption sections,
                    /// so they differ in the JSON only by key name.
                    /// </summary>
                    public class IncClmdPTIJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }

                        /// <summary>
                        /// SecBIncExmptDtl and SecCIncExmptDtl have the same shape: a section code
                        /// plus one nested amount block.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }
                    }

                    public class SchedulePTITypeOS23FBBJson
                    {
                        public long AmountOfInc { get; set; }

                        public long NetIncomeLoss { get; set; }

                        public long TDSAmount { get; set; }
                    }

                    /// <summary>
                    /// SectionCode has no attribute, so it is written even when null, subject to
                    /// serializer settings. The nested amount block is dropped when null.
                    /// </summary>
                    public class SchedulePTIIncExmtTypeJson
                    {
                        public string SectionCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson SecBCIncExmptDtl { get; set; }
                    }
                }
            }

            /// <summary>
            /// Every amount is stored as given. For example, TotalAdditionalTax and NetTaxPayable
            /// are not computed from the other fields here.
            /// </summary>
            public class ScheduleTPSAJson
            {
                public long AmtPrimaryAdjUs92CE_2A { get; set; }

                /// <summary>
                /// A long is never null, so this attribute never drops the key on writing, and 0 is
                /// written. On reading, a JSON null is skipped and the value stays 0, where a plain
                /// long would make Json.NET throw on the null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long AdditionalIncTax18PercAbove { get; set; }

                public long Surcharge12Perc { get; set; }

                public long HealthEducationCess { get; set; }

                public long TotalAdditionalTax { get; set; }

                public long TaxesPaid { get; set; }

                public long NetTaxPayable { get; set; }

                /// <summary>
                /// The list of tax payments is dropped from the output when null.
                /// TotalAmountDeposited is stored separately and is not summed from these rows
                /// here.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }

                public long TotalAmountDeposited { get; set; }

                public class DtlsTaxesPaidJson
                {
                    public string BSRCode { get; set; }

                    public string BankBranchName { get; set; }

                    /// <summary>
                    /// DateDep is a string with no parsing or format check, so whatever text the
                    /// caller sets is written unchanged.
                    /// </summary>
                    public string DateDep { get; set; }

                    public long SrlNoOfChaln { get; set; }

                    public long Amount { get; set; }
                }

                /// <summary>
                /// Pairs a FinYr string with an Amount. Because it is nested, code outside refers
                /// to it through ScheduleTPSAJson.
                /// </summary>
                public class ScheduleTPSADtlsJSon
                {
                    public string FinYr { get; set; }

                    public long Amount { get; set; }
                }
            }

            /// <summary>
            /// No property in this class or its nested types has a NullValueHandling attribute, so
            /// null objects and lists here follow the serializer's settings rather than being
            /// dropped per property.
            /// </summary>
            public class ScheduleFSIJson
            {
                    public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }

                    public class ScheduleFSIDtlsJson
                    {
                        public string CountryName { get; set; }

                        public string CountryCodeExcludingIndia { get; set; }

                        public string TaxIdentificationNo { get; set; }

                        /// <summary>
                        /// All five income heads share ScheduleFSIIncType, so each one is written
                        /// as the same four amounts plus an optional relief-section string.
                        /// </summary>
                        public ScheduleFSIIncType IncFromSal { get; set; }

                        public ScheduleFSIIncType IncFromHP { get; set; }

                        public ScheduleFSIIncType IncFromBusiness { get; set; }

                        public ScheduleFSIIncType IncCapGain { get; set; }

                        public ScheduleFSIIncType IncOthSrc { get; set; }

                        /// <summary>
                        /// TotalCountryWise repeats the four amounts without the relief string. It
                        /// is set by the caller, not summed from the five heads in this code.
                        /// </summary>
                        public TotalcountrywiseJSon TotalCountryWise { get; set; }

                        public class ScheduleFSIIncType
                        {
                            public long IncFrmOutsideInd { get; set; }

                            public long TaxPaidOutsideInd { get; set; }

                            public long TaxPayableinInd { get; set; }

                            public long TaxReliefinInd { get; set; }

                            public string DTAAReliefUs90or90A { get; set; }
                            /// <summary>
                            /// The relief-section string is left out when null or empty, so a head
                            /// with no relief claimed carries only its four amounts.
                            /// </summary>
                            public bool ShouldSerializeDTAAReliefUs90or90A()
                            {
                                if (string.IsNullOrEmpty(DTAAReliefUs90or90A))
                                    return (false);
                                else
                                    return (true);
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
            /// The country rows are dropped when the list is null. The totals below are always
            /// written, because they are longs with no predicate.
            /// </summary>
            public class ScheduleTR1Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJson> ScheduleTR { get; set; }

                public long TotalTaxPaidOutsideIndia { get; set; }

                public long TotalTaxReliefOutsideIndia { get; set; }

                public long TaxReliefOutsideIndiaDTAA { get; set; }

                public long TaxReliefOutsideIndiaNotDTAA { get; set; }

                /// <summary>
                /// TaxPaidOutsideIndFlg has no attribute or predicate, so a null value is written
                /// or dropped according to the serializer's settings.
                /// </summary>
                public string TaxPaidOutsideIndFlg { get; set; }

                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// AmtTaxRefunded is written only when nonzero. For example, 0 gives no key and
                /// 2500 gives "AmtTaxRefunded": 2500.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                {
                    if (AmtTaxRefunded == 0)
                        return (false);
                    else
                        return (true);
                }

                public string AssmtYrTaxRelief { get; set; }
                /// <summary>
                /// AssmtYrTaxRelief is dropped when it is null or empty. In practice it appears
                /// together with AmtTaxRefunded only if the caller sets both.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (string.IsNullOrEmpty(AssmtYrTaxRelief))
                        return (false);
                    else
                        return (true);
                }
                /// <summary>
                /// One row per country. The two amounts are always written, while
                /// ReliefClaimedUsSection is conditional.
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
                    /// Drops ReliefClaimedUsSection when it is null or empty, so a row with no
                    /// section claimed still carries its amounts.
                    /// </summary>
                    public bool ShouldSerializeReliefClaimedUsSection()
                    {
                        if (string.IsNullOrEmpty(ReliefClaimedUsSection))
                            return (false);
                        else
                            return (true);
                    }
                }
            }

            public partial class ScheduleFAJson
            {
                /// <summary>
                /// Each of the ten lists in ScheduleFAJson is dropped when null and written as []
                /// when empty. This lets a caller leave out a whole category just by leaving its
                /// list unset.
                /// </summary>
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
                /// No property in this class is renamed, so each C# name, spelling included, is the
                /// JSON key under default naming. Renaming a property would change the output.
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

                    /// <summary>
                    /// AccOpenDate is a plain string with no date parsing, so its format is
                    /// whatever the caller supplies.
                    /// </summary>
                    public string AccOpenDate { get; set; }

                    /// <summary>
                    /// The three balance and interest amounts are always written, zeros included.
                    /// </summary>
                    public long PeakBalanceDuringYear { get; set; }

                    public long ClosingBalance { get; set; }

                    public long IntrstAccured { get; set; }
                }

                /// <summary>
                /// Same pattern as the bank rows. Status and NatureOfAmount are free strings,
                /// written as set.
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
                /// InterestAcquiringDate is a string, and the five amounts are always written.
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
                /// ContractDate is a string, and both amounts are always written.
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
                /// Only NatureOfEntity is conditional here. Every other field is written every
                /// time.
                /// </summary>
                public class DetailsFinancialInterestJson
                {
                    public string CountryName { get; set; }

                    public string CountryCodeExcludingIndia { get; set; }

                    public string ZipCode { get; set; }

                    public string NatureOfEntity { get; set; }
                    /// <summary>
                    /// NatureOfEntity is written only when it is neither null nor empty.
                    /// Whitespace-only text is kept.
                    /// </summary>
                    public bool ShouldSerializeNatureOfEntity()
                    {
                        if (string.IsNullOrEmpty(NatureOfEntity))
                            return (false);
                        else
                            return (true);
                    }

                    public string NameOfEntity { get; set; }

                    public string AddressOfEntity { get; set; }

                    public string NatureOfInt { get; set; }

                    public string DateHeld { get; set; }

                    /// <summary>
                    /// TotalInvestment, IncFromInt and IncTaxAmt are always written, even when 0.
                    /// </summary>
                    public long TotalInvestment { get; set; }

                    public long IncFromInt { get; set; }

                    public string NatureOfInc { get; set; }

                    public long IncTaxAmt { get; set; }

                    public string IncTaxSch { get; set; }

                    public string IncTaxSchNo { get; set; }
                }

                /// <summary>
                /// Only AddressOfProperty is conditional. The amounts and the other strings are
                /// always written.
                /// </summary>
                public class DetailsImmovablePropertyJson
                {
                    public string CountryName { get; set; }

                    public string CountryCodeExcludingIndia { get; set; }

                    public string ZipCode { get; set; }

                    public string AddressOfProperty { get; set; }
                    /// <summary>
                    /// Drops AddressOfProperty when it is null or empty, using the same test as the
                    /// other string predicates.
                    /// </summary>
                    public bool ShouldSerializeAddressOfProperty()
                    {
                        if (string.IsNullOrEmpty(AddressOfProperty))
                            return (false);
                        else
                            return (true);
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
                /// No predicates or attributes appear in this class, so every field is written.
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
                /// Income offered to tax is described by three fields, each of which drops out on
                /// its own.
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

                    /// <summary>
                    /// IncAccuredTaxFlag is always written, unlike the three IncOffered fields
                    /// below it.
                    /// </summary>
                    public string IncAccuredTaxFlag { get; set; }

                    public long IncAccuredInAcc { get; set; }

                    public long IncOfferedAmt { get; set; }
                    /// <summary>
                    /// IncOfferedAmt is written only when nonzero. A 0 and a never-set value give
                    /// the same output, because both leave the key out.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt == 0)
                            return (false);
                        else
                            return (true);
                    }
                    public string IncOfferedSch { get; set; }
                    /// <summary>
                    /// IncOfferedSch is left out when null or empty.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSch))
                            return (false);
                        else
                            return (true);
                    }
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// IncOfferedSchNo is left out when null or empty. Each of the three fields is
                    /// tested on its own, so any mix of them can appear.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSchNo))
                            return (false);
                        else
                            return (true);
                    }
                }

                /// <summary>
                /// Names and addresses are plain strings, always written. Only the income fields
                /// from IncDrvFromTrust down are conditional.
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

                    /// <summary>
                    /// IncDrvTaxFlag is always written, even when the amounts that follow it are
                    /// left out.
                    /// </summary>
                    public string IncDrvTaxFlag { get; set; }

                    public long IncDrvFromTrust { get; set; }
                    /// <summary>
                    /// IncDrvFromTrust is written only when nonzero. For example, 0 gives no key
                    /// and 40000 gives "IncDrvFromTrust": 40000.
                    /// </summary>
                    public bool ShouldSerializeIncDrvFromTrust()
                    {
                        if (IncDrvFromTrust == 0)
                            return (false);
                        else
                            return (true);
                    }
                    public long IncOfferedAmt { get; set; }
                    /// <summary>
                    /// Same zero rule as in the signing-authority rows: a 0 amount drops the key.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt == 0)
                            return (false);
                        else
                            return (true);
                    }
                    public string IncOfferedSch { get; set; }
                    /// <summary>
                    /// IncOfferedSch is left out when null or empty.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSch))
                            return (false);
                        else
                            return (true);
                    }
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// IncOfferedSchNo is left out when null or empty, independently of the two
                    /// fields above it.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSchNo))
                            return (false);
                        else
                            return (true);
                    }
                }

                public partial class DetailsOfOthSourcesIncOutsideIndiaJson
                {
                    /// <summary>
                    /// DetailsOfOthSourcesIncOutsideIndiaJson has no predicates or null-handling
                    /// attributes, so all six fields are written for each row, and IncDerived
                    /// appears even when 0.
                    /// </summary>
                    public string CountryName { get; set; }

                    public string CountryCodeExcludingIndia { get; set; }

                    public string ZipCode { get; set; }

                    public string NameOfPerson { get; set; }

                    public string AddressOfPerson { get; set; }

                    public long IncDerived { get; set; }
                }


            }
        }
    }
}
