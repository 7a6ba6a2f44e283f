/*
 * Defines plain data classes that Json.NET turns to and from JSON, nested inside the partial class
 * chain ITR5_23MainJson, ITRJson and ITR5Json, so the JSON key of each value is its property name
 * and its place in the object tree. None of the members calculates anything; the only logic
 * decides what is written. ShouldSerializeX methods, which Json.NET finds by name and calls before
 * writing property X, drop empty strings and zero numbers. NullValueHandling.Ignore attributes
 * drop null objects and lists. Properties with neither rule are always written, so under default
 * serializer settings an unset string appears as null and an unset long as 0.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleEIJson
                {
                    /// <summary>
                    /// Wrapper holding only a list of rows. The list has no null rule, so under
                    /// default settings a null list is written as "IncNotChrgblAsPerDTAADtls":
                    /// null, and an empty list is written as [].
                    /// </summary>
                    public class IncNotChrgblAsPerDTAAJson
                    {
                        public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }
                        /// <summary>
                        /// In one row, AmountOfIncome and ArticleOfDTAA are always written and show
                        /// 0 when unset. CountryName, CountryCodeExcludingIndia and HeadOfIncome
                        /// are always written and show null when unset. NatureOfIncome and TRCFlag
                        /// are left out entirely when null or empty.
                        /// </summary>
                        public class IncNotChrgblAsPerDTAADtlsJson
                        {
                            public long AmountOfIncome { get; set; }
                            public string NatureOfIncome { get; set; }
                            /// <summary>
                            /// Json.NET links this method to NatureOfIncome only through the exact
                            /// name "ShouldSerialize" + property name, with a public bool return.
                            /// Renaming the property without renaming the method drops the rule
                            /// without any error. String.IsNullOrEmpty does not treat whitespace as
                            /// empty: "" returns false and the key is omitted, while " " returns
                            /// true and the key is written.
                            /// </summary>
                            public bool ShouldSerializeNatureOfIncome() { if (String.IsNullOrEmpty(NatureOfIncome)) { return false; } else { return true; } }
                            public string CountryName { get; set; }
                            public string CountryCodeExcludingIndia { get; set; }
                            /// <summary>
                            /// Held as a long, so it always reaches the JSON as a number. It has no
                            /// zero rule, so an unset value is written as 0.
                            /// </summary>
                            public long ArticleOfDTAA { get; set; }
                            public string HeadOfIncome { get; set; }
                           
                            public string TRCFlag { get; set; }
                            /// <summary>
                            /// Same rule as NatureOfIncome: a null or empty TRCFlag leaves the key
                            /// out of the output. On reading, a missing key leaves the property
                            /// null.
                            /// </summary>
                            public bool ShouldSerializeTRCFlag() { if (String.IsNullOrEmpty(TRCFlag)) { return false; } else { return true; } }
                           
                        }
                    }
                    /// <summary>
                    /// Wrapper for a list of rows. Like the wrapper above, its list has no null
                    /// rule and is written even when null.
                    /// </summary>
                    public class OthersIncJson
                    {
                        public List<OthersIncDtlsEIJson> OthersIncDtls { get; set; }
                        
                        public class OthersIncDtlsEIJson
                        {
                            /// <summary>
                            /// NatureExempt has no serialize rule, so it is written in every row,
                            /// as null if never set.
                            /// </summary>
                            public string NatureExempt { get; set; }
                            
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// OthNatOfInc is omitted when null or empty. NatureExempt, just above,
                            /// is never omitted, so a row can carry one without the other.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc() { if (String.IsNullOrEmpty(OthNatOfInc)) { return false; } else { return true; } }
                            /// <summary>
                            /// OthAmount is always written, including 0.
                            /// </summary>
                            public long OthAmount { get; set; }
                            public long AcknowledgementNum
                            {
                                get;
                                set;
                            }
                            /// <summary>
                            /// A long cannot be null, so 0 stands for "not set" here: 0 omits the
                            /// key. As a result a real value of 0 can never be sent. Any nonzero
                            /// value, including a negative one, is written.
                            /// </summary>
                            public bool ShouldSerializeAcknowledgementNum() { if (AcknowledgementNum != 0) { return true; } else { return false; } }

                            public string FormFiled { get; set; }
                            /// <summary>
                            /// FormFiled is omitted when null or empty. This rule is independent of
                            /// AcknowledgementNum, so either can appear without the other.
                            /// </summary>
                            public bool ShouldSerializeFormFiled() { if (String.IsNullOrEmpty(FormFiled)) { return false; } else { return true; } }
                           
                        }
                    }
                }
                /// <summary>
                /// Wrapper whose list is left out when null. The Ignore rule affects only null, so
                /// an empty list is still written as [].
                /// </summary>
                public class SchedulePTIJson
                {

                    /// <summary>
                    /// This attribute overrides the serializer's global null setting for this one
                    /// property. The list is omitted on writing, and on reading an explicit JSON
                    /// null leaves the property unassigned.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
                  
                    /// <summary>
                    /// One row. The three strings at the top are always written. Each income block
                    /// below is optional and is omitted only when its object reference is null.
                    /// </summary>
                    public class SchedulePTIDtlsJson
                    {
                        public string InvstmntCvrdUs115UA115UB { get; set; }
                        
                        public string BusinessName { get; set; }
                        
                        public string BusinessPAN { get; set; }
                        
                        /// <summary>
                        /// IncFromHP uses the four-amount shape SchedulePTITypeJson. Once the
                        /// object exists, all four amounts are written, zeros included, because
                        /// that shape has no ShouldSerialize methods.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson IncFromHP { get; set; }
                        /// <summary>
                        /// This is the only shape here that carries CurrYrLossShareByInvstFund. It
                        /// is shared by IncFromHP and by the six capital-gains slots in
                        /// CapitalGainsPTIJson.
                        /// </summary>
                        public class SchedulePTITypeJson
                        {
                            public long AmountOfInc { get; set; }
                            public long CurrYrLossShareByInvstFund { get; set; }
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }
                        }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                        /// <summary>
                        /// Each of the six slots is dropped independently when null. A non-null
                        /// CapitalGainsPTI whose six slots are all null is therefore written as {}
                        /// rather than omitted.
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

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public IncClmdPTIJson IncClmdPTI { get; set; }
                        /// <summary>
                        /// This block mixes two shapes. TotalSec23FBB and Sec23FBB use the
                        /// three-amount SchedulePTITypeOS23FBBJson. SecBIncExmptDtl and
                        /// SecCIncExmptDtl use the section-code wrapper SchedulePTIIncExmtTypeJson.
                        /// All four slots are omitted when null.
                        /// </summary>
                        public class IncClmdPTIJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }

                        }
						/// <summary>
						/// IncOthSrc, OS_Dividend and OS_Others sit directly on the row, not inside
						/// a container like CapitalGainsPTI. They use the three-amount shape, so
						/// they have no loss-share field. Each is set and omitted independently;
						/// nothing fills one from the others.
						/// </summary>
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson OS_Others { get; set; }
						
                        /// <summary>
                        /// Three-amount shape reused at three levels: inside IncClmdPTIJson,
                        /// directly on the row, and inside SchedulePTIIncExmtTypeJson. Its amounts
                        /// are always written once the object exists.
                        /// </summary>
                        public class SchedulePTITypeOS23FBBJson
                        {
                            public long AmountOfInc { get; set; }
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }
                        }
                        /// <summary>
                        /// SectionCode has no rule, so it is always written, as null if unset. The
                        /// nested amounts are optional. With SectionCode set and SecBCIncExmptDtl
                        /// null, the object is written with only its SectionCode key.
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
                /// Flat set of long totals, all written every time, zeros included. No property
                /// derives another. TotalAdditionalTax, NetTaxPayable and TotalAmountDeposited are
                /// stored exactly as assigned, so any agreement between them and their parts is
                /// left to the code that fills them.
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
                 /// Payment rows are left out when the list is null. An empty list is written as
                 /// [].
                 /// </summary>
                 [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }
                    public long TotalAmountDeposited { get; set; }
                    /// <summary>
                    /// Each field is written as stored. DateDep is a string and passes through with
                    /// no date parsing or format check. BSRCode is also a string, so leading zeros
                    /// survive. SrlNoOfChaln is a long, so leading zeros cannot survive: text
                    /// "00123" parsed into it becomes 123.
                    /// </summary>
                    public class DtlsTaxesPaidJson
                    {
                        public string BSRCode { get; set; }
                        public string BankBranchName { get; set; }
                        public string DateDep { get; set; }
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
                /// The row list has no null rule, so under default settings a null list is written
                /// as null.
                /// </summary>
                public class ScheduleFSIJson
                {
                    public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
                    
                    /// <summary>
                    /// One row for one country. The four income heads and TotalCountryWise carry no
                    /// null attribute, so a head left null appears as null rather than being
                    /// dropped.
                    /// </summary>
                    public class ScheduleFSIDtlsJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        
                        public string TaxIdentificationNo { get; set; }
                        /// <summary>
                        /// IncFromHP, IncFromBusiness, IncCapGain and IncOthSrc share the
                        /// ScheduleFSIIncType shape, which includes the optional relief string.
                        /// TotalCountryWise uses a separate shape without that string.
                        /// </summary>
                        public ScheduleFSIIncType IncFromHP { get; set; }
                        public ScheduleFSIIncType IncFromBusiness { get; set; }
                        public ScheduleFSIIncType IncCapGain { get; set; }
                        public ScheduleFSIIncType IncOthSrc { get; set; }
                        public TotalcountrywiseJSon TotalCountryWise { get; set; }

                        public class ScheduleFSIIncType
                        {
                            public long IncFrmOutsideInd { get; set; }
                            public long TaxPaidOutsideInd { get; set; }
                            public long TaxPayableinInd { get; set; }
                            public long TaxReliefinInd { get; set; }
                          
                            public string DTAAReliefUs90or90A { get; set; }
                            /// <summary>
                            /// DTAAReliefUs90or90A is omitted when null or empty. The four amounts
                            /// in this class are always written, even when the string is dropped.
                            /// </summary>
                            public bool ShouldSerializeDTAAReliefUs90or90A() { if (String.IsNullOrEmpty(DTAAReliefUs90or90A)) { return false; } else { return true; } }
                          
                        }
                        /// <summary>
                        /// TotalCountryWise does not sum the heads. If IncFromHP.IncFrmOutsideInd
                        /// is 100 and IncOthSrc.IncFrmOutsideInd is 50,
                        /// TotalCountryWise.IncFrmOutsideInd still holds whatever value was
                        /// assigned to it, not 150.
                        /// </summary>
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
                /// The country rows are omitted when the list is null. The four totals after it are
                /// always written and are not computed from the rows.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleTRJson> ScheduleTR { get; set; }
                    public long TotalTaxOutsideIndia { get; set; }
                    public long TotalTaxReliefOutsideIndia { get; set; }
                    public long TaxReliefOutsideIndiaDTAA { get; set; }
                    public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                    public string TaxPaidOutsideIndFlg { get; set; }
                    /// <summary>
                    /// TaxPaidOutsideIndFlg is dropped when null or empty. It has no link to
                    /// AmtTaxRefunded or AssmtYrTaxRelief; each rule is checked separately.
                    /// </summary>
                    public bool ShouldSerializeTaxPaidOutsideIndFlg() { if (String.IsNullOrEmpty(TaxPaidOutsideIndFlg)) { return false; } else { return true; } }
                    public long AmtTaxRefunded { get; set; }
                    /// <summary>
                    /// A zero refund omits the key, so 0 cannot be sent explicitly. Any nonzero
                    /// amount is written, a negative one included.
                    /// </summary>
                    public bool ShouldSerializeAmtTaxRefunded() { if (AmtTaxRefunded != 0) { return true; } else { return false; } }
                    public string AssmtYrTaxRelief { get; set; }
                    /// <summary>
                    /// AssmtYrTaxRelief is a string, so any text is written unchanged when
                    /// non-empty. It is omitted when null or empty.
                    /// </summary>
                    public bool ShouldSerializeAssmtYrTaxRelief() { if (String.IsNullOrEmpty(AssmtYrTaxRelief)) { return false; } else { return true; } }
                   

                    /// <summary>
                    /// One country row. The name, code, identification number and both amounts are
                    /// always written. Only ReliefClaimedUsSection can be left out.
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
                        /// Follows the same empty-string rule as the flags above. Whitespace-only
                        /// text is still written.
                        /// </summary>
                        public bool ShouldSerializeReliefClaimedUsSection() { if (String.IsNullOrEmpty(ReliefClaimedUsSection)) { return false; } else { return true; } }
                       
                    }
                }


                public partial class ScheduleFAJson
                {
                    /// <summary>
                    /// Each of the ten detail lists is omitted independently when null, so a
                    /// ScheduleFAJson with every list null is written as {}. Element classes follow
                    /// in the same order as the lists.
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
                    /// Every field in this class is always written, because it has no
                    /// ShouldSerialize methods. AccOpenDate is an unparsed string. The three
                    /// balances are whole-number longs and show 0 when unset.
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
                    /// Same always-written layout as the bank rows. Status and NatureOfAmount are
                    /// free strings, and AccOpenDate is a string with no date handling.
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
                    /// All fields are always written. InterestAcquiringDate is kept as a string,
                    /// and the four money fields are longs that show 0 when unset.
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
                    /// All fields are always written. ContractDate is an unparsed string.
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
                    /// In this class only NatureOfEntity can be dropped, when null or empty. Every
                    /// other field, including the three IncTax fields, is always written, as null
                    /// or 0 when unset.
                    /// </summary>
                    public class DetailsFinancialInterestJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        
                        public string ZipCode { get; set; }
                        public string NatureOfEntity { get; set; }
                        public bool ShouldSerializeNatureOfEntity() { if (String.IsNullOrEmpty(NatureOfEntity)) { return false; } else { return true; } }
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
                    /// Only AddressOfProperty is conditional, dropped when null or empty.
                    /// CountryName, ZipCode and the IncTax trio are written even when unset.
                    /// </summary>
                    public class DetailsImmovablePropertyJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        
                        public string ZipCode { get; set; }
                        public string AddressOfProperty { get; set; }
                        public bool ShouldSerializeAddressOfProperty() { if (String.IsNullOrEmpty(AddressOfProperty)) { return false; } else { return true; } }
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
                    /// No field here is conditional. An unset string is written as null and an
                    /// unset long as 0.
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
                    /// IncAccuredTaxFlag and IncAccuredInAcc are always written. The three
                    /// IncOffered fields are each decided on their own: an amount of 0 with a
                    /// non-empty IncOfferedSch writes the schedule key without the amount key.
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
                        /// Zero means "not offered": the key is omitted at 0 and written for any
                        /// other value.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedAmt() { if (IncOfferedAmt != 0) { return true; } else { return false; } }
                        public string IncOfferedSch
                        {
                            get; set;
                        }
                        /// <summary>
                        /// IncOfferedSch is dropped when null or empty. IncOfferedSchNo below has
                        /// its own matching rule.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSch() { if (String.IsNullOrEmpty(IncOfferedSch)) { return false; } else { return true; } }
                        public string IncOfferedSchNo
                        {
                            get; set;
                        }
                        public bool ShouldSerializeIncOfferedSchNo() { if (String.IsNullOrEmpty(IncOfferedSchNo)) { return false; } else { return true; } }
                    }
                    /// <summary>
                    /// The text fields about the trust and its parties are always written. Both
                    /// IncDrvFromTrust and IncOfferedAmt are dropped at 0, and the two
                    /// IncOfferedSch strings are dropped when empty. IncDrvTaxFlag, however, is
                    /// always written, so it can appear with no amounts next to it.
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
                        /// A zero amount is omitted, so an income of exactly 0 produces no key at
                        /// all.
                        /// </summary>
                        public bool ShouldSerializeIncDrvFromTrust() { if (IncDrvFromTrust != 0) { return true; } else { return false; } }
                        public long IncOfferedAmt { get; set; }
                        public bool ShouldSerializeIncOfferedAmt() { if (IncOfferedAmt != 0) { return true; } else { return false; } }
                        public string IncOfferedSch
                        {
                            get; set;
                        }
                        /// <summary>
                        /// These schedule rules match those in DetailsOfAccntsHvngSigningAuthJson,
                        /// and each key is checked separately.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSch() { if (String.IsNullOrEmpty(IncOfferedSch)) { return false; } else { return true; } }
                        public string IncOfferedSchNo
                        {
                            get; set;
                        }
                        public bool ShouldSerializeIncOfferedSchNo() { if (String.IsNullOrEmpty(IncOfferedSchNo)) { return false; } else { return true; } }
                    }
                    public partial class DetailsOfOthSourcesIncOutsideIndiaJson
                    {
                        /// <summary>
                        /// Location and party strings are always written. IncDerived and
                        /// IncOfferedAmt are omitted at 0. NatureOfInc and IncDrvTaxFlag have no
                        /// rule, so a row with both amounts at 0 still writes those two strings.
                        /// </summary>
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        
                        public string ZipCode { get; set; }
                        
                        public string NameOfPerson { get; set; }
                        public string AddressOfPerson { get; set; }
                        public long IncDerived { get; set; }
                        /// <summary>
                        /// Because 0 omits the key, a reader of the JSON sees no IncDerived at all,
                        /// rather than 0. On deserializing, the missing key leaves the property at
                        /// 0.
                        /// </summary>
                        public bool ShouldSerializeIncDerived() { if (IncDerived != 0) { return true; } else { return false; } }
                        public string NatureOfInc { get; set; }
                        public string IncDrvTaxFlag { get; set; }
                        public long IncOfferedAmt { get; set; }
                        /// <summary>
                        /// Same zero rule as IncDerived. The two amounts are checked separately, so
                        /// either can appear alone.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedAmt() { if (IncOfferedAmt != 0) { return true; } else { return false; } }
                    }
                }

            }
        }
    }
}
