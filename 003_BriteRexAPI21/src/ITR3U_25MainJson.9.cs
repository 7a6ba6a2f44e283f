/*
 * Defines nested data classes that Newtonsoft.Json writes to and reads from JSON objects for the
 * schedules of a return. Amounts are held as long integers, while dates, codes and flags are kept
 * as strings. The classes hold no logic except rules that shape the output. Reference-typed
 * members marked with NullValueHandling.Ignore are left out of the written JSON when null.
 * ShouldSerialize methods, which Json.NET finds by their name pattern, leave out a string member
 * when it is null or empty, and some long members when they are zero. None of these rules apply
 * when reading, so an absent key leaves the member at its default.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
namespace BriteRex.API21
{
    public partial class ITR3U_25MainJson
    {
        public partial class ITRJSon
        {

            public partial class SchedulePTIJson
            {
                public partial class SchedulePTIDtlsJson
                {
                    public partial class SchedulePTITypeJson
                    {
                        /// <summary>
                        /// These three amounts have no ShouldSerialize method, so each is written
                        /// even when zero. The only way to drop them is to leave the whole object
                        /// null where CapitalGainsPTIJson or SchedulePTIIncExmtTypeJson refers to
                        /// it.
                        /// </summary>
                        public long CurrYrLossShareByInvstFund { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    /// <summary>
                    /// Groups six members of the same amount shape, one per capital-gains slot.
                    /// Each slot is a separate object, so a null slot removes that key entirely
                    /// instead of writing an object full of zeros.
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
                    /// Mixes two shapes. The two 23FBB members use SchedulePTITypeOS23FBBJson,
                    /// while SecBIncExmptDtl and SecCIncExmptDtl wrap a SchedulePTITypeJson under a
                    /// section code. All four are left out when null.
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
                    /// Has the same three-amount layout as SchedulePTITypeJson, except the first
                    /// amount is AmountOfInc instead of CurrYrLossShareByInvstFund. The two types
                    /// are not interchangeable, so the key each member writes depends on which type
                    /// it declares.
                    /// </summary>
                    public class SchedulePTITypeOS23FBBJson
                    {
                        public long AmountOfInc { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    public class SchedulePTIIncExmtTypeJson
                    {
                        /// <summary>
                        /// No ShouldSerialize method guards SectionCode, so it is written even when
                        /// null or empty. Only the nested SecBCIncExmptDtl can drop out, and only
                        /// when it is null.
                        /// </summary>
                        public string SectionCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson SecBCIncExmptDtl { get; set; }
                    }
                }
            }



            /// <summary>
            /// The totals in this block are plain stored values. Nothing here adds Surcharge12Perc
            /// and HealthEducationCess into TotalAdditionalTax, or derives NetTaxPayable from
            /// TaxesPaid. Any relation between these figures must be kept by whatever code fills
            /// the object.
            /// </summary>
            public class ScheduleTPSAJson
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
                /// A null list drops the key. An empty list is not null, so it is written as an
                /// empty JSON array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }

                /// <summary>
                /// This total is stored apart from the DtlsTaxesPaid rows and is not computed from
                /// their Amount values. For example, rows of 1000 and 2500 are matched by 3500 here
                /// only if the caller sets it that way.
                /// </summary>
                public long TotalAmountDeposited { get; set; }
                /// <summary>
                /// One deposit row. DateDep is a plain string, so the text is written as set, with
                /// no date parsing or format check. SrlNoOfChaln is a long, so any leading zeros in
                /// the source number are lost, while BSRCode as a string keeps them.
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
            public class ScheduleFSIJson
            {
                /// <summary>
                /// Same list rule as the other attributed lists here: null removes the key, and
                /// empty writes an empty array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
                /// <summary>
                /// One entry per country. The five income heads share ScheduleFSIIncType, while
                /// TotalCountryWise uses a separate type that lacks DTAAReliefUs90or90A, so the
                /// total never carries that string. None of these six members has a null-handling
                /// attribute, so a null head is written according to the serializer settings in
                /// use.
                /// </summary>
                public class ScheduleFSIDtlsJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    public ScheduleFSIIncType IncFromSal { get; set; }
                    public ScheduleFSIIncType IncFromHP { get; set; }
                    public ScheduleFSIIncType IncFromBusiness { get; set; }
                    public ScheduleFSIIncType IncCapGain { get; set; }
                    public ScheduleFSIIncType IncOthSrc { get; set; }
                    /// <summary>
                    /// The four totals are not computed from the heads above. For example,
                    /// TaxPaidOutsideInd of 300 in one head and 200 in another shows as 500 here
                    /// only if the caller stores 500.
                    /// </summary>
                    public TotalScheduleFSIIncTypeJSon TotalCountryWise { get; set; }
                    public class ScheduleFSIIncType
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A { get; set; }
                        /// <summary>
                        /// Json.NET calls this before writing DTAAReliefUs90or90A. It returns false
                        /// for null or an empty string, so the key is left out. Any other text is
                        /// written, even a single space, because IsNullOrEmpty does not trim.
                        /// </summary>
                        public bool ShouldSerializeDTAAReliefUs90or90A()
                        {
                            if (String.IsNullOrEmpty(DTAAReliefUs90or90A))
                                return false;
                            else
                                return true;
                        }
                    }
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
            /// Holds per-country relief rows plus summary fields. The four totals are independent
            /// of the rows and are always written. TaxPaidOutsideIndFlg has no ShouldSerialize
            /// method, so it is written even when null or empty.
            /// </summary>
            public class ScheduleTR1Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJson> ScheduleTR { get; set; }
                public long TotalTaxPaidOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                public string TaxPaidOutsideIndFlg { get; set; }
                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// Leaves AmtTaxRefunded out only when it is exactly zero. A negative value passes
                /// the != 0 test and is written. Since a long can never be null, this method, not
                /// an attribute, is what keeps a zero out of the output.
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
                /// Checked independently of AmtTaxRefunded, so either can appear without the other.
                /// For example, AmtTaxRefunded of 0 with a year string set writes only
                /// AssmtYrTaxRelief.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (String.IsNullOrEmpty(AssmtYrTaxRelief))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// One country row. The two amounts are always written, while
                /// ReliefClaimedUsSection is dropped by the method below when it is null or empty.
                /// </summary>
                public class ScheduleTRJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    public long TaxPaidOutsideIndia { get; set; }
                    public long TaxReliefOutsideIndia { get; set; }
                    public string ReliefClaimedUsSection { get; set; }
                    public bool ShouldSerializeReliefClaimedUsSection()
                    {
                        if (String.IsNullOrEmpty(ReliefClaimedUsSection))
                            return false;
                        else
                            return true;
                    }
                }
            }

            /// <summary>
            /// Holds ten independent lists, each left out when null and written as an empty array
            /// when empty. Every row class declares its own ShouldSerializeZipCode, because
            /// Json.NET matches the method by name on the class it is writing.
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
                /// ZipCode is the only optional member here. The three amounts are written even
                /// when zero, and AccOpenDate is free text with no format check.
                /// </summary>
                public class DetailsForiegnBankJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string Bankname { get; set; }
                    public string AddressOfBank { get; set; }
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// Runs only when writing. Reading JSON that has no ZipCode key leaves the
                    /// property null, so a round trip turns an empty ZipCode into null.
                    /// </summary>
                    public bool ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
                    }
                    public string ForeignAccountNumber { get; set; }
                    public string OwnerStatus { get; set; }
                    public string AccOpenDate { get; set; }
                    public long PeakBalanceDuringYear { get; set; }
                    public long ClosingBalance { get; set; }
                    public long IntrstAccured { get; set; }
                }
                /// <summary>
                /// Compared with the bank row, this adds GrossAmtPaidCredited and a free-text
                /// NatureOfAmount. Both are written on every row, since only ZipCode has a guard.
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
                        if (String.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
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
                /// Carries five amounts, all written unconditionally, zero included. Only ZipCode
                /// can drop out.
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
                        if (String.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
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
                /// The smallest row in this group: two amounts that are always written, plus
                /// ContractDate as unchecked text.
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
                        if (String.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
                    }
                    public string ContractDate { get; set; }
                    public long CashValOrSurrenderVal { get; set; }
                    public long TotGrossAmtPaidCredited { get; set; }

                }
                /// <summary>
                /// Has two optional strings, ZipCode and NatureOfEntity, each dropped when null or
                /// empty. The other members, including IncTaxSch and IncTaxSchNo, are written even
                /// when empty.
                /// </summary>
                public class DetailsFinancialInterestJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
                    }
                    public string NatureOfEntity { get; set; }
                    /// <summary>
                    /// Uses the same null-or-empty test as ZipCode but applies it on its own, so a
                    /// row can lose either key, both, or neither.
                    /// </summary>
                    public bool ShouldSerializeNatureOfEntity()
                    {
                        if (String.IsNullOrEmpty(NatureOfEntity))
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
                /// Both ZipCode and AddressOfProperty are optional here. Ownership, DateOfAcq and
                /// the schedule strings are always written.
                /// </summary>
                public class DetailsImmovablePropertyJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
                    }
                    public string AddressOfProperty { get; set; }
                    /// <summary>
                    /// An empty AddressOfProperty is left out, but an address made only of spaces
                    /// is still written, because IsNullOrEmpty does not trim.
                    /// </summary>
                    public bool ShouldSerializeAddressOfProperty()
                    {
                        if (String.IsNullOrEmpty(AddressOfProperty))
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
                /// Follows the immovable-property row, with NatureOfAsset and IncDrvAsset in place
                /// of the address and property income. Only ZipCode is optional.
                /// </summary>
                public class DetailsOthAssetsJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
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
                /// Has four conditional members: IncOfferedAmt is dropped at zero, and ZipCode,
                /// IncOfferedSch and IncOfferedSchNo are dropped when null or empty, each on its
                /// own test. IncAccuredTaxFlag and IncAccuredInAcc have no guard and are always
                /// written.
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
                        if (String.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
                    }
                    public string NameMentionedInAccnt { get; set; }
                    public string InstitutionAccountNumber { get; set; }
                    public long PeakBalanceOrInvestment { get; set; }
                    public string IncAccuredTaxFlag { get; set; }
                    public long IncAccuredInAcc { get; set; }
                    public long IncOfferedAmt { get; set; }
                    /// <summary>
                    /// The amount and schedule tests are not linked. For example, IncOfferedAmt of
                    /// 0 with IncOfferedSch set writes the schedule string but no amount key.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string IncOfferedSch { get; set; }
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (String.IsNullOrEmpty(IncOfferedSch))
                            return false;
                        else
                            return true;
                    }
                    public string IncOfferedSchNo { get; set; }
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (String.IsNullOrEmpty(IncOfferedSchNo))
                            return false;
                        else
                            return true;
                    }
                }
                /// <summary>
                /// Adds IncDrvFromTrust to the amounts dropped at zero. IncDrvTaxFlag has no guard,
                /// so it is written even when null, whatever the income amounts hold.
                /// </summary>
                public class DetailsOfTrustOutIndiaTrusteeJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(ZipCode))
                            return false;
                        else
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
                    public string IncDrvTaxFlag { get; set; }
                    public long IncDrvFromTrust { get; set; }
                    /// <summary>
                    /// For example, an IncDrvFromTrust of 0 is left out even when IncDrvTaxFlag
                    /// holds a value, while 1 or -1 is written.
                    /// </summary>
                    public bool ShouldSerializeIncDrvFromTrust()
                    {
                        if (IncDrvFromTrust != 0)
                            return true;
                        else
                            return false;
                    }
                    public long IncOfferedAmt { get; set; }
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string IncOfferedSch { get; set; }
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (String.IsNullOrEmpty(IncOfferedSch))
                            return false;
                        else
                            return true;
                    }
                    public string IncOfferedSchNo { get; set; }
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (String.IsNullOrEmpty(IncOfferedSchNo))
                            return false;
                        else
                            return true;
                    }
                }
                /// <summary>
                /// Uses the same optional set as the trust row, with IncDerived as the amount
                /// dropped at zero. NameOfPerson, AddressOfPerson, NatureOfInc and IncDrvTaxFlag
                /// have no guard.
                /// </summary>
                public class DetailsOfOthSourcesIncOutsideIndiaJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }

                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
                    }
                    public string NameOfPerson { get; set; }
                    public string AddressOfPerson { get; set; }
                    public long IncDerived { get; set; }
                    /// <summary>
                    /// Only exactly zero is dropped, so a negative IncDerived still appears in the
                    /// output.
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
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string IncOfferedSch { get; set; }
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (String.IsNullOrEmpty(IncOfferedSch))
                            return false;
                        else
                            return true;
                    }
                    public string IncOfferedSchNo { get; set; }
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (String.IsNullOrEmpty(IncOfferedSchNo))
                            return false;
                        else
                            return true;
                    }

                }
            }
            /// <summary>
            /// Holds spouse details with three optional strings and five heads of the same
            /// Sch5AIncType. TotalHeadIncome is stored, not computed from the four heads. None of
            /// the head members has a null-handling attribute.
            /// </summary>
            public class Schedule5A2014Json
            {
                public string NameOfSpouse { get; set; }
                public string PANOfSpouse { get; set; }
                public string AadhaarOfSpouse { get; set; }
                /// <summary>
                /// AadhaarOfSpouse is dropped when null or empty, unlike NameOfSpouse and
                /// PANOfSpouse, which are always written.
                /// </summary>
                public bool ShouldSerializeAadhaarOfSpouse()
                {
                    if (String.IsNullOrEmpty(AadhaarOfSpouse))
                        return false;
                    else
                        return true;
                }
                public string BooksSpouse44ABFlg { get; set; }
                /// <summary>
                /// The two book flags are tested separately, so either one can appear in the output
                /// without the other.
                /// </summary>
                public bool ShouldSerializeBooksSpouse44ABFlg()
                {
                    if (String.IsNullOrEmpty(BooksSpouse44ABFlg))
                        return false;
                    else
                        return true;
                }
                public string BooksSpouse92EFlg { get; set; }
                public bool ShouldSerializeBooksSpouse92EFlg()
                {
                    if (String.IsNullOrEmpty(BooksSpouse92EFlg))
                        return false;
                    else
                        return true;
                }
                public Sch5AIncType HPHeadIncome { get; set; }
                public Sch5AIncType BusHeadIncome { get; set; }
                public Sch5AIncType CapGainHeadIncome { get; set; }
                public Sch5AIncType OtherSourcesHeadIncome { get; set; }
                public Sch5AIncType TotalHeadIncome { get; set; }

                /// <summary>
                /// Four amounts per head, all written even when zero. Nothing here sums the four
                /// heads into TotalHeadIncome; that total is whatever the caller stores.
                /// </summary>
                public class Sch5AIncType
                {
                    public long IncRecvdUndHead { get; set; }
                    public long AmtApprndOfSpouse { get; set; }
                    public long AmtTDSDeducted { get; set; }
                    public long TDSApprndOfSpouse { get; set; }
                }
            }
            public partial class ScheduleALJson
            {
                /// <summary>
                /// ImmovableDetails and InterestHeldInaAsset are left out when null. MovableAsset
                /// has no attribute, and InterstAOPFlag and LiabilityInRelatAssets are always
                /// written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ImmovableDetailsJson> ImmovableDetails { get; set; }
                public MovableAssetJson MovableAsset { get; set; }
                public string InterstAOPFlag { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<InterestHeldInaAssetJson> InterestHeldInaAsset { get; set; }
                public long LiabilityInRelatAssets { get; set; }

                /// <summary>
                /// Eight amounts with no guards. A MovableAssetJson created with nothing set still
                /// writes eight zero values.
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
                public partial class ImmovableDetailsJson
                {
                    /// <summary>
                    /// Description and Amount are always written. AddressAL has no null-handling
                    /// attribute, so a row without an address follows the serializer settings in
                    /// use for that key.
                    /// </summary>
                    public string Description { get; set; }
                    public AddressALJson AddressAL { get; set; }
                    public long Amount { get; set; }
                }
            }
        }
    }
}
