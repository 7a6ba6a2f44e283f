/*
 * Defines the nested class tree that Newtonsoft.Json writes out as the return's JSON and reads
 * back into. There is one class per schedule or row kind, with lists of row objects where a
 * schedule repeats. Apart from the ShouldSerialize checks, no member computes anything, so callers
 * must set every value, totals included, before serializing. Properties marked
 * NullValueHandling.Ignore are left out when null, and Json.NET calls each public bool
 * ShouldSerialize{PropertyName} method to drop empty strings or zero amounts. Any other property
 * is always written: an unset long as 0, and an unset reference as null unless serializer settings
 * say otherwise.
 */
namespace BriteRex.API21
{
  using Newtonsoft.Json;
  using System.Collections.Generic;

  public partial class ITR3U_22MainJson
  {
    public partial class ITRJSon
    {
      public partial class SchedulePTIJson
      {
        public partial class SchedulePTIDtlsJson
        {
          /// <summary>
          /// The attribute has no PropertyName, so the JSON key is the property name as written,
          /// underscore included. A null value is skipped on output, and a JSON null is ignored on
          /// input rather than assigned.
          /// </summary>
          [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
          public SchedulePTITypeOS23FBBJson OS_Others { get; set; }
          /// <summary>
          /// Amount row whose four longs carry no attribute or ShouldSerialize method, so all four
          /// are always written, with 0 for any that were never set. All six slots of
          /// CapitalGainsPTIJson reuse this one shape.
          /// </summary>
          public class SchedulePTITypeJson
          {
            public long AmountOfInc { get; set; }

            public long CurrYrLossShareByInvstFund { get; set; }

            public long NetIncomeLoss { get; set; }
            public long TDSAmount { get; set; }
          }
          /// <summary>
          /// Six optional slots of the same row type, each dropped on its own when null. If only
          /// LongTermCG is set, the object serializes with that single key. Nothing here checks
          /// that the subtotal slots agree with the broader ones.
          /// </summary>
          public class CapitalGainsPTIJson
          {
            [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
            public SchedulePTITypeJson ShortTermCG { get; set; }

            [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
            public SchedulePTITypeJson STCG_Sec111A { get; set; }

            [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
            public SchedulePTITypeJson STCG_Others { get; set; }

            [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
            public SchedulePTITypeJson LongTermCG { get; set; }

            [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
            public SchedulePTITypeJson LTCG_Sec112A { get; set; }

            [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
            public SchedulePTITypeJson LTCG_Others { get; set; }
          }
          /// <summary>
          /// Groups two slots of the three-amount row with two exempt-income entries. Each of the
          /// four is omitted independently when null.
          /// </summary>
          public class IncClmdPTIJson
          {
            [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
            public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }

            [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
            public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }

            [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
            public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }

            [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
            public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }
          }
          /// <summary>
          /// Same as SchedulePTITypeJson minus CurrYrLossShareByInvstFund. It is shared by
          /// OS_Others, TotalSec23FBB, Sec23FBB and SecBCIncExmptDtl, so a change to it alters all
          /// four outputs.
          /// </summary>
          public class SchedulePTITypeOS23FBBJson
          {
            public long AmountOfInc { get; set; }
            public long NetIncomeLoss { get; set; }
            public long TDSAmount { get; set; }
          }
          /// <summary>
          /// SectionCode has no attribute, so a null code is still written as a null key. Only the
          /// nested amount row is dropped when absent.
          /// </summary>
          public class SchedulePTIIncExmtTypeJson
          {
            public string SectionCode { get; set; }

            [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
            public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }
          }
        }
      }
      /// <summary>
      /// Each long is written as set, even 0. The object only stores the figures; whether
      /// NetTaxPayable and TotalAdditionalTax match their parts is up to whoever fills it.
      /// </summary>
      public class ScheduleTPSAJson
      {
        public long AmtPrimaryAdjUs92CE_2A { get; set; }

        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
        public long AdditionalIncTax18PercAbove { get; set; }
        public long Surcharge12Perc { get; set; }
        public long HealthEducationCess { get; set; }
        public long TotalAdditionalTax { get; set; }
        public long TaxesPaid { get; set; }
        public long NetTaxPayable { get; set; }

        /// <summary>
        /// A null list is omitted, but an empty list is still written as [], so callers wanting the
        /// key gone must leave it null.
        /// </summary>
        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
        public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }
        /// <summary>
        /// DateDep is a plain string, so whatever text the caller puts in is written unchanged,
        /// with no parsing or format check. BSRCode and BankBranchName are always emitted, as null
        /// if unset.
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
        /// Stored as given and not derived from DtlsTaxesPaid; no member here adds up the Amount
        /// values of the rows.
        /// </summary>
        public long TotalAmountDeposited { get; set; }
        public class ScheduleTPSADtlsJSon
        {
          public string FinYr { get; set; }
          public long Amount { get; set; }
        }
      }
      /// <summary>
      /// ScheduleFSIDtls has no NullValueHandling attribute, so an unset list serializes as a null
      /// value rather than being left out.
      /// </summary>
      public class ScheduleFSIJson
      {
        public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
        /// <summary>
        /// One row carries identifying strings plus five income slots of the same shape and a
        /// separate total. None of the six object slots is marked to be skipped, so a null slot
        /// appears as null in the output.
        /// </summary>
        public class ScheduleFSIDtlsJson
        {
          public string CountryName { get; set; }
          public string CountryCodeExcludingIndia { get; set; }
          public string TaxIdentificationNo { get; set; }
          /// <summary>
          /// Four amounts that are always written, plus one optional string whose presence is
          /// decided by the method below.
          /// </summary>
          public class ScheduleFSIIncType
          {
            public long IncFrmOutsideInd { get; set; }
            public long TaxPaidOutsideInd { get; set; }
            public long TaxPayableinInd { get; set; }
            public long TaxReliefinInd { get; set; }
            public string DTAAReliefUs90or90A { get; set; }
            /// <summary>
            /// Json.NET finds this method by its name and calls it before writing
            /// DTAAReliefUs90or90A. With null or "" the key is skipped; with " " it is written,
            /// because whitespace is not empty.
            /// </summary>
            public bool ShouldSerializeDTAAReliefUs90or90A()
            {
              if (string.IsNullOrEmpty(this.DTAAReliefUs90or90A))
                return false;
              else
                return true;
            }
          }
          public ScheduleFSIIncType IncFromSal { get; set; }
          public ScheduleFSIIncType IncFromHP { get; set; }
          public ScheduleFSIIncType IncFromBusiness { get; set; }
          public ScheduleFSIIncType IncCapGain { get; set; }
          public ScheduleFSIIncType IncOthSrc { get; set; }
          public class TotalcountrywiseJSon
          {
            public long IncFrmOutsideInd { get; set; }
            public long TaxPaidOutsideInd { get; set; }
            public long TaxPayableinInd { get; set; }
            public long TaxReliefinInd { get; set; }
          }
          /// <summary>
          /// Uses its own four-amount type without the relief string. Its values are whatever the
          /// caller assigns, not sums of the five income slots above.
          /// </summary>
          public TotalcountrywiseJSon TotalCountryWise { get; set; }
        }
      }
      /// <summary>
      /// Country rows live in an optional list; the summary amounts after it are always written,
      /// except AmtTaxRefunded and AssmtYrTaxRelief, which have their own checks.
      /// </summary>
      public class ScheduleTR1Json
      {
        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
        public List<ScheduleTRJson> ScheduleTR { get; set; }
        public class ScheduleTRJson
        {
          public string CountryName { get; set; }
          public string CountryCodeExcludingIndia { get; set; }
          public string TaxIdentificationNo { get; set; }
          public long TaxPaidOutsideIndia { get; set; }
          public long TaxReliefOutsideIndia { get; set; }
          public string ReliefClaimedUsSection { get; set; }
          /// <summary>
          /// When ReliefClaimedUsSection is null or "", the key is dropped from that row only;
          /// other rows in the list are judged separately.
          /// </summary>
          public bool ShouldSerializeReliefClaimedUsSection()
          {
            if (string.IsNullOrEmpty(ReliefClaimedUsSection))
              return false;
            else
              return true;
          }
        }

        public long TotalTaxPaidOutsideIndia { get; set; }
        public long TotalTaxReliefOutsideIndia { get; set; }
        public long TaxReliefOutsideIndiaDTAA { get; set; }
        public long TaxReliefOutsideIndiaNotDTAA { get; set; }
        /// <summary>
        /// A flag string with no check, so it is emitted as null when unset.
        /// </summary>
        public string TaxPaidOutsideIndFlg { get; set; }
        public long AmtTaxRefunded { get; set; }

        /// <summary>
        /// Any non-zero value, negative ones included, is written. For example, 500 and -5 both
        /// appear, while 0 leaves AmtTaxRefunded out of the JSON entirely.
        /// </summary>
        public bool ShouldSerializeAmtTaxRefunded()
        {
          if (AmtTaxRefunded != 0)
            return true;
          else return false;
        }
        public string AssmtYrTaxRelief { get; set; }

        /// <summary>
        /// Omits AssmtYrTaxRelief for null or "". This is independent of AmtTaxRefunded, so either
        /// may appear without the other.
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
      /// Nine optional row lists. Each is left out when null and written as [] when empty, and each
      /// row type repeats CountryName, CountryCodeExcludingIndia and ZipCode as separate strings.
      /// </summary>
      public class ScheduleFAJson
      {
        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
        public List<DetailsForiegnBankJson> DetailsForiegnBank { get; set; }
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
          /// Date kept as a string and passed through as given, like the other date fields in these
          /// rows.
          /// </summary>
          public string AccOpenDate { get; set; }
          public long PeakBalanceDuringYear { get; set; }
          public long ClosingBalance { get; set; }
          public long IntrstAccured { get; set; }
        }

        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
        public List<DtlsForeignCustodialAccJson> DtlsForeignCustodialAcc { get; set; }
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

        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
        public List<DtlsForeignEquityDebtInterestJson> DtlsForeignEquityDebtInterest { get; set; }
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

        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
        public List<DtlsForeignCashValueInsuranceJson> DtlsForeignCashValueInsurance { get; set; }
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

        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
        public List<DetailsFinancialInterestJson> DetailsFinancialInterest { get; set; }
        public class DetailsFinancialInterestJson
        {
          public string CountryName { get; set; }
          public string CountryCodeExcludingIndia { get; set; }
          public string ZipCode { get; set; }
          public string NatureOfEntity { get; set; }

          /// <summary>
          /// Only its name ties this method to NatureOfEntity; its place among the properties does
          /// not change the output. A null or empty value drops the key, while NameOfEntity and the
          /// rest are still written.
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

        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
        public List<DetailsImmovablePropertyJson> DetailsImmovableProperty { get; set; }
        public class DetailsImmovablePropertyJson
        {
          public string CountryName { get; set; }
          public string CountryCodeExcludingIndia { get; set; }
          public string ZipCode { get; set; }

          public string AddressOfProperty { get; set; }
          /// <summary>
          /// Drops AddressOfProperty when it is null or "". Ownership, DateOfAcq and the other
          /// strings stay in the output as null when unset.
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

        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
        public List<DetailsOthAssetsJson> DetailsOthAssets { get; set; }
        /// <summary>
        /// No ShouldSerialize methods here, so every field of an asset row is written, with 0 for
        /// unset amounts and null for unset strings.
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

        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
        public List<DetailsOfAccntsHvngSigningAuthJson> DetailsOfAccntsHvngSigningAuth { get; set; }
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
          /// Zero leaves IncOfferedAmt out. The amount, scheme and scheme number are checked
          /// separately, so a row with amount 0 and a non-empty IncOfferedSch writes the scheme key
          /// but not the amount.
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
            if (string.IsNullOrEmpty(IncOfferedSch))
              return false;
            else
              return true;
          }
          public string IncOfferedSchNo { get; set; }
          public bool ShouldSerializeIncOfferedSchNo()
          {
            if (string.IsNullOrEmpty(IncOfferedSchNo))
              return false;
            else
              return true;
          }
        }

        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
        public List<DetailsOfTrustOutIndiaTrusteeJson> DetailsOfTrustOutIndiaTrustee { get; set; }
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
          /// Same non-zero test as IncOfferedAmt. Both amounts are skipped at 0, while
          /// IncDrvTaxFlag above has no check and is always written.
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
            if (string.IsNullOrEmpty(IncOfferedSch))
              return false;
            else
              return true;
          }
          public string IncOfferedSchNo { get; set; }
          public bool ShouldSerializeIncOfferedSchNo()
          {
            if (string.IsNullOrEmpty(IncOfferedSchNo))
              return false;
            else
              return true;
          }
        }

        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
        public List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }
        public class DetailsOfOthSourcesIncOutsideIndiaJson
        {
          public string CountryName { get; set; }
          public string CountryCodeExcludingIndia { get; set; }
          public string ZipCode { get; set; }
          public string NameOfPerson { get; set; }
          public string AddressOfPerson { get; set; }
          public long IncDerived { get; set; }

          /// <summary>
          /// IncDerived is written only when non-zero. NatureOfInc and IncDrvTaxFlag are always
          /// written, so a row with nothing derived still carries those keys.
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
            if (string.IsNullOrEmpty(IncOfferedSch))
              return false;
            else
              return true;
          }
          public string IncOfferedSchNo { get; set; }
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
      /// The three spouse identity strings differ in handling: NameOfSpouse and PANOfSpouse are
      /// always written, while AadhaarOfSpouse and the two book flags are dropped when null or "".
      /// </summary>
      public class Schedule5A2014Json
      {
        public string NameOfSpouse { get; set; }
        public string PANOfSpouse { get; set; }
        public string AadhaarOfSpouse { get; set; }

        /// <summary>
        /// Json.NET calls this before writing AadhaarOfSpouse. An empty string is treated the same
        /// as an absent value.
        /// </summary>
        public bool ShouldSerializeAadhaarOfSpouse()
        {
          if (string.IsNullOrEmpty(AadhaarOfSpouse))
            return false;
          else
            return true;
        }
        public string BooksSpouse44ABFlg { get; set; }

        public bool ShouldSerializeBooksSpouse44ABFlg()
        {
          if (string.IsNullOrEmpty(BooksSpouse44ABFlg))
            return false;
          else
            return true;
        }
        public string BooksSpouse92EFlg { get; set; }

        public bool ShouldSerializeBooksSpouse92EFlg()
        {
          if (string.IsNullOrEmpty(BooksSpouse92EFlg))
            return false;
          else
            return true;
        }
        /// <summary>
        /// Four always-written amounts per income head. TotalHeadIncome uses the same type but is
        /// filled by the caller, not summed from the four heads.
        /// </summary>
        public class Sch5AIncType
        {
          public long IncRecvdUndHead { get; set; }
          public long AmtApprndOfSpouse { get; set; }
          public long AmtTDSDeducted { get; set; }
          public long TDSApprndOfSpouse { get; set; }
        }
        /// <summary>
        /// None of the five head slots is marked Ignore, so an unset head serializes as null.
        /// </summary>
        public Sch5AIncType HPHeadIncome { get; set; }
        public Sch5AIncType BusHeadIncome { get; set; }
        public Sch5AIncType CapGainHeadIncome { get; set; }
        public Sch5AIncType OtherSourcesHeadIncome { get; set; }
        public Sch5AIncType TotalHeadIncome { get; set; }
      }
      public partial class ScheduleALJson
      {
        /// <summary>
        /// Optional list of property rows; each row nests an AddressALJson.
        /// </summary>
        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
        public List<ImmovableDetailsJson> ImmovableDetails { get; set; }
        public class ImmovableDetailsJson
        {
          public string Description { get; set; }
          /// <summary>
          /// Has no attribute, so a row without an address writes AddressAL as null.
          /// </summary>
          public AddressALJson AddressAL { get; set; }
          public long Amount { get; set; }
        }
        /// <summary>
        /// Written as null when unset; once set, all eight amounts appear even at 0.
        /// </summary>
        public MovableAssetJson MovableAsset { get; set; }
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
        /// Flag string with no check; it is written whether or not the InterestHeldInaAsset list
        /// below is present.
        /// </summary>
        public string InterstAOPFlag { get; set; }

        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
        public List<InterestHeldInaAssetJson> InterestHeldInaAsset { get; set; }
        public class InterestHeldInaAssetJson
        {
          public string NameOfFirm { get; set; }
          public AddressALJson AddressAL { get; set; }
          public string PanOfFirm { get; set; }
          public long AssesseInvestment { get; set; }
        }
        /// <summary>
        /// Always written, 0 if the caller never assigns it.
        /// </summary>
        public long LiabilityInRelatAssets { get; set; }
        public partial class AddressALJson
        {
          /// <summary>
          /// Always written, null when unset. Only ResidenceName has a presence check in this
          /// declaration.
          /// </summary>
          public string ResidenceNo { get; set; }
          public string ResidenceName { get; set; }
          /// <summary>
          /// ResidenceName is omitted for null or "", so an address with only ResidenceNo set
          /// serializes with that one key plus any others not shown to be skipped.
          /// </summary>
          public bool ShouldSerializeResidenceName()
          {
            if (string.IsNullOrEmpty(ResidenceName))
              return false;
            else
              return true;
          }
        }
      }
    }
  }
}
