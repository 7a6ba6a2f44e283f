/*
 * Defines nested data classes that Newtonsoft.Json writes to and reads from JSON for several
 * schedules: per-country foreign income and tax, foreign tax relief, foreign assets and accounts,
 * income split with a spouse, assets and liabilities, turnover per GSTIN, and a total-income
 * summary. No attribute renames a property, so each property name is its JSON key, and renaming a
 * property changes the output. Two mechanisms shape the output. Json.NET calls each
 * ShouldSerializeX method by naming convention and drops X when it returns false.
 * NullValueHandling.Ignore on list properties drops a list only when it is null. The classes hold
 * no logic beyond these checks, so totals are stored as given and never computed from their rows.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleFSIJson
            {

                public partial class ScheduleFSIDtlsJson
                {
                    /// <summary>
                    /// TaxIdentificationNo has no ShouldSerialize method, so a null value is
                    /// written as JSON null unless the serializer settings ignore nulls globally.
                    /// </summary>
                    public string TaxIdentificationNo { get; set; }
                    /// <summary>
                    /// Each income head is its own ScheduleFSIIncType instance. A head left null is
                    /// written as null under default settings, because no attribute on these
                    /// properties asks for nulls to be skipped.
                    /// </summary>
                    public ScheduleFSIIncType IncFromSal { get; set; }
                    public ScheduleFSIIncType IncFromHP { get; set; }
                    public ScheduleFSIIncType IncFromBusiness { get; set; }
                    public ScheduleFSIIncType IncCapGain { get; set; }
                    public ScheduleFSIIncType IncOthSrc { get; set; }
                    /// <summary>
                    /// The country total uses a separate type that has only the four amounts and no
                    /// DTAAReliefUs90or90A text. Nothing here adds the five heads into it, so the
                    /// caller must fill it consistently.
                    /// </summary>
                    public TotalScheduleFSIIncTypeJSon TotalCountryWise { get; set; }
                    /// <summary>
                    /// Holds one income head for one country: four whole-number amounts plus an
                    /// optional relief section text.
                    /// </summary>
                    public class ScheduleFSIIncType
                    {
                        /// <summary>
                        /// The Int64 amounts default to 0. They have no ShouldSerialize partner, so
                        /// they are written even when 0, for example "IncFrmOutsideInd": 0.
                        /// </summary>
                        public Int64 IncFrmOutsideInd { get; set; }
                        public Int64 TaxPaidOutsideInd { get; set; }
                        public Int64 TaxPayableinInd { get; set; }
                        public Int64 TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A { get; set; }
                        /// <summary>
                        /// Json.NET pairs this method with the property by the exact name
                        /// ShouldSerialize plus the property name. The method must stay public,
                        /// parameterless and bool; renaming either side breaks the pairing silently
                        /// and the property is then always written. Traced: null or "" returns
                        /// false and the key is left out, while " " returns true and is written,
                        /// because IsNullOrEmpty does not treat whitespace as empty. The check
                        /// affects only writing, and reading still fills the property when the key
                        /// is present.
                        /// </summary>
                        public bool ShouldSerializeDTAAReliefUs90or90A()
                        {
                            if (string.IsNullOrEmpty(DTAAReliefUs90or90A))
                                return false;
                            return true;
                        }
                    }
                    /// <summary>
                    /// Mirrors ScheduleFSIIncType without the relief text. It is used only as the
                    /// country-wise total.
                    /// </summary>
                    public class TotalScheduleFSIIncTypeJSon
                    {
                        public Int64 IncFrmOutsideInd { get; set; }
                        public Int64 TaxPaidOutsideInd { get; set; }
                        public Int64 TaxPayableinInd { get; set; }
                        public Int64 TaxReliefinInd { get; set; }
                    }
                }
            }

            /// <summary>
            /// Wraps a list of per-country relief rows together with summary amounts, a flag and an
            /// optional refund part.
            /// </summary>
            public class ScheduleTR1Json
            {
                /// <summary>
                /// One row per country. CountryName, the code and the amounts are always written;
                /// only ReliefClaimedUsSection can be left out.
                /// </summary>
                public class ScheduleTRJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    public Int64 TaxPaidOutsideIndia { get; set; }
                    public Int64 TaxReliefOutsideIndia { get; set; }
                    public string ReliefClaimedUsSection { get; set; }
                    /// <summary>
                    /// Same empty-string rule as the other string checks: the section key is
                    /// dropped for null or "" and kept for any other text.
                    /// </summary>
                    public bool ShouldSerializeReliefClaimedUsSection()
                    {
                        if (string.IsNullOrEmpty(ReliefClaimedUsSection))
                            return false;
                        return true;
                    }
                }

                /// <summary>
                /// The attribute applies to the ScheduleTR property below despite the blank line
                /// between them. A null list is left out, but an empty list is still written as [],
                /// so callers who want the key gone must leave it null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<ScheduleTRJson> ScheduleTR { get; set; }
                /// <summary>
                /// These four totals are plain settable values that are not derived from the
                /// ScheduleTR rows. A row added or removed without updating them leaves the JSON
                /// internally inconsistent.
                /// </summary>
                public Int64 TotalTaxPaidOutsideIndia { get; set; }
                public Int64 TotalTaxReliefOutsideIndia { get; set; }
                public Int64 TaxReliefOutsideIndiaDTAA { get; set; }
                public Int64 TaxReliefOutsideIndiaNotDTAA { get; set; }
                /// <summary>
                /// The flag has no ShouldSerialize partner and is written even when null or empty,
                /// unlike AmtTaxRefunded and AssmtYrTaxRelief below.
                /// </summary>
                public string TaxPaidOutsideIndFlg { get; set; }
                public Int64 AmtTaxRefunded { get; set; }
                /// <summary>
                /// Written only when the amount differs from zero. Traced: 0 is omitted, while 1500
                /// and a negative value such as -100 are both written. When reading JSON that lacks
                /// the key, the property keeps its default 0, so an omitted value comes back as 0.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                {
                    if (AmtTaxRefunded != 0) return true; else return false;
                }
                public string AssmtYrTaxRelief { get; set; }
                /// <summary>
                /// Drops the assessment-year text when null or empty, so the refund part of the
                /// JSON can disappear entirely when AmtTaxRefunded is 0 and this text is empty.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (string.IsNullOrEmpty(AssmtYrTaxRelief))
                        return false;
                    return true;
                }

            }

            /// <summary>
            /// Groups ten row types, each paired with a list property further down. Every row type
            /// except DetailsOfAccntsHvngSigningAuthJson starts with CountryName,
            /// CountryCodeExcludingIndia and ZipCode.
            /// </summary>
            public class ScheduleFAJson
            {
                /// <summary>
                /// Bank account row. ZipCode is the only member that can be left out; the address,
                /// account, owner and date strings are written even when null.
                /// </summary>
                public class DetailsForiegnBankJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string Bankname { get; set; }
                    public string AddressOfBank { get; set; }
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// Identical checks recur in every row type below. Each class needs its own
                    /// method, because Json.NET looks the method up on the type that declares the
                    /// property.
                    /// </summary>
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        return true;
                    }
                    public string ForeignAccountNumber { get; set; }
                    public string OwnerStatus { get; set; }
                    /// <summary>
                    /// The date is kept as a string and is neither parsed nor format-checked here,
                    /// so whatever text the caller sets is written unchanged.
                    /// </summary>
                    public string AccOpenDate { get; set; }
                    /// <summary>
                    /// Peak, closing and interest amounts are whole numbers, written even when 0.
                    /// </summary>
                    public Int64 PeakBalanceDuringYear { get; set; }
                    public Int64 ClosingBalance { get; set; }
                    public Int64 IntrstAccured { get; set; }
                }
                /// <summary>
                /// Custodial account row. It has the same optional ZipCode rule as the bank row,
                /// plus a gross paid or credited amount and its nature text, which are always
                /// written.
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
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        return true;
                    }
                    public string AccountNumber { get; set; }
                    public string Status { get; set; }
                    public string AccOpenDate { get; set; }
                    public Int64 PeakBalanceDuringPeriod { get; set; }
                    public Int64 ClosingBalance { get; set; }
                    public Int64 GrossAmtPaidCredited { get; set; }
                    public string NatureOfAmount { get; set; }
                }
                /// <summary>
                /// Equity or debt interest row. Here NatureOfEntity has no ShouldSerialize partner
                /// and is always written, unlike in DetailsFinancialInterestJson.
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
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        return true;
                    }
                    public string NatureOfEntity { get; set; }
                    public string InterestAcquiringDate { get; set; }
                    public Int64 InitialValOfInvstmnt { get; set; }
                    public Int64 PeakBalanceDuringPeriod { get; set; }
                    public Int64 ClosingBalance { get; set; }
                    public Int64 TotGrossAmtPaidCredited { get; set; }
                    public Int64 TotGrossProceeds { get; set; }
                }
                /// <summary>
                /// Cash-value insurance row. Only ZipCode is optional, and the contract date is an
                /// unchecked string.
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
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        return true;
                    }
                    public string ContractDate { get; set; }
                    public Int64 CashValOrSurrenderVal { get; set; }
                    public Int64 TotGrossAmtPaidCredited { get; set; }
                }
                /// <summary>
                /// Financial interest row with two optional strings, ZipCode and NatureOfEntity,
                /// each dropped independently when null or empty.
                /// </summary>
                public class DetailsFinancialInterestJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        return true;
                    }
                    public string NatureOfEntity { get; set; }
                    /// <summary>
                    /// Traced: with NatureOfEntity = "" and ZipCode = "X1", only ZipCode is
                    /// written, and NameOfEntity follows as null if unset.
                    /// </summary>
                    public bool ShouldSerializeNatureOfEntity()
                    {
                        if (string.IsNullOrEmpty(NatureOfEntity))
                            return false;
                        return true;
                    }
                    public string NameOfEntity { get; set; }
                    public string AddressOfEntity { get; set; }
                    public string NatureOfInt { get; set; }
                    public string DateHeld { get; set; }
                    public Int64 TotalInvestment { get; set; }
                    public Int64 IncFromInt { get; set; }
                    public string NatureOfInc { get; set; }
                    /// <summary>
                    /// IncTaxAmt, IncTaxSch and IncTaxSchNo are always written, 0 or null included.
                    /// The similar IncOffered fields in the signing-authority, trust and
                    /// other-source rows are dropped when empty.
                    /// </summary>
                    public Int64 IncTaxAmt { get; set; }
                    public string IncTaxSch { get; set; }
                    public string IncTaxSchNo { get; set; }

                }
                /// <summary>
                /// Immovable property row, where both ZipCode and AddressOfProperty are optional.
                /// </summary>
                public class DetailsImmovablePropertyJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        return true;
                    }
                    public string AddressOfProperty { get; set; }
                    /// <summary>
                    /// Leaving AddressOfProperty empty removes the key entirely instead of writing
                    /// null or "". The JSON therefore differs between a null address and an unset
                    /// address only in whether the key appears, never in its value.
                    /// </summary>
                    public bool ShouldSerializeAddressOfProperty()
                    {
                        if (string.IsNullOrEmpty(AddressOfProperty))
                            return false;
                        return true;
                    }
                    public string Ownership { get; set; }
                    public string DateOfAcq { get; set; }
                    public Int64 TotalInvestment { get; set; }
                    public Int64 IncDrvProperty { get; set; }
                    public string NatureOfInc { get; set; }
                    public Int64 IncTaxAmt { get; set; }
                    public string IncTaxSch { get; set; }
                    public string IncTaxSchNo { get; set; }

                }
                /// <summary>
                /// Other-asset row with the same shape as the property row, except that the address
                /// is replaced by NatureOfAsset and only ZipCode is optional.
                /// </summary>
                public class DetailsOthAssetsJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        return true;
                    }
                    public string NatureOfAsset { get; set; }
                    public string Ownership { get; set; }
                    public string DateOfAcq { get; set; }
                    public Int64 TotalInvestment { get; set; }
                    public Int64 IncDrvAsset { get; set; }
                    public string NatureOfInc { get; set; }
                    public Int64 IncTaxAmt { get; set; }
                    public string IncTaxSch { get; set; }
                    public string IncTaxSchNo { get; set; }
                }
                /// <summary>
                /// Signing-authority row, the only FA row whose first fields are the institution
                /// name and address rather than the country.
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
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        return true;
                    }
                    public string NameMentionedInAccnt { get; set; }
                    public string InstitutionAccountNumber { get; set; }
                    public Int64 PeakBalanceOrInvestment { get; set; }
                    /// <summary>
                    /// IncAccuredTaxFlag is always written, and the three IncOffered members below
                    /// are dropped on their own zero or empty tests. Nothing ties their omission to
                    /// the flag's value, so the caller must keep them consistent.
                    /// </summary>
                    public string IncAccuredTaxFlag { get; set; }
                    public Int64 IncAccuredInAcc { get; set; }
                    public Int64 IncOfferedAmt { get; set; }
                    /// <summary>
                    /// Zero test, as in ScheduleTR1Json: 0 is omitted and any other value, negative
                    /// included, is written.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0) return true; else return false;
                    }
                    public string IncOfferedSch { get; set; }
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSch))
                            return false;
                        return true;
                    }
                    public string IncOfferedSchNo { get; set; }
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSchNo))
                            return false;
                        return true;
                    }
                }
                /// <summary>
                /// Trust row with the same optional trio as the signing-authority row, plus
                /// IncDrvFromTrust, which is also dropped when 0.
                /// </summary>
                public class DetailsOfTrustOutIndiaTrusteeJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        return true;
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
                    /// IncDrvTaxFlag has no check and is always written, even when IncDrvFromTrust
                    /// below is left out for being 0.
                    /// </summary>
                    public string IncDrvTaxFlag { get; set; }
                    public Int64 IncDrvFromTrust { get; set; }
                    public bool ShouldSerializeIncDrvFromTrust()
                    {
                        if (IncDrvFromTrust != 0) return true; else return false;
                    }
                    public Int64 IncOfferedAmt { get; set; }
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0) return true; else return false;
                    }
                    public string IncOfferedSch { get; set; }
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSch))
                            return false;
                        return true;
                    }
                    public string IncOfferedSchNo { get; set; }
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSchNo))
                            return false;
                        return true;
                    }
                }
                /// <summary>
                /// Row for other-source income from a named person. IncDerived, IncOfferedAmt,
                /// IncOfferedSch and IncOfferedSchNo each vanish independently when 0 or empty.
                /// </summary>
                public class DetailsOfOthSourcesIncOutsideIndiaJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        return true;
                    }
                    public string NameOfPerson { get; set; }
                    public string AddressOfPerson { get; set; }
                    public Int64 IncDerived { get; set; }
                    public bool ShouldSerializeIncDerived()
                    {
                        if (IncDerived != 0) return true; else return false;
                    }
                    public string NatureOfInc { get; set; }
                    public string IncDrvTaxFlag { get; set; }
                    public Int64 IncOfferedAmt { get; set; }
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0) return true; else return false;
                    }
                    public string IncOfferedSch { get; set; }
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSch))
                            return false;
                        return true;
                    }
                    public string IncOfferedSchNo { get; set; }
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSchNo))
                            return false;
                        return true;
                    }
                }

                /// <summary>
                /// Each of the ten lists carries its own attribute, so a null list drops only its
                /// own key. Empty lists are written as []. Each attribute binds to the property
                /// after the blank line.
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
            }

            /// <summary>
            /// Income split with a spouse. Name and PAN are always written; the Aadhaar value and
            /// both book flags are dropped when null or empty.
            /// </summary>
            public class Schedule5A2014Json
            {
                /// <summary>
                /// Four amounts for one income head: the amount received and the part apportioned
                /// to the spouse, then the same pair for TDS. The type is reused for every head and
                /// for the total.
                /// </summary>
                public class Sch5AIncType
                {
                    public Int64 IncRecvdUndHead { get; set; }
                    public Int64 AmtApprndOfSpouse { get; set; }
                    public Int64 AmtTDSDeducted { get; set; }
                    public Int64 TDSApprndOfSpouse { get; set; }
                }
                public string NameOfSpouse { get; set; }
                public string PANOfSpouse { get; set; }
                /// <summary>
                /// Optional because of ShouldSerializeAadhaarOfSpouse below. Null or "" removes the
                /// key, while PANOfSpouse is written even when null.
                /// </summary>
                public string AadhaarOfSpouse { get; set; }

                public bool ShouldSerializeAadhaarOfSpouse()
                {
                    if (string.IsNullOrEmpty(AadhaarOfSpouse))
                        return false;
                    return true;
                }

                /// <summary>
                /// The two book flags are tested separately, so either can appear without the
                /// other.
                /// </summary>
                public string BooksSpouse44ABFlg { get; set; }
                public bool ShouldSerializeBooksSpouse44ABFlg()
                {
                    if (string.IsNullOrEmpty(BooksSpouse44ABFlg))
                        return false;
                    return true;
                }
                public string BooksSpouse92EFlg { get; set; }
                public bool ShouldSerializeBooksSpouse92EFlg()
                {
                    if (string.IsNullOrEmpty(BooksSpouse92EFlg))
                        return false;
                    return true;
                }
                /// <summary>
                /// The head incomes and TotalHeadIncome are independent objects. Nothing sums the
                /// heads into the total, and each is written as null when unset.
                /// </summary>
                public Sch5AIncType HPHeadIncome { get; set; }
                public Sch5AIncType BusHeadIncome { get; set; }
                public Sch5AIncType CapGainHeadIncome { get; set; }
                public Sch5AIncType OtherSourcesHeadIncome { get; set; }
                public Sch5AIncType TotalHeadIncome { get; set; }
            }

            /// <summary>
            /// Asset and liability data: a list of immovable items, one movable-asset block, a list
            /// of interests held in other entities, and a single liability amount.
            /// </summary>
            public class ScheduleALJson
            {

                public class ImmovableDetailsJson
                {
                    public string Description { get; set; }
                    /// <summary>
                    /// Uses the shared AddressALJson, so any change to that type's optional-field
                    /// rules also changes the addresses written for InterestHeldInaAsset.
                    /// </summary>
                    public AddressALJson AddressAL { get; set; }
                    public Int64 Amount { get; set; }
                }
                /// <summary>
                /// Eight whole-number asset values, each always written, 0 included.
                /// </summary>
                public class MovableAssetJson
                {
                    public Int64 DepositsInBank { get; set; }
                    public Int64 SharesAndSecurities { get; set; }
                    public Int64 InsurancePolicies { get; set; }
                    public Int64 LoansAndAdvancesGiven { get; set; }
                    public Int64 CashInHand { get; set; }
                    public Int64 JewelleryBullionEtc { get; set; }
                    public Int64 ArchCollDrawPaintSulpArt { get; set; }
                    public Int64 VehiclYachtsBoatsAircrafts { get; set; }
                }
                public class InterestHeldInaAssetJson
                {
                    public string NameOfFirm { get; set; }
                    public AddressALJson AddressAL { get; set; }
                    public string PanOfFirm { get; set; }
                    public Int64 AssesseInvestment { get; set; }
                }
                /// <summary>
                /// Address with four optional members. ResidenceName and RoadOrStreet are dropped
                /// when empty, PinCode when 0, and ZipCode when empty. ResidenceNo, LocalityOrArea,
                /// CityOrTownOrDistrict, StateCode and CountryCode are always written.
                /// </summary>
                public class AddressALJson
                {
                    public string ResidenceNo { get; set; }
                    public string ResidenceName { get; set; }
                    public bool ShouldSerializeResidenceName()
                    {
                        if (string.IsNullOrEmpty(ResidenceName))
                            return false;
                        return true;
                    }
                    public string RoadOrStreet { get; set; }
                    public bool ShouldSerializeRoadOrStreet()
                    {
                        if (string.IsNullOrEmpty(RoadOrStreet))
                            return false;
                        return true;
                    }
                    public string LocalityOrArea { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    public Int64 PinCode { get; set; }
                    /// <summary>
                    /// PinCode is numeric and tested against 0, while ZipCode is a string tested
                    /// with IsNullOrEmpty. Setting one leaves the other free, and both are written
                    /// when both hold values.
                    /// </summary>
                    public bool ShouldSerializePinCode()
                    {
                        if (PinCode != 0) return true; else return false;
                    }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        return true;
                    }
                }

                /// <summary>
                /// A null ImmovableDetails list is left out, and an empty one is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<ImmovableDetailsJson> ImmovableDetails { get; set; }
                /// <summary>
                /// MovableAsset has no null handling, so an unset block is written as null rather
                /// than left out.
                /// </summary>
                public MovableAssetJson MovableAsset { get; set; }
                /// <summary>
                /// The flag is always written and is not checked against whether
                /// InterestHeldInaAsset has rows.
                /// </summary>
                public string InterstAOPFlag { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<InterestHeldInaAssetJson> InterestHeldInaAsset { get; set; }
                /// <summary>
                /// A single total that is independent of the asset values above.
                /// </summary>
                public Int64 LiabilityInRelatAssets { get; set; }
            }

            public class ScheduleGSTJson
            {
                /// <summary>
                /// One row per GSTIN: the identifier string and its whole-number turnover or gross
                /// receipts, both always written.
                /// </summary>
                public class TurnoverGrsRcptForGSTINJson
                {
                    public string GSTINNo { get; set; }
                    public Int64 AmtTurnGrossRcptGSTIN { get; set; }
                }

                /// <summary>
                /// The attribute here sits directly on the property; a null list is omitted and an
                /// empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
            }

            /// <summary>
            /// Income summary with nested blocks for business gains, capital gains, other sources
            /// and the deduction split. Every amount is Int64 with no ShouldSerialize partner, so
            /// zeros are written. No Tot or Total field is calculated from its parts here.
            /// </summary>
            public class PartB_TIJson
            {
                public class ProfBusGainJson
                {
                    public Int64 ProfGainNoSpecBus { get; set; }
                    public Int64 ProfGainSpecBus { get; set; }
                    public Int64 ProfGainSpecifiedBus { get; set; }
                    public Int64 ProfIncome115BBF { get; set; }
                    /// <summary>
                    /// TotProfBusGain is stored as set, not summed from the four fields above.
                    /// </summary>
                    public Int64 TotProfBusGain { get; set; }
                }
                public class CapGainJson
                {
                    /// <summary>
                    /// Short-term gains split into rate buckets named by their percentages or
                    /// basis. TotalShortTerm is not computed from them.
                    /// </summary>
                    public class ShortTermJson
                    {
                        public Int64 ShortTerm15Per { get; set; }
                        public Int64 ShortTerm20Per { get; set; }
                        public Int64 ShortTerm30Per { get; set; }
                        public Int64 ShortTermAppRate { get; set; }
                        public Int64 ShortTermSplRateDTAA { get; set; }
                        public Int64 TotalShortTerm { get; set; }
                    }
                    /// <summary>
                    /// The long-term buckets mirror the short-term ones, with their own stored
                    /// total.
                    /// </summary>
                    public class LongTermJson
                    {
                        public Int64 LongTerm10Per { get; set; }
                        public Int64 LongTerm12_5Per { get; set; }
                        public Int64 LongTerm20Per { get; set; }
                        public Int64 LongTermSplRateDTAA { get; set; }
                        public Int64 TotalLongTerm { get; set; }
                    }

                    /// <summary>
                    /// A nested block left null is written as null, because nothing here skips null
                    /// objects.
                    /// </summary>
                    public ShortTermJson ShortTerm { get; set; }
                    public LongTermJson LongTerm { get; set; }
                    /// <summary>
                    /// ShortTermLongTermTotal, CapGains30Per115BBH and TotalCapGains are separate
                    /// stored values with no cross-check against the blocks above.
                    /// </summary>
                    public Int64 ShortTermLongTermTotal { get; set; }
                    public Int64 CapGains30Per115BBH { get; set; }
                    public Int64 TotalCapGains { get; set; }
                }
                public class IncFromOSJson
                {
                    public Int64 OtherSrcThanOwnRaceHorse { get; set; }
                    public Int64 IncChargblSplRate { get; set; }
                    public Int64 FromOwnRaceHorse { get; set; }
                    /// <summary>
                    /// TotIncFromOS is stored as given; nothing here adds the three source amounts
                    /// into it.
                    /// </summary>
                    public Int64 TotIncFromOS { get; set; }
                }
                public class DeductionsUndSchVIADtlJson
                {
                    public Int64 PartBchapterVIA { get; set; }
                    public Int64 PartCchapterVIA { get; set; }
                    /// <summary>
                    /// TotDeductUndSchVIA is independent of the two part amounts before it.
                    /// </summary>
                    public Int64 TotDeductUndSchVIA { get; set; }
                }
                /// <summary>
                /// Salaries and IncomeFromHP are flat amounts, while the other heads are nested
                /// blocks with their own totals.
                /// </summary>
                public Int64 Salaries { get; set; }
                public Int64 IncomeFromHP { get; set; }
                public ProfBusGainJson ProfBusGain { get; set; }
                public CapGainJson CapGain { get; set; }
                public IncFromOSJson IncFromOS { get; set; }
                /// <summary>
                /// The summary amounts from TotalTI through DeemedIncomeUs115JC are plain values
                /// the caller must fill in step order; none is derived from another here.
                /// </summary>
                public Int64 TotalTI { get; set; }
                public Int64 CurrentYearLoss { get; set; }
                public Int64 BalanceAfterSetoffLosses { get; set; }
                public Int64 BroughtFwdLossesSetoff { get; set; }
                public Int64 GrossTotalIncome { get; set; }
                public Int64 IncChargeTaxSplRate111A112 { get; set; }
                public DeductionsUndSchVIADtlJson DeductionsUndSchVIADtl { get; set; }
                public Int64 DeductionsUnder10Aor10AA { get; set; }
                /// <summary>
                /// TotalIncome is a stored value. Nothing here subtracts DeductionsUndSchVIADtl or
                /// DeductionsUnder10Aor10AA from GrossTotalIncome.
                /// </summary>
                public Int64 TotalIncome { get; set; }
                public Int64 IncChargeableTaxSplRates { get; set; }
                public Int64 NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                public Int64 AggregateIncome { get; set; }
                public Int64 LossesOfCurrentYearCarriedFwd { get; set; }
                /// <summary>
                /// The last summary amount is written even when 0, like every other Int64 in this
                /// class.
                /// </summary>
                public Int64 DeemedIncomeUs115JC { get; set; }
            }
        }
    }
}
