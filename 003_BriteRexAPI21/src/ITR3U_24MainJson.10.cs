/*
 * Declares nested classes whose public properties Newtonsoft.Json turns into JSON objects: one
 * class per schedule, and one per row or sub-block inside a schedule. Callers fill the properties
 * and hand the root object to the serializer, which walks the nesting and writes each property
 * name as a key. The serializer drops keys through two kinds of hook. A list marked
 * NullValueHandling.Ignore disappears when it is null. A public bool ShouldSerializeX method,
 * which the serializer finds by name, drops property X when it returns false: here that means a
 * null or empty string, or a long equal to zero. No member computes, validates or links any value,
 * so totals, flags and their matching amounts must be kept consistent by whatever code fills these
 * objects.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;
namespace BriteRex.API21
{
    public partial class ITR3U_24MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleTPSAJson
            {
                public partial class DtlsTaxesPaidJson
                {
                    /// <summary>
                    /// None of these four properties has a hook or attribute, so each is written on
                    /// every serialization. Under default serializer settings a null string comes
                    /// out as JSON null and an unset long as 0.
                    /// </summary>
                    public string BankBranchName { get; set; }
                    /// <summary>
                    /// The date is plain text. Nothing here parses or checks its format, so the
                    /// stored string is emitted exactly as given.
                    /// </summary>
                    public string DateDep { get; set; }
                    /// <summary>
                    /// Held as a number, so leading zeros are not kept: a value typed as "00123"
                    /// can only be stored and written as 123.
                    /// </summary>
                    public long SrlNoOfChaln { get; set; }
                    public long Amount { get; set; }
                }
            }

            /// <summary>
            /// Foreign-source income block. Its single list holds one row per country, and each row
            /// splits income into five heads plus a country total.
            /// </summary>
            public class ScheduleFSIJson
            {
                /// <summary>
                /// A member-level NullValueHandling.Ignore overrides the serializer-wide setting
                /// for this key. A null list omits the key entirely, while an empty list is still
                /// written as []. Deserializing JSON that lacks the key leaves the list null, so
                /// readers must null-check before iterating.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }

                /// <summary>
                /// One country's row. The identifying strings have no hooks, so they are always
                /// written, as null if left unset.
                /// </summary>
                public class ScheduleFSIDtlsJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    /// <summary>
                    /// The five heads share one type and have no ignore attribute. A head left null
                    /// is therefore written as JSON null under default settings rather than
                    /// dropped.
                    /// </summary>
                    public ScheduleFSIIncType IncFromSal { get; set; }
                    public ScheduleFSIIncType IncFromHP { get; set; }
                    public ScheduleFSIIncType IncFromBusiness { get; set; }
                    public ScheduleFSIIncType IncCapGain { get; set; }
                    public ScheduleFSIIncType IncOthSrc { get; set; }
                    /// <summary>
                    /// This total is a plain stored object and is never summed from the heads
                    /// above. If IncFromSal.IncFrmOutsideInd is 100 and IncOthSrc.IncFrmOutsideInd
                    /// is 50, the caller must set TotalCountryWise.IncFrmOutsideInd to 150 itself.
                    /// </summary>
                    public TotalScheduleFSIIncTypeJSon TotalCountryWise { get; set; }

                    /// <summary>
                    /// Four amounts, which are always written even when zero, plus one optional
                    /// text field.
                    /// </summary>
                    public class ScheduleFSIIncType
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A { get; set; }
                        /// <summary>
                        /// The serializer links this method to DTAAReliefUs90or90A only through the
                        /// name suffix. Renaming the property without renaming the method silently
                        /// disables the hook, and the key is then always written. A null or ""
                        /// value drops the key; any other string, including " ", is written.
                        /// </summary>
                        public bool ShouldSerializeDTAAReliefUs90or90A()
                        {
                            if (string.IsNullOrEmpty(DTAAReliefUs90or90A)) return false;
                            else return true;
                        }
                    }

                    /// <summary>
                    /// Mirrors ScheduleFSIIncType but lacks the text field, so it has no hook and
                    /// all four amounts are written every time.
                    /// </summary>
                    public class TotalScheduleFSIIncTypeJSon
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                    }
                }
            }

            /// <summary>
            /// Tax-relief block: a list of per-country rows followed by block-level totals and
            /// optional refund details.
            /// </summary>
            public class ScheduleTR1Json
            {
                /// <summary>
                /// The same null-list rule applies here. A null ScheduleTR removes the key, while
                /// an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJson> ScheduleTR { get; set; }
                /// <summary>
                /// These four totals are stored values, not sums over ScheduleTR. For example, rows
                /// with TaxPaidOutsideIndia of 40 and 60 do not set this to 100; the caller must.
                /// </summary>
                public long TotalTaxPaidOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                /// <summary>
                /// The flag has no hook, so it is written on every serialization whatever the
                /// amounts hold, including null when unset.
                /// </summary>
                public string TaxPaidOutsideIndFlg { get; set; }
                public long AmtTaxRefunded { get; set; }
                
                /// <summary>
                /// Only exactly zero is dropped, so a negative amount is still written. When JSON
                /// without this key is read back, the long defaults to 0, so the omission
                /// round-trips to the same value.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                {
                    if (AmtTaxRefunded != 0) return true;
                    else return false;
                }
                public string AssmtYrTaxRelief { get; set; }
                
                /// <summary>
                /// Dropped when null or empty. Nothing ties this hook to the one for
                /// AmtTaxRefunded, so either key can appear without the other: an amount of 500
                /// with a null year writes only the amount.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (string.IsNullOrEmpty(AssmtYrTaxRelief)) return false;
                    else return true;
                }
                /// <summary>
                /// One row per country. Only ReliefClaimedUsSection is optional; the other five
                /// properties are always written.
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
                    /// The test uses IsNullOrEmpty, not IsNullOrWhiteSpace, so a value of a single
                    /// space still produces the key.
                    /// </summary>
                    public bool ShouldSerializeReliefClaimedUsSection()
                    {
                        if (string.IsNullOrEmpty(ReliefClaimedUsSection)) return false;
                        else return true;
                    }
                }
            }

            /// <summary>
            /// Holds ten independent lists. Each is dropped on its own when null, so a block with
            /// only DetailsForiegnBank set serializes to an object with that one key.
            /// </summary>
            public class ScheduleFAJson
            {
                /// <summary>
                /// The null-list rule is repeated on every list below, and each one behaves the
                /// same way: null omits the key, while empty writes [].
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
                /// In this row, as in each row type below, ZipCode is the optional key. The other
                /// strings here are written even when null.
                /// </summary>
                public class DetailsForiegnBankJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string Bankname { get; set; }
                    public string AddressOfBank { get; set; }
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// Same name-based hook as elsewhere. The bank row writes ZipCode only when it
                    /// holds at least one character.
                    /// </summary>
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }
                    public string ForeignAccountNumber { get; set; }
                    public string OwnerStatus { get; set; }
                    public string AccOpenDate { get; set; }
                    /// <summary>
                    /// These three amounts have no hooks, so zero balances and zero interest are
                    /// written explicitly as 0.
                    /// </summary>
                    public long PeakBalanceDuringYear { get; set; }
                    public long ClosingBalance { get; set; }
                    public long IntrstAccured { get; set; }
                }

                /// <summary>
                /// Custodial-account row. Apart from ZipCode, every field, including the amounts
                /// and NatureOfAmount, is written unconditionally.
                /// </summary>
                public class DtlsForeignCustodialAccJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string FinancialInstName { get; set; }
                    public string FinancialInstAddress { get; set; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }
                    public string AccountNumber { get; set; }
                    public string Status { get; set; }
                    public string AccOpenDate { get; set; }
                    public long PeakBalanceDuringPeriod { get; set; }
                    public long ClosingBalance { get; set; }
                    public long GrossAmtPaidCredited { get; set; }
                    public string NatureOfAmount { get; set; }
                }

                /// <summary>
                /// Equity or debt interest row. All five amounts from InitialValOfInvstmnt to
                /// TotGrossProceeds are written even when zero; only ZipCode can drop out.
                /// </summary>
                public class DtlsForeignEquityDebtInterestJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string NameOfEntity { get; set; }
                    public string AddressOfEntity { get; set; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }                    

                    public string NatureOfEntity { get; set; }
                    public string InterestAcquiringDate { get; set; }
                    public long InitialValOfInvstmnt { get; set; }
                    public long PeakBalanceDuringPeriod { get; set; }
                    public long ClosingBalance { get; set; }
                    public long TotGrossAmtPaidCredited { get; set; }                    
                    public long TotGrossProceeds { get; set; }

                }

                /// <summary>
                /// Cash-value insurance row. ContractDate is free text, and both amounts are always
                /// written.
                /// </summary>
                public class DtlsForeignCashValueInsuranceJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string FinancialInstName { get; set; }
                    public string FinancialInstAddress { get; set; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }                    
                    public string ContractDate { get; set; }
                    public long CashValOrSurrenderVal { get; set; }                    
                    public long TotGrossAmtPaidCredited { get; set; }                    
                }

                /// <summary>
                /// This row has two optional keys, ZipCode and NatureOfEntity, each checked
                /// separately. The amounts and the remaining strings are always written.
                /// </summary>
                public class DetailsFinancialInterestJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }                    
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }                    
                    public string NatureOfEntity { get; set; }
                    /// <summary>
                    /// Works independently of the ZipCode hook: an empty NatureOfEntity with a set
                    /// ZipCode writes ZipCode and omits NatureOfEntity.
                    /// </summary>
                    public bool ShouldSerializeNatureOfEntity()
                    {
                        if (string.IsNullOrEmpty(NatureOfEntity)) return false;
                        else return true;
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
                /// Immovable-property row. ZipCode and AddressOfProperty are the two optional keys;
                /// the amounts and the schedule strings are always present.
                /// </summary>
                public class DetailsImmovablePropertyJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }                    
                    public string AddressOfProperty { get; set; }
                    /// <summary>
                    /// If AddressOfProperty is null or empty, the address key is missing from the
                    /// output altogether rather than written as null.
                    /// </summary>
                    public bool ShouldSerializeAddressOfProperty()
                    {
                        if (string.IsNullOrEmpty(AddressOfProperty)) return false;
                        else return true;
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
                /// Other-asset row. Only ZipCode is optional here; NatureOfAsset, Ownership and the
                /// amounts are always written.
                /// </summary>
                public class DetailsOthAssetsJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }                    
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
                /// Signing-authority account row. IncAccuredTaxFlag and IncAccuredInAcc are always
                /// written, while the three IncOffered keys drop out one at a time.
                /// </summary>
                public class DetailsOfAccntsHvngSigningAuthJson
                {
                    public string NameOfInstitution { get; set; }
                    public string AddressOfInstitution { get; set; }
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }                    
                    public string NameMentionedInAccnt { get; set; }
                    public string InstitutionAccountNumber { get; set; }
                    public long PeakBalanceOrInvestment { get; set; }
                    /// <summary>
                    /// The flag is not checked against the offered fields below. The serializer
                    /// writes it whether or not any IncOffered key survives.
                    /// </summary>
                    public string IncAccuredTaxFlag { get; set; }
                    public long IncAccuredInAcc { get; set; }
                    public long IncOfferedAmt { get; set; }
                    
                    /// <summary>
                    /// Zero omits the key. With IncOfferedAmt 500 and both IncOffered strings
                    /// empty, the output holds "IncOfferedAmt": 500 and neither schedule key.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0) return true;
                        else return false;
                    }
                    public string IncOfferedSch { get; set; }
                    
                    /// <summary>
                    /// Each of the two schedule strings has its own emptiness check, so either can
                    /// appear without the other.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSch)) return false;
                        else return true;
                    }
                    public string IncOfferedSchNo { get; set; }
                    
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSchNo)) return false;
                        else return true;
                    }
                }

                /// <summary>
                /// Trust row. All party names and addresses are always written. The income flag is
                /// also unconditional, while three amounts and two strings are optional.
                /// </summary>
                public class DetailsOfTrustOutIndiaTrusteeJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }                    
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
                    /// The flag is always emitted, even when IncDrvFromTrust is zero and therefore
                    /// absent. The two are not kept in step here.
                    /// </summary>
                    public string IncDrvTaxFlag { get; set; }                    
                    public long IncDrvFromTrust { get; set; }                    
                    /// <summary>
                    /// IncDrvFromTrust = 0 removes the key; any non-zero value, positive or
                    /// negative, keeps it.
                    /// </summary>
                    public bool ShouldSerializeIncDrvFromTrust()
                    {
                        if (IncDrvFromTrust != 0) return true;
                        else return false;
                    }                    
                    public long IncOfferedAmt { get; set; }
                    
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0) return true;
                        else return false;
                    }                    
                    public string IncOfferedSch { get; set; }
                    
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSch)) return false;
                        else return true;
                    }                    
                    public string IncOfferedSchNo { get; set; }
                    
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSchNo)) return false;
                        else return true;
                    }
                }

                /// <summary>
                /// Other-source income row. It follows the same pattern as the trust row: the flag
                /// is unconditional, and the amount and offered fields are optional.
                /// </summary>
                public class DetailsOfOthSourcesIncOutsideIndiaJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }                    
                    public string NameOfPerson { get; set; }
                    public string AddressOfPerson { get; set; }
                    
                    public long IncDerived { get; set; }                    
                    /// <summary>
                    /// IncDerived uses the zero test like the other amounts in this file. An unset
                    /// long is 0 and so produces no key.
                    /// </summary>
                    public bool ShouldSerializeIncDerived()
                    {
                        if (IncDerived != 0) return true;
                        else return false;
                    }
                    public string NatureOfInc { get; set; }
                    public string IncDrvTaxFlag { get; set; }
                    
                    public long IncOfferedAmt { get; set; }
                    
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0) return true;
                        else return false;
                    }                    
                    public string IncOfferedSch { get; set; }
                    
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSch)) return false;
                        else return true;
                    }
                    public string IncOfferedSchNo { get; set; }
                    
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSchNo)) return false;
                        else return true;
                    }
                }
            }

            /// <summary>
            /// Spouse-apportionment block. Three optional strings are followed by five income heads
            /// of one shared type, and all five heads are always written.
            /// </summary>
            public class Schedule5A2014Json
            {
                public string NameOfSpouse { get; set; }
                public string PANOfSpouse { get; set; }
                public string AadhaarOfSpouse { get; set; }
                /// <summary>
                /// Null or empty omits AadhaarOfSpouse. NameOfSpouse and PANOfSpouse have no hooks
                /// and are written even when null.
                /// </summary>
                public bool ShouldSerializeAadhaarOfSpouse()
                {
                    if (string.IsNullOrEmpty(AadhaarOfSpouse)) return false;
                    else return true;
                }

                public string BooksSpouse44ABFlg { get; set; }
                public bool ShouldSerializeBooksSpouse44ABFlg()
                {
                    if (string.IsNullOrEmpty(BooksSpouse44ABFlg)) return false;
                    else return true;
                }

                public string BooksSpouse92EFlg { get; set; }  
                public bool ShouldSerializeBooksSpouse92EFlg()
                {
                    if (string.IsNullOrEmpty(BooksSpouse92EFlg)) return false;
                    else return true;
                }
                /// <summary>
                /// No attribute guards these references, so an unset head is written as JSON null
                /// under default settings. TotalHeadIncome is stored, not added up from the other
                /// four.
                /// </summary>
                public Sch5AIncType HPHeadIncome { get; set; }
                public Sch5AIncType BusHeadIncome { get; set; }
                public Sch5AIncType CapGainHeadIncome { get; set; }
                public Sch5AIncType OtherSourcesHeadIncome { get; set; }
                public Sch5AIncType TotalHeadIncome { get; set; }

                /// <summary>
                /// Four amounts per head, all written unconditionally. An apportioned amount is not
                /// checked against the amount received, so nothing stops AmtApprndOfSpouse from
                /// exceeding IncRecvdUndHead.
                /// </summary>
                public class Sch5AIncType
                {
                    public long IncRecvdUndHead { get; set; }
                    public long AmtApprndOfSpouse { get; set; }
                    public long AmtTDSDeducted { get; set; }
                    public long TDSApprndOfSpouse { get; set; }
                }
            }

            /// <summary>
            /// Asset and liability block: two optional lists, one always-written movable-asset
            /// object, a flag and a liability amount.
            /// </summary>
            public class ScheduleALJson
            {
                /// <summary>
                /// A null list is omitted and an empty list is written as []. The same rule applies
                /// to InterestHeldInaAsset below.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ImmovableDetailsJson> ImmovableDetails { get; set; }
                /// <summary>
                /// MovableAsset has no ignore attribute. If it is left null, the key is written as
                /// null under default settings rather than dropped.
                /// </summary>
                public MovableAssetJson MovableAsset { get; set; }
                public string InterstAOPFlag { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<InterestHeldInaAssetJson> InterestHeldInaAsset { get; set; }
                /// <summary>
                /// Always written. It is a plain stored value, not computed from the assets above.
                /// </summary>
                public long LiabilityInRelatAssets { get; set; }

                public class MovableAssetJson
                {
                    public long DepositsInBank { get; set; }
                    public long SharesAndSecurities { get; set; }
                    public long InsurancePolicies { get; set; }
                    public long LoansAndAdvancesGiven { get; set; }
                    public long CashInHand { get; set; }
                    public long JewelleryBullionEtc { get; set; }
                    public long ArchCollDrawPaintSulpArt { get; set; }
                    public long VehiclYachtsBoatsAircrafts { get; set; }
                }

                public class ImmovableDetailsJson
                {
                    public string Description { get; set; }
                    public AddressALJson AddressAL { get; set; }
                    public long Amount { get; set; }
                }

                public class InterestHeldInaAssetJson
                {
                    public string NameOfFirm { get; set; }
                    public AddressALJson AddressAL { get; set; }
                    public string PanOfFirm { get; set; }
                    public long AssesseInvestment { get; set; }
                }

                /// <summary>
                /// Shared address shape used by both the immovable-asset rows and the firm-interest
                /// rows. ResidenceName, RoadOrStreet, PinCode and ZipCode are each optional, and
                /// the other five strings are always written.
                /// </summary>
                public class AddressALJson
                {
                    public string ResidenceNo { get; set; }
                    public string ResidenceName { get; set; }
                    public bool ShouldSerializeResidenceName()
                    {
                        if (string.IsNullOrEmpty(ResidenceName)) return false;
                        else return true;
                    }

                    public string RoadOrStreet { get; set; }
                    public bool ShouldSerializeRoadOrStreet()
                    {
                        if (string.IsNullOrEmpty(RoadOrStreet)) return false;
                        else return true;
                    }
                    public string LocalityOrArea { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    public long PinCode { get; set; }
                    /// <summary>
                    /// PinCode is numeric, so 0 means "absent" and drops the key, and leading zeros
                    /// cannot be kept.
                    /// </summary>
                    public bool ShouldSerializePinCode()
                    {
                        if (PinCode != 0) return true;
                        else return false;
                    }
                    /// <summary>
                    /// Nothing makes ZipCode and PinCode exclusive. If both are set, both keys are
                    /// written; if neither is set, both are missing.
                    /// </summary>
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }
                }
            }

            /// <summary>
            /// GST block: a single optional list of registration-number and turnover pairs.
            /// </summary>
            public class ScheduleGSTJson
            {
                /// <summary>
                /// A null list is omitted; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }

                public class TurnoverGrsRcptForGSTINJson
                {
                    public string GSTINNo { get; set; }
                    public long AmtTurnGrossRcptGSTIN { get; set; }
                }
            }

            public partial class PartB_TIJson
            {
                /// <summary>
                /// This block has no hooks and no attributes, so every amount is written, including
                /// zeros, and any nested object left null is written as null under default
                /// settings. None of the totals, such as TotalTI, GrossTotalIncome, TotalIncome or
                /// AggregateIncome, is computed here.
                /// </summary>
                public long Salaries { get; set; }
                public long IncomeFromHP { get; set; }
                /// <summary>
                /// Three nested objects group the business and capital-gain figures. Each is
                /// serialized in full when set.
                /// </summary>
                public ProfBusGainJson ProfBusGain { get; set; }
                public CapGainJson CapGain { get; set; }
                public IncFromOSJson IncFromOS { get; set; }
                public long TotalTI { get; set; }
                public long CurrentYearLoss { get; set; }
                public long BalanceAfterSetoffLosses { get; set; }
                public long BroughtFwdLossesSetoff { get; set; }
                /// <summary>
                /// Stored as given. Nothing here derives it from BalanceAfterSetoffLosses or
                /// BroughtFwdLossesSetoff.
                /// </summary>
                public long GrossTotalIncome { get; set; }
                public long IncChargeTaxSplRate111A112 { get; set; }
                public DeductionsUndSchVIADtlJson DeductionsUndSchVIADtl { get; set; }                
                public long DeductionsUnder10Aor10AA { get; set; }
                public long TotalIncome { get; set; }
                public long IncChargeableTaxSplRates { get; set; }
                public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                public long AggregateIncome { get; set; }
                public long LossesOfCurrentYearCarriedFwd { get; set; }
                public long DeemedIncomeUs115JC { get; set; }

                /// <summary>
                /// Five business amounts, all written unconditionally. TotProfBusGain is not summed
                /// from the other four.
                /// </summary>
                public class ProfBusGainJson
                {
                    public long ProfGainNoSpecBus { get; set; }
                    public long ProfGainSpecBus { get; set; }
                    public long ProfGainSpecifiedBus { get; set; }
                    public long ProfIncome115BBF { get; set; }
                    public long TotProfBusGain { get; set; }
                }

                /// <summary>
                /// ShortTermLongTermTotal and TotalCapGains are stored, not computed. If
                /// ShortTerm.TotalShortTerm is 300 and LongTerm.TotalLongTerm is 200, the caller
                /// sets ShortTermLongTermTotal to 500 itself.
                /// </summary>
                public class CapGainJson
                {
                    public ShortTermJson ShortTerm { get; set; }
                    public LongTermJson LongTerm { get; set; }
                    public long ShortTermLongTermTotal { get; set; }
                    public long CapGains30Per115BBH { get; set; }
                    public long TotalCapGains { get; set; }

                    /// <summary>
                    /// Short-term amounts by rate bucket. TotalShortTerm is a separate field that
                    /// must be kept equal to whatever sum the caller intends.
                    /// </summary>
                    public class ShortTermJson
                    {
                        public long ShortTerm15Per { get; set; }
                        public long ShortTerm30Per { get; set; }
                        public long ShortTermAppRate { get; set; }
                        public long ShortTermSplRateDTAA { get; set; }
                        public long TotalShortTerm { get; set; }
                    }

                    /// <summary>
                    /// Long-term amounts by rate bucket. All four are always written, and
                    /// TotalLongTerm is not derived from the others.
                    /// </summary>
                    public class LongTermJson
                    {
                        public long LongTerm10Per { get; set; }
                        public long LongTerm20Per { get; set; }
                        public long LongTermSplRateDTAA { get; set; }

                        public long TotalLongTerm { get; set; }
                    }
                }

            }
        }
    }
}
