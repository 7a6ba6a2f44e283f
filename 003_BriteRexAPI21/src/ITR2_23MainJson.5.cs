/*
 * Declares the nested classes that Newtonsoft.Json converts to and from the JSON for several
 * schedules of this return: ScheduleFA rows, Schedule5A2014, ScheduleAL, the PartB_TTI and
 * PartB_TI computations, ScheduleIT and the TDS schedules. The classes only store values, and the
 * JSON nesting follows the properties, not where a class is declared. Output is trimmed in two
 * ways. JsonProperty attributes with NullValueHandling.Ignore drop null object and list
 * properties, and ShouldSerialize methods, which Json.NET finds by name, drop zero numbers and
 * null or empty strings. Totals are stored as given, and nothing here recomputes or checks them.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR2_23MainJson
    {
        #region ITRJson
        #region ITRJson

        public partial class ITRJson
        {
            #region ScheduleFAJson
            public partial class ScheduleFAJson
            {
                /// <summary>
                /// When this list is null the DetailsOfTrustOutIndiaTrustee key is left out
                /// entirely. An empty list is not null, so it is still written as [].
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<DetailsOfTrustOutIndiaTrusteeJson> DetailsOfTrustOutIndiaTrustee { get; set; }

                #region DetailsForiegnBankJson

                /// <summary>
                /// One foreign bank account row. No member here has an attribute or a
                /// ShouldSerialize method, so every member is written. Unset strings come out as
                /// null unless the serializer settings drop nulls, and unset amounts come out as 0,
                /// since long cannot be null.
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
                    /// Dates are kept as text. Nothing here parses or checks the format, so the
                    /// string that is set is the string that is written.
                    /// </summary>
                    public string AccOpenDate { get; set; }
                    /// <summary>
                    /// The amounts are long, so they hold whole units only. A fractional figure
                    /// must be rounded by whoever fills the row before it is assigned.
                    /// </summary>
                    public long PeakBalanceDuringYear { get; set; }
                    public long ClosingBalance { get; set; }
                    public long IntrstAccured { get; set; }
                }

                #endregion  DetailsForiegnBankJson

                #region DtlsForeignCustodialAccJson

                /// <summary>
                /// One foreign custodial account row, shaped like the bank row. Here the paid or
                /// credited amount is paired with a free-text NatureOfAmount, and all members are
                /// written unconditionally.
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
                    /// <summary>
                    /// Like the bank row, a zero balance is written as 0 and not omitted, because
                    /// this class has no ShouldSerialize methods.
                    /// </summary>
                    public long PeakBalanceDuringPeriod { get; set; }
                    public long ClosingBalance { get; set; }
                    public long GrossAmtPaidCredited { get; set; }
                    public string NatureOfAmount { get; set; }
                }

                #endregion DtlsForeignCustodialAccJson

                #region DtlsForeignEquityDebtInterestJson

                /// <summary>
                /// One foreign equity or debt interest row. Its five long amounts are always
                /// written, zeros included, and InterestAcquiringDate is plain text with no format
                /// check.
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

                #endregion DtlsForeignEquityDebtInterestJson

                #region DtlsForeignCashValueInsuranceJson

                /// <summary>
                /// One foreign cash-value insurance row, with a text ContractDate and two amounts
                /// that are always written.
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

                #endregion DtlsForeignCashValueInsuranceJson

                #region DetailsFinancialInterestJson

                /// <summary>
                /// Unlike the signing-authority, trust and other-sources rows further down, this
                /// row and the next two have no ShouldSerialize methods. A zero IncTaxAmt or an
                /// empty IncTaxSch or IncTaxSchNo is therefore written as it is.
                /// </summary>
                public class DetailsFinancialInterestJson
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
                    /// <summary>
                    /// IncTaxAmt goes together with IncTaxSch and IncTaxSchNo, but nothing here
                    /// requires the two strings to be set when the amount is non-zero.
                    /// </summary>
                    public long IncTaxAmt { get; set; }
                    public string IncTaxSch { get; set; }
                    public string IncTaxSchNo { get; set; }
                }

                #endregion DetailsFinancialInterestJson

                #region DetailsImmovablePropertyJson

                /// <summary>
                /// One foreign immovable property row. It has the same income and tax fields as the
                /// financial-interest row, with IncDrvProperty as the income figure, and every
                /// member is always written.
                /// </summary>
                public class DetailsImmovablePropertyJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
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

                #endregion DetailsImmovablePropertyJson

                #region DetailsOthAssetsJson

                /// <summary>
                /// One row for other foreign assets. It mirrors the immovable property row, with
                /// NatureOfAsset in place of the address and IncDrvAsset as the income figure, and
                /// it has no conditional output.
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

                #endregion DetailsOthAssetsJson

                #region DetailsOfAccntsHvngSigningAuthJson

                /// <summary>
                /// This is the first row type with conditional output. IncAccuredInAcc,
                /// IncOfferedAmt and IncOfferedSchNo each have a ShouldSerialize method that
                /// Json.NET calls before writing that property. The other members are always
                /// written.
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
                    /// The flag is written as it is, and the amounts below do not depend on its
                    /// value here. A zero amount is dropped whatever the flag holds.
                    /// </summary>
                    public string IncAccuredTaxFlag { get; set; }

                    public long IncAccuredInAcc { get; set; }
                    /// <summary>
                    /// Json.NET calls this by name before writing IncAccuredInAcc. For example, 0
                    /// returns false and the key is omitted, while 2500 returns true and the key is
                    /// written as 2500. A negative value is non-zero, so it is written too.
                    /// </summary>
                    public bool ShouldSerializeIncAccuredInAcc()
                    {
                        if (IncAccuredInAcc == 0)
                            return false;
                        return true;
                    }
                    public long IncOfferedAmt { get; set; }
                    /// <summary>
                    /// Same rule for IncOfferedAmt: the key appears only when the value is
                    /// non-zero. On reading, a missing key leaves the property at 0, so writing the
                    /// row again still omits it.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt == 0)
                            return false;
                        return true;
                    }
                    public string IncOfferedSch { get; set; }
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// IncOfferedSchNo is omitted when it is null or "". A whitespace-only string
                    /// such as " " passes both tests and is written.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (IncOfferedSchNo == null || IncOfferedSchNo == "")
                            return false;
                        return true;
                    }
                }

                #endregion DetailsOfAccntsHvngSigningAuthJson

                #region DetailsOfTrustOutIndiaTrusteeJson

                /// <summary>
                /// One row for a trust outside India. The names, addresses and DateHeld are always
                /// written, and the four income fields at the end are each guarded.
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
                    /// IncDrvFromTrust is written only when non-zero. For example, 0 is omitted and
                    /// 1200 is written.
                    /// </summary>
                    public bool ShouldSerializeIncDrvFromTrust()
                    {
                        if (IncDrvFromTrust == 0)
                            return false;
                        return true;
                    }
                    public long IncOfferedAmt { get; set; }
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt == 0)
                            return false;
                        return true;
                    }
                    public string IncOfferedSch { get; set; }
                    /// <summary>
                    /// Here IncOfferedSch has its own guard as well. A trust row whose four income
                    /// fields are all zero or empty therefore writes none of IncDrvFromTrust,
                    /// IncOfferedAmt, IncOfferedSch or IncOfferedSchNo, while IncDrvTaxFlag is
                    /// still written.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (IncOfferedSch == null || IncOfferedSch == "")
                            return false;
                        return true;
                    }
                    public string IncOfferedSchNo { get; set; }
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (IncOfferedSchNo == null || IncOfferedSchNo == "")
                            return false;
                        return true;
                    }
                }

                #endregion DetailsOfTrustOutIndiaTrusteeJson

                /// <summary>
                /// A null list omits the DetailsOfOthSourcesIncOutsideIndia key, and an empty list
                /// is written as [].
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }

                #region DetailsOfOthSourcesIncOutsideIndiaJson

                /// <summary>
                /// One row for income from other sources outside India. IncDerived, IncOfferedAmt,
                /// IncOfferedSch and IncOfferedSchNo are guarded. NatureOfInc and IncDrvTaxFlag
                /// have no guard and are always written.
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
                    /// IncDerived is written only when non-zero. For example, 0 drops the key and
                    /// -50 keeps it.
                    /// </summary>
                    public bool ShouldSerializeIncDerived()
                    {
                        if (IncDerived == 0)
                            return false;
                        return true;
                    }
                    public string NatureOfInc { get; set; }
                    public string IncDrvTaxFlag { get; set; }
                    public long IncOfferedAmt { get; set; }
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt == 0)
                            return false;
                        return true;
                    }
                    public string IncOfferedSch { get; set; }
                    /// <summary>
                    /// IncOfferedSch is omitted when it is null or "". The same test guards
                    /// IncOfferedSchNo below.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (IncOfferedSch == null || IncOfferedSch == "")
                            return false;
                        return true;
                    }
                    public string IncOfferedSchNo { get; set; }
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (IncOfferedSchNo == null || IncOfferedSchNo == "")
                            return false;
                        return true;
                    }
                }

                #endregion DetailsOfOthSourcesIncOutsideIndiaJson
            }
            #endregion ScheduleFAJson

            #region Schedule5A2014Json
            /// <summary>
            /// Spouse details and the split of each income head. Of the spouse identifiers, only
            /// AadhaarOfSpouse is guarded, and each of the four head-income objects is left out
            /// when it is null.
            /// </summary>
            public class Schedule5A2014Json
            {
                public string NameOfSpouse { get; set; }
                public string PANOfSpouse { get; set; }
                public string AadhaarOfSpouse { get; set; }
                /// <summary>
                /// AadhaarOfSpouse is omitted when null or empty. NameOfSpouse and PANOfSpouse have
                /// no such method, so they are written even when unset.
                /// </summary>
                public bool ShouldSerializeAadhaarOfSpouse()
                {
                    if (AadhaarOfSpouse == null || AadhaarOfSpouse == "")
                        return false;
                    return true;
                }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Sch5AIncTypeJson HPHeadIncome { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Sch5AIncTypeJson CapGainHeadIncome { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Sch5AIncTypeJson OtherSourcesHeadIncome { get; set; }
                /// <summary>
                /// TotalHeadIncome is stored like the three heads above it. Its figures are not
                /// summed from them here.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Sch5AIncTypeJson TotalHeadIncome { get; set; }

                #region Sch5AIncTypeJson
                /// <summary>
                /// The shared shape for each income head: income received, the amount apportioned,
                /// TDS deducted and TDS apportioned. When the object itself is present, all four
                /// longs are written, zeros included.
                /// </summary>
                public class Sch5AIncTypeJson
                {
                    public long IncRecvdUndHead { get; set; }
                    public long AmtApprndOfSpouse { get; set; }
                    public long AmtTDSDeducted { get; set; }
                    public long TDSApprndOfSpouse { get; set; }
                }
                #endregion Sch5AIncTypeJson
            }
            #endregion Schedule5A2014Json

            #region ScheduleALJson
            /// <summary>
            /// Assets and liabilities. It holds a list of immovable items, one movable-asset object
            /// and a single liability figure, and both the list and the object are dropped when
            /// null.
            /// </summary>
            public class ScheduleALJson
            {
                /// <summary>
                /// A null list omits the ImmovableDetails key, and an empty list is written as [].
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<ImmovableDetailsJson> ImmovableDetails { get; set; }

                #region ImmovableDetailsJson

                public class ImmovableDetailsJson
                {
                    /// <summary>
                    /// Description is a plain string, written even when unset unless the serializer
                    /// settings drop nulls.
                    /// </summary>
                    public string Description { get; set; }

                    #region AddressAL
                    /// <summary>
                    /// Declaring this class inside ImmovableDetailsJson adds no JSON key. Only the
                    /// AddressAL property below puts an address object into the output.
                    /// </summary>
                    public class AddressALJson
                    {
                        public string ResidenceNo { get; set; }
                        public string ResidenceName { get; set; }
                        /// <summary>
                        /// ResidenceName and RoadOrStreet are omitted when null or empty.
                        /// ResidenceNo, LocalityOrArea, CityOrTownOrDistrict, StateCode and
                        /// CountryCode have no guard.
                        /// </summary>
                        public bool ShouldSerializeResidenceName()
                        {
                            if (ResidenceName == null || ResidenceName == "")
                                return false;
                            return true;
                        }
                        public string RoadOrStreet { get; set; }
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if (RoadOrStreet == null || RoadOrStreet == "")
                                return false;
                            return true;
                        }
                        public string LocalityOrArea { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public int PinCode { get; set; }
                        /// <summary>
                        /// A PinCode of 0, the int default, is omitted. For example, with PinCode
                        /// 123456 and a null ZipCode, only PinCode appears, and with PinCode 0 and
                        /// ZipCode "AB1" only ZipCode appears.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode == 0)
                                return false;
                            return true;
                        }
                        public string ZipCode { get; set; }
                        /// <summary>
                        /// ZipCode is omitted when null or empty. Together with the PinCode guard,
                        /// an address filled with one of the two writes only that one.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (ZipCode == null || ZipCode == "")
                                return false;
                            return true;
                        }
                    }
                    #endregion AddressAL

                    /// <summary>
                    /// Unlike the nested objects elsewhere, AddressAL has no NullValueHandling
                    /// attribute. An unset address is therefore written as null unless the
                    /// serializer settings drop nulls.
                    /// </summary>
                    public AddressALJson AddressAL { get; set; }
                    public long Amount { get; set; }

                } // ImmovableDetailsJson

                #endregion ImmovableDetailsJson

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public MovableAssetJson MovableAsset { get; set; }

                #region MovableAssetJson

                /// <summary>
                /// Eight movable-asset categories as long amounts. All of them are written when the
                /// object exists, and no total is computed from them here.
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

                #endregion MovableAssetJson

                /// <summary>
                /// A single stored figure that is always written, zero included. It is not checked
                /// against the asset amounts.
                /// </summary>
                public long LiabilityInRelatAssets { get; set; }
            }
            #endregion ScheduleALJson

            #region PartB_TTIJson

            /// <summary>
            /// The tax computation part. It holds the deemed-income tax figures, the liability
            /// computation, the taxes paid and the refund block, and each nested object is dropped
            /// from the output when null.
            /// </summary>
            public class PartB_TTIJson
            {
                #region TaxPaidJson

                /// <summary>
                /// Taxes paid and the resulting balance. Both are stored values, and neither is
                /// worked out from the other.
                /// </summary>
                public class TaxPaidJson
                {
                    #region TaxesPaidJson
                    public class TaxesPaidJson
                    {
                        public long AdvanceTax { get; set; }
                        public long TDS { get; set; }
                        public long TCS { get; set; }
                        public long SelfAssessmentTax { get; set; }
                        /// <summary>
                        /// TotalTaxesPaid is not summed here. For example, setting AdvanceTax to
                        /// 1000 and TDS to 500 leaves TotalTaxesPaid at 0 until it is assigned.
                        /// </summary>
                        public long TotalTaxesPaid { get; set; }
                    }
                    #endregion  TaxesPaidJson

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public TaxesPaidJson TaxesPaid { get; set; }
                    /// <summary>
                    /// BalTaxPayable is always written, even when it is 0.
                    /// </summary>
                    public long BalTaxPayable { get; set; }
                }

                #endregion TaxPaidJson

                #region RefundJson

                /// <summary>
                /// The refund amount plus the bank details, which are dropped when null.
                /// </summary>
                public class RefundJson
                {
                    public long RefundDue { get; set; }

                    #region BankAccountDtlsJson
                    /// <summary>
                    /// BankDtlsFlag is always written. Each bank list is omitted when null, and an
                    /// empty list is written as [].
                    /// </summary>
                    public class BankAccountDtlsJson
                    {
                        public string BankDtlsFlag { get; set; }

                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }

                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<ForeignBankDtlsJson> ForeignBankDetails { get; set; }
                    }
                    #endregion  BankAccountDtlsJson

                    #region BankDetailType
                    /// <summary>
                    /// One domestic bank account. UseForRefund is a plain string, and nothing here
                    /// limits how many rows set it.
                    /// </summary>
                    public class BankDetailTypeJson
                    {
                        public string IFSCCode { get; set; }
                        public string BankName { get; set; }
                        public string BankAccountNo { get; set; }
                        public string UseForRefund { get; set; }
                    }
                    #endregion

                    #region ForeignBankDtlsJson
                    /// <summary>
                    /// One foreign bank account for refunds. Its four strings are written
                    /// unconditionally.
                    /// </summary>
                    public class ForeignBankDtlsJson
                    {
                        public string SWIFTCode { get; set; }
                        public string BankName { get; set; }
                        public string IBAN { get; set; }
                        public string CountryCode { get; set; }
                    }
                    #endregion

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public BankAccountDtlsJson BankAccountDtls { get; set; }
                }
                #endregion  RefundJson

                #region ComputationOfTaxLiabilityJson
                /// <summary>
                /// The liability computation. Its four nested objects are dropped when null, and
                /// every long in it is always written.
                /// </summary>
                public class ComputationOfTaxLiabilityJson
                {
                    #region TaxPayableOnTIJson
                    public class TaxPayableOnTIJson
                    {
                        public long TaxAtNormalRatesOnAggrInc { get; set; }
                        public long TaxAtSpecialRates { get; set; }
                        public long RebateOnAgriInc { get; set; }
                        /// <summary>
                        /// TaxPayableOnTotInc is stored and not derived from the three figures
                        /// above it.
                        /// </summary>
                        public long TaxPayableOnTotInc { get; set; }
                    }
                    #endregion  TaxPayableOnTIJson

                    #region GrossTaxPayJson
                    public class GrossTaxPayJson
                    {
                        public long TaxInc17 { get; set; }
                        public long TaxDeferred17 { get; set; }
                        public long TaxDeferredPayableCY { get; set; }
                    }
                    #endregion GrossTaxPayJson

                    #region TaxReliefJson
                    public class TaxReliefJson
                    {
                        public long Section89 { get; set; }
                        public long Section90 { get; set; }
                        public long Section91 { get; set; }
                        public long TotTaxRelief { get; set; }
                    }
                    #endregion TaxReliefJson

                    #region IntrstPayJson
                    public class IntrstPayJson
                    {
                        public long IntrstPayUs234A { get; set; }
                        public long IntrstPayUs234B { get; set; }
                        public long IntrstPayUs234C { get; set; }
                        public long LateFilingFee234F { get; set; }
                        public long TotalIntrstPay { get; set; }
                    }
                    #endregion  IntrstPayJson

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                    public long Rebate87A { get; set; }
                    public long TaxPayableOnRebate { get; set; }
                    /// <summary>
                    /// The surcharge figures both before and after the "BeforeMarginal" adjustment
                    /// are kept side by side. TotalSurcharge is a separate stored value and is not
                    /// added up from them here.
                    /// </summary>
                    public long Surcharge25ofSI { get; set; }
                    public long SurchargeOnAboveCrore { get; set; }
                    public long Surcharge25ofSIBeforeMarginal { get; set; }
                    public long SurchargeOnAboveCroreBeforeMarginal { get; set; }
                    public long TotalSurcharge { get; set; }
                    public long EducationCess { get; set; }
                    public long GrossTaxLiability { get; set; }
                    /// <summary>
                    /// GrossTaxLiability and GrossTaxPayable are independent fields. Nothing here
                    /// ties one to the other.
                    /// </summary>
                    public long GrossTaxPayable { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public GrossTaxPayJson GrossTaxPay { get; set; }
                    public long CreditUS115JD { get; set; }
                    public long TaxPayAfterCreditUs115JD { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public TaxReliefJson TaxRelief { get; set; }
                    /// <summary>
                    /// NetTaxLiability is stored as given. It is not computed from TaxRelief or the
                    /// figures before it.
                    /// </summary>
                    public long NetTaxLiability { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public IntrstPayJson IntrstPay { get; set; }
                    /// <summary>
                    /// AggregateTaxInterestLiability is stored and not computed from
                    /// NetTaxLiability and IntrstPay.
                    /// </summary>
                    public long AggregateTaxInterestLiability { get; set; }
                }
                #endregion  ComputationOfTaxLiabilityJson

                /// <summary>
                /// These four figures belong to PartB_TTIJson itself and not to the computation
                /// object. They are always written, zeros included.
                /// </summary>
                public long TaxPayDeemedTotIncUs115JC { get; set; }
                public long Surcharge { get; set; }
                public long HealthEduCess { get; set; }
                public long TotalTaxPayablDeemedTotInc { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TaxPaidJson TaxPaid { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public RefundJson Refund { get; set; }
                /// <summary>
                /// AssetOutIndiaFlag is a plain string with no guard. It is not linked here to
                /// whether any ScheduleFA rows exist.
                /// </summary>
                public string AssetOutIndiaFlag { get; set; }
            }

            #endregion PartB_TTIJson

            #region PartB_TIJson

            /// <summary>
            /// Income totals by head. Salaries, IncomeFromHP and the totals are plain longs, while
            /// capital gains and other-source income are nested objects that are dropped when null.
            /// </summary>
            public class PartB_TIJson
            {
                public long Salaries { get; set; }
                public long IncomeFromHP { get; set; }

                #region CapGainJson

                /// <summary>
                /// Capital gains split into short and long term. Each nested object is dropped when
                /// null, and its amounts are always written when the object exists.
                /// </summary>
                public class CapGainJson
                {
                    #region ShortTermJson
                    public class ShortTermJson
                    {
                        public long ShortTerm15Per { get; set; }
                        public long ShortTerm30Per { get; set; }
                        public long ShortTermAppRate { get; set; }
                        public long ShortTermSplRateDTAA { get; set; }
                        /// <summary>
                        /// TotalShortTerm is a stored figure and is not summed from the four
                        /// short-term rates here.
                        /// </summary>
                        public long TotalShortTerm { get; set; }
                    }
                    #endregion ShortTermJson

                    #region LongTermJson
                    public class LongTermJson
                    {
                        public long LongTerm10Per { get; set; }
                        public long LongTerm20Per { get; set; }
                        public long LongTermSplRateDTAA { get; set; }
                        public long TotalLongTerm { get; set; }
                    }
                    #endregion LongTermJson

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ShortTermJson ShortTerm { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public LongTermJson LongTerm { get; set; }
                    /// <summary>
                    /// ShortTermLongTermTotal and TotalCapGains are set independently. Nothing here
                    /// adds ShortTerm, LongTerm and CapGains30Per115BBH together.
                    /// </summary>
                    public long ShortTermLongTermTotal { get; set; }
                    public long CapGains30Per115BBH { get; set; }
                    public long TotalCapGains { get; set; }
                }

                #endregion  CapGainJson

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public CapGainJson CapGain { get; set; }

                #region IncFromOSJson
                /// <summary>
                /// Income from other sources, with TotIncFromOS stored separately from its three
                /// parts.
                /// </summary>
                public class IncFromOSJson
                {
                    public long OtherSrcThanOwnRaceHorse { get; set; }
                    public long IncChargblSplRate { get; set; }
                    public long FromOwnRaceHorse { get; set; }
                    public long TotIncFromOS { get; set; }
                }
                #endregion IncFromOSJson

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncFromOSJson IncFromOS { get; set; }

                /// <summary>
                /// The chain from TotalTI down to DeemedIncomeUs115JC is kept as separate stored
                /// values. Nothing here recomputes one from another, so each must be assigned on
                /// its own.
                /// </summary>
                public long TotalTI { get; set; }
                public long CurrentYearLoss { get; set; }
                public long BalanceAfterSetoffLosses { get; set; }
                public long BroughtFwdLossesSetoff { get; set; }
                public long GrossTotalIncome { get; set; }

                public long IncChargeTaxSplRate111A112 { get; set; }
                public long DeductionsUnderScheduleVIA { get; set; }
                /// <summary>
                /// A zero TotalIncome is still written as 0, because no ShouldSerialize method
                /// covers this class.
                /// </summary>
                public long TotalIncome { get; set; }

                public long IncChargeableTaxSplRates { get; set; }
                public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                public long AggregateIncome { get; set; }
                public long LossesOfCurrentYearCarriedFwd { get; set; }
                public long DeemedIncomeUs115JC { get; set; }
            }

            #endregion  PartB_TIJson

            #region ScheduleITJson

            /// <summary>
            /// Tax payment challans plus their total. A null TaxPayment list is left out, and an
            /// empty list is written as [].
            /// </summary>
            public class ScheduleITJson
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<TaxPaymentJson> TaxPayment { get; set; }

                #region TaxPaymentJson
                public class TaxPaymentJson
                {
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// This applies the same rule as the explicit null and "" checks elsewhere,
                    /// through String.IsNullOrEmpty. For example, null and "" omit PaymentType,
                    /// while " " is written.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        if (System.String.IsNullOrEmpty(PaymentType))
                            return false;
                        return true;
                    }
                    public string BSRCode { get; set; }
                    /// <summary>
                    /// DateDep is plain text with no format check. BSRCode is written even when
                    /// unset.
                    /// </summary>
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
                #endregion TaxPaymentJson

                /// <summary>
                /// TotalTaxPayments is not summed from TaxPayment. For example, an empty list with
                /// TotalTaxPayments left at 0 writes [] and 0.
                /// </summary>
                public long TotalTaxPayments { get; set; }
            }

            #endregion ScheduleITJson

            #region ScheduleTDS1Json

            /// <summary>
            /// TDS on salary, as one row per employer plus a stored total. The list is dropped when
            /// null.
            /// </summary>
            public class ScheduleTDS1Json
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<TDSonSalaryJson> TDSonSalary { get; set; }

                #region TDSonSalaryJson

                public class TDSonSalaryJson
                {
                    #region EmployerOrDeductorOrCollectDetlJson
                    public class EmployerOrDeductorOrCollectDetlJson
                    {
                        public string TAN { get; set; }
                        public string EmployerOrDeductorOrCollecterName { get; set; }
                    }
                    #endregion EmployerOrDeductorOrCollectDetlJson

                    /// <summary>
                    /// The employer's TAN and name are dropped as a whole when this object is null.
                    /// When the object exists, both strings are written.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }

                    public long IncChrgSal { get; set; }
                    /// <summary>
                    /// TotalTDSSal is always written, and TotalTDSonSalaries below is not summed
                    /// from these rows.
                    /// </summary>
                    public long TotalTDSSal { get; set; }
                }

                #endregion TDSonSalaryJson

                public long TotalTDSonSalaries { get; set; }
            }

            #endregion ScheduleTDS1Json

            #region ScheduleTDS2Json

            public partial class ScheduleTDS2Json
            {
                /// <summary>
                /// A null TDSOthThanSalaryDtls list omits the key, and an empty list is written as
                /// [].
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }

                #region TDSOthThanSalaryDtlsJson

                public partial class TDSOthThanSalaryDtlsJson
                {
                    /// <summary>
                    /// TDSCreditName and PANofOtherPerson have no guard. They are written even when
                    /// unset unless the serializer settings drop nulls.
                    /// </summary>
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                }

                #endregion TDSOthThanSalaryDtlsJson

                /// <summary>
                /// TotalTDSonOthThanSals is stored as given and is not summed from
                /// TDSOthThanSalaryDtls.
                /// </summary>
                public long TotalTDSonOthThanSals { get; set; }
            }

            #endregion ScheduleTDS2Json
           
        }

        #endregion ITRJson

        #endregion ITRJson
    }

}
