/*
 * Declares nested data classes whose public properties map one-to-one onto JSON objects through
 * Newtonsoft.Json. The classes cover per-country income and tax amounts, foreign asset records, a
 * spouse income split, asset and liability details, turnover per GSTIN, and income and
 * tax-liability breakdowns. Every method here is a ShouldSerialize method. Json.NET looks for a
 * public bool method named ShouldSerialize plus a property name and leaves that property out of
 * the output when it returns false. Lists and two object properties carry
 * NullValueHandling.Ignore, so a null value drops the key instead of writing null. Nothing here
 * computes or checks totals, so the code that fills these objects must keep them consistent.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3UMainJson
    {
        public partial class ITRJSon
        {

            public partial class ScheduleFSIJson
            {
                public partial class ScheduleFSIDtlsJson
                {
                    public partial class ScheduleFSIIncType
                    {
                        /// <summary>
                        /// Json.NET calls this before writing DTAAReliefUs90or90A. Both null and an
                        /// empty string return false, so the key is left out of the output instead
                        /// of being written as null or "". It has no effect when reading: if the
                        /// key is absent, the property keeps its default.
                        /// </summary>
                        public bool ShouldSerializeDTAAReliefUs90or90A()
                        {
                            // IsNullOrEmpty treats whitespace as content, so a value of " " still
                            // returns true and is written.
                            if (string.IsNullOrEmpty(DTAAReliefUs90or90A))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                    }

                    /// <summary>
                    /// Holds four long amounts with no ShouldSerialize methods, so each is always
                    /// written, and a total of 0 appears as 0 in the JSON instead of being omitted.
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
            /// Combines a list of per-country entries with summary amounts. No code here adds the
            /// list entries into TotalTaxPaidOutsideIndia or TotalTaxReliefOutsideIndia, so whoever
            /// builds this object must make the totals match the entries.
            /// </summary>
            public class ScheduleTR1Json
            {
                /// <summary>
                /// With NullValueHandling.Ignore, a null list removes the ScheduleTR key entirely,
                /// but an empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITRJSon.ScheduleTR1Json.ScheduleTRJson> ScheduleTR { get; set; }

                public long TotalTaxPaidOutsideIndia { get; set; }

                public long TotalTaxReliefOutsideIndia { get; set; }

                public long TaxReliefOutsideIndiaDTAA { get; set; }

                public long TaxReliefOutsideIndiaNotDTAA { get; set; }

                /// <summary>
                /// This string flag has neither a ShouldSerialize method nor a NullValueHandling
                /// attribute, so whether a null value is written follows the serializer's own
                /// settings.
                /// </summary>
                public string TaxPaidOutsideIndFlg { get; set; }

                public long AmtTaxRefunded { get; set; }

                /// <summary>
                /// AmtTaxRefunded is written only when it is nonzero. A value of 0 drops the key,
                /// and any other value, including a negative one such as -500, is written. A reader
                /// cannot tell an explicit 0 from a missing field, because both deserialize to 0.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                {
                    if (AmtTaxRefunded == 0)
                    {
                        return false;
                    }
                    else
                    {
                        return true;
                    }
                }

                public string AssmtYrTaxRelief { get; set; }

                /// <summary>
                /// Returns false for both null and "" so that AssmtYrTaxRelief is left out instead
                /// of being written as an empty value.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (string.IsNullOrEmpty(AssmtYrTaxRelief))
                    {
                        return false;
                    }
                    else
                    {
                        return true;
                    }
                }

                /// <summary>
                /// Holds one entry of the ScheduleTR list. ReliefClaimedUsSection is the only
                /// conditional field. The two long amounts are written even when they are 0.
                /// </summary>
                public class ScheduleTRJson
                {
                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

                    public string TaxIdentificationNo { get; set; }

                    public long TaxPaidOutsideIndia { get; set; }

                    public long TaxReliefOutsideIndia { get; set; }

                    public string ReliefClaimedUsSection { get; set; }

                    /// <summary>
                    /// Returns false for both null and "" so that ReliefClaimedUsSection is omitted
                    /// instead of being written as an empty value.
                    /// </summary>
                    public bool ShouldSerializeReliefClaimedUsSection()
                    {
                        if (string.IsNullOrEmpty(ReliefClaimedUsSection))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                }
            }

            /// <summary>
            /// Groups ten lists of record types, each marked NullValueHandling.Ignore. A category
            /// left null disappears from the output, while an empty list still appears as [].
            /// Leaving unused categories null therefore keeps the JSON limited to the categories
            /// that were actually filled.
            /// </summary>
            public class ScheduleFAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITRJSon.ScheduleFAJson.DetailsForiegnBankJson> DetailsForiegnBank { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITRJSon.ScheduleFAJson.DtlsForeignCustodialAccJson> DtlsForeignCustodialAcc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITRJSon.ScheduleFAJson.DtlsForeignEquityDebtInterestJson> DtlsForeignEquityDebtInterest { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITRJSon.ScheduleFAJson.DtlsForeignCashValueInsuranceJson> DtlsForeignCashValueInsurance { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITRJSon.ScheduleFAJson.DetailsFinancialInterestJson> DetailsFinancialInterest { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITRJSon.ScheduleFAJson.DetailsImmovablePropertyJson> DetailsImmovableProperty { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITRJSon.ScheduleFAJson.DetailsOthAssetsJson> DetailsOthAssets { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITRJSon.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson> DetailsOfAccntsHvngSigningAuth { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITRJSon.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson> DetailsOfTrustOutIndiaTrustee { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITRJSon.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }

                /// <summary>
                /// AccOpenDate is a plain string, so no date parsing or formatting happens here,
                /// and the text is written exactly as stored. None of the fields is conditional.
                /// </summary>
                public class DetailsForiegnBankJson
                {
                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

                    public string Bankname { get; set; }

                    public string AddressOfBank { get; set; }

                    public string ZipCode { get; set; }

                    public string ForeignAccountNumber { get; set; }

                    public string OwnerStatus { get; set; }

                    public string AccOpenDate { get; set; }

                    /// <summary>
                    /// Amounts are long whole numbers, so any fractional value must be rounded
                    /// before it is assigned. These three amounts are written even when they are 0.
                    /// </summary>
                    public long PeakBalanceDuringYear { get; set; }

                    public long ClosingBalance { get; set; }

                    public long IntrstAccured { get; set; }
                }

                /// <summary>
                /// Has the same country and address shape as the bank record. Status and
                /// NatureOfAmount are free strings, and nothing here restricts their values.
                /// </summary>
                public class DtlsForeignCustodialAccJson
                {
                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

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
                /// InterestAcquiringDate is stored as text. All five long amounts are always
                /// written, zeros included.
                /// </summary>
                public class DtlsForeignEquityDebtInterestJson
                {
                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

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
                /// ContractDate is a string, and both long amounts are written even when they are
                /// 0. No field in this record is conditional.
                /// </summary>
                public class DtlsForeignCashValueInsuranceJson
                {
                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

                    public string FinancialInstName { get; set; }

                    public string FinancialInstAddress { get; set; }

                    public string ZipCode { get; set; }

                    public string ContractDate { get; set; }

                    public long CashValOrSurrenderVal { get; set; }

                    public long TotGrossAmtPaidCredited { get; set; }
                }

                /// <summary>
                /// NatureOfEntity is the only conditional property in this record. The other
                /// strings and the two long amounts go to the serializer unchanged.
                /// </summary>
                public class DetailsFinancialInterestJson
                {
                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

                    public string ZipCode { get; set; }

                    public string NatureOfEntity { get; set; }

                    /// <summary>
                    /// Returns false for both null and "", so a record without an entity nature
                    /// produces no NatureOfEntity key at all.
                    /// </summary>
                    public bool ShouldSerializeNatureOfEntity()
                    {
                        if (string.IsNullOrEmpty(NatureOfEntity))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }

                    public string NameOfEntity { get; set; }

                    public string AddressOfEntity { get; set; }

                    public string NatureOfInt { get; set; }

                    public string DateHeld { get; set; }

                    /// <summary>
                    /// TotalInvestment, IncFromInt and IncTaxAmt are always written, so a record
                    /// with no income still shows 0 for each.
                    /// </summary>
                    public long TotalInvestment { get; set; }

                    public long IncFromInt { get; set; }

                    public string NatureOfInc { get; set; }

                    public long IncTaxAmt { get; set; }

                    public string IncTaxSch { get; set; }

                    public string IncTaxSchNo { get; set; }
                }

                /// <summary>
                /// Mirrors the other asset records but has AddressOfProperty as its only
                /// conditional field. DateOfAcq is text, and IncDrvProperty and IncTaxAmt are
                /// written even at 0.
                /// </summary>
                public class DetailsImmovablePropertyJson
                {
                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

                    public string ZipCode { get; set; }

                    public string AddressOfProperty { get; set; }

                    /// <summary>
                    /// Drops AddressOfProperty when it is null or "", so callers can leave the
                    /// address unset without producing an empty key.
                    /// </summary>
                    public bool ShouldSerializeAddressOfProperty()
                    {
                        if (string.IsNullOrEmpty(AddressOfProperty))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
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
                /// Has the same amount and schedule-reference fields as the property record, with
                /// no ShouldSerialize methods, so every field is passed to the serializer.
                /// </summary>
                public class DetailsOthAssetsJson
                {
                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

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
                /// Three trailing fields are conditional: IncOfferedAmt is omitted at 0, and
                /// IncOfferedSch and IncOfferedSchNo are omitted when null or "". IncAccuredInAcc
                /// has no such method and is always written.
                /// </summary>
                public class DetailsOfAccntsHvngSigningAuthJson
                {
                    public string NameOfInstitution { get; set; }

                    public string AddressOfInstitution { get; set; }

                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

                    public string ZipCode { get; set; }

                    public string NameMentionedInAccnt { get; set; }

                    public string InstitutionAccountNumber { get; set; }

                    public long PeakBalanceOrInvestment { get; set; }

                    /// <summary>
                    /// IncAccuredTaxFlag is a plain string. No code here ties it to the three
                    /// conditional fields below, so a flag value and the presence of those fields
                    /// are set independently.
                    /// </summary>
                    public string IncAccuredTaxFlag { get; set; }

                    public long IncAccuredInAcc { get; set; }

                    public long IncOfferedAmt { get; set; }

                    /// <summary>
                    /// Returns false only for exactly 0, so an amount of 1 or -1 is still written,
                    /// and an unset amount disappears from the JSON.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt == 0)
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }

                    public string IncOfferedSch { get; set; }

                    /// <summary>
                    /// Returns false for both null and "", so IncOfferedSch is omitted unless it
                    /// holds at least one character.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSch))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }

                    public string IncOfferedSchNo { get; set; }

                    /// <summary>
                    /// Returns false for both null and "", so IncOfferedSchNo is omitted unless it
                    /// holds at least one character.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSchNo))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                }

                /// <summary>
                /// Most fields are free strings that are always offered to the serializer. Four
                /// trailing fields are conditional: the two long amounts are omitted at 0, and the
                /// two schedule strings are omitted when null or "".
                /// </summary>
                public class DetailsOfTrustOutIndiaTrusteeJson
                {
                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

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
                    /// IncDrvTaxFlag is plain text. Nothing here checks it against IncDrvFromTrust,
                    /// so the flag and the amount must be set consistently by the caller.
                    /// </summary>
                    public string IncDrvTaxFlag { get; set; }

                    public long IncDrvFromTrust { get; set; }

                    /// <summary>
                    /// For example, IncDrvFromTrust of 0 returns false and no key is written, while
                    /// 25000 returns true and is written as a number.
                    /// </summary>
                    public bool ShouldSerializeIncDrvFromTrust()
                    {
                        if (IncDrvFromTrust == 0)
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }

                    public long IncOfferedAmt { get; set; }

                    /// <summary>
                    /// Returns false only when IncOfferedAmt is exactly 0, so any nonzero value,
                    /// including a negative one, is written.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt == 0)
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }

                    public string IncOfferedSch { get; set; }

                    /// <summary>
                    /// Returns false for both null and "", so the IncOfferedSch key appears only
                    /// when it holds text.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSch))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }

                    public string IncOfferedSchNo { get; set; }

                    /// <summary>
                    /// Returns false for both null and "", so the IncOfferedSchNo key appears only
                    /// when it holds text.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSchNo))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                }

                /// <summary>
                /// Uses the same conditional pattern as the trust record, with IncDerived in place
                /// of IncDrvFromTrust: zeros and empty strings are omitted, and the name, address
                /// and country fields are always passed on.
                /// </summary>
                public class DetailsOfOthSourcesIncOutsideIndiaJson
                {
                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

                    public string ZipCode { get; set; }

                    public string NameOfPerson { get; set; }

                    public string AddressOfPerson { get; set; }

                    public long IncDerived { get; set; }

                    /// <summary>
                    /// A zero IncDerived produces no key, so a reader cannot tell whether the
                    /// income was 0 or never entered.
                    /// </summary>
                    public bool ShouldSerializeIncDerived()
                    {
                        if (IncDerived == 0)
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }

                    public string NatureOfInc { get; set; }

                    /// <summary>
                    /// IncDrvTaxFlag has no ShouldSerialize method. Its inclusion when null follows
                    /// the serializer settings, unlike the conditional fields around it.
                    /// </summary>
                    public string IncDrvTaxFlag { get; set; }

                    public long IncOfferedAmt { get; set; }

                    /// <summary>
                    /// Returns false only at exactly 0, so IncOfferedAmt is written for every
                    /// nonzero value.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt == 0)
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }

                    public string IncOfferedSch { get; set; }

                    /// <summary>
                    /// Returns false for both null and "", so IncOfferedSch is written only when it
                    /// holds text.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSch))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }

                    public string IncOfferedSchNo { get; set; }

                    /// <summary>
                    /// Returns false for both null and "", so IncOfferedSchNo is written only when
                    /// it holds text.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSchNo))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                }
            }

            /// <summary>
            /// Spouse income paid/ deemed to be paid including income diverted to spouse (Refer to Note 6 of Sec 5A).
            /// </summary>
            public class Schedule5A2014Json
            {
                /// <summary>
                /// NameOfSpouse and PANOfSpouse have no ShouldSerialize methods, so they are passed
                /// to the serializer even when null, subject to its settings.
                /// </summary>
                public string NameOfSpouse { get; set; }

                public string PANOfSpouse { get; set; }

                public string AadhaarOfSpouse { get; set; }

                /// <summary>
                /// Returns false for both null and "", so the AadhaarOfSpouse key is written only
                /// when a value is present.
                /// </summary>
                public bool ShouldSerializeAadhaarOfSpouse()
                {
                    if (string.IsNullOrEmpty(AadhaarOfSpouse))
                    {
                        return false;
                    }
                    else
                    {
                        return true;
                    }
                }

                /// <summary>
                /// YesNoType
                /// </summary>
                public string BooksSpouse44ABFlg { get; set; }

                /// <summary>
                /// The flag is an ordinary string, so any text passes through unchecked. Only null
                /// or "" suppresses the key.
                /// </summary>
                public bool ShouldSerializeBooksSpouse44ABFlg()
                {
                    if (string.IsNullOrEmpty(BooksSpouse44ABFlg))
                    {
                        return false;
                    }
                    else
                    {
                        return true;
                    }
                }

                /// <summary>
                ///YesNoType
                ///</summary>
                public string BooksSpouse92EFlg { get; set; }

                /// <summary>
                /// Like the 44AB flag, this accepts any text. Null or "" removes the
                /// BooksSpouse92EFlg key from the output.
                /// </summary>
                public bool ShouldSerializeBooksSpouse92EFlg()
                {
                    if (string.IsNullOrEmpty(BooksSpouse92EFlg))
                    {
                        return false;
                    }
                    else
                    {
                        return true;
                    }
                }

                /// <summary>
                /// The five head-income properties have no NullValueHandling attribute, so a null
                /// head follows the serializer's null setting instead of being dropped
                /// automatically.
                /// </summary>
                public Sch5AIncType HPHeadIncome { get; set; }

                public Sch5AIncType BusHeadIncome { get; set; }

                public Sch5AIncType CapGainHeadIncome { get; set; }

                public Sch5AIncType OtherSourcesHeadIncome { get; set; }

                /// <summary>
                /// TotalHeadIncome is a separate object that is not derived from the four heads
                /// above. The caller must add them up, for example 100 + 200 + 0 + 50 = 350 for
                /// IncRecvdUndHead.
                /// </summary>
                public Sch5AIncType TotalHeadIncome { get; set; }

                /// <summary>
                /// Has four long amounts per head, all always written. Nothing here enforces that
                /// the amount apportioned to the spouse stays within the amount received.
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
            /// The two lists are marked NullValueHandling.Ignore, but MovableAsset is not, so a
            /// null MovableAsset is handled by the serializer settings while a null list is always
            /// dropped.
            /// </summary>
            public class ScheduleALJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ImmovableDetailsJson> ImmovableDetails { get; set; }

                public MovableAssetJson MovableAsset { get; set; }

                /// <summary>
                ///YesNoType
                /// </summary>
                public string InterstAOPFlag { get; set; }

                /// <summary>
                /// Leaving this list null omits the key, and an empty list is written as [].
                /// Nothing here links the list to the InterstAOPFlag value.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<InterestHeldInaAssetJson> InterestHeldInaAsset { get; set; }

                /// <summary>
                /// This amount is written even when it is 0, because it has no ShouldSerialize
                /// method.
                /// </summary>
                public long LiabilityInRelatAssets { get; set; }

                /// <summary>
                /// Holds eight long amounts that are always written. No total is computed here.
                /// </summary>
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

                /// <summary>
                /// AddressAL reuses AddressALJson, so the same conditional address rules apply to
                /// both property addresses and firm addresses.
                /// </summary>
                public class ImmovableDetailsJson
                {
                    public string Description { get; set; }

                    public AddressALJson AddressAL { get; set; }

                    public long Amount { get; set; }
                }

                /// <summary>
                /// Shares AddressALJson with ImmovableDetailsJson. PanOfFirm is a plain string that
                /// is not checked here.
                /// </summary>
                public class InterestHeldInaAssetJson
                {
                    public string NameOfFirm { get; set; }

                    public AddressALJson AddressAL { get; set; }

                    public string PanOfFirm { get; set; }

                    public long AssesseInvestment { get; set; }
                }

                /// <summary>
                /// ResidenceName, RoadOrStreet and ZipCode are omitted when null or "".
                /// ResidenceNo, LocalityOrArea, CityOrTownOrDistrict, StateCode and CountryCode
                /// have no such check.
                /// </summary>
                public class AddressALJson
                {
                    public string ResidenceNo { get; set; }

                    public string ResidenceName { get; set; }

                    /// <summary>
                    /// Returns false for both null and "", so an address without a building name
                    /// produces no ResidenceName key.
                    /// </summary>
                    public bool ShouldSerializeResidenceName()
                    {
                        if (string.IsNullOrEmpty(ResidenceName))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }

                    public string RoadOrStreet { get; set; }

                    /// <summary>
                    /// Returns false for both null and "", so RoadOrStreet appears only when it
                    /// holds text.
                    /// </summary>
                    public bool ShouldSerializeRoadOrStreet()
                    {
                        if (string.IsNullOrEmpty(RoadOrStreet))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }

                    public string LocalityOrArea { get; set; }

                    public string CityOrTownOrDistrict { get; set; }

                    public string StateCode { get; set; }

                    public string CountryCode { get; set; }

                    /// <summary>
                    /// Because PinCode is a long, it cannot keep leading zeros, so a code must be
                    /// meaningful as a plain number.
                    /// </summary>
                    public long PinCode { get; set; }

                    public bool ShouldSerializepincode()
                    {
                        if (PinCode == 0)
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }

                    public string ZipCode { get; set; }

                    /// <summary>
                    /// Unlike PinCode, ZipCode is text and keeps any leading zeros. It is omitted
                    /// when null or "".
                    /// </summary>
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                }
            }

            /// <summary>
            /// The list has no NullValueHandling attribute, unlike the lists in the other sections,
            /// so a null TurnoverGrsRcptForGSTIN is written or skipped according to the serializer
            /// settings.
            /// </summary>
            public class ScheduleGSTJson
            {
                public List<ITRJSon.ScheduleGSTJson.TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }

                /// <summary>
                /// Holds one turnover amount per GSTIN. Nothing here prevents two entries with the
                /// same GSTINNo.
                /// </summary>
                public class TurnoverGrsRcptForGSTINJson
                {
                    public string GSTINNo { get; set; }

                    public long AmtTurnGrossRcptGSTIN { get; set; }
                }
            }

            /// <summary>
            /// Holds flat totals next to nested breakdowns. Nothing here derives TotalTI,
            /// GrossTotalIncome or TotalIncome from the parts, so every figure is written exactly
            /// as assigned.
            /// </summary>
            public class PartB_TIJson
            {
                public long Salaries { get; set; }

                public long IncomeFromHP { get; set; }

                public ProfBusGainJson ProfBusGain { get; set; }

                public CapGainJson CapGain { get; set; }

                public IncFromOSJson IncFromOS { get; set; }

                public long TotalTI { get; set; }

                public long CurrentYearLoss { get; set; }

                public long BalanceAfterSetoffLosses { get; set; }

                public long BroughtFwdLossesSetoff { get; set; }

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
                /// TotProfBusGain is stored alongside its components and is not summed from them
                /// here.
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
                /// Splits capital gains into short-term and long-term objects plus a stored total.
                /// Null child objects are not handled specially here.
                /// </summary>
                public class CapGainJson
                {
                    public ShortTermJson ShortTerm { get; set; }

                    public LongTermJson LongTerm { get; set; }

                    public long TotalCapGains { get; set; }

                    /// <summary>
                    /// Holds four rate buckets and TotalShortTerm, each an independent long that is
                    /// always written.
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
                    /// Holds three rate buckets and TotalLongTerm. For example, 1000 and 500 in two
                    /// buckets would need TotalLongTerm set to 1500 by the caller.
                    /// </summary>
                    public class LongTermJson
                    {
                        public long LongTerm10Per { get; set; }

                        public long LongTerm20Per { get; set; }

                        public long LongTermSplRateDTAA { get; set; }

                        public long TotalLongTerm { get; set; }
                    }
                }

                /// <summary>
                /// TotIncFromOS is stored, not computed from the three amounts above it.
                /// </summary>
                public class IncFromOSJson
                {
                    public long OtherSrcThanOwnRaceHorse { get; set; }

                    public long IncChargblSplRate { get; set; }

                    public long FromOwnRaceHorse { get; set; }

                    public long TotIncFromOS { get; set; }
                }

                /// <summary>
                /// TotDeductUndSchVIA is kept separately from PartBchapterVIA and PartCchapterVIA
                /// and is written as assigned.
                /// </summary>
                public class DeductionsUndSchVIADtlJson
                {
                    public long PartBchapterVIA { get; set; }

                    public long PartCchapterVIA { get; set; }

                    public long TotDeductUndSchVIA { get; set; }
                }
            }

            public partial class PartB_TTIJson
            {
                /// <summary>
                /// Holds three nested objects without NullValueHandling attributes, so a null child
                /// follows the serializer settings.
                /// </summary>
                public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }

                public TaxPaidJson TaxPaid { get; set; }

                public RefundJSon Refund { get; set; }

                /// <summary>
                /// This flag is a plain string with no ShouldSerialize method, so it is passed on
                /// whatever it holds.
                /// </summary>
                public string AssetOutIndiaFlag { get; set; }

                public partial class ComputationOfTaxLiabilityJson
                {
                    /// <summary>
                    /// Holds the deemed-income tax block alongside the normal-income block. Which
                    /// of them drives GrossTaxPayable is not decided in this class.
                    /// </summary>
                    public TaxPayableOnDeemedTIJson TaxPayableOnDeemedTI { get; set; }

                    public TaxPayableOnTIJson TaxPayableOnTI { get; set; }

                    public long GrossTaxPayable { get; set; }

                    /// <summary>
                    /// Marked NullValueHandling.Ignore, so leaving GrossTaxPay null omits the key,
                    /// while GrossTaxPayable above is a long and is always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public GrossTaxPayJSon GrossTaxPay { get; set; }

                    public long CreditUS115JD { get; set; }

                    public long TaxPayAfterCreditUs115JD { get; set; }

                    /// <summary>
                    /// A null TaxRelief is dropped from the output because of
                    /// NullValueHandling.Ignore, unlike IntrstPay below, which has no attribute.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxReliefJson TaxRelief { get; set; }

                    /// <summary>
                    /// NetTaxLiability is stored, not computed from gross tax minus relief, so
                    /// callers must keep it consistent.
                    /// </summary>
                    public long NetTaxLiability { get; set; }

                    public IntrstPayJson IntrstPay { get; set; }

                    public long AggregateTaxInterestLiability { get; set; }

                    /// <summary>
                    /// Holds four long amounts. TotalTax is not derived here from the tax,
                    /// surcharge and cess amounts.
                    /// </summary>
                    public class TaxPayableOnDeemedTIJson
                    {
                        public long TaxDeemedTISec115JC { get; set; }

                        public long SurchargeOnAboveCrore { get; set; }

                        public long EducationCess { get; set; }

                        public long TotalTax { get; set; }
                    }

                    /// <summary>
                    /// Stores each step of the tax calculation, including the surcharge values
                    /// before marginal relief, as separate long fields that are always written.
                    /// Nothing here checks the arithmetic between them.
                    /// </summary>
                    public class TaxPayableOnTIJson
                    {
                        public long TaxAtNormalRatesOnAggrInc { get; set; }

                        public long TaxAtSpecialRates { get; set; }

                        public long RebateOnAgriInc { get; set; }

                        public long TaxPayableOnTotInc { get; set; }

                        public long Rebate87A { get; set; }

                        public long TaxPayableOnRebate { get; set; }

                        public long Surcharge25ofSI { get; set; }

                        public long Surcharge25ofSIBeforeMarginal { get; set; }

                        public long SurchargeOnAboveCroreBeforeMarginal { get; set; }

                        public long SurchargeOnAboveCrore { get; set; }

                        public long TotalSurcharge { get; set; }

                        public long EducationCess { get; set; }

                        public long GrossTaxLiability { get; set; }
                    }

                    public partial class TaxReliefJson
                    {
                        /// <summary>
                        /// Section89 is a long with no ShouldSerialize method, so it is written
                        /// even when 0 whenever TaxRelief itself is non-null.
                        /// </summary>
                        public long Section89 { get; set; }
                    }
                }
            }
        }
    }
}
