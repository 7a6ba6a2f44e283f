/*
 * Declares plain data classes, nested inside ITRJSon, that Newtonsoft.Json turns into JSON and
 * reads back from JSON, one class per schedule or row of the return. The classes hold property
 * storage only: a parent reaches its children through single object properties or lists, so one
 * serialize or deserialize call walks the whole tree. The output is trimmed in two ways.
 * NullValueHandling.Ignore on a list or object property drops the key when the reference is null,
 * and a public ShouldSerialize method, which Newtonsoft calls by naming convention before writing
 * the matching property, drops empty text or a zero amount. Totals are stored as given and are
 * never computed from their parts.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
namespace BriteRex.API21
{
    public partial class ITR6U_23MainJson
    {
        public partial class ITRJSon
        {

            public partial class DeductsJSOn
            {
                /// <summary>
                /// Six long figures with no attribute or ShouldSerialize method, so nothing in this
                /// class drops any of them. A key absent from incoming JSON leaves its property at
                /// 0. TotDeducts is set by whoever fills the object and is not summed from the five
                /// fields before it.
                /// </summary>
                public long LossTrnsClauseiif { get; set; }
                public long LossTrnsClauseiig { get; set; }
                public long UnAbsorbedDepreciat { get; set; }
                public long ProSickIndustryOrExcedAccumLos { get; set; }
                public long Others { get; set; }
                public long TotDeducts { get; set; }
            }

            /// <summary>
            /// TotalAdditions is an ordinary property, so nothing here keeps it equal to the sum of
            /// the four amounts above it. For example, 100, 200, 0 and 50 can sit beside any total
            /// a caller assigns.
            /// </summary>
            public class AdditionsProfUs115JBJSon
            {
                public long AmountsCredited { get; set; }
                public long AmountsDebited { get; set; }
                public long OneFifthTransitionAmt { get; set; }
                public long OthersInclResidualAdjust { get; set; }
                public long TotalAdditions { get; set; }
            }
            /// <summary>
            /// Uses the same five property names as the additions class, TotalAdditions included,
            /// so both produce objects with identical keys. Only where each object is placed in the
            /// tree tells them apart in the JSON.
            /// </summary>
            public class DeductionsProfUs115JBJSon
            {
                public long AmountsCredited { get; set; }
                public long AmountsDebited { get; set; }
                public long OneFifthTransitionAmt { get; set; }
                public long OthersInclResidualAdjust { get; set; }
                public long TotalAdditions { get; set; }
            }
            public class ScheduleMATCJSon
            {
                public long TaxUs115JBCurrAssYr { get; set; }
                public long TaxOthProvCurrAssYr { get; set; }
                public long AmtOfTaxWithCred { get; set; }
                /// <summary>
                /// A null list drops the key entirely, while an empty list is still written as [].
                /// On reading, a JSON null is skipped, so a freshly created object keeps the
                /// property null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UtilMATCredAvlJSon> UtilMATCredAvl { get; set; }

                public string CurAssYr { get; set; }
                /// <summary>
                /// Newtonsoft finds this method by the ShouldSerialize prefix plus the property
                /// name and calls it before writing CurAssYr. Null or "" omit the key; any other
                /// text, even a single space, is written. Renaming the property without renaming
                /// the method leaves the property with no omission rule.
                /// </summary>
                public bool ShouldSerializeCurAssYr()
                {
                    if (string.IsNullOrEmpty(CurAssYr)) return false;
					else return true;
                }
                public long MATCredGrossCurAY { get; set; }
                public long BalMATCredCFCurAY { get; set; }
                /// <summary>
                /// The TotMatCred totals are independent properties. Nothing here sums the rows of
                /// UtilMATCredAvl into them, so a caller who changes a row must update these totals
                /// too.
                /// </summary>
                public long TotMatCredGross { get; set; }
                public long TotMatCredSetOff { get; set; }
                public long TotMatCredBF { get; set; }
                public long TotMatCredUtilCurrYr { get; set; }
                public long TotBalMATCredCF { get; set; }
                public long AmtTaxCredUs115JAA { get; set; }
                public long AmtMATLiabAllAssYrAvailSubseqYr { get; set; }
            }
            /// <summary>
            /// One element of ScheduleMATCJSon.UtilMATCredAvl. Unlike the parent's CurAssYr, AssYr
            /// has no ShouldSerialize method, so only the serializer settings decide whether a null
            /// AssYr appears.
            /// </summary>
            public class UtilMATCredAvlJSon
            {
                public string AssYr { get; set; }
                public long MATCredGross { get; set; }
                public long MATCredSetOff { get; set; }
                public long MATCredBF { get; set; }
                public long MATCredUtilCurrYr { get; set; }
                public long BalMATCredCF { get; set; }
            }
            /// <summary>
            /// Wraps a single list. When BBS is null the key is dropped, and because the class has
            /// no other members, the wrapper serializes as {}.
            /// </summary>
            public class ScheduleBBSJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BBSJSon> BBS { get; set; }

                /// <summary>
                /// Each row nests two further levels: an optional tax breakdown object, and a list
                /// of payment records in which each payment holds an optional bank-name object.
                /// </summary>
                public class BBSJSon
                {
                    /// <summary>
                    /// The date is kept as text, so no format or calendar check happens when it is
                    /// read or written.
                    /// </summary>
                    public string DateOfDeclareDividProfDomesComp { get; set; }
                    public long CmpBuyBckShrAmt { get; set; }
                    public long CmpRecShrAmt { get; set; }
                    public long CmpDistIncm { get; set; }
                    /// <summary>
                    /// Points to Taxpayondividdeclarorpaid1JSon, which is declared at the ITRJSon
                    /// level rather than inside this class. A null reference drops the key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Taxpayondividdeclarorpaid1JSon TaxPayOnDividDeclarOrPaid { get; set; }
                    public long IntPayUs115QB { get; set; }
                    public long AddLITPlusIntrestPayable { get; set; }
                    /// <summary>
                    /// TotalOfBBS, TaxAndInterestPaid and NetBBSPayableOrRefund are stored values.
                    /// Nothing here derives one from another, so they stay consistent only if the
                    /// caller sets them that way.
                    /// </summary>
                    public long TotalOfBBS { get; set; }
                    public long TaxAndInterestPaid { get; set; }
                    public long NetBBSPayableOrRefund { get; set; }
                    /// <summary>
                    /// Dropped when null. The rows' Amt values are not added into any figure of
                    /// this class.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TaxPaymentOnDDTndBBSJson> TaxPaymentOnDDTndBBS { get; set; }

                    /// <summary>
                    /// Nested two levels deep, so code outside has to refer to it as
                    /// ScheduleBBSJSon.BBSJSon.TaxPaymentOnDDTndBBSJson.
                    /// </summary>
                    public class TaxPaymentOnDDTndBBSJson
                    {
                        public string DateDep { get; set; }
                        /// <summary>
                        /// A null bank object drops the key; the three fields after it have no
                        /// omission rule.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NameOfBankAndBranchJSOn NameOfBankAndBranch { get; set; }
                        /// <summary>
                        /// BSRCode is a string, so its digits pass through exactly as given,
                        /// including any leading zeros. SrlNoOfChaln and Amt are longs.
                        /// </summary>
                        public string BSRCode { get; set; }
                        public long SrlNoOfChaln { get; set; }
                        public long Amt { get; set; }

                        /// <summary>
                        /// Two plain strings with no omission rule. Both are passed on to the
                        /// serializer whenever the parent object is written.
                        /// </summary>
                        public class NameOfBankAndBranchJSOn
                        {
                            public string NameOfBank { get; set; }
                            public string NameOfBranch { get; set; }
                        }
                    }
                }

            }


            /// <summary>
            /// Every amount is a long stored as given. TotalAdditionalTax and NetTaxPayable are not
            /// computed from the lines above them, and TotalAmountDeposited is not summed from the
            /// DtlsTaxesPaid rows.
            /// </summary>
            public class ScheduleTPSAJSon
            {
                public long AmtPrimaryAdjUs92CE_2A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long AdditionalIncTax18PercAbove { get; set; }
                public long Surcharge12Perc { get; set; }
                public long HealthEducationCess { get; set; }
                public long TotalAdditionalTax { get; set; }
                public long TaxesPaid { get; set; }
                public long NetTaxPayable { get; set; }
                /// <summary>
                /// Dropped when null; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }
                public long TotalAmountDeposited { get; set; }

                /// <summary>
                /// A flat payment record. The bank is one BankBranchName string here rather than
                /// the nested bank object used in the BBS payments, so the two payment shapes are
                /// not interchangeable.
                /// </summary>
                public class DtlsTaxesPaidJson
                {
                    public string BSRCode { get; set; }
                    public string BankBranchName { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amount { get; set; }
                }
            }

            /// <summary>
            /// Declared at the ITRJSon level and used through BBSJSon.TaxPayOnDividDeclarOrPaid. It
            /// holds four longs with no omission rule, and TotBBSPayable is not computed from the
            /// other three.
            /// </summary>
            public class Taxpayondividdeclarorpaid1JSon
            {
                public long AddLITPayUs115QA { get; set; }
                public long Surcharge { get; set; }
                public long EducationCess { get; set; }
                public long TotBBSPayable { get; set; }
            }

            /// <summary>
            /// A wrapper around one list. A null list drops the key and leaves {}.
            /// </summary>
            public class ScheduleFSIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }

                /// <summary>
                /// A per-country row. Four income slots share the ScheduleFSIIncType class, and
                /// TotalCountryWise holds the same four amounts. None of these five object
                /// properties carries NullValueHandling, so this class does not filter a null slot.
                /// </summary>
                public class ScheduleFSIDtlsJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    public ScheduleFSIIncType IncFromHP { get; set; }
                    public ScheduleFSIIncType IncFromBusiness { get; set; }
                    public ScheduleFSIIncType IncCapGain { get; set; }
                    public ScheduleFSIIncType IncOthSrc { get; set; }
                    /// <summary>
                    /// Stored, not derived. For example, IncFrmOutsideInd values of 10 and 20 in
                    /// two slots do not put 30 here unless a caller assigns it.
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
                        /// The only omission rule in the slot class: null or "" drops
                        /// DTAAReliefUs90or90A, while the four longs are always passed to the
                        /// serializer.
                        /// </summary>
                        public bool ShouldSerializeDTAAReliefUs90or90A()
                        {
                            if (string.IsNullOrEmpty(DTAAReliefUs90or90A)) return false;
							else return true;
                        }
                    }
                    /// <summary>
                    /// The same four longs as ScheduleFSIIncType without DTAAReliefUs90or90A, so a
                    /// country total cannot carry relief text.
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

            /// <summary>
            /// Combines a per-country list with summary totals and three optional fields, each
            /// guarded by its own ShouldSerialize method. Two of these test for null or empty text
            /// and one tests for zero.
            /// </summary>
            public class ScheduleTR1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJSon> ScheduleTR { get; set; }
                /// <summary>
                /// The four relief totals are plain properties and are not summed from the
                /// ScheduleTR rows.
                /// </summary>
                public long TotalTaxOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                public string TaxPaidOutsideIndFlg { get; set; }

                /// <summary>
                /// Newtonsoft calls this before writing TaxPaidOutsideIndFlg; null or "" omits the
                /// key.
                /// </summary>
                public bool ShouldSerializeTaxPaidOutsideIndFlg()
                {
                    if (string.IsNullOrEmpty(TaxPaidOutsideIndFlg)) return false;
					else return true;
                }
                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// Unlike the string checks, this tests a number: the key appears only when
                /// AmtTaxRefunded is non-zero. As a result, 0 and a never-set value look the same
                /// in the output, while 1500 or -1500 are written. On reading, an absent key leaves
                /// the value at 0.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                {
                    if (AmtTaxRefunded != 0) return true;
                    else return false;
                }
                public string AssmtYrTaxRelief { get; set; }

                /// <summary>
                /// Checked separately from AmtTaxRefunded, so the year can appear without a refund
                /// amount, or the reverse.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (string.IsNullOrEmpty(AssmtYrTaxRelief)) return false;
					else return true;
                }
            }
            /// <summary>
            /// A row of ScheduleTR1JSon.ScheduleTR, declared at the ITRJSon level. It has no
            /// omission rules, and its TaxPaidOutsideIndia and TaxReliefOutsideIndia values feed no
            /// total here.
            /// </summary>
            public class ScheduleTRJSon
            {
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
                public string TaxIdentificationNo { get; set; }
                public long TaxPaidOutsideIndia { get; set; }
                public long TaxReliefOutsideIndia { get; set; }
                public string ReliefClaimedUsSection { get; set; }
            }

            /// <summary>
            /// Ten independent lists, each marked NullValueHandling.Ignore, so only lists that were
            /// assigned appear. A caller must assign a list, even an empty one, for its key to be
            /// written as [].
            /// </summary>
            public class ScheduleFAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsForiegnBankJSon> DetailsForiegnBank { get; set; }
			
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DtlsForeignCustodialAccJSon> DtlsForeignCustodialAcc { get; set; }
			
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DtlsForeignEquityDebtInterestJSon> DtlsForeignEquityDebtInterest { get; set; }
				
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DtlsForeignCashValueInsuranceJSon> DtlsForeignCashValueInsurance { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsFinancialInterestJSon> DetailsFinancialInterest { get; set; }
				
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsImmovablePropertyJSon> DetailsImmovableProperty { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsOthAssetsJSon> DetailsOthAssets { get; set; }
				
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsOfAccntsHvngSigningAuthJSon> DetailsOfAccntsHvngSigningAuth { get; set; }
				
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsOfTrustOutIndiaTrusteeJSon> DetailsOfTrustOutIndiaTrustee { get; set; }
				
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsOfOthSourcesIncOutsideIndiaJSon> DetailsOfOthSourcesIncOutsideIndia { get; set; }
			}
			
			/// <summary>
			/// The JSON keys come from the property names, so spellings such as IntrstAccured are
			/// part of the format, and renaming a property changes its key. Account number, zip
			/// code and dates are strings and keep their text as given; the balances are longs.
			/// </summary>
			public class DetailsForiegnBankJSon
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
            /// NatureOfAmount and Status are free text, and no value in this class is checked
            /// against a list of allowed entries. GrossAmtPaidCredited is not related to the
            /// balances by any code here.
            /// </summary>
            public class DtlsForeignCustodialAccJSon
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
            /// InterestAcquiringDate is kept as text. The five amounts are stored independently, so
            /// nothing relates ClosingBalance to PeakBalanceDuringPeriod or to
            /// InitialValOfInvstmnt.
            /// </summary>
            public class DtlsForeignEquityDebtInterestJSon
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
            /// The smallest of the foreign-asset rows: location and contract text plus two long
            /// amounts, neither derived from the other.
            /// </summary>
            public class DtlsForeignCashValueInsuranceJSon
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
            /// IncTaxSch and IncTaxSchNo are strings, so a schedule number such as 12 is written as
            /// the JSON string "12", not as a number.
            /// </summary>
            public class DetailsFinancialInterestJSon
            {
                  public string CountryName { get; set; }
                  public string CountryCodeExcludingIndia { get; set; }
                  public string ZipCode { get; set; }
                  public string NatureOfEntity { get; set; }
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
            /// Uses the key CountryCode where the other foreign-asset rows use
            /// CountryCodeExcludingIndia, so the two property names are not interchangeable in the
            /// JSON.
            /// </summary>
            public class DetailsImmovablePropertyJSon
            {
                 public string CountryName { get; set; }
                 public string CountryCode { get; set; }
                 public string ZipCode { get; set; }
                 public string AddressOfProperty { get; set; }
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
            /// Mirrors the immovable-property row, with NatureOfAsset and IncDrvAsset in place of
            /// the address and the property income.
            /// </summary>
            public class DetailsOthAssetsJSon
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
            /// IncAccuredTaxFlag is text rather than bool, so any string passes through unchanged.
            /// IncAccuredInAcc and IncOfferedAmt are separate longs, and neither is derived from
            /// the other.
            /// </summary>
            public class DetailsOfAccntsHvngSigningAuthJSon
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
                 public string IncOfferedSch { get; set; }
                 public string IncOfferedSchNo { get; set; }

            }

            /// <summary>
            /// Each party, whether the other trustees, the settlor or the beneficiaries, gets one
            /// name string and one address string, so several people of one kind have to share a
            /// single string.
            /// </summary>
            public class DetailsOfTrustOutIndiaTrusteeJSon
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
                 public long IncOfferedAmt { get; set; }
                 public string IncOfferedSch { get; set; }
                 public string IncOfferedSchNo { get; set; }

            }

            /// <summary>
            /// Location and person details are text. IncDerived is the only long in this row, and
            /// IncDrvTaxFlag, like the other flags in these schedules, is free text.
            /// </summary>
            public class DetailsOfOthSourcesIncOutsideIndiaJSon
            {
                 public string CountryName { get; set; }
                 public string CountryCodeExcludingIndia { get; set; }
                 public string ZipCode { get; set; }
                 public string NameOfPerson { get; set; }
                 public string AddressOfPerson { get; set; }
                 public long IncDerived { get; set; }
                 public string NatureOfInc { get; set; }
                 public string IncDrvTaxFlag { get; set; }
                 public string IncOfferedAmt { get; set; }
                 public string IncOfferedSch { get; set; }
                 public string IncOfferedSchNo { get; set; }

            }

            public partial class ScheduleSHJSon
            {
                /// <summary>
                /// Has no NullValueHandling attribute, unlike ShrhldngStartUps below, so this class
                /// does not filter a null ShrhldngUnlistedCompany.
                /// </summary>
                public ShrhldngUnlistedCompanyJSon ShrhldngUnlistedCompany { get; set; }

                /// <summary>
                /// Dropped from the output when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShrhldngStartUpsJson ShrhldngStartUps { get; set; }

                /// <summary>
                /// Holds a flag plus three row lists, and each list is dropped when null. The flag
                /// and the lists are checked independently, so a set flag with no rows, or rows
                /// with no flag, are both written as they stand.
                /// </summary>
                public class ShrhldngUnlistedCompanyJSon
                {
                    public string SHUnlistedCompanyFlag { get; set; }
                    /// <summary>
                    /// Null or "" drops the flag key; any other text is written.
                    /// </summary>
                    public bool ShouldSerializeSHUnlistedCompanyFlag()
                    {
                        if (string.IsNullOrEmpty(SHUnlistedCompanyFlag)) return false;
						else return true;
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsSHEndPreviousYearUCJson> DtlsSHEndPreviousYearUC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsEquityShareEndPrvYrJson> DtlsEquityShareEndPrvYr { get; set; }
					
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<SHDtlsAnyTimePrevYearUCJson> SHDtlsAnyTimePrevYearUC { get; set; }
					
                    /// <summary>
                    /// Counts and money values are double, so fractional amounts survive a round
                    /// trip. PAN has no omission rule, while the three optional identity strings
                    /// below it do.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Null or "" drops the Aadhaar key, whatever PAN holds.
                        /// </summary>
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar)) return false;
							else return true;
                        }
                        public double NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public double AmountReceived { get; set; }
                        public string AllotmentDate { get; set; }
                        public string CeaseShareholderDate { get; set; }
                        public string CessationMode { get; set; }
                        public string NewShareholderPAN { get; set; }
                        /// <summary>
                        /// NewShareholderPAN and NewShareholderAadhaar are tested separately, so a
                        /// row can carry either, both or neither.
                        /// </summary>
                        public bool ShouldSerializeNewShareholderPAN()
                        {
                            if (string.IsNullOrEmpty(NewShareholderPAN)) return false;
							else return true;
                        }
                        public string NewShareholderAadhaar { get; set; }
                        public bool ShouldSerializeNewShareholderAadhaar()
                        {
                            if (string.IsNullOrEmpty(NewShareholderAadhaar)) return false;
							else return true;
                        }
                    }
					
                    /// <summary>
                    /// One application row. ShareTypeOthers and Aadhaar are optional, and the four
                    /// numeric values are doubles stored as given.
                    /// </summary>
                    public class DtlsEquityShareEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string ShareTypeOthers { get; set; }
                        /// <summary>
                        /// Null or "" drops ShareTypeOthers regardless of ShareType, which has no
                        /// check in this class and is always passed on.
                        /// </summary>
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers)) return false;
							else return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                         public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar)) return false;
							else return true;
                        }
                        public string ApplicationDate { get; set; }
                        public double NumberOfSharesApplied { get; set; }
                        public double ApplicationMoneyReceived { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double ProposedIssuePrice { get; set; }
                    }
					
                    /// <summary>
                    /// Here ShareType is optional too, unlike in the other two row classes.
                    /// NumberOfSharesHeld is a long here but a double in
                    /// SHDtlsAnyTimePrevYearUCJson, so only the latter can hold a fractional count.
                    /// </summary>
                    public class DtlsSHEndPreviousYearUCJson
                    {
						public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; } 
                        public bool ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(ShareType)) return false;
							else return true;
                        }
                        public string ShareTypeOthers { get; set; }
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers)) return false;
							else return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar)) return false;
							else return true;
                        }
                        public string AllotmentDate { get; set; }
                        public long NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public double AmountReceived { get; set; }
                    }
                }

                public partial class ShrhldngStartUpsJson
                {
                    /// <summary>
                    /// Dropped from the output when null; an empty list is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsSHEndPreviousYearSUJson> DtlsSHEndPreviousYearSU { get; set; }
                }
            }
        }

    }
}
