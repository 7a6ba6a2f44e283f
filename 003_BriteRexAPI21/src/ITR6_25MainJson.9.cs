/*
 * Declares Newtonsoft.Json data classes nested inside ITR6_25MainJson.ITRJSon. Each class is a
 * plain property bag that JsonConvert maps to and from a JSON object whose keys, by default, equal
 * the property names. Parent classes hold child objects or lists of row classes, so serialization
 * walks from a schedule class down through its nested rows. Optional parts are dropped in two
 * ways: JsonProperty with NullValueHandling.Ignore drops null objects and lists, and
 * ShouldSerialize methods, which Newtonsoft.Json finds by name, drop empty strings and, in one
 * case, a zero amount. Nothing here computes values, shares state or needs calls in a set order.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
namespace BriteRex.API21
{
    public partial class ITR6_25MainJson
    {
        public partial class ITRJSon
        {
            #region ScheduleMATCJSon

            public partial class ScheduleMATCJSon
            {
                /// <summary>
                /// A long cannot be null, so unless a ShouldSerialize method for the property is
                /// declared somewhere, each of these amounts is written even when never set,
                /// appearing as 0. Reading JSON that lacks a key leaves the property at 0.
                /// </summary>
                public long MATCredGrossCurAY { get; set; }
                public long BalMATCredCFCurAY { get; set; }
                public long TotMatCredGross { get; set; }
                public long TotMatCredSetOff { get; set; }
                public long TotMatCredBF { get; set; }
                public long TotMatCredUtilCurrYr { get; set; }
                /// <summary>
                /// Totals here are stored values only. The class does not add up rows or amounts,
                /// so a caller that changes one figure must set the totals to match itself.
                /// </summary>
                public long TotBalMATCredCF { get; set; }
                public long AmtTaxCredUs115JAA { get; set; }
                public long AmtMATLiabAllAssYrAvailSubseqYr { get; set; }
            }
            /// <summary>
            /// One row per AssYr string. Its property names mirror the Tot-prefixed fields of
            /// ScheduleMATCJSon, but neither class computes anything, so any total is whatever the
            /// caller stores.
            /// </summary>
            public class UtilMATCredAvlJSon
            {
                /// <summary>
                /// Kept as a string, so the caller's text is written unchanged. No attribute or
                /// ShouldSerialize method filters it, so under default settings a null is written
                /// as JSON null rather than omitted.
                /// </summary>
                public string AssYr { get; set; }
                public long MATCredGross { get; set; }
                public long MATCredSetOff { get; set; }
                public long MATCredBF { get; set; }
                public long MATCredUtilCurrYr { get; set; }
                public long BalMATCredCF { get; set; }
            }

            #endregion

            #region ScheduleBBSJSon
            /// <summary>
            /// Holds only the list of BBSJSon rows, so the whole schedule is either that list or an
            /// empty object.
            /// </summary>
            public class ScheduleBBSJSon
            {
                /// <summary>
                /// NullValueHandling.Ignore drops only a null reference. An empty list is still
                /// written as [], and a null list makes the schedule serialize as {}.
                /// </summary>
                [JsonProperty("BBS", NullValueHandling = NullValueHandling.Ignore)]
                public List<BBSJSon> BBS { get; set; }

                /// <summary>
                /// Nested inside ScheduleBBSJSon, so outside code names it ScheduleBBSJSon.BBSJSon.
                /// It mixes long amounts with one optional child object and one optional list of
                /// payment rows.
                /// </summary>
                public class BBSJSon
                {
                    /// <summary>
                    /// Date is carried as a plain string, so no parsing or format check happens on
                    /// either reading or writing.
                    /// </summary>
                    public string DateOfDeclareDividProfDomesComp { get; set; }
                    public long CmpBuyBckShrAmt { get; set; }
                    public long CmpRecShrAmt { get; set; }
                    public long CmpDistIncm { get; set; }
                    /// <summary>
                    /// Points to Taxpayondividdeclarorpaid1JSon, which is declared directly under
                    /// ITRJSon rather than nested here. When null, the key is left out. When the
                    /// JSON lacks the key, the property stays null, so readers must null-check
                    /// before reading its amounts.
                    /// </summary>
                    [JsonProperty("TaxPayOnDividDeclarOrPaid", NullValueHandling = NullValueHandling.Ignore)]
                    public Taxpayondividdeclarorpaid1JSon TaxPayOnDividDeclarOrPaid { get; set; }
                    public long IntPayUs115QB { get; set; }
                    public long AddLITPlusIntrestPayable { get; set; }
                    /// <summary>
                    /// TotalOfBBS, TaxAndInterestPaid and NetBBSPayableOrRefund are stored values.
                    /// Nothing here derives them from the amounts above or from the payment rows,
                    /// so a caller must recompute them after changing any input.
                    /// </summary>
                    public long TotalOfBBS { get; set; }
                    public long TaxAndInterestPaid { get; set; }
                    public long NetBBSPayableOrRefund { get; set; }
                    /// <summary>
                    /// A null list omits the key entirely, while an empty list writes []. Either
                    /// way the row amounts are not summed into TaxAndInterestPaid by this class.
                    /// </summary>
                    [JsonProperty("TaxPaymentOnDDTndBBS", NullValueHandling = NullValueHandling.Ignore)]
                    public List<TaxPaymentOnDDTndBBSJson> TaxPaymentOnDDTndBBS { get; set; }

                    /// <summary>
                    /// Payment row for the list above. Here the bank and branch are a separate
                    /// child object, unlike DtlsTaxesPaidJson and DepositofTaxAccIncDtlsJson, which
                    /// each hold a single combined string.
                    /// </summary>
                    public class TaxPaymentOnDDTndBBSJson
                    {
                        public string DateDep { get; set; }
                        /// <summary>
                        /// Null drops the key, so a row can be written without any bank details at
                        /// all.
                        /// </summary>
                        [JsonProperty("NameOfBankAndBranch", NullValueHandling = NullValueHandling.Ignore)]
                        public NameOfBankAndBranchJSOn NameOfBankAndBranch { get; set; }
                        /// <summary>
                        /// Held as a string, so any leading zeros in the code survive a round trip.
                        /// </summary>
                        public string BSRCode { get; set; }
                        /// <summary>
                        /// Held as a long, so it is written as a bare JSON number and leading zeros
                        /// in a source value are not kept.
                        /// </summary>
                        public long SrlNoOfChaln { get; set; }
                        public long Amt { get; set; }

                        /// <summary>
                        /// Two-string holder with no filtering, so a null name or branch is written
                        /// as JSON null under default settings.
                        /// </summary>
                        public class NameOfBankAndBranchJSOn
                        {
                            public string NameOfBank { get; set; }
                            public string NameOfBranch { get; set; }
                        }
                    }
                }
            }

            #endregion

            #region Taxpayondividdeclarorpaid1JSon

            /// <summary>
            /// Shared child type used by BBSJSon.TaxPayOnDividDeclarOrPaid. Its four longs are
            /// always written whenever the parent reference is non-null, and nothing ties
            /// TotBBSPayable to the other three amounts.
            /// </summary>
            public class Taxpayondividdeclarorpaid1JSon
            {
                public long AddLITPayUs115QA { get; set; }
                public long Surcharge { get; set; }
                public long EducationCess { get; set; }
                public long TotBBSPayable { get; set; }
            }

            #endregion

            #region ScheduleTPSAJSon
            /// <summary>
            /// Flat amounts followed by an optional list of payment rows and a deposited total.
            /// Every amount is a long, so each is written even when 0.
            /// </summary>
            public class ScheduleTPSAJSon
            {
                public long AmtPrimaryAdjUs92CE_2A { get; set; }
                [JsonProperty("AdditionalIncTax18PercAbove", NullValueHandling = NullValueHandling.Ignore)]
                public long AdditionalIncTax18PercAbove { get; set; }
                public long Surcharge12Perc { get; set; }
                public long HealthEducationCess { get; set; }
                /// <summary>
                /// TotalAdditionalTax, TaxesPaid and NetTaxPayable are stored, not derived. The
                /// class neither adds the amounts above nor subtracts payments, so the caller keeps
                /// them consistent.
                /// </summary>
                public long TotalAdditionalTax { get; set; }
                public long TaxesPaid { get; set; }
                public long NetTaxPayable { get; set; }

                /// <summary>
                /// A null list omits the key. A list of zero rows still writes [] beside a
                /// TotalAmountDeposited that the caller must set separately.
                /// </summary>
                [JsonProperty("DtlsTaxesPaid", NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }
                /// <summary>
                /// Payment row with bank and branch combined in one string. Its deposit date and
                /// code are strings, so they pass through unchanged.
                /// </summary>
                public class DtlsTaxesPaidJson
                {
                    public string BSRCode { get; set; }
                    public string BankBranchName { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amount { get; set; }
                }
                /// <summary>
                /// Not computed from DtlsTaxesPaid; for example, two rows of 100 and 50 leave this
                /// at 0 until the caller stores 150.
                /// </summary>
                public long TotalAmountDeposited { get; set; }
            }
            #endregion

            #region Schedule115TDJson
            /// <summary>
            /// Flat long amounts plus one optional date string and one optional wrapper of deposit
            /// rows. Only those two members can be missing from the output.
            /// </summary>
            public class Schedule115TDJson
            {
                public long FMVTotTrustInst { get; set; }
                public long LessTotLiaTrustInst { get; set; }
                public long NetValAsst { get; set; }
                public long FMVAsstAcqrdRfrdSec101 { get; set; }
                public long FMVAsstAcqPeriodFromDateCrtn { get; set; }
                public long FMVAsstTrnfsrdSec115TD2 { get; set; }
                /// <summary>
                /// FMVTotal is a stored field. The class does not sum the preceding fair-value
                /// fields into it.
                /// </summary>
                public long FMVTotal { get; set; }
                public long LiabilityRespectofAsset4Above { get; set; }
                public long AccretedIncomeSection115TD { get; set; }
                public long AddIncPay115TDMarginalRate { get; set; }
                public long InterestPayable115TE { get; set; }
                /// <summary>
                /// The only string among these fields, and the only scalar here paired with a
                /// ShouldSerialize method.
                /// </summary>
                public string SpecifiedDateUs115TD { get; set; }
                /// <summary>
                /// Newtonsoft.Json looks up this method by the name ShouldSerialize plus the
                /// property name and calls it before writing SpecifiedDateUs115TD. Null or ""
                /// returns false, so no key is written; "x" returns true, so the value is written.
                /// The method is not consulted during deserialization.
                /// </summary>
                public bool ShouldSerializeSpecifiedDateUs115TD()
                {
                    // IsNullOrEmpty treats null and "" alike but lets whitespace through, so a
                    // value of " " is still written.
                    if (string.IsNullOrEmpty(SpecifiedDateUs115TD))
                        return false;
                    else
                        return true;
                }
                public long AddIncIntstPayb { get; set; }
                public long TaxIntstPaid { get; set; }
                public long NetPaybleRefble { get; set; }

                /// <summary>
                /// A null wrapper omits the key. A non-null wrapper whose inner list is null writes
                /// {}, because the inner list is also null-ignored.
                /// </summary>
                [JsonProperty("DepositofTaxAccInc", NullValueHandling = NullValueHandling.Ignore)]
                public DepositofTaxAccIncJson DepositofTaxAccInc { get; set; }
                /// <summary>
                /// Adds one level of nesting, so the JSON shape is DepositofTaxAccInc, then
                /// DepositofTaxAccIncDtls, then an array of rows.
                /// </summary>
                public class DepositofTaxAccIncJson
                {
                    /// <summary>
                    /// Same null rule as the wrapper: null drops the key, and an empty list writes
                    /// [].
                    /// </summary>
                    [JsonProperty("DepositofTaxAccIncDtls", NullValueHandling = NullValueHandling.Ignore)]
                    public List<DepositofTaxAccIncDtlsJson> DepositofTaxAccIncDtls { get; set; }

                    public class DepositofTaxAccIncDtlsJson
                    {
                        public string DateDep { get; set; }
                        /// <summary>
                        /// Bank and branch are one string here, the same layout as
                        /// DtlsTaxesPaidJson.
                        /// </summary>
                        public string NameBankBranch { get; set; }
                        public string BSRCode { get; set; }
                        public long SrlNoOfChaln { get; set; }
                        public long Amount { get; set; }
                    }
                }
            }
            #endregion

            #region ScheduleFSIJson
            /// <summary>
            /// Contains only a list of per-country rows; each row nests four income-head objects
            /// and one country total.
            /// </summary>
            public class ScheduleFSIJson
            {
                /// <summary>
                /// A null list omits the key, leaving the schedule as {}.
                /// </summary>
                [JsonProperty("ScheduleFSIDtls", NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }

                public class ScheduleFSIDtlsJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    /// <summary>
                    /// All four income heads share the ScheduleFSIIncType shape. None carries a
                    /// null-handling attribute, so under default settings a null head is written as
                    /// JSON null rather than omitted.
                    /// </summary>
                    public ScheduleFSIIncType IncFromHP { get; set; }
                    public ScheduleFSIIncType IncFromBusiness { get; set; }
                    public ScheduleFSIIncType IncCapGain { get; set; }
                    public ScheduleFSIIncType IncOthSrc { get; set; }
                    /// <summary>
                    /// Holds the four amount fields of ScheduleFSIIncType without the relief
                    /// string. Nothing here sums the four heads into it.
                    /// </summary>
                    public TotalcountrywiseJSon TotalCountryWise { get; set; }

                    public class ScheduleFSIIncType
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        /// <summary>
                        /// Optional text. Its ShouldSerialize method below is the only filter in
                        /// this type, so the four longs are always written.
                        /// </summary>
                        public string DTAAReliefUs90or90A { get; set; }
                        /// <summary>
                        /// Called by name before writing DTAAReliefUs90or90A. An empty or null
                        /// value returns false and the key is dropped; any non-empty text, even "
                        /// ", is written.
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
            #endregion

            #region ScheduleTR1JSon
            /// <summary>
            /// Combines a list of per-country rows with stored totals and three optional fields,
            /// each guarded by its own ShouldSerialize method.
            /// </summary>
            public class ScheduleTR1JSon
            {
                /// <summary>
                /// A null list drops the key, and an empty list writes []. The totals below are not
                /// derived from it.
                /// </summary>
                [JsonProperty("ScheduleTR", NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJSon> ScheduleTR { get; set; }

                /// <summary>
                /// These four longs are always written, 0 included, and are not sums of the
                /// ScheduleTR rows.
                /// </summary>
                public long TotalTaxOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                public string TaxPaidOutsideIndFlg { get; set; }
                /// <summary>
                /// Drops TaxPaidOutsideIndFlg when null or "". Any other text, including
                /// whitespace, is written as is.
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
                /// Unlike the other longs in this file, this amount has a ShouldSerialize method,
                /// so 0 is left out while any other value is written. For example, 0 writes no key,
                /// 500 writes 500, and -5 also writes -5, because only equality to zero is tested.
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
                /// Same empty-string rule as the flag above: null or "" omits AssmtYrTaxRelief,
                /// while any other text is written.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (string.IsNullOrEmpty(AssmtYrTaxRelief))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// Row type for ScheduleTR1JSon.ScheduleTR. It is declared at ITRJSon level rather than
            /// nested, so other classes can refer to it by its short name.
            /// </summary>
            public class ScheduleTRJSon
            {
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
                public string TaxIdentificationNo { get; set; }
                public long TaxPaidOutsideIndia { get; set; }
                public long TaxReliefOutsideIndia { get; set; }
                /// <summary>
                /// A free string with no ShouldSerialize method, so an empty value is still written
                /// as "".
                /// </summary>
                public string ReliefClaimedUsSection { get; set; }
            }
            #endregion

            #region ScheduleFAJSon
            /// <summary>
            /// Holds ten independent lists, each null-ignored, so the output contains only the
            /// lists the caller set to non-null references.
            /// </summary>
            public class ScheduleFAJSon
            {
                /// <summary>
                /// The attribute fixes the JSON key. Renaming the property leaves the output
                /// unchanged, while editing the string changes the key.
                /// </summary>
                [JsonProperty("DetailsForiegnBank", NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsForiegnBankJSon> DetailsForiegnBank { get; set; }

                [JsonProperty("DtlsForeignCustodialAcc", NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCustodialAccJSon> DtlsForeignCustodialAcc { get; set; }

                [JsonProperty("DtlsForeignEquityDebtInterest", NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignEquityDebtInterestJSon> DtlsForeignEquityDebtInterest { get; set; }

                [JsonProperty("DtlsForeignCashValueInsurance", NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCashValueInsuranceJSon> DtlsForeignCashValueInsurance { get; set; }

                [JsonProperty("DetailsFinancialInterest", NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsFinancialInterestJSon> DetailsFinancialInterest { get; set; }

                [JsonProperty("DetailsImmovableProperty", NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsImmovablePropertyJSon> DetailsImmovableProperty { get; set; }

                [JsonProperty("DetailsOthAssets", NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOthAssetsJSon> DetailsOthAssets { get; set; }

                [JsonProperty("DetailsOfAccntsHvngSigningAuth", NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfAccntsHvngSigningAuthJSon> DetailsOfAccntsHvngSigningAuth { get; set; }

                [JsonProperty("DetailsOfTrustOutIndiaTrustee", NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfTrustOutIndiaTrusteeJSon> DetailsOfTrustOutIndiaTrustee { get; set; }

                [JsonProperty("DetailsOfOthSourcesIncOutsideIndia", NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfOthSourcesIncOutsideIndiaJSon> DetailsOfOthSourcesIncOutsideIndia { get; set; }
            }

            /// <summary>
            /// Bank-account row. Its dates and identifiers are strings written unchanged, and its
            /// three amounts are longs always written.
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
            /// Like DetailsForiegnBankJSon, but it uses Status instead of OwnerStatus and adds
            /// NatureOfAmount, so the two row types are not interchangeable when mapped to JSON.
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
            /// Entity-interest row with five long amounts, each written even when 0.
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
            /// Insurance-contract row with two long amounts and a string contract date.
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
            /// Row with both a long income amount and a long tax amount. IncTaxSch and IncTaxSchNo
            /// are free strings linked to the amounts only by the caller.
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
            /// Uses the key CountryCode rather than CountryCodeExcludingIndia, so JSON for this row
            /// must use that name to bind.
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
            /// Same layout as DetailsImmovablePropertyJSon, except NatureOfAsset replaces
            /// AddressOfProperty and IncDrvAsset replaces IncDrvProperty.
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
            /// Signing-authority account row. Its flag string and amounts have no logic tying them
            /// together, so a caller can set amounts while the flag is empty.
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
                /// <summary>
                /// Plain string with no ShouldSerialize method, so null is written as JSON null
                /// under default settings.
                /// </summary>
                public string IncAccuredTaxFlag { get; set; }
                public long IncAccuredInAcc { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }
            /// <summary>
            /// Trust row made almost entirely of strings. Only IncDrvFromTrust and IncOfferedAmt
            /// are numeric.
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
            /// Row for other income sources, with two long amounts and free-text schedule
            /// references.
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
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }
            #endregion

            #region ScheduleSHJSon
            public partial class ScheduleSHJSon
            {
                /// <summary>
                /// Has no attribute, so under default settings a null value is written as JSON
                /// null, unlike ShrhldngStartUps below, which is dropped when null.
                /// </summary>
                public ShrhldngUnlistedCompanyJSon ShrhldngUnlistedCompany { get; set; }
                /// <summary>
                /// Groups a flag with three optional lists of share-holding rows.
                /// </summary>
                public class ShrhldngUnlistedCompanyJSon
                {
                    public string SHUnlistedCompanyFlag { get; set; }
                    /// <summary>
                    /// Drops SHUnlistedCompanyFlag when it is null or "". Any other text, including
                    /// whitespace, is written.
                    /// </summary>
                    public bool ShouldSerializeSHUnlistedCompanyFlag()
                    {
                        if (string.IsNullOrEmpty(SHUnlistedCompanyFlag))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// A null list omits the key, while an empty list writes [].
                    /// </summary>
                    [JsonProperty("DtlsSHEndPreviousYearUC", NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsSHEndPreviousYearUCJson> DtlsSHEndPreviousYearUC { get; set; }
                    /// <summary>
                    /// Row with holder details and share figures. Share count is a long, while the
                    /// per-share and total figures are doubles.
                    /// </summary>
                    public class DtlsSHEndPreviousYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        /// <summary>
                        /// Only this row type filters an empty ShareType. In the other two row
                        /// types, ShareType has no such method and is written even when "".
                        /// </summary>
                        public bool ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(ShareType))
                                return false;
                            else
                                return true;
                        }

                        public string ShareTypeOthers { get; set; }
                        /// <summary>
                        /// Null or "" omits ShareTypeOthers; any other value is written.
                        /// </summary>
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// PAN has no ShouldSerialize method, unlike Aadhaar, so an empty PAN is
                        /// written as "" while an empty Aadhaar is omitted.
                        /// </summary>
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }

                        public string AllotmentDate { get; set; }
                        public long NumberOfSharesHeld { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json writes a double with a decimal part, so 10 is written as
                        /// 10.0, while the long share count above is written as a bare integer.
                        /// </summary>
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public double AmountReceived { get; set; }
                    }

                    [JsonProperty("DtlsEquityShareEndPrvYr", NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsEquityShareEndPrvYrJson> DtlsEquityShareEndPrvYr { get; set; }
                    /// <summary>
                    /// Application row. Its counts and money figures are all doubles, so whole
                    /// values are written with a trailing .0.
                    /// </summary>
                    public class DtlsEquityShareEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string ShareTypeOthers { get; set; }
                        /// <summary>
                        /// Same rule as in the previous row type: null or "" omits ShareTypeOthers.
                        /// </summary>
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers))
                                return false;
                            else
                                return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Null or "" omits Aadhaar, while PAN above is always written.
                        /// </summary>
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        public string ApplicationDate { get; set; }
                        public double NumberOfSharesApplied { get; set; }
                        public double ApplicationMoneyReceived { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double ProposedIssuePrice { get; set; }
                    }
                    [JsonProperty("SHDtlsAnyTimePrevYearUC", NullValueHandling = NullValueHandling.Ignore)]
                    public List<SHDtlsAnyTimePrevYearUCJson> SHDtlsAnyTimePrevYearUC { get; set; }
                    /// <summary>
                    /// Row with cessation details. Here both NumberOfSharesHeld and the money
                    /// figures are doubles.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// A double here but a long in DtlsSHEndPreviousYearUCJson, so 100 shares
                        /// is written as 100.0 in this row and as 100 in that one.
                        /// </summary>
                        public double NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public double AmountReceived { get; set; }
                        public string AllotmentDate { get; set; }
                        /// <summary>
                        /// The cessation date and mode are plain strings with no filter, so they
                        /// are written even when null or "".
                        /// </summary>
                        public string CeaseShareholderDate { get; set; }
                        public string CessationMode { get; set; }
                        public string NewShareholderPAN { get; set; }
                        /// <summary>
                        /// Null or "" omits NewShareholderPAN, so rows without a successor carry no
                        /// such key.
                        /// </summary>
                        public bool ShouldSerializeNewShareholderPAN()
                        {
                            if (string.IsNullOrEmpty(NewShareholderPAN))
                                return false;
                            else
                                return true;
                        }
                        public string NewShareholderAadhaar { get; set; }
                        /// <summary>
                        /// Same rule for NewShareholderAadhaar; each of the two successor fields is
                        /// filtered independently.
                        /// </summary>
                        public bool ShouldSerializeNewShareholderAadhaar()
                        {
                            if (string.IsNullOrEmpty(NewShareholderAadhaar))
                                return false;
                            else
                                return true;
                        }
                    }
                }

                /// <summary>
                /// The null-ignore attribute drops this key when the reference is null.
                /// </summary>
                [JsonProperty("ShrhldngStartUps", NullValueHandling = NullValueHandling.Ignore)]
                public ShrhldngStartUpsJson ShrhldngStartUps { get; set; }
            }
            #endregion

        }
    }
}
