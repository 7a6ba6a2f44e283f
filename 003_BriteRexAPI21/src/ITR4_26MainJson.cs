/*
 * Describes the object graph that Newtonsoft.Json writes out as, or reads back from, a nested
 * return document rooted at ITR and then ITR4, with one nested class per block, schedule or
 * repeated row. The types hold data only: amounts are whole-number longs, repeated rows are Lists,
 * and no total, sum or percentage is computed anywhere in them, so callers must fill every figure,
 * totals included, before serializing. Output is trimmed in two ways: properties marked
 * NullValueHandling.Ignore are dropped when null, and public ShouldSerializeX methods, which
 * Json.NET finds by name and calls before writing X, drop blank strings, zero numbers, or members
 * whose controlling flag rules them out. Several row and block types are reused in more than one
 * place, so a change to one reshapes every block that holds it.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
  /// <summary>
  /// Root object handed to the serializer; its only member, ITR, wraps ITR4, so the document's
  /// outer members are ITR and then ITR4 before any return data appears.
  /// </summary>
  public class ITR4_26MainJson
  {
    public ITR4_26MainJson.ITRJson ITR { get; set; }

    /// <summary>
    /// Holds the ITR4 block and also acts as the container for every block and row type, which is
    /// why members refer to their types through full ITR4_26MainJson.ITRJson paths.
    /// </summary>
    public class ITRJson
    {
      public ITR4_26MainJson.ITRJson.ITR4Json ITR4 { get; set; }

      /// <summary>
      /// Top-level blocks of the return. Members with the NullValueHandling.Ignore attribute
      /// disappear from output when left null. CreationInfo, Form_ITR4, PersonalInfo, FilingStatus,
      /// TaxComputation, TaxPaid, Refund, Verification and ScheduleBP have no such attribute, so a
      /// null there follows the serializer's own null settings instead of being dropped here.
      /// </summary>
      public class ITR4Json
      {
        public ITR4_26MainJson.ITRJson.CreationinfoJson CreationInfo { get; set; }

        public ITR4_26MainJson.ITRJson.Form_ITR4JSON Form_ITR4 { get; set; }

        public ITR4_26MainJson.ITRJson.PersonalInfoJson PersonalInfo { get; set; }

        public ITR4_26MainJson.ITRJson.FilingstatusJson FilingStatus { get; set; }

        /// <summary>
        /// On writing, a null IncomeDeductions removes the whole income block. On reading, Ignore
        /// means a JSON null leaves the property at whatever value it already held instead of
        /// setting it to null.
        /// </summary>
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.IncomedeductionsJson IncomeDeductions { get; set; }

        public ITR4_26MainJson.ITRJson.TaxcomputationJson TaxComputation { get; set; }

        public ITR4_26MainJson.ITRJson.TaxpaidJson TaxPaid { get; set; }

        public ITR4_26MainJson.ITRJson.RefundJson Refund { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.Schedule80gJson Schedule80G { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.Schedule80GGCJson Schedule80GGC { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.Schedule80DDJson Schedule80DD { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.Schedule80UJson Schedule80U { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.Schedule80dJSon Schedule80D { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.Schedule80EJSon Schedule80E { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.Schedule80EEJson Schedule80EE { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.Schedule80EEAJSon Schedule80EEA { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.Schedule80EEBJSon Schedule80EEB { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.Schedule80CJSon Schedule80C { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.ScheduleUs24BJSon ScheduleUs24B { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.ScheduleEA10_13AJSon ScheduleEA10_13A { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.TaxexmpintincdtlsJson TaxExmpIntIncDtls { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.LTCG112AJson LTCG112A { get; set; }

        public ITR4_26MainJson.ITRJson.VerificationJson Verification { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.TaxReturnPreparerJson TaxReturnPreparer { get; set; }

        /// <summary>
        /// Unlike most schedules beside it, ScheduleBP carries no null attribute, so leaving it
        /// null does not remove it unless the serializer settings ignore nulls.
        /// </summary>
        public ITR4_26MainJson.ITRJson.SchedulebpJson ScheduleBP { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.ScheduleitJson ScheduleIT { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.ScheduletcsJson ScheduleTCS { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.TdsonsalariesJson TDSonSalaries { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.TdsonoththansalsJson TDSonOthThanSals { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.Scheduletds3dtlsJson ScheduleTDS3Dtls { get; set; }
      }

      /// <summary>
      /// Metadata about the producing software and the file. Digest is only a string slot; nothing
      /// in these types fills it, so it is written exactly as a caller leaves it.
      /// </summary>
      public class CreationinfoJson
      {
        public string SWVersionNo { get; set; }

        public string SWCreatedBy { get; set; }

        public string JSONCreatedBy { get; set; }

        public string JSONCreationDate { get; set; }

        public string Digest { get; set; }

        /// <summary>
        /// Preset when the object is constructed, so it is written with this value unless a caller
        /// replaces it. Deserializing a document that has the member overwrites it, and one that
        /// lacks it keeps the preset.
        /// </summary>
        public string IntermediaryCity { get; set; } = "Delhi";
      }

      public class Form_ITR4JSON
      {
        public string FormName { get; set; }

        public string AssessmentYear { get; set; }

        public string Description { get; set; }

        /// <summary>
        /// FormVer and SchemaVer both start with the same preset string, written as is unless a
        /// caller or an incoming document replaces them; FormName, AssessmentYear and Description
        /// have no preset.
        /// </summary>
        public string FormVer { get; set; } = "Ver1.0";

        public string SchemaVer { get; set; } = "Ver1.0";
      }

      /// <summary>
      /// Identity and contact block. Only AadhaarCardNo and AlternateAddress can drop out here;
      /// PAN, DOB, EmployerCategory, Status, SecondaryAdd and the nested name and address objects
      /// have no null attribute or ShouldSerialize method.
      /// </summary>
      public class PersonalInfoJson
      {
        public ITR4_26MainJson.ITRJson.PersonalInfoJson.AssesseenameJSON AssesseeName { get; set; }

        public string PAN { get; set; }

        public ITR4_26MainJson.ITRJson.PersonalInfoJson.AddressJSON Address { get; set; }

        public string SecondaryAdd { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.PersonalInfoJson.AlternateAddressJSON AlternateAddress { get; set; }

        public string DOB { get; set; }

        public string EmployerCategory { get; set; }

        public string Status { get; set; }

        public string AadhaarCardNo { get; set; }

        /// <summary>
        /// Json.NET looks for ShouldSerialize plus the exact property name and skips AadhaarCardNo
        /// when this returns false, so null and "" both vanish while any other text, whitespace
        /// included, is written. Renaming the property without renaming this method silently turns
        /// the check off.
        /// </summary>
        public bool ShouldSerializeAadhaarCardNo()
        {
          if (string.IsNullOrEmpty(this.AadhaarCardNo)) return false;
          else return true;
        }

        /// <summary>
        /// FirstName and MiddleName are dropped when null or empty, but SurNameOrOrgName has no
        /// such check, so it is the one name part that stays in the output.
        /// </summary>
        public class AssesseenameJSON
        {
          public string FirstName { get; set; }

          public bool ShouldSerializeFirstName()
          {
            if (string.IsNullOrEmpty(this.FirstName)) return false;
            else return true;
          }

          public string MiddleName { get; set; }

          public bool ShouldSerializeMiddleName()
          {
            if (string.IsNullOrEmpty(this.MiddleName)) return false;
            else return true;
          }

          public string SurNameOrOrgName { get; set; }
        }

        /// <summary>
        /// Address text lines pass two gates: a null or empty value is dropped, then
        /// Shared.IsValidText must return true for the value, otherwise the line is left out
        /// instead of being written. A rejected value disappears without any error.
        /// CityOrTownOrDistrict, StateCode, CountryCodeMobile, MobileNo and EmailAddress have no
        /// gate at all.
        /// </summary>
        public class AddressJSON
        {
          public string ResidenceNo { get; set; }

          /// <summary>
          /// Example: ResidenceNo = "" stops at the first test and is omitted; a non-empty value is
          /// written only when Shared.IsValidText accepts it, and omitted when it does not. The
          /// three address lines below follow the same order of tests.
          /// </summary>
          public bool ShouldSerializeResidenceNo()
          {
            if (string.IsNullOrEmpty(this.ResidenceNo)) return false;
            else if (Shared.IsValidText(this.ResidenceNo)) return true;
            else return false;
          }

          public string ResidenceName { get; set; }

          public bool ShouldSerializeResidenceName()
          {
            if (string.IsNullOrEmpty(this.ResidenceName)) return false;
            else if (Shared.IsValidText(this.ResidenceName)) return true;
            else return false;
          }

          public string RoadOrStreet { get; set; }

          public bool ShouldSerializeRoadOrStreet()
          {
            if (string.IsNullOrEmpty(this.RoadOrStreet)) return false;
            else if (Shared.IsValidText(this.RoadOrStreet)) return true;
            else return false;
          }

          public string LocalityOrArea { get; set; }

          public bool ShouldSerializeLocalityOrArea()
          {
            if (string.IsNullOrEmpty(this.LocalityOrArea)) return false;
            else if (Shared.IsValidText(this.LocalityOrArea)) return true;
            else return false;
          }

          public string CityOrTownOrDistrict { get; set; }

          public string StateCode { get; set; }

          public string CountryCode { get; set; }

          /// <summary>
          /// CountryCode is dropped when null or empty; StateCode above it has no check.
          /// </summary>
          public bool ShouldSerializeCountryCode()
          {
            if (string.IsNullOrEmpty(this.CountryCode)) return false;
            else return true;
          }

          /// <summary>
          /// Zero means unset: a PinCode of 0 is dropped, and any other value, negative included,
          /// is written. An address that uses ZipCode can leave PinCode at its default 0 so that
          /// only the zip appears.
          /// </summary>
          public long PinCode { get; set; }

          public bool ShouldSerializePinCode()
          {
            if (this.PinCode == 0) return false;
            else return true;
          }

          public string ZipCode { get; set; }

          public bool ShouldSerializeZipCode()
          {
            if (string.IsNullOrEmpty(this.ZipCode)) return false;
            else return true;
          }

          /// <summary>
          /// The attribute drops Phone when null; when present, its STDcode goes out even at 0
          /// because PhoneJson has no check on it.
          /// </summary>
          [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
          public ITR4_26MainJson.ITRJson.PersonalInfoJson.AddressJSON.PhoneJson Phone { get; set; }

          /// <summary>
          /// Unlike the secondary pair below, CountryCodeMobile and MobileNo have no
          /// ShouldSerialize method, so nothing in this class drops them at 0.
          /// </summary>
          public long CountryCodeMobile { get; set; }

          public long MobileNo { get; set; }

          public long CountryCodeMobileNoSec { get; set; }

          /// <summary>
          /// The secondary country code and the secondary number are tested separately, so one can
          /// be written without the other; for example code 0 with a number set writes only
          /// MobileNoSec.
          /// </summary>
          public bool ShouldSerializeCountryCodeMobileNoSec()
          {
            if (this.CountryCodeMobileNoSec == 0) return false;
            else return true;
          }

          public long MobileNoSec { get; set; }

          public bool ShouldSerializeMobileNoSec()
          {
            if (this.MobileNoSec == 0) return false;
            else return true;
          }

          public string EmailAddress { get; set; }

          /// <summary>
          /// The attribute drops only null, while the method also drops "", so together they let
          /// only non-empty text through.
          /// </summary>
          [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
          public string EmailAddressSec { get; set; }

          public bool ShouldSerializeEmailAddressSec()
          {
            if (string.IsNullOrEmpty(this.EmailAddressSec)) return false;
            else return true;
          }

          public class PhoneJson
          {
            public long STDcode { get; set; }

            public string PhoneNo { get; set; }

            /// <summary>
            /// Only the exact empty string suppresses PhoneNo; a null value passes this test and,
            /// since the property has no null attribute, falls to the serializer's null settings.
            /// </summary>
            public bool ShouldSerializePhoneNo()
            {
              if (this.PhoneNo == "") return false;
              else return true;
            }
          }
        }

        /// <summary>
        /// Carries the same text and code members as AddressJSON with the same gates, including the
        /// Shared.IsValidText test on the four address lines, but has no phone, mobile or email
        /// members.
        /// </summary>
        public class AlternateAddressJSON
        {
          public string ResidenceNo { get; set; }

          public bool ShouldSerializeResidenceNo()
          {
            if (string.IsNullOrEmpty(this.ResidenceNo)) return false;
            else if (Shared.IsValidText(this.ResidenceNo)) return true;
            else return false;
          }

          public string ResidenceName { get; set; }

          public bool ShouldSerializeResidenceName()
          {
            if (string.IsNullOrEmpty(this.ResidenceName)) return false;
            else if (Shared.IsValidText(this.ResidenceName)) return true;
            else return false;
          }

          public string RoadOrStreet { get; set; }

          public bool ShouldSerializeRoadOrStreet()
          {
            if (string.IsNullOrEmpty(this.RoadOrStreet)) return false;
            else if (Shared.IsValidText(this.RoadOrStreet)) return true;
            else return false;
          }

          public string LocalityOrArea { get; set; }

          public bool ShouldSerializeLocalityOrArea()
          {
            if (string.IsNullOrEmpty(this.LocalityOrArea)) return false;
            else if (Shared.IsValidText(this.LocalityOrArea)) return true;
            else return false;
          }

          public string CityOrTownOrDistrict { get; set; }

          public string StateCode { get; set; }

          public string CountryCode { get; set; }

          public bool ShouldSerializeCountryCode()
          {
            if (string.IsNullOrEmpty(this.CountryCode)) return false;
            else return true;
          }

          public long PinCode { get; set; }

          public bool ShouldSerializePinCode()
          {
            if (this.PinCode == 0) return false;
            else return true;
          }

          public string ZipCode { get; set; }

          public bool ShouldSerializeZipCode()
          {
            if (string.IsNullOrEmpty(this.ZipCode)) return false;
            else return true;
          }
        }
      }

      /// <summary>
      /// Filing section, where many members hang on SeventhProvisio139. When that flag equals "N"
      /// exactly, the three yes/no flags, their amounts and the clause iv flag are all dropped; any
      /// other value, including null, "" or a lowercase "n", lets them through to their own tests.
      /// The Form 10IEA members are each dropped when blank or zero, independently of one another.
      /// </summary>
      public class FilingstatusJson
      {
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.AssesseeRepJson AssesseeRep { get; set; }

        /// <summary>
        /// No check here, so an unset ReturnFileSec goes out as 0.
        /// </summary>
        public long ReturnFileSec { get; set; }

        /// <summary>
        /// Only null is dropped for this member; an empty string is still written, unlike the Form
        /// 10IEA members below that also test for blank.
        /// </summary>
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public string Form10IEAEarlierAYOldRegime { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public string Form10IEAAssYear { get; set; }

        /// <summary>
        /// Form10IEAAssYear is gated twice, by the attribute and by this method; the method alone
        /// already covers null and "".
        /// </summary>
        public bool ShouldSerializeForm10IEAAssYear()
        {
          if (string.IsNullOrEmpty(this.Form10IEAAssYear)) return false;
          else return true;
        }

        /// <summary>
        /// Acknowledgement numbers in this block are longs where 0 means none; any nonzero value is
        /// written.
        /// </summary>
        public long Form10IEAEarlierAYAckOldRegime { get; set; }

        public bool ShouldSerializeForm10IEAEarlierAYAckOldRegime()
        {
          if (this.Form10IEAEarlierAYAckOldRegime == 0) return false;
          else return true;
        }

        public string F10IEAEarlierAYNewRegime { get; set; }

        public bool ShouldSerializeF10IEAEarlierAYNewRegime()
        {
          if (string.IsNullOrEmpty(this.F10IEAEarlierAYNewRegime)) return false;
          else return true;
        }

        public string AssYrF10IEANewTaxReg { get; set; }

        public bool ShouldSerializeAssYrF10IEANewTaxReg()
        {
          if (string.IsNullOrEmpty(this.AssYrF10IEANewTaxReg)) return false;
          else return true;
        }

        public long Form10IEAEarlierAYAckNewRegime { get; set; }

        public bool ShouldSerializeForm10IEAEarlierAYAckNewRegime()
        {
          if (this.Form10IEAEarlierAYAckNewRegime == 0) return false;
          else return true;
        }

        public string F10IEACurrAYNewRegime { get; set; }

        public bool ShouldSerializeF10IEACurrAYNewRegime()
        {
          if (string.IsNullOrEmpty(this.F10IEACurrAYNewRegime)) return false;
          else return true;
        }

        /// <summary>
        /// The date member for the current year under the new regime is dropped when blank,
        /// independently of its acknowledgement number below, so a date can appear without a number
        /// and the reverse.
        /// </summary>
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public string F10IEADateCurrAYNewTax { get; set; }

        public bool ShouldSerializeF10IEADateCurrAYNewTax()
        {
          if (string.IsNullOrEmpty(this.F10IEADateCurrAYNewTax)) return false;
          else return true;
        }

        public long F10IEAAckNoCurrAYNewTax { get; set; }

        public bool ShouldSerializeF10IEAAckNoCurrAYNewTax()
        {
          if (this.F10IEAAckNoCurrAYNewTax == 0) return false;
          else return true;
        }

        public string F10IEACurrAYOldRegime { get; set; }

        public bool ShouldSerializeF10IEACurrAYOldRegime()
        {
          if (string.IsNullOrEmpty(this.F10IEACurrAYOldRegime)) return false;
          else return true;
        }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public string F10IEADateCurrAYOldTax { get; set; }

        public bool ShouldSerializeF10IEADateCurrAYOldTax()
        {
          if (string.IsNullOrEmpty(this.F10IEADateCurrAYOldTax)) return false;
          else return true;
        }

        public long F10IEAAckNoCurrAYOldTax { get; set; }

        public bool ShouldSerializeF10IEAAckNoCurrAYOldTax()
        {
          if (this.F10IEAAckNoCurrAYOldTax == 0) return false;
          else return true;
        }

        /// <summary>
        /// Master flag for the members below; it is itself never dropped by this class, and only
        /// its exact value "N" hides the dependent members.
        /// </summary>
        public string SeventhProvisio139 { get; set; }

        public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }

        /// <summary>
        /// Looks only at SeventhProvisio139, not at this flag's own value, so a null or empty
        /// DepAmtAggAmtExcd1CrPrYrFlg is still written whenever the master flag is not "N".
        /// </summary>
        public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
        {
          if (this.SeventhProvisio139 == "N") return false;
          else return true;
        }

        public long AmtSeventhProvisio139i { get; set; }

        /// <summary>
        /// Three tests in order. Example: master "Y", amount 0, flag "N" returns false and the
        /// amount is left out; master "Y", amount 0, flag "Y" writes 0; master "Y", amount 5 writes
        /// 5 whatever the flag says; master "N" hides it even when the amount is positive.
        /// </summary>
        public bool ShouldSerializeAmtSeventhProvisio139i()
        {
          if (this.SeventhProvisio139 == "N") return false;
          else if (this.AmtSeventhProvisio139i > 0L) return true;
          else if (this.DepAmtAggAmtExcd1CrPrYrFlg == "Y") return true;
          else return false;
        }

        public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }

        public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
        {
          // Same rule as the flag before it: only the master flag decides, not this flag's own
          // value.
          if (this.SeventhProvisio139 == "N") return false;
          else return true;
        }

        public long AmtSeventhProvisio139ii { get; set; }

        /// <summary>
        /// Unlike the first amount, this one never tests its own value: with the master not "N", it
        /// is written only when IncrExpAggAmt2LkTrvFrgnCntryFlg equals "Y". So a positive amount
        /// with flag "N" is dropped, and a zero amount with flag "Y" is written as 0.
        /// </summary>
        public bool ShouldSerializeAmtSeventhProvisio139ii()
        {
          if (this.SeventhProvisio139 == "N") return false;
          else if (this.IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y") return true;
          else return false;
        }

        public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }

        public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
        {
          if (this.SeventhProvisio139 == "N") return false;
          else return true;
        }

        public long AmtSeventhProvisio139iii { get; set; }

        /// <summary>
        /// Same pattern as the second amount, keyed on IncrExpAggAmt1LkElctrctyPrYrFlg being
        /// exactly "Y"; the amount's own value plays no part.
        /// </summary>
        public bool ShouldSerializeAmtSeventhProvisio139iii()
        {
          if (this.SeventhProvisio139 == "N") return false;
          else if (this.IncrExpAggAmt1LkElctrctyPrYrFlg == "Y") return true;
          else return false;
        }

        public string clauseiv7provisio139i { get; set; }

        /// <summary>
        /// Only this flag is gated on the master flag. The clauseiv7provisio139iDtls list below
        /// depends just on being null, so its rows are written even when the master flag is "N" as
        /// long as the list is non-null.
        /// </summary>
        public bool ShouldSerializeclauseiv7provisio139i()
        {
          if (this.SeventhProvisio139 == "N") return false;
          else return true;
        }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<ITR4_26MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }

        /// <summary>
        /// ReceiptNo, NoticeNo, OrigRetFiledDate, NoticeDateUnderSec and ItrFilingDueDate are each
        /// dropped when null or empty and tested independently, so any subset of them can appear.
        /// </summary>
        public string ReceiptNo { get; set; }

        public bool ShouldSerializeReceiptNo()
        {
          if (string.IsNullOrEmpty(this.ReceiptNo)) return false;
          else return true;
        }

        public string NoticeNo { get; set; }

        public bool ShouldSerializeNoticeNo()
        {
          if (string.IsNullOrEmpty(this.NoticeNo)) return false;
          else return true;
        }

        public string OrigRetFiledDate { get; set; }

        public bool ShouldSerializeOrigRetFiledDate()
        {
          if (string.IsNullOrEmpty(this.OrigRetFiledDate)) return false;
          else return true;
        }

        public string NoticeDateUnderSec { get; set; }

        public bool ShouldSerializeNoticeDateUnderSec()
        {
          if (string.IsNullOrEmpty(this.NoticeDateUnderSec)) return false;
          else return true;
        }

        public string ItrFilingDueDate { get; set; }

        public bool ShouldSerializeItrFilingDueDate()
        {
          if (string.IsNullOrEmpty(this.ItrFilingDueDate)) return false;
          else return true;
        }

        /// <summary>
        /// Dropped only when null, and nothing in this class ties it to whether AssesseeRep is set.
        /// </summary>
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public string AsseseeRepFlg { get; set; }

        /// <summary>
        /// One nature and amount row; neither member has a check, so an amount left unset goes out
        /// as 0.
        /// </summary>
        public class clauseiv7provisio139iDtlsJson
        {
          public string clauseiv7provisio139iNature { get; set; }

          public long clauseiv7provisio139iAmount { get; set; }
        }
      }

      /// <summary>
      /// Representative details: RepName has no check, while the email and the two mobile members
      /// are dropped when blank or 0, so a representative can be written with just a name.
      /// </summary>
      public class AssesseeRepJson
      {
        public string RepName { get; set; }

        public string RepEmailID { get; set; }

        public bool ShouldSerializeRepEmailID()
        {
          if (string.IsNullOrEmpty(this.RepEmailID)) return false;
          else return true;
        }

        public long CountryCodeRepMobileNo { get; set; }

        public bool ShouldSerializeCountryCodeRepMobileNo()
        {
          if (this.CountryCodeRepMobileNo == 0) return false;
          else return true;
        }

        public long RepMobileNo { get; set; }

        public bool ShouldSerializeRepMobileNo()
        {
          if (this.RepMobileNo == 0) return false;
          else return true;
        }
      }

      /// <summary>
      /// Income and deduction figures as plain longs; none has a ShouldSerialize method, so no
      /// amount is dropped by this class, and an unset one goes out as 0. Only AllwncExemptUs10,
      /// PropertyDetails and OthersInc can drop out here, and only when null. Nothing here checks
      /// that any total equals its parts, including GrossTotIncome against
      /// GrossTotIncomeIncLTCG112A.
      /// </summary>
      public class IncomedeductionsJson
      {
        public long IncomeFromBusinessProf { get; set; }

        public long GrossSalary { get; set; }

        public long Salary { get; set; }

        public long PerquisitesValue { get; set; }

        public long ProfitsInSalary { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.IncomedeductionsJson.Allwncexemptus10Json AllwncExemptUs10 { get; set; }

        public long NetSalary { get; set; }

        public long DeductionUs16 { get; set; }

        public long DeductionUs16ia { get; set; }

        public long EntertainmntalwncUs16ii { get; set; }

        public long ProfessionalTaxUs16iii { get; set; }

        public long IncomeFromSal { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<ITR4_26MainJson.ITRJson.IncomedeductionsJson.PropertyDetailsJson> PropertyDetails { get; set; }

        public long TotalIncomeChargeableUnHP { get; set; }

        public long IncomeOthSrc { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.IncomedeductionsJson.OthersincJson OthersInc { get; set; }

        public long DeductionUs57iia { get; set; }

        public long GrossTotIncome { get; set; }

        public long GrossTotIncomeIncLTCG112A { get; set; }

        /// <summary>
        /// Two deduction blocks with the same section amounts. The first also carries supporting
        /// lists and identifiers: pension contribution rows, PRAN rows, the 80DDB user type, the
        /// disease name and the Form 10BA acknowledgement. No code here links or copies values
        /// between the two blocks.
        /// </summary>
        public ITR4_26MainJson.ITRJson.IncomedeductionsJson.UsrdeductundchapviaJson UsrDeductUndChapVIA { get; set; }

        public ITR4_26MainJson.ITRJson.IncomedeductionsJson.DeductundchapviaJson DeductUndChapVIA { get; set; }

        public long TotalIncome { get; set; }

        /// <summary>
        /// One house-property row. HPSNo is an int serial written as given;
        /// AddressDetailWithZipCode, CoOwners, TenantDetails and Rentdetails each drop out only
        /// when null, regardless of PropCoOwnedFlg or ifLetOut.
        /// </summary>
        public class PropertyDetailsJson
        {
          public int HPSNo { get; set; }

          [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
          public ITR4_26MainJson.ITRJson.AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }

          public string PropertyOwner { get; set; }

          /// <summary>
          /// The attribute drops null and the method also drops "", so only non-empty text is
          /// written; nothing links it to the value of PropertyOwner.
          /// </summary>
          [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
          public string PropertyOwnerOther { get; set; }

          public bool ShouldSerializePropertyOwnerOther()
          {
            if (string.IsNullOrEmpty(this.PropertyOwnerOther)) return false;
            else return true;
          }

          public string PropCoOwnedFlg { get; set; }

          /// <summary>
          /// A double, so Json.NET writes it in floating-point form, for example 50 as 50.0; unlike
          /// a co-owner's PercentShareProperty, nothing here drops it at zero.
          /// </summary>
          public double AsseseeShareProperty { get; set; }

          [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
          public List<ITR4_26MainJson.ITRJson.IncomedeductionsJson.PropertyDetailsJson.CoOwnersJson> CoOwners { get; set; }

          public string ifLetOut { get; set; }

          [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
          public List<ITR4_26MainJson.ITRJson.IncomedeductionsJson.PropertyDetailsJson.TenantDetailsJson> TenantDetails { get; set; }

          [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
          public ITR4_26MainJson.ITRJson.IncomedeductionsJson.PropertyDetailsJson.RentdetailsJson Rentdetails { get; set; }

          /// <summary>
          /// Co-owner row: PAN and Aadhaar are each dropped when blank, so a row can carry either,
          /// both or neither; CoOwnersSNo and NameCoOwner have no check.
          /// </summary>
          public class CoOwnersJson
          {
            public int CoOwnersSNo { get; set; }

            public string NameCoOwner { get; set; }

            public string PAN_CoOwner { get; set; }

            public bool ShouldSerializePAN_CoOwner()
            {
              if (string.IsNullOrEmpty(this.PAN_CoOwner)) return false;
              else return true;
            }

            public string Aadhaar_CoOwner { get; set; }

            public bool ShouldSerializeAadhaar_CoOwner()
            {
              if (string.IsNullOrEmpty(this.Aadhaar_CoOwner)) return false;
              else return true;
            }

            public double PercentShareProperty { get; set; }

            /// <summary>
            /// Exact comparison with 0.0: only a true zero is dropped, so a tiny share such as 0.01
            /// is still written.
            /// </summary>
            public bool ShouldSerializePercentShareProperty()
            {
              if (this.PercentShareProperty == 0.0) return false;
              else return true;
            }
          }

          /// <summary>
          /// Tenant row: PANofTenant, AadhaarofTenant and PANTANofTenant are each dropped when
          /// blank and tested independently; TenantSNo and NameofTenant have no check.
          /// </summary>
          public class TenantDetailsJson
          {
            public int TenantSNo { get; set; }

            public string NameofTenant { get; set; }

            public string PANofTenant { get; set; }

            public bool ShouldSerializePANofTenant()
            {
              if (string.IsNullOrEmpty(this.PANofTenant)) return false;
              else return true;
            }

            public string AadhaarofTenant { get; set; }

            public bool ShouldSerializeAadhaarofTenant()
            {
              if (string.IsNullOrEmpty(this.AadhaarofTenant)) return false;
              else return true;
            }

            public string PANTANofTenant { get; set; }

            public bool ShouldSerializePANTANofTenant()
            {
              if (string.IsNullOrEmpty(this.PANTANofTenant)) return false;
              else return true;
            }
          }

          /// <summary>
          /// Rent figures stored as given, with no arithmetic. Only RentNotRealized, LocalTaxes and
          /// ArrearsUnrealizedRentRcvd are dropped at 0; the others, such as AnnualLetableValue,
          /// BalanceALV, ThirtyPercentOfBalance, TotalDeduct and IncomeOfHP, have no check and are
          /// written even at 0.
          /// </summary>
          public class RentdetailsJson
          {
            public long AnnualLetableValue { get; set; }

            public long RentNotRealized { get; set; }

            /// <summary>
            /// The test is != 0, so a negative value is written just like a positive one.
            /// </summary>
            public bool ShouldSerializeRentNotRealized()
            {
              if (this.RentNotRealized != 0L) return true;
              else return false;
            }

            public long LocalTaxes { get; set; }

            public bool ShouldSerializeLocalTaxes()
            {
              if (this.LocalTaxes != 0L) return true;
              else return false;
            }

            public long TotalUnrealizedAndTax { get; set; }

            public long BalanceALV { get; set; }

            public long AnnualOfPropOwned { get; set; }

            public long ThirtyPercentOfBalance { get; set; }

            public long IntOnBorwCap { get; set; }

            /// <summary>
            /// Reuses ScheduleUs24BJSon, the same type as the top-level ScheduleUs24B, so any
            /// change to that type also changes every property's rent block.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ITR4_26MainJson.ITRJson.ScheduleUs24BJSon Section24B { get; set; }

            public long TotalDeduct { get; set; }

            public long ArrearsUnrealizedRentRcvd { get; set; }

            public bool ShouldSerializeArrearsUnrealizedRentRcvd()
            {
              if (this.ArrearsUnrealizedRentRcvd != 0L) return true;
              else return false;
            }

            public long IncomeOfHP { get; set; }
          }
        }

        /// <summary>
        /// Exempt-allowance rows plus a stored total that is not summed here. The list has no null
        /// attribute, so an empty list is written as [] and a null one follows the serializer
        /// settings.
        /// </summary>
        public class Allwncexemptus10Json
        {
          public List<ITR4_26MainJson.ITRJson.IncomedeductionsJson.Allwncexemptus10Json.AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }

          public long TotalAllwncExemptUs10 { get; set; }

          public class AllwncExemptUs10DtlsJson
          {
            public string SalNatureDesc { get; set; }

            public long SalOthAmount { get; set; }
          }
        }

        public class OthersincJson
        {
          /// <summary>
          /// Each row pairs a nature code with an amount; OthSrcOthAmount has no check and is
          /// written even at 0.
          /// </summary>
          public List<ITR4_26MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype> OthersIncDtlsOthSrc { get; set; }

          public class OthersIncDtlsOthSrctype
          {
            public string OthSrcNatureDesc { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string OthSrcOthNatOfInc { get; set; }

            /// <summary>
            /// OthSrcOthNatOfInc appears only when OthSrcNatureDesc is exactly "OTH", compared
            /// case-sensitively, and, because of the attribute, only when it is non-null. Example:
            /// nature "OTH" with a description writes it; nature "oth" or any other code drops it
            /// even when filled in.
            /// </summary>
            public bool ShouldSerializeOthSrcOthNatOfInc()
            {
              if (this.OthSrcNatureDesc != "OTH") return false;
              else return true;
            }

            public long OthSrcOthAmount { get; set; }

            /// <summary>
            /// DividendInc drops out when null; when present, its DateRange is also dropped only
            /// when null.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ITR4_26MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.DividendIncJson DividendInc { get; set; }

            public class DividendIncJson
            {
              [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
              public ITR4_26MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.DividendIncJson.DaterangeJSon DateRange { get; set; }

              /// <summary>
              /// Five date-bucket amounts with no checks, so once DateRange is present every bucket
              /// is written and any unset bucket goes out as 0.
              /// </summary>
              public class DaterangeJSon
              {
                public long Upto15Of6 { get; set; }

                public long Upto15Of9 { get; set; }

                public long Up16Of9To15Of12 { get; set; }

                public long Up16Of12To15Of3 { get; set; }

                public long Up16Of3To31Of3 { get; set; }
              }
            }
          }
        }

        public class UsrdeductundchapviaJson
        {
          public long Section80C { get; set; }

          public long Section80CCC { get; set; }

          [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
          public List<ITR4_26MainJson.ITRJson.IncomedeductionsJson.UsrdeductundchapviaJson.PensionContributionFundJson> PensionContribution80CCC { get; set; }

          public long Section80CCDEmployeeOrSE { get; set; }

          public long Section80CCD1B { get; set; }

          public long Section80CCDEmployer { get; set; }

          [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
          public List<ITR4_26MainJson.ITRJson.IncomedeductionsJson.UsrdeductundchapviaJson.PRANDtlsJson> PRANDtls { get; set; }

          public long Section80D { get; set; }

          /// <summary>
          /// Dropped only on null; NameOfSpecDisease80DDB below also drops on "", and the two
          /// members are tested independently.
          /// </summary>
          [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
          public string Section80DDBUsrType { get; set; }

          public string NameOfSpecDisease80DDB { get; set; }

          public bool ShouldSerializeNameOfSpecDisease80DDB()
          {
            if (string.IsNullOrEmpty(this.NameOfSpecDisease80DDB)) return false;
            else return true;
          }

          public long Section80DD { get; set; }

          public long Section80DDB { get; set; }

          public long Section80E { get; set; }

          public long Section80EE { get; set; }

          public long Section80EEA { get; set; }

          public long Section80EEB { get; set; }

          public long Section80G { get; set; }

          public long Section80GG { get; set; }

          /// <summary>
          /// Placed between Section80GG and Section80GGC; it is dropped when blank, and nothing
          /// here ties it to the Section80GG amount.
          /// </summary>
          public string Form10BAAckNum { get; set; }

          public bool ShouldSerializeForm10BAAckNum()
          {
            if (string.IsNullOrEmpty(this.Form10BAAckNum)) return false;
            else return true;
          }

          public long Section80GGC { get; set; }

          public long Section80U { get; set; }

          public long Section80TTA { get; set; }

          public long Section80TTB { get; set; }

          public long AnyOthSec80CCH { get; set; }

          /// <summary>
          /// Stored, not summed; nothing here checks it against the section amounts above it.
          /// </summary>
          public long TotalChapVIADeductions { get; set; }

          /// <summary>
          /// Pension contribution row; all three members lack checks, so an unset Amount goes out
          /// as 0.
          /// </summary>
          public class PensionContributionFundJson
          {
            public string TypeofIdentifier { get; set; }

            public string NameofIdentifier { get; set; }

            public long Amount { get; set; }
          }

          /// <summary>
          /// The row's only member is dropped when blank, so a PRAN row with no number is written
          /// as an empty object {}.
          /// </summary>
          public class PRANDtlsJson
          {
            public string PRANNum { get; set; }

            public bool ShouldSerializePRANNum()
            {
              if (string.IsNullOrEmpty(this.PRANNum)) return false;
              else return true;
            }
          }
        }

        /// <summary>
        /// Same section amounts as the block above but without detail lists or identifiers; none
        /// has a check, so this class drops none of them at 0.
        /// </summary>
        public class DeductundchapviaJson
        {
          public long Section80C { get; set; }

          public long Section80CCC { get; set; }

          public long Section80CCDEmployeeOrSE { get; set; }

          public long Section80CCD1B { get; set; }

          public long Section80CCDEmployer { get; set; }

          public long Section80D { get; set; }

          public long Section80DD { get; set; }

          public long Section80DDB { get; set; }

          public long Section80E { get; set; }

          public long Section80EE { get; set; }

          public long Section80EEA { get; set; }

          public long Section80EEB { get; set; }

          public long Section80G { get; set; }

          public long Section80GG { get; set; }

          public long Section80GGC { get; set; }

          public long Section80U { get; set; }

          public long Section80TTA { get; set; }

          public long Section80TTB { get; set; }

          public long AnyOthSec80CCH { get; set; }

          public long TotalChapVIADeductions { get; set; }
        }
      }

      /// <summary>
      /// Property address: PinCode is dropped at 0 and ZipCode when blank, while AddrDetail,
      /// CityOrTownOrDistrict, StateCode and CountryCode have no check.
      /// </summary>
      public class AddressDetailWithZipCodeJson
      {
        public string AddrDetail { get; set; }

        public string CityOrTownOrDistrict { get; set; }

        public string StateCode { get; set; }

        public string CountryCode { get; set; }

        public long PinCode { get; set; }

        public bool ShouldSerializePinCode()
        {
          if (this.PinCode == 0) return false;
          else return true;
        }

        public string ZipCode { get; set; }

        public bool ShouldSerializeZipCode()
        {
          if (string.IsNullOrEmpty(this.ZipCode)) return false;
          else return true;
        }
      }

      /// <summary>
      /// Tax figures stored as given; no arithmetic links TotalTaxPayable, Rebate87A,
      /// EducationCess, Section89, NetTaxLiability and TotTaxPlusIntrstPay, and none has a check
      /// dropping it at 0.
      /// </summary>
      public class TaxcomputationJson
      {
        public long TotalTaxPayable { get; set; }

        public long Rebate87A { get; set; }

        public long TaxPayableOnRebate { get; set; }

        public long EducationCess { get; set; }

        public long GrossTaxLiability { get; set; }

        public long Section89 { get; set; }

        public long NetTaxLiability { get; set; }

        public ITR4_26MainJson.ITRJson.TaxcomputationJson.IntrstpayJson IntrstPay { get; set; }

        public long TotTaxPlusIntrstPay { get; set; }

        /// <summary>
        /// All five interest and fee amounts lack checks, so an unset one goes out as 0.
        /// </summary>
        public class IntrstpayJson
        {
          public long IntrstPayUs234A { get; set; }

          public long IntrstPayUs234B { get; set; }

          public long IntrstPayUs234C { get; set; }

          public long LateFilingFee234F { get; set; }

          public long FeeFurnish234I { get; set; }
        }
      }

      /// <summary>
      /// BalTaxPayable and TotalTaxesPaid are stored values; nothing recomputes them from
      /// AdvanceTax, TDS, TCS or SelfAssessmentTax.
      /// </summary>
      public class TaxpaidJson
      {
        public ITR4_26MainJson.ITRJson.TaxpaidJson.TaxespaidJson TaxesPaid { get; set; }

        public long BalTaxPayable { get; set; }

        public class TaxespaidJson
        {
          public long AdvanceTax { get; set; }

          public long TDS { get; set; }

          public long TCS { get; set; }

          public long SelfAssessmentTax { get; set; }

          public long TotalTaxesPaid { get; set; }
        }
      }

      /// <summary>
      /// RefundDue has no check; BankAccountDtls and its AddtnlBankDetails list have no null
      /// attribute either.
      /// </summary>
      public class RefundJson
      {
        public long RefundDue { get; set; }

        public ITR4_26MainJson.ITRJson.RefundJson.BankaccountdtlsJson BankAccountDtls { get; set; }

        public class BankaccountdtlsJson
        {
          public List<ITR4_26MainJson.ITRJson.RefundJson.BankaccountdtlsJson.BankDetailTypeJson> AddtnlBankDetails { get; set; }

          /// <summary>
          /// Bank row: IFSCCode and AccountType are dropped when blank, while BankName,
          /// BankAccountNo and UseForRefund have no check, so those three are written for every
          /// row.
          /// </summary>
          public class BankDetailTypeJson
          {
            public string IFSCCode { get; set; }

            public bool ShouldSerializeIFSCCode()
            {
              if (string.IsNullOrEmpty(this.IFSCCode)) return false;
              else return true;
            }

            public string BankName { get; set; }

            public string BankAccountNo { get; set; }

            public string AccountType { get; set; }

            public bool ShouldSerializeAccountType()
            {
              if (string.IsNullOrEmpty(this.AccountType)) return false;
              else return true;
            }

            public string UseForRefund { get; set; }
          }
        }
      }

      /// <summary>
      /// Four donation categories each drop out when null and all share the DoneewithpanJson row
      /// type. The four grand totals have no check, so once the schedule is present they are
      /// written even at 0.
      /// </summary>
      public class Schedule80gJson
      {
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.Schedule80gJson.Don100percentJson Don100Percent { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.Schedule80gJson.Don50percentnoapprreqdJson Don50PercentNoApprReqd { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.Schedule80gJson.Don100percentapprreqdJson Don100PercentApprReqd { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.Schedule80gJson.Don50percentapprreqdJson Don50PercentApprReqd { get; set; }

        public long TotalDonationsUs80GCash { get; set; }

        public long TotalDonationsUs80GOtherMode { get; set; }

        public long TotalDonationsUs80G { get; set; }

        public long TotalEligibleDonationsUs80G { get; set; }

        /// <summary>
        /// Each category keeps cash, other-mode, overall and eligible totals next to its rows;
        /// nothing here sums row amounts into them, and the three categories below follow the same
        /// layout.
        /// </summary>
        public class Don100percentJson
        {
          public List<ITR4_26MainJson.ITRJson.Schedule80gJson.DoneewithpanJson> DoneeWithPan { get; set; }

          public long TotDon100PercentCash { get; set; }

          public long TotDon100PercentOtherMode { get; set; }

          public long TotDon100Percent { get; set; }

          public long TotEligibleDon100Percent { get; set; }
        }

        public class Don50percentnoapprreqdJson
        {
          public List<ITR4_26MainJson.ITRJson.Schedule80gJson.DoneewithpanJson> DoneeWithPan { get; set; }

          public long TotDon50PercentNoApprReqdCash { get; set; }

          public long TotDon50PercentNoApprReqdOtherMode { get; set; }

          public long TotDon50PercentNoApprReqd { get; set; }

          public long TotEligibleDon50Percent { get; set; }
        }

        public class Don100percentapprreqdJson
        {
          public List<ITR4_26MainJson.ITRJson.Schedule80gJson.DoneewithpanJson> DoneeWithPan { get; set; }

          public long TotDon100PercentApprReqdCash { get; set; }

          public long TotDon100PercentApprReqdOtherMode { get; set; }

          public long TotDon100PercentApprReqd { get; set; }

          public long TotEligibleDon100PercentApprReqd { get; set; }
        }

        public class Don50percentapprreqdJson
        {
          public List<ITR4_26MainJson.ITRJson.Schedule80gJson.DoneewithpanJson> DoneeWithPan { get; set; }

          public long TotDon50PercentApprReqdCash { get; set; }

          public long TotDon50PercentApprReqdOtherMode { get; set; }

          public long TotDon50PercentApprReqd { get; set; }

          public long TotEligibleDon50PercentApprReqd { get; set; }
        }

        /// <summary>
        /// Donee row shared by all four categories, so a change here alters every category.
        /// AddressDetail uses AddressdetailJson, which has no country or zip member and no check on
        /// PinCode. TransactionRefNum and IFSCCode are dropped when blank; DoneePAN and ArnNbr have
        /// no check.
        /// </summary>
        public class DoneewithpanJson
        {
          public string DoneeWithPanName { get; set; }

          public string DoneePAN { get; set; }

          public string ArnNbr { get; set; }

          public ITR4_26MainJson.ITRJson.AddressdetailJson AddressDetail { get; set; }

          public long DonationAmtCash { get; set; }

          public long DonationAmtOtherMode { get; set; }

          public long DonationAmt { get; set; }

          public long EligibleDonationAmt { get; set; }

          public string TransactionRefNum { get; set; }

          public bool ShouldSerializeTransactionRefNum()
          {
            if (string.IsNullOrEmpty(this.TransactionRefNum)) return false;
            else return true;
          }

          public string IFSCCode { get; set; }

          public bool ShouldSerializeIFSCCode()
          {
            if (string.IsNullOrEmpty(this.IFSCCode)) return false;
            else return true;
          }
        }
      }

      /// <summary>
      /// Rows drop out only when the list is null; the four totals have no check and are not summed
      /// here.
      /// </summary>
      public class Schedule80GGCJson
      {
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<ITR4_26MainJson.ITRJson.Schedule80GGCJson.Schedule80GGCDetailsJson> Schedule80GGCDetails { get; set; }

        public long TotalDonationAmtCash80GGC { get; set; }

        public long TotalDonationAmtOtherMode80GGC { get; set; }

        public long TotalDonationsUs80GGC { get; set; }

        public long TotalEligibleDonationAmt80GGC { get; set; }

        /// <summary>
        /// Only IFSCCode is gated in this row; TransactionRefNum is written even when blank, unlike
        /// in DoneewithpanJson.
        /// </summary>
        public class Schedule80GGCDetailsJson
        {
          public string DonationDate { get; set; }

          public long DonationAmtCash { get; set; }

          public long DonationAmtOtherMode { get; set; }

          public string TransactionRefNum { get; set; }

          public string IFSCCode { get; set; }

          public bool ShouldSerializeIFSCCode()
          {
            if (string.IsNullOrEmpty(this.IFSCCode)) return false;
            else return true;
          }

          public long DonationAmt { get; set; }

          public long EligibleDonationAmt { get; set; }

          public string PoliticalPartyName { get; set; }

          public string PoliticalPartyPAN { get; set; }
        }
      }

      /// <summary>
      /// NatureOfDisability is dropped only on null, while TypeOfDisability has both the attribute
      /// and a method and so is dropped on null or "". DeductionAmount has no check; the dependent
      /// type, PAN, Aadhaar, Form 10IA date and acknowledgement and UDIDNum are each dropped when
      /// blank and tested independently.
      /// </summary>
      public class Schedule80DDJson
      {
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public string NatureOfDisability { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public string TypeOfDisability { get; set; }

        public bool ShouldSerializeTypeOfDisability()
        {
          if (string.IsNullOrEmpty(this.TypeOfDisability)) return false;
          else return true;
        }

        public long DeductionAmount { get; set; }

        public string DependentType { get; set; }

        public bool ShouldSerializeDependentType()
        {
          if (string.IsNullOrEmpty(this.DependentType)) return false;
          else return true;
        }

        public string DependentPan { get; set; }

        public bool ShouldSerializeDependentPan()
        {
          if (string.IsNullOrEmpty(this.DependentPan)) return false;
          else return true;
        }

        public string DependentAadhaar { get; set; }

        public bool ShouldSerializeDependentAadhaar()
        {
          if (string.IsNullOrEmpty(this.DependentAadhaar)) return false;
          else return true;
        }

        public string Form10IAFilingDate { get; set; }

        public bool ShouldSerializeForm10IAFilingDate()
        {
          if (string.IsNullOrEmpty(this.Form10IAFilingDate)) return false;
          else return true;
        }

        public string Form10IAAckNum { get; set; }

        public bool ShouldSerializeForm10IAAckNum()
        {
          if (string.IsNullOrEmpty(this.Form10IAAckNum)) return false;
          else return true;
        }

        public string UDIDNum { get; set; }

        public bool ShouldSerializeUDIDNum()
        {
          if (string.IsNullOrEmpty(this.UDIDNum)) return false;
          else return true;
        }
      }

      /// <summary>
      /// Same disability members as the 80DD block without the dependent ones; here
      /// TypeOfDisability is gated by its method alone, which already covers null and "".
      /// </summary>
      public class Schedule80UJson
      {
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public string NatureOfDisability { get; set; }

        public string TypeOfDisability { get; set; }

        public bool ShouldSerializeTypeOfDisability()
        {
          if (string.IsNullOrEmpty(this.TypeOfDisability)) return false;
          else return true;
        }

        public long DeductionAmount { get; set; }

        public string Form10IAFilingDate { get; set; }

        public bool ShouldSerializeForm10IAFilingDate()
        {
          if (string.IsNullOrEmpty(this.Form10IAFilingDate)) return false;
          else return true;
        }

        public string Form10IAAckNum { get; set; }

        public bool ShouldSerializeForm10IAAckNum()
        {
          if (string.IsNullOrEmpty(this.Form10IAAckNum)) return false;
          else return true;
        }

        public string UDIDNum { get; set; }

        public bool ShouldSerializeUDIDNum()
        {
          if (string.IsNullOrEmpty(this.UDIDNum)) return false;
          else return true;
        }
      }

      /// <summary>
      /// Loan rows: DateofLoan is dropped when blank, every other row member has no check, and
      /// TotalInterest80E is stored, not summed from the rows.
      /// </summary>
      public class Schedule80EJSon
      {
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<ITR4_26MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson> Schedule80EDtls { get; set; }

        public long TotalInterest80E { get; set; }

        public class Schedule80EDtlsJson
        {
          public string LoanTknFrom { get; set; }

          public string BankOrInstnName { get; set; }

          public string LoanAccNoOfBankOrInstnRefNo { get; set; }

          public string DateofLoan { get; set; }

          public bool ShouldSerializeDateofLoan()
          {
            if (string.IsNullOrEmpty(this.DateofLoan)) return false;
            else return true;
          }

          public long TotalLoanAmt { get; set; }

          public long LoanOutstndngAmt { get; set; }

          public long Interest80E { get; set; }
        }
      }

      /// <summary>
      /// Same row shape and rules as the 80E schedule, with Interest80EE as the row amount and
      /// TotalInterest80EE stored.
      /// </summary>
      public class Schedule80EEJson
      {
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<ITR4_26MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson> Schedule80EEDtls { get; set; }

        public long TotalInterest80EE { get; set; }

        public class Schedule80EEDtlsJson
        {
          public string LoanTknFrom { get; set; }

          public string BankOrInstnName { get; set; }

          public string LoanAccNoOfBankOrInstnRefNo { get; set; }

          public string DateofLoan { get; set; }

          public bool ShouldSerializeDateofLoan()
          {
            if (string.IsNullOrEmpty(this.DateofLoan)) return false;
            else return true;
          }

          public long TotalLoanAmt { get; set; }

          public long LoanOutstndngAmt { get; set; }

          public long Interest80EE { get; set; }
        }
      }

      /// <summary>
      /// Same row shape again; PropStmpDtyVal sits at schedule level beside the total and has no
      /// check.
      /// </summary>
      public class Schedule80EEAJSon
      {
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<ITR4_26MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson> Schedule80EEADtls { get; set; }

        public long PropStmpDtyVal { get; set; }

        public long TotalInterest80EEA { get; set; }

        public class Schedule80EEADtlsJson
        {
          public string LoanTknFrom { get; set; }

          public string BankOrInstnName { get; set; }

          public string LoanAccNoOfBankOrInstnRefNo { get; set; }

          public string DateofLoan { get; set; }

          public bool ShouldSerializeDateofLoan()
          {
            if (string.IsNullOrEmpty(this.DateofLoan)) return false;
            else return true;
          }

          public long TotalLoanAmt { get; set; }

          public long LoanOutstndngAmt { get; set; }

          public long Interest80EEA { get; set; }
        }
      }

      /// <summary>
      /// Same row shape with an extra VehicleRegNo member that has no check.
      /// </summary>
      public class Schedule80EEBJSon
      {
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<ITR4_26MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson> Schedule80EEBDtls { get; set; }

        public long TotalInterest80EEB { get; set; }

        public class Schedule80EEBDtlsJson
        {
          public string LoanTknFrom { get; set; }

          public string BankOrInstnName { get; set; }

          public string LoanAccNoOfBankOrInstnRefNo { get; set; }

          public string DateofLoan { get; set; }

          public bool ShouldSerializeDateofLoan()
          {
            if (string.IsNullOrEmpty(this.DateofLoan)) return false;
            else return true;
          }

          public long TotalLoanAmt { get; set; }

          public long LoanOutstndngAmt { get; set; }

          public string VehicleRegNo { get; set; }

          public long Interest80EEB { get; set; }
        }
      }

      /// <summary>
      /// Rows of an amount and an identification number, neither with a check; TotalAmt is stored,
      /// not summed.
      /// </summary>
      public class Schedule80CJSon
      {
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<ITR4_26MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson> Schedule80CDtls { get; set; }

        public long TotalAmt { get; set; }

        public class Schedule80CDtlsJson
        {
          public long Amount { get; set; }

          public string IdentificationNo { get; set; }
        }
      }

      /// <summary>
      /// Used both as the top-level ScheduleUs24B and as Section24B inside each property's rent
      /// details; DateofLoan is the only member dropped when blank.
      /// </summary>
      public class ScheduleUs24BJSon
      {
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<ITR4_26MainJson.ITRJson.ScheduleUs24BJSon.Section24BDtlsJson> Section24BDtls { get; set; }

        public long TotalInterestUs24B { get; set; }

        public class Section24BDtlsJson
        {
          public string LoanTknFrom { get; set; }

          public string BankOrInstnName { get; set; }

          public string LoanAccNoOfBankOrInstnRefNo { get; set; }

          public string DateofLoan { get; set; }

          public bool ShouldSerializeDateofLoan()
          {
            if (string.IsNullOrEmpty(this.DateofLoan)) return false;
            else return true;
          }

          public long TotalLoanAmt { get; set; }

          public long LoanOutstndngAmt { get; set; }

          public long InterestUs24B { get; set; }
        }
      }

      /// <summary>
      /// Allowance working stored member by member; Placeofwork is dropped only on null, and no
      /// amount, such as ActlRentPaid10Per, Sal40Or50Per or EligbleExmpAllwncUs13A, is derived
      /// here.
      /// </summary>
      public class ScheduleEA10_13AJSon
      {
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public string Placeofwork { get; set; }

        public long ActlHRARecv { get; set; }

        public long ActlRentPaid { get; set; }

        public long DtlsSalUsSec171 { get; set; }

        public long BasicSalary { get; set; }

        public long DearnessAllwnc { get; set; }

        public long ActlRentPaid10Per { get; set; }

        public long Sal40Or50Per { get; set; }

        public long EligbleExmpAllwncUs13A { get; set; }
      }

      /// <summary>
      /// Donee address with no country or zip member; PinCode has no check, so 0 is written when
      /// unset.
      /// </summary>
      public class AddressdetailJson
      {
        public string AddrDetail { get; set; }

        public string CityOrTownOrDistrict { get; set; }

        public string StateCode { get; set; }

        public long PinCode { get; set; }
      }

      /// <summary>
      /// Sec80DSelfFamSrCtznHealth has no null attribute. Inside it, four groups each pair amounts
      /// with an optional detail block; the four detail blocks are separate types of the same
      /// shape, all holding Sch80DInsDtlsJson rows.
      /// </summary>
      public class Schedule80dJSon
      {
        public ITR4_26MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon Sec80DSelfFamSrCtznHealth { get; set; }

        public class Sec80dselffamsrctznhealthJSon
        {
          /// <summary>
          /// The two senior-citizen flags are plain strings; nothing here gates any amount on them,
          /// so both the regular and senior-citizen amounts are written whatever the flags say.
          /// </summary>
          public string SeniorCitizenFlag { get; set; }

          public long SelfAndFamily { get; set; }

          public long HealthInsPremSlfFam { get; set; }

          [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
          public ITR4_26MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon.Sec80DSelfFamHIDtlsJson Sec80DSelfFamHIDtls { get; set; }

          public long PrevHlthChckUpSlfFam { get; set; }

          public long SelfAndFamilySeniorCitizen { get; set; }

          public long HlthInsPremSlfFamSrCtzn { get; set; }

          [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
          public ITR4_26MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon.Sec80DSelfFamSrCtznHIDtlsJson Sec80DSelfFamSrCtznHIDtls { get; set; }

          public long PrevHlthChckUpSlfFamSrCtzn { get; set; }

          public long MedicalExpSlfFamSrCtzn { get; set; }

          public string ParentsSeniorCitizenFlag { get; set; }

          public long Parents { get; set; }

          public long HlthInsPremParents { get; set; }

          [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
          public ITR4_26MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon.Sec80DParentsHIDtlsJson Sec80DParentsHIDtls { get; set; }

          public long PrevHlthChckUpParents { get; set; }

          public long ParentsSeniorCitizen { get; set; }

          public long HlthInsPremParentsSrCtzn { get; set; }

          [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
          public ITR4_26MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon.Sec80DParentsSrCtznHIDtlsJson Sec80DParentsSrCtznHIDtls { get; set; }

          public long PrevHlthChckUpParentsSrCtzn { get; set; }

          public long MedicalExpParentsSrCtzn { get; set; }

          /// <summary>
          /// Stored, not derived from the amounts above.
          /// </summary>
          public long EligibleAmountOfDedn { get; set; }

          /// <summary>
          /// TotalPayments in each detail block is stored, not summed from its Sch80DInsDtls rows.
          /// </summary>
          public class Sec80DSelfFamHIDtlsJson
          {
            public List<ITR4_26MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }

            public long TotalPayments { get; set; }
          }

          public class Sec80DSelfFamSrCtznHIDtlsJson
          {
            public List<ITR4_26MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }

            public long TotalPayments { get; set; }
          }

          public class Sec80DParentsHIDtlsJson
          {
            public List<ITR4_26MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }

            public long TotalPayments { get; set; }
          }

          public class Sec80DParentsSrCtznHIDtlsJson
          {
            public List<ITR4_26MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }

            public long TotalPayments { get; set; }
          }
        }

        /// <summary>
        /// Insurance row shared by all four detail blocks; none of its members has a check.
        /// </summary>
        public class Sch80DInsDtlsJson
        {
          public string InsurerName { get; set; }

          public string PolicyNo { get; set; }

          public long HealthInsAmt { get; set; }
        }
      }

      public class TaxexmpintincdtlsJson
      {
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public ITR4_26MainJson.ITRJson.TaxexmpintincdtlsJson.OthersIncJson OthersInc { get; set; }

        /// <summary>
        /// OthersTotalTaxExe is stored, not summed from the rows.
        /// </summary>
        public class OthersIncJson
        {
          public List<ITR4_26MainJson.ITRJson.TaxexmpintincdtlsJson.OthersIncJson.ExemptUs10Json> OthersIncDtls { get; set; }

          public long OthersTotalTaxExe { get; set; }

          /// <summary>
          /// Category and OthAmount have no check; SubCategory and Description are each dropped
          /// when blank and tested independently.
          /// </summary>
          public class ExemptUs10Json
          {
            public string Category { get; set; }

            public string SubCategory { get; set; }

            public bool ShouldSerializeSubCategory()
            {
              if (string.IsNullOrEmpty(this.SubCategory)) return false;
              else return true;
            }

            public string Description { get; set; }

            public bool ShouldSerializeDescription()
            {
              if (string.IsNullOrEmpty(this.Description)) return false;
              else return true;
            }

            public long OthAmount { get; set; }
          }
        }
      }

      /// <summary>
      /// Three amounts stored as given; LongCap112A is not computed from TotSaleCnsdrn and
      /// TotCstAcqisn here.
      /// </summary>
      public class LTCG112AJson
      {
        public long TotSaleCnsdrn { get; set; }

        public long TotCstAcqisn { get; set; }

        public long LongCap112A { get; set; }
      }

      /// <summary>
      /// Verification members have no checks or null attributes, so nothing in this class drops any
      /// of them.
      /// </summary>
      public class VerificationJson
      {
        public ITR4_26MainJson.ITRJson.VerificationJson.DeclarationJson Declaration { get; set; }

        public string Capacity { get; set; }

        public string Place { get; set; }

        public class DeclarationJson
        {
          public string AssesseeVerName { get; set; }

          public string FatherName { get; set; }

          public string AssesseeVerPAN { get; set; }
        }
      }

      /// <summary>
      /// The whole block is dropped at the ITR4 level when null; inside it no member has a check,
      /// so ReImbFrmGov is written even at 0.
      /// </summary>
      public class TaxReturnPreparerJson
      {
        public string IdentificationNoOfTRP { get; set; }

        public string NameOfTRP { get; set; }

        public long ReImbFrmGov { get; set; }
      }

      /// <summary>
      /// The business-nature lists, goods carriage rows and GSTIN rows drop out when null. The
      /// three presumptive-income blocks, TotalTurnoverGrsRcptGSTIN and FinanclPartclrOfBusiness
      /// have no null attribute or check.
      /// </summary>
      public class SchedulebpJson
      {
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<ITR4_26MainJson.ITRJson.SchedulebpJson.Natofbus44adJson> NatOfBus44AD { get; set; }

        public ITR4_26MainJson.ITRJson.SchedulebpJson.Persumptiveinc44adJson PersumptiveInc44AD { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<ITR4_26MainJson.ITRJson.SchedulebpJson.Natofbus44adaJson> NatOfBus44ADA { get; set; }

        public ITR4_26MainJson.ITRJson.SchedulebpJson.PersumptiveInc44ADAJson PersumptiveInc44ADA { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<ITR4_26MainJson.ITRJson.SchedulebpJson.Natofbus44aeJson> NatOfBus44AE { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<ITR4_26MainJson.ITRJson.SchedulebpJson.Goodsdtlsus44aeJson> GoodsDtlsUs44AE { get; set; }

        public ITR4_26MainJson.ITRJson.SchedulebpJson.Persumptiveinc44aeJson PersumptiveInc44AE { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<ITR4_26MainJson.ITRJson.SchedulebpJson.TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }

        public long TotalTurnoverGrsRcptGSTIN { get; set; }

        public ITR4_26MainJson.ITRJson.SchedulebpJson.FinanclpartclrofbusinessJson FinanclPartclrOfBusiness { get; set; }

        public class Natofbus44adJson
        {
          public string NameOfBusiness { get; set; }

          public string CodeAD { get; set; }

          public string Description { get; set; }
        }

        /// <summary>
        /// Turnover splits and presumptive figures are stored as given; TotPersumptiveInc44AD is
        /// not summed here, and none of these amounts is dropped at 0.
        /// </summary>
        public class Persumptiveinc44adJson
        {
          public long GrsTotalTrnOver { get; set; }

          public long GrsTrnOverBank { get; set; }

          public long GrsTotalTrnOverInCash { get; set; }

          public long GrsTrnOverAnyOthMode { get; set; }

          public long PersumptiveInc44AD6Per { get; set; }

          public long PersumptiveInc44AD8Per { get; set; }

          public long TotPersumptiveInc44AD { get; set; }
        }

        public class Natofbus44adaJson
        {
          public string NameOfBusiness { get; set; }

          public string CodeADA { get; set; }

          public string Description { get; set; }
        }

        /// <summary>
        /// Same storage-only layout for receipts: the bank, cash and other-mode splits and
        /// TotPersumptiveInc44ADA are independent values.
        /// </summary>
        public class PersumptiveInc44ADAJson
        {
          public long GrsReceipt { get; set; }

          public long GrsTrnOverBank44ADA { get; set; }

          public long GrsTotalTrnOverInCash44ADA { get; set; }

          public long GrsTrnOverAnyOthMode44ADA { get; set; }

          public long TotPersumptiveInc44ADA { get; set; }
        }

        public class Natofbus44aeJson
        {
          public string NameOfBusiness { get; set; }

          public string CodeAE { get; set; }

          public string Description { get; set; }
        }

        /// <summary>
        /// Goods carriage row; TonnageCapacity, HoldingPeriod and PresumptiveIncome are longs with
        /// no check, written as given.
        /// </summary>
        public class Goodsdtlsus44aeJson
        {
          public string RegNumberGoodsCarriage { get; set; }

          public string OwnedLeasedHiredFlag { get; set; }

          public long TonnageCapacity { get; set; }

          public long HoldingPeriod { get; set; }

          public long PresumptiveIncome { get; set; }
        }

        /// <summary>
        /// Stored totals; IncChargeableUnderBus is not derived from the other three members here.
        /// </summary>
        public class Persumptiveinc44aeJson
        {
          public long TotPersumInc44AE { get; set; }

          public long SalInterestByFirm { get; set; }

          public long TotalPersumptiveInc { get; set; }

          public long IncChargeableUnderBus { get; set; }
        }

        public class TurnoverGrsRcptForGSTINJson
        {
          public string GSTINNo { get; set; }

          public long AmtTurnGrossRcptGSTIN { get; set; }
        }

        /// <summary>
        /// Capital, liability and asset amounts stored as given; TotCapLiabilities and TotalAssets
        /// are not summed, and nothing here checks that they agree.
        /// </summary>
        public class FinanclpartclrofbusinessJson
        {
          public long PartnerMemberOwnCapital { get; set; }

          public long SecuredLoans { get; set; }

          public long UnSecuredLoans { get; set; }

          public long Advances { get; set; }

          public long SundryCreditors { get; set; }

          public long OthrCurrLiab { get; set; }

          public long TotCapLiabilities { get; set; }

          public long FixedAssets { get; set; }

          public long Investments { get; set; }

          public long Inventories { get; set; }

          public long SundryDebtors { get; set; }

          public long BalWithBanks { get; set; }

          public long CashInHand { get; set; }

          public long LoansAndAdvances { get; set; }

          public long OtherAssets { get; set; }

          public long TotalAssets { get; set; }
        }
      }

      public class ScheduleitJson
      {
        /// <summary>
        /// The payment list has no null attribute; TotalTaxPayments is stored, not summed from the
        /// rows.
        /// </summary>
        public List<ITR4_26MainJson.ITRJson.ScheduleitJson.TaxpaymentsJSon> TaxPayment { get; set; }

        public long TotalTaxPayments { get; set; }

        /// <summary>
        /// Challan row: only PaymentType is dropped when blank; BSRCode, DateDep, SrlNoOfChaln and
        /// Amt have no check.
        /// </summary>
        public class TaxpaymentsJSon
        {
          public string PaymentType { get; set; }

          public bool ShouldSerializePaymentType()
          {
            if (string.IsNullOrEmpty(this.PaymentType)) return false;
            else return true;
          }

          public string BSRCode { get; set; }

          public string DateDep { get; set; }

          public long SrlNoOfChaln { get; set; }

          public long Amt { get; set; }
        }
      }

      public class ScheduletcsJson
      {
        /// <summary>
        /// Each TCS row holds the shared collector detail plus three amounts with no checks;
        /// TotalSchTCS is stored, not summed.
        /// </summary>
        public List<ITR4_26MainJson.ITRJson.ScheduletcsJson.TCSJson> TCS { get; set; }

        public long TotalSchTCS { get; set; }

        public class TCSJson
        {
          public ITR4_26MainJson.ITRJson.EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }

          public long Amtfrom26AS { get; set; }

          public long TotalTCS { get; set; }

          public long AmtTCSClaimedThisYear { get; set; }
        }
      }

      public class TdsonsalariesJson
      {
        /// <summary>
        /// Salary TDS rows reuse the same employer detail type as TCS rows; TotalTDSonSalaries is
        /// stored, not summed.
        /// </summary>
        public List<ITR4_26MainJson.ITRJson.TdsonsalariesJson.TDSonSalaryJson> TDSonSalary { get; set; }

        public long TotalTDSonSalaries { get; set; }

        public class TDSonSalaryJson
        {
          public ITR4_26MainJson.ITRJson.EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }

          public long IncChrgSal { get; set; }

          public long TotalTDSSal { get; set; }
        }
      }

      public class TdsonoththansalsJson
      {
        public List<ITR4_26MainJson.ITRJson.TdsonoththansalsJson.TDSonOthThanSalDtlsJson> TDSonOthThanSalDtls { get; set; }

        public long TotalTDSonOthThanSals { get; set; }

        /// <summary>
        /// Row where DeductedYr and TDSSection are dropped when blank and BroughtFwdTDSAmt when 0;
        /// TDSDeducted, TDSClaimed, GrossAmount, HeadOfIncome and TDSCreditCarriedFwd have no
        /// check, so a zero carry-forward is still written.
        /// </summary>
        public class TDSonOthThanSalDtlsJson
        {
          public string TANOfDeductor { get; set; }

          public string DeductedYr { get; set; }

          public bool ShouldSerializeDeductedYr()
          {
            if (string.IsNullOrEmpty(this.DeductedYr)) return false;
            else return true;
          }

          public long BroughtFwdTDSAmt { get; set; }

          public bool ShouldSerializeBroughtFwdTDSAmt()
          {
            if (this.BroughtFwdTDSAmt == 0L) return false;
            else return true;
          }

          public long TDSDeducted { get; set; }

          public string TDSSection { get; set; }

          public bool ShouldSerializeTDSSection()
          {
            if (string.IsNullOrEmpty(this.TDSSection)) return false;
            else return true;
          }

          public long TDSClaimed { get; set; }

          public long GrossAmount { get; set; }

          public string HeadOfIncome { get; set; }

          public long TDSCreditCarriedFwd { get; set; }
        }
      }

      public class Scheduletds3dtlsJson
      {
        public List<ITR4_26MainJson.ITRJson.Scheduletds3dtlsJson.TDS3DetailsJson> TDS3Details { get; set; }

        public long TotalTDS3Details { get; set; }

        /// <summary>
        /// Same rules as the non-salary TDS row, but identified by PANofTenant, which has no check,
        /// with an optional AadhaarofTenant dropped when blank.
        /// </summary>
        public class TDS3DetailsJson
        {
          public string PANofTenant { get; set; }

          public string AadhaarofTenant { get; set; }

          public bool ShouldSerializeAadhaarofTenant()
          {
            if (string.IsNullOrEmpty(this.AadhaarofTenant)) return false;
            else return true;
          }

          public string DeductedYr { get; set; }

          public bool ShouldSerializeDeductedYr()
          {
            if (string.IsNullOrEmpty(this.DeductedYr)) return false;
            else return true;
          }

          public long BroughtFwdTDSAmt { get; set; }

          public bool ShouldSerializeBroughtFwdTDSAmt()
          {
            if (this.BroughtFwdTDSAmt == 0L) return false;
            else return true;
          }

          public long TDSDeducted { get; set; }

          public string TDSSection { get; set; }

          public bool ShouldSerializeTDSSection()
          {
            if (string.IsNullOrEmpty(this.TDSSection)) return false;
            else return true;
          }

          public long TDSClaimed { get; set; }

          public long GrossAmount { get; set; }

          public string HeadOfIncome { get; set; }

          public long TDSCreditCarriedFwd { get; set; }
        }
      }

      /// <summary>
      /// Shared by TCS rows and salary TDS rows, so a change here reshapes both schedules; neither
      /// member has a check.
      /// </summary>
      public class EmployerOrDeductorOrCollectDetlJson
      {
        public string TAN { get; set; }

        public string EmployerOrDeductorOrCollecterName { get; set; }
      }
    }
  }
}
