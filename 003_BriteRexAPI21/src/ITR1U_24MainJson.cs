/*
 * Models the JSON document for an ITR-1 income tax return as a tree of nested classes that
 * Newtonsoft.Json turns into text and back. The path runs from the root through the ITR and ITR1
 * properties down to one nested class per return section, with some small types such as
 * AddressdetailJson, DoneewithpanJson, ITTaxPaymentsJson and EmployerordeductororcollectdetlJson
 * reused by several sections. No method computes amounts: every total is a plain property the
 * caller must fill. What reaches the output is steered in three ways: JsonProperty names,
 * NullValueHandling.Ignore on single members, and ShouldSerialize methods that Newtonsoft calls
 * while writing. Some of those methods read sibling properties, so all related values must be set
 * before serializing.
 */
using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    /// <summary>
    /// Root of the object graph: serializing an instance gives an object whose only key is "ITR",
    /// and inside it "ITR1".
    /// </summary>
    public class ITR1U_24MainJson
    {
        /// <summary>
        /// Has no null-handling attribute, so under default serializer settings an unset ITR is
        /// written as "ITR": null rather than left out.
        /// </summary>
        public ITRJson ITR { get; set; }

        /// <summary>
        /// Holds the ITR1 payload and, as nested classes, every section type it uses; from outside,
        /// those types are reached as ITR1U_24MainJson.ITRJson.TypeName.
        /// </summary>
        public class ITRJson
        {

            public ITR1Json ITR1 { get; set; }
            /// <summary>
            /// Each property becomes a JSON key spelled exactly like the property unless a
            /// JsonProperty name overrides it. Members marked NullValueHandling.Ignore drop out
            /// when null, and unmarked members are written as null.
            /// </summary>
            public class ITR1Json
            {
                /// <summary>
                /// The sections from CreationInfo through Refund carry no null-handling attribute,
                /// so leaving any of them unset writes an explicit null key instead of omitting it.
                /// </summary>
                public CreationinfoJson CreationInfo { get; set; }
                public Form_ITR1Json Form_ITR1 { get; set; }
                public PersonalinfoJson PersonalInfo { get; set; }
                public FilingstatusJson FilingStatus { get; set; }
                public PartA_139_8AJson PartA_139_8A { get; set; }
                public ITR1_IncomedeductionsJson ITR1_IncomeDeductions { get; set; }
                public ITR1_TaxcomputationJSon ITR1_TaxComputation { get; set; }
                public TaxpaidJSon TaxPaid { get; set; }
                public RefundJSon Refund { get; set; }
                /// <summary>
                /// Maps this property to the hyphenated key "PartB-ATI" for both writing and
                /// reading. Renaming the C# property leaves the key unchanged, but removing the
                /// attribute would change it to "PartB_ATI".
                /// </summary>
                [JsonProperty("PartB-ATI")]
                public PartB_ATIJson PartB_ATI { get; set; }
                /// <summary>
                /// The blank line below does not detach this attribute: C# attributes bind to the
                /// next member, so Schedule80G is the property left out when null.
                /// </summary>
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public Schedule80gJSon Schedule80G { get; set; }
                /// <summary>
                /// Unlike its marked neighbours, Schedule80GGA has no Ignore attribute, so a null
                /// value is written as "Schedule80GGA": null. Schedule80D below behaves the same
                /// way.
                /// </summary>
                public Schedule80ggaJSon Schedule80GGA { get; set; }
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80GGCJSon Schedule80GGC { get; set; }
                public Schedule80dJSon Schedule80D { get; set; }
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80DDJSon Schedule80DD { get; set; }
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80UJSon Schedule80U { get; set; }
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TdsonsalariesJSon TDSonSalaries { get; set; }
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TdsonoththansalsJSon TDSonOthThanSals { get; set; }
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Scheduletds3dtlsJSon ScheduleTDS3Dtls { get; set; }
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduletcsJSon ScheduleTCS { get; set; }
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TaxpaymentsJSon TaxPayments { get; set; }
                /// <summary>
                /// Verification is unmarked as well, so it appears in the output even when it has
                /// not been set.
                /// </summary>
                public VerificationJSon Verification { get; set; }
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TaxreturnpreparerJSon TaxReturnPreparer { get; set; }
            }

            /// <summary>
            /// Metadata strings about the generating software, written verbatim with no format
            /// checks.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }
                /// <summary>
                /// The initializer runs at construction, so new objects and deserialized JSON that
                /// lacks this key both keep the default city until code assigns another value.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
            }

            public class Form_ITR1Json
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                /// <summary>
                /// SchemaVer and FormVer start with the same default string, and every new
                /// Form_ITR1Json carries it unless overwritten.
                /// </summary>
                public string SchemaVer { get; set; } = "Ver1.0";
                public string FormVer { get; set; } = "Ver1.0";
            }

            /// <summary>
            /// Taxpayer identity and contact data. The Aadhaar fields are optional in the output,
            /// while PAN, DOB and EmployerCategory are written whatever they hold.
            /// </summary>
            public class PersonalinfoJson
            {
                public AssesseenameJson AssesseeName { get; set; }
                public string PAN { get; set; }
                public AddressJon Address { get; set; }

                /// <summary>
                /// DOB is a plain string, and nothing here validates its format.
                /// </summary>
                public string DOB { get; set; }

                public string EmployerCategory { get; set; }
                /// <summary>
                /// Newtonsoft pairs this property with ShouldSerializeAadhaarCardNo by name
                /// (ShouldSerialize plus the exact property name). Renaming the property without
                /// renaming the method silently stops the filtering.
                /// </summary>
                public string AadhaarCardNo { get; set; }
                /// <summary>
                /// Both null and "" return false, so the key is omitted. A whitespace-only value
                /// such as " " counts as non-empty and is written.
                /// </summary>
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(AadhaarCardNo)) return false;
                    else
                        return true;
                }
                /// <summary>
                /// Same rule as AadhaarCardNo, checked independently, so either, both or neither of
                /// the two Aadhaar keys can appear.
                /// </summary>
                public string AadhaarEnrolmentId { get; set; }
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false;
                    else
                        return true;
                }

                /// <summary>
                /// Name parts. FirstName and MiddleName are omitted when null or empty; the surname
                /// has no check and is always present in the object.
                /// </summary>
                public class AssesseenameJson
                {
                    public string FirstName { get; set; }
                    public bool ShouldSerializeFirstName()
                    {
                        if (string.IsNullOrEmpty(FirstName)) return false;
                        else
                            return true;
                    }
                    public string MiddleName { get; set; }
                    public bool ShouldSerializeMiddleName()
                    {
                        if (string.IsNullOrEmpty(MiddleName)) return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// SurNameOrOrgName has no ShouldSerialize method, so a null value is written
                    /// as null under default settings.
                    /// </summary>
                    public string SurNameOrOrgName { get; set; }
                }
                /// <summary>
                /// Residential address. Four text fields are written only when Shared.IsValidText
                /// accepts them; the city, state, country, pin and contact fields have no gate.
                /// </summary>
                public class AddressJon
                {
                    public string ResidenceNo { get; set; }
                    /// <summary>
                    /// Output depends only on the boolean that Shared.IsValidText returns for the
                    /// current value; no other check is applied here.
                    /// </summary>
                    public bool ShouldSerializeResidenceNo()
                    {
                        if (Shared.IsValidText(ResidenceNo)) return true;
                        return false;
                    }

                    /// <summary>
                    /// ResidenceName has two gates, the null-ignore attribute and the method below,
                    /// and the key appears only when both allow it. A null is dropped by the
                    /// attribute alone.
                    /// </summary>
                    [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string ResidenceName { get; set; }

                    public bool ShouldSerializeResidenceName()
                    {
                        if (Shared.IsValidText(ResidenceName)) return true ;

                        return false;
                    }

                    /// <summary>
                    /// RoadOrStreet combines the same two gates as ResidenceName.
                    /// </summary>
                    [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string RoadOrStreet { get; set; }

                    public bool ShouldSerializeRoadOrStreet()
                    {
                        if (Shared.IsValidText(RoadOrStreet)) return true;
                        return false;
                    }

                    /// <summary>
                    /// LocalityOrArea has only the method gate and no null attribute, so
                    /// Shared.IsValidText alone decides whether the key is written.
                    /// </summary>
                    public string LocalityOrArea { get; set; }

                    public bool ShouldSerializeLocalityOrArea()
                    {
                        if (Shared.IsValidText(LocalityOrArea)) return true;
                        return false;
                    }
                    /// <summary>
                    /// CityOrTownOrDistrict, StateCode and CountryCode have no gate, so null values
                    /// are written as null under default settings.
                    /// </summary>
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// PinCode is an int, so an unset value serializes as 0, and any leading zero
                    /// in the input cannot be kept.
                    /// </summary>
                    public int PinCode { get; set; }

                    /// <summary>
                    /// ZipCode is dropped only when it is null; an empty string is still written as
                    /// "".
                    /// </summary>
                    [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string ZipCode { get; set; }

                    /// <summary>
                    /// CountryCodeMobile is an int and MobileNo a long. Both default to 0, which is
                    /// written when unset, and MobileNo can hold values beyond int's maximum of
                    /// 2,147,483,647.
                    /// </summary>
                    public int CountryCodeMobile { get; set; }
                    public long MobileNo { get; set; }
                    
                    /// <summary>
                    /// EmailAddress has no gate or null handling.
                    /// </summary>
                    public string EmailAddress { get; set; }
                }
            }

            /// <summary>
            /// Filing status. SeventhProvisio139 acts as a switch that hides several sibling keys,
            /// and the two amount fields also depend on their own flags.
            /// </summary>
            public class FilingstatusJson
            {
                /// <summary>
                /// ReturnFileSec is an int with no gate, so 0 is written when it is unset.
                /// </summary>
                public int ReturnFileSec { get; set; }
				/// <summary>
				/// OptOutNewTaxRegime is omitted when null or empty, and any other string,
				/// including "N", is written as is.
				/// </summary>
				public string OptOutNewTaxRegime { get; set; }
				public bool ShouldSerializeOptOutNewTaxRegime()
				{
					if (string.IsNullOrEmpty(OptOutNewTaxRegime)) return false;
					else
						return true;
				}
				/// <summary>
				/// Only the exact string "N" hides this key. null, "", "n" and "Y" all fail the
				/// ordinal == comparison, so this key and every key gated on it are written.
				/// </summary>
				public string SeventhProvisio139 { get; set; }
                public bool ShouldSerializeSeventhProvisio139()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else
                        return true;
                }
                /// <summary>
                /// Gated on SeventhProvisio139, not on its own value, so a null flag is still
                /// written as null whenever the switch is not "N".
                /// </summary>
                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else
                        return true;
                }
                /// <summary>
                /// Needs two conditions. For example, with SeventhProvisio139 "Y" and the travel
                /// flag "Y" the amount is written; with the flag "N" or null it is omitted even
                /// when non-zero; with the switch "N" it is always omitted.
                /// </summary>
                public long AmtSeventhProvisio139ii { get; set; }
                public bool ShouldSerializeAmtSeventhProvisio139ii()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else if (IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y") return true;
                    else
                        return false;
                }
                /// <summary>
                /// Follows the same switch-only rule as the travel flag above.
                /// </summary>
                public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else
                        return true;
                }
                /// <summary>
                /// Mirrors AmtSeventhProvisio139ii but reads IncrExpAggAmt1LkElctrctyPrYrFlg. For
                /// example, switch "Y" and flag "Y" writes the amount, and any other flag value
                /// hides it.
                /// </summary>
                public long AmtSeventhProvisio139iii { get; set; }
                public bool ShouldSerializeAmtSeventhProvisio139iii()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else if (IncrExpAggAmt1LkElctrctyPrYrFlg == "Y") return true;
                    else
                        return false;
                }
                /// <summary>
                /// Gated only on SeventhProvisio139 being something other than "N".
                /// </summary>
                public string clauseiv7provisio139i { get; set; }
                public bool ShouldSerializeclauseiv7provisio139i()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else
                        return true;
                }
                /// <summary>
                /// The details list has only the null attribute and no SeventhProvisio139 check, so
                /// a non-null list is written even when the switch is "N".
                /// </summary>
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }

                /// <summary>
                /// ReceiptNo, NoticeNo, OrigRetFiledDate, NoticeDateUnderSec and ItrFilingDueDate
                /// are each omitted when null or empty, independently of one another and of the
                /// switch.
                /// </summary>
                public string ReceiptNo { get; set; }
                public bool ShouldSerializeReceiptNo()
                {
                    if (string.IsNullOrEmpty(ReceiptNo)) return false;
                    else
                        return true;
                }
                public string NoticeNo { get; set; }
                public bool ShouldSerializeNoticeNo()
                {
                    if (string.IsNullOrEmpty(NoticeNo)) return false;
                    else
                        return true;
                }

                public string OrigRetFiledDate { get; set; }
                public bool ShouldSerializeOrigRetFiledDate()
                {
                    if (string.IsNullOrEmpty(OrigRetFiledDate)) return false;
                    else
                        return true;
                }

                public string NoticeDateUnderSec { get; set; }
                public bool ShouldSerializeNoticeDateUnderSec()
                {
                    if (string.IsNullOrEmpty(NoticeDateUnderSec)) return false;
                    else
                        return true;
                }
                public string ItrFilingDueDate { get; set; }
                public bool ShouldSerializeItrFilingDueDate()
                {
                    if (string.IsNullOrEmpty(ItrFilingDueDate)) return false;
                    else
                        return true;
                }
                /// <summary>
                /// One entry of the clause details list: a free-text nature and a long amount, both
                /// written without gates.
                /// </summary>
                public class clauseiv7provisio139iDtlsJson
                {
                    public string clauseiv7provisio139iNature { get; set; }
                    public long clauseiv7provisio139iAmount { get; set; }
                }
            }

            /// <summary>
            /// Part A data for a return under section 139(8A), the updated return. Identity fields
            /// are written as set, and the optional sub-objects drop out when null.
            /// </summary>
            public class PartA_139_8AJson
            {
                /// <summary>
                /// PAN and Name have no gate, so null values are written as null.
                /// </summary>
                public string PAN { get; set; }
                public string Name { get; set; }
                /// <summary>
                /// A separate copy of the Aadhaar rule in PersonalinfoJson; editing one copy does
                /// not change the other.
                /// </summary>
                public string AadhaarCardNo { get; set; }
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(AadhaarCardNo)) return false;
                    else
                        return true;
                }
                public string AadhaarEnrolmentId { get; set; }
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false;
                    else
                        return true;
                }
                public string AssessmentYear { get; set; }

                /// <summary>
                /// PreviouslyFiledForThisAY is always present, while the _139_8A variant below is
                /// written only when non-empty.
                /// </summary>
                public string PreviouslyFiledForThisAY { get; set; }
                public string PreviouslyFiledForThisAY_139_8A { get; set; }
                public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                {
                    if (string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A)) return false;
                    else
                        return true;
                }
                /// <summary>
                /// The nested Applicable_139_8A object is omitted entirely when null; when it is
                /// present, its own gates apply.
                /// </summary>
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Applicable_139_8AJson Applicable_139_8A { get; set; }
                /// <summary>
                /// LaidOutIn_139_8A and ITRFormUpdatingInc are plain strings with no gate.
                /// </summary>
                public string LaidOutIn_139_8A { get; set; }
                public string ITRFormUpdatingInc { get; set; }
                /// <summary>
                /// UpdatingInc is dropped when null; when set, its reasons list is written even if
                /// that list is null.
                /// </summary>
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public UpdatingIncJson UpdatingInc { get; set; }
                /// <summary>
                /// UpdatedReturnDuringPeriod has no gate.
                /// </summary>
                public string UpdatedReturnDuringPeriod { get; set; }
                /// <summary>
                /// RetrntoRedCarriedFL is dropped when null.
                /// </summary>
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }

                /// <summary>
                /// Reasons for updating income, plus an optional notice date and DIN that are
                /// omitted when null or empty.
                /// </summary>
                public class UpdatingIncJson
                {
                    /// <summary>
                    /// Each list element wraps a single string, so the JSON is an array of objects
                    /// with a ReasonsForUpdatingIncome key, not an array of strings.
                    /// </summary>
                    public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
                    public String DateofNotice { get; set; }
                    public bool ShouldSerializeDateofNotice()
                    {
                        if (string.IsNullOrEmpty(DateofNotice)) return false;
                        else
                            return true;
                    }
                    public String DIN { get; set; }
                    public bool ShouldSerializeDIN()
                    {
                        if (string.IsNullOrEmpty(DIN)) return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Wrapper type for one reason; adding members here adds keys to every array
                    /// element.
                    /// </summary>
                    public class ReasonsForUpdatingIncDtlsJson
                    {
                        public string ReasonsForUpdatingIncome { get; set; }
                    }
                }

                /// <summary>
                /// UnabsorbedDepreciation is always written, and the per-year breakdown in UDYear
                /// is dropped when null.
                /// </summary>
                public class RetrntoRedCarriedFLJson
                {
                    public string UnabsorbedDepreciation { get; set; }
                    [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public UDYearJson UDYear { get; set; }
                    public class UDYearJson
                    {
                        /// <summary>
                        /// The nesting gives UDYear → UnabsorbedDepreciationYearDtls → array of
                        /// year objects; the list itself has no null attribute.
                        /// </summary>
                        public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }

                        public class UnabsorbedDepreciationYearDtlsJson
                        {
                            public string UnabsorbedDepreciationYear { get; set; }
                            /// <summary>
                            /// ReturnFiledEffectFlg and ReturnType are each omitted when null or
                            /// empty, while UnabsorbedDepreciationYear is always written.
                            /// </summary>
                            public string ReturnFiledEffectFlg { get; set; }
                            public bool ShouldSerializeReturnFiledEffectFlg()
                            {
                                if (string.IsNullOrEmpty(ReturnFiledEffectFlg)) return false;
                                else
                                    return true;
                            }
                            public string ReturnType { get; set; }
                            public bool ShouldSerializeReturnType()
                            {
                                if (string.IsNullOrEmpty(ReturnType)) return false;
                                else
                                    return true;
                            }
                        }
                    }
                }

                /// <summary>
                /// Details of the earlier return. ITRForm is omitted when empty, and
                /// AcknowledgementNo and OrigRetFiledDate have no gate.
                /// </summary>
                public class Applicable_139_8AJson
                {
                    public string ITRForm { get; set; }
                    public bool ShouldSerializeITRForm()
                    {
                        if (string.IsNullOrEmpty(ITRForm)) return false;
                        else
                            return true;
                    }
                    public string AcknowledgementNo { get; set; }
                    public string OrigRetFiledDate { get; set; }
                }
            }

            /// <summary>
            /// Income and deduction figures as longs. Nothing in this class derives one figure from
            /// another, so gross, net and total values must be filled consistently by the caller.
            /// </summary>
            public class ITR1_IncomedeductionsJson
            {
                /// <summary>
                /// The salary amounts have no gate and are written as 0 when unset under default
                /// settings.
                /// </summary>
                public long GrossSalary { get; set; }
                public long Salary { get; set; }
                public long PerquisitesValue { get; set; }
                public long ProfitsInSalary { get; set; }

                /// <summary>
                /// IncomeNotified89A is a single long that is always written, beside an optional
                /// country-wise list that is omitted when null.
                /// </summary>
                public long IncomeNotified89A { get; set; }
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }

                /// <summary>
                /// Same shape as NOT89AJson further down but a distinct type, so instances cannot
                /// be assigned between the two lists without conversion.
                /// </summary>
                public class IncomeNotified89ATypeJson
                {
                    public string NOT89ACountrycode { get; set; }
                    public long NOT89AAmount { get; set; }
                }

                /// <summary>
                /// IncomeNotifiedOther89A has no gate.
                /// </summary>
                public long IncomeNotifiedOther89A { get; set; }
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Allwncexemptus10JSon AllwncExemptUs10 { get; set; }

                /// <summary>
                /// Exempt allowances: an optional detail list and a total that is written whenever
                /// this object exists; the total is not summed from the list.
                /// </summary>
                public class Allwncexemptus10JSon
                {
                    [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsType> AllwncExemptUs10Dtls { get; set; }
                    public long TotalAllwncExemptUs10 { get; set; }

                    /// <summary>
                    /// One exempt allowance line: a nature code, an optional free-text description
                    /// and an amount.
                    /// </summary>
                    public class AllwncExemptUs10DtlsType
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// The result depends only on SalNatureDesc: for "OTH" the description is
                        /// written even if it is null, and for any other code, or null, it is
                        /// omitted whatever it holds.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (SalNatureDesc == "OTH") return true;
                            if (string.IsNullOrEmpty(SalOthNatOfInc)) return false;
                            return false;
                        }
                        /// <summary>
                        /// SalOthAmount has no gate.
                        /// </summary>
                        public long SalOthAmount { get; set; }
                    }
                }
                /// <summary>
                /// Salary relief and deduction amounts, each written with no gate.
                /// </summary>
                public long Increliefus89A { get; set; }
                public long NetSalary { get; set; }
                public long DeductionUs16 { get; set; }
                public long DeductionUs16ia { get; set; }
                public long EntertainmentAlw16ii { get; set; }
                public long ProfessionalTaxUs16iii { get; set; }
                public long IncomeFromSal { get; set; }

                public string TypeOfHP { get; set; }
                /// <summary>
                /// Written when TypeOfHP is non-empty, or when GrossRentReceived or InterestPayable
                /// is non-zero. For example, TypeOfHP null with InterestPayable 5000 writes
                /// "TypeOfHP": null, while null with both amounts at 0 omits the key.
                /// </summary>
                public bool ShouldSerializeTypeOfHP()
                {
                    if (!string.IsNullOrEmpty(TypeOfHP)) return true;
                    else if (GrossRentReceived != 0 || InterestPayable != 0) return true;
                    else
                        return false;
                }

                /// <summary>
                /// House property amounts have no gate; the two read by ShouldSerializeTypeOfHP
                /// must be set before serializing for that check to see them.
                /// </summary>
                public long GrossRentReceived { get; set; }
                public long TaxPaidlocalAuth { get; set; }
                public long AnnualValue { get; set; }
                public long StandardDeduction { get; set; }
                public long InterestPayable { get; set; }
                public long ArrearsUnrealizedRentRcvd { get; set; }
                public long TotalIncomeOfHP { get; set; }
                /// <summary>
                /// IncomeOthSrc is a total that stands apart from the OthersInc breakdown below.
                /// </summary>
                public long IncomeOthSrc { get; set; }

                /// <summary>
                /// OthersInc is omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public OthersincJson OthersInc { get; set; }

                public class OthersincJson
                {
                    /// <summary>
                    /// This list has no null attribute, so an OthersInc object with a null list
                    /// writes "OthersIncDtlsOthSrc": null.
                    /// </summary>
                    public List<OthersIncDtlsOthSrcJson> OthersIncDtlsOthSrc { get; set; }

                    /// <summary>
                    /// One other-sources entry, which can carry country-wise amounts and two
                    /// optional date-bucket breakdowns.
                    /// </summary>
                    public class OthersIncDtlsOthSrcJson
                    {
                        public string OthSrcNatureDesc { get; set; }
                        [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<NOT89AJson> NOT89A { get; set; }
                        public class NOT89AJson
                        {
                            public string NOT89ACountrycode { get; set; }
                            public long NOT89AAmount { get; set; }
                        }
                        /// <summary>
                        /// Gated on its own emptiness, unlike SalOthNatOfInc, which depends on its
                        /// nature code.
                        /// </summary>
                        public string OthSrcOthNatOfInc { get; set; }
                        public bool ShouldSerializeOthSrcOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthSrcOthNatOfInc)) return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// OthSrcOthAmount has no gate.
                        /// </summary>
                        public long OthSrcOthAmount { get; set; }

                        /// <summary>
                        /// DividendInc is dropped when null, and its DateRange is dropped when null
                        /// as well.
                        /// </summary>
                        [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public DividendIncJson DividendInc { get; set; }
                        public class DividendIncJson
                        {
                            [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }
                            /// <summary>
                            /// Five long buckets, each written as 0 when unset. The class does not
                            /// check that they add up to any amount.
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

                        [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public NOT89AIncJson NOT89AInc { get; set; }
                        /// <summary>
                        /// Uses its own nested DaterangeJSon type with the same members as
                        /// DividendInc's. The two are distinct types, so a DaterangeJSon from one
                        /// cannot be assigned to the other.
                        /// </summary>
                        public class NOT89AIncJson
                        {
                            [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }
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

                /// <summary>
                /// DeductionUs57iia, Increliefus89AOS and GrossTotIncome have no gate.
                /// </summary>
                public long DeductionUs57iia { get; set; }
                public long Increliefus89AOS { get; set; }
                public long GrossTotIncome { get; set; }

                /// <summary>
                /// The two Chapter VI-A deduction classes share their member names but are separate
                /// types. Only this one has Section80DDBUsrType, so values must be copied field by
                /// field between them.
                /// </summary>
                public UsrdeductundchapviaJson UsrDeductUndChapVIA { get; set; }
                public class UsrdeductundchapviaJson
                {
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    public long Section80D { get; set; }
                    public long Section80DD { get; set; }
                    /// <summary>
                    /// Omitted when null or empty, so the key appears only beside a Section80DDB
                    /// amount that is written anyway.
                    /// </summary>
                    public string Section80DDBUsrType { get; set; }
                    public bool ShouldSerializeSection80DDBUsrType()
                    {
                        if (string.IsNullOrEmpty(Section80DDBUsrType)) return false;
                        else
                            return true;
                    }
                    public long Section80DDB { get; set; }
                    public long Section80E { get; set; }
                    public long Section80EE { get; set; }
                    public long Section80EEA { get; set; }
                    public long Section80EEB { get; set; }
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    public long Section80GGA { get; set; }
                    public long Section80GGC { get; set; }
                    public long Section80U { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    /// <summary>
                    /// TotalChapVIADeductions is not computed from the section amounts above.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }
                }

                /// <summary>
                /// Mirrors UsrdeductundchapviaJson without the 80DDB type field; this property has
                /// no null attribute.
                /// </summary>
                public DeductundchapviaJson DeductUndChapVIA { get; set; }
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
                    public long Section80GGA { get; set; }
                    public long Section80GGC { get; set; }
                    public long Section80U { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    public long TotalChapVIADeductions { get; set; }
                }

                /// <summary>
                /// TotalIncome is set by the caller.
                /// </summary>
                public long TotalIncome { get; set; }

                /// <summary>
                /// Exempt income breakdown, omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Exemptincagriothus10Json ExemptIncAgriOthUs10 { get; set; }

                public class Exemptincagriothus10Json
                {
                    [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<ExemptIncAgriOthUs10DtlsJson> ExemptIncAgriOthUs10Dtls { get; set; }

                    /// <summary>
                    /// One exempt entry. OthNatOfInc is written only when non-empty, and NatureDesc
                    /// and OthAmount have no gate.
                    /// </summary>
                    public class ExemptIncAgriOthUs10DtlsJson
                    {
                        public string NatureDesc { get; set; }
                        public string OthNatOfInc { get; set; }
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthNatOfInc)) return false;
                            else
                                return true;
                        }
                        public long OthAmount { get; set; }
                    }
                    /// <summary>
                    /// This total is written whenever the parent object exists, including when the
                    /// detail list is null.
                    /// </summary>
                    public long ExemptIncAgriOthUs10Total { get; set; }
                }
            }

            /// <summary>
            /// Tax computation figures as longs with no gates. Liability, cess and net values are
            /// not derived here.
            /// </summary>
            public class ITR1_TaxcomputationJSon
            {
                public long TotalTaxPayable { get; set; }
                public long Rebate87A { get; set; }
                public long TaxPayableOnRebate { get; set; }
                public long EducationCess { get; set; }
                public long GrossTaxLiability { get; set; }
                public long Section89 { get; set; }
                public long NetTaxLiability { get; set; }
                /// <summary>
                /// TotalIntrstPay is stored separately and is not summed from the IntrstPay
                /// members.
                /// </summary>
                public long TotalIntrstPay { get; set; }

                /// <summary>
                /// IntrstPay has no null attribute, so an unset object appears as null.
                /// </summary>
                public IntrstpayJson IntrstPay { get; set; }
                public class IntrstpayJson
                {
                    public long IntrstPayUs234A { get; set; }
                    public long IntrstPayUs234B { get; set; }
                    public long IntrstPayUs234C { get; set; }
                    public long LateFilingFee234F { get; set; }
                }

                /// <summary>
                /// TotTaxPlusIntrstPay is filled by the caller.
                /// </summary>
                public long TotTaxPlusIntrstPay { get; set; }
            }

            /// <summary>
            /// Taxes paid and the balance payable, with no gates on any member.
            /// </summary>
            public class TaxpaidJSon
            {
                public TaxespaidJson TaxesPaid { get; set; }
                public class TaxespaidJson
                {

                    public long AdvanceTax { get; set; }
                    public long TDS { get; set; }
                    public long TCS { get; set; }
                    public long SelfAssessmentTax { get; set; }
                    /// <summary>
                    /// TotalTaxesPaid is not summed from the four payment kinds above.
                    /// </summary>
                    public long TotalTaxesPaid { get; set; }
                }

                public long BalTaxPayable { get; set; }
            }

            /// <summary>
            /// Refund amount and the bank accounts used for it.
            /// </summary>
            public class RefundJSon
            {
                public long RefundDue { get; set; }
                public BankaccountdtlsJson BankAccountDtls { get; set; }
                public class BankaccountdtlsJson
                {
                    /// <summary>
                    /// Each account in the list is written with IFSC code, bank name and number;
                    /// AccountType is optional.
                    /// </summary>
                    public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }
                    public class BankDetailTypeJson
                    {
                        public string IFSCCode { get; set; }
                        public string BankName { get; set; }
                        public string BankAccountNo { get; set; }
                        public string AccountType { get; set; }
                        /// <summary>
                        /// AccountType is omitted when null or empty.
                        /// </summary>
                        public bool ShouldSerializeAccountType()
                        {
                            if (string.IsNullOrEmpty(AccountType)) return false;
                            else
                                return true;
                        }
                    }
                }
            }

            /// <summary>
            /// Serialized under the key "PartB-ATI" through the parent's JsonProperty attribute.
            /// The income heads and payment schedules are set by the caller.
            /// </summary>
            public class PartB_ATIJson
            {
                /// <summary>
                /// HeadOfInc has no null attribute.
                /// </summary>
                public HeadOfIncJson HeadOfInc { get; set; }
                public class HeadOfIncJson
                {
                    public long Salaries { get; set; }
                    public long IncomeFromHP { get; set; }
                    public long IncomeFromBP { get; set; }
                    public long IncomeFromCG { get; set; }
                    public long IncomeFromOS { get; set; }
                    /// <summary>
                    /// Total is a stored value and is not the sum of the five heads.
                    /// </summary>
                    public long Total { get; set; }
                }

                /// <summary>
                /// These amounts have no gate and are written as 0 when unset under default
                /// settings.
                /// </summary>
                public long LatestTotInc { get; set; }
                public long UpdatedTotInc { get; set; }
                public long AmtPayable { get; set; }
                public long AmtRefundable { get; set; }
                public long LastAmtPayable { get; set; }
                public long Refund { get; set; }
                public long TotRefund { get; set; }
                public long FeeIncUS234F { get; set; }
                public long RegAssessementTAX { get; set; }
                public long AggrLiabilityRefund { get; set; }
                public long AggrLiabilityNoRefund { get; set; }
                public long AddtnlIncTax { get; set; }
                public long NetPayable { get; set; }
                public long TaxUS140B { get; set; }
                public long TaxDue10_11 { get; set; }

                /// <summary>
                /// ScheduleIT1 and ScheduleIT2 are each omitted when null and share the row type
                /// ITTaxPaymentsJson.
                /// </summary>
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleIT1Json ScheduleIT1 { get; set; }
                /// <summary>
                /// Produces ScheduleIT1 → TaxPayment1 → ITTaxPayments array, plus a Total that is
                /// written even when the list is null.
                /// </summary>
                public class ScheduleIT1Json
                {
                    public TaxPayment1Json TaxPayment1 { get; set; }
                    public class TaxPayment1Json
                    {
                        public List<ITTaxPaymentsJson> ITTaxPayments { get; set; }
                    }

                    public long Total { get; set; }
                }

                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleIT2Json ScheduleIT2 { get; set; }

                /// <summary>
                /// Same layout as ScheduleIT1 under TaxPayment2; a change to the shared row type
                /// affects both schedules.
                /// </summary>
                public class ScheduleIT2Json
                {
                    public TaxPayment2Json TaxPayment2 { get; set; }
                    public class TaxPayment2Json
                    {
                        public List<ITTaxPaymentsJson> ITTaxPayments { get; set; }
                    }

                    public long Total { get; set; }
                }

                /// <summary>
                /// Challan row used by both schedules. It differs from TaxpaymentJson: it has slno
                /// and lacks PaymentType.
                /// </summary>
                public class ITTaxPaymentsJson
                {
                    public long slno { get; set; }
                    public string BSRCode { get; set; }
                    /// <summary>
                    /// DateDep is a free string with no format check here.
                    /// </summary>
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
                /// <summary>
                /// ReleifUS89 has no gate.
                /// </summary>
                public long ReleifUS89 { get; set; }
            }

            /// <summary>
            /// Section 80G donations in four categories, each omitted when null, plus four overall
            /// totals that are always written.
            /// </summary>
            public class Schedule80gJSon
            {

                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don100percentJson Don100Percent { get; set; }

                public class Don100percentJson
                {
                    /// <summary>
                    /// The donee list has no null attribute, so a category object with a null list
                    /// writes that list as null.
                    /// </summary>
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }


                    public long TotDon100PercentCash { get; set; }
                    public long TotDon100PercentOtherMode { get; set; }
                    public long TotDon100Percent { get; set; }
                    public long TotEligibleDon100Percent { get; set; }
                }

                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don50percentnoapprreqdJson Don50PercentNoApprReqd { get; set; }
                public class Don50percentnoapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentNoApprReqdCash { get; set; }
                    public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                    public long TotDon50PercentNoApprReqd { get; set; }
                    public long TotEligibleDon50Percent { get; set; }
                }

                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don100percentapprreqdJson Don100PercentApprReqd { get; set; }
                public class Don100percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentApprReqdCash { get; set; }
                    public long TotDon100PercentApprReqdOtherMode { get; set; }
                    public long TotDon100PercentApprReqd { get; set; }
                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }

                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don50percentapprreqdJson Don50PercentApprReqd { get; set; }
                public class Don50percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentApprReqdCash { get; set; }
                    public long TotDon50PercentApprReqdOtherMode { get; set; }
                    public long TotDon50PercentApprReqd { get; set; }
                    public long TotEligibleDon50PercentApprReqd { get; set; }
                }
                /// <summary>
                /// The overall totals are set by the caller and are not summed from the categories.
                /// </summary>
                public long TotalDonationsUs80GCash { get; set; }
                public long TotalDonationsUs80GOtherMode { get; set; }
                public long TotalDonationsUs80G { get; set; }
                public long TotalEligibleDonationsUs80G { get; set; }
                /// <summary>
                /// Donee record shared by all four categories; a member added here appears in every
                /// category.
                /// </summary>
                public class DoneewithpanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    public string ArnNbr { get; set; }
                    /// <summary>
                    /// AddressDetail uses the shared AddressdetailJson type and has no null
                    /// attribute.
                    /// </summary>
                    public AddressdetailJson AddressDetail { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }

            /// <summary>
            /// Section 80GGA donations: an optional list, omitted when null, and four totals that
            /// are always written.
            /// </summary>
            public class Schedule80ggaJSon
            {
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                public class DonationDtlsSciRsrchRuralDevJson
                {
                    public string RelevantClauseUndrDedClaimed { get; set; }
                    public string NameOfDonee { get; set; }
                    public AddressdetailJson AddressDetail { get; set; }
                    public string DoneePAN { get; set; }
                    public long DonationAmtCash { get; set; }
                    public string DonationAmtCashDate { get; set; }
                    /// <summary>
                    /// Depends on the cash amount, not on the date itself. For example,
                    /// DonationAmtCash 2000 writes the date even if it is null, and DonationAmtCash
                    /// 0 omits it even when a date is set.
                    /// </summary>
                    public bool ShouldSerializeDonationAmtCashDate()
                    {
                        if (DonationAmtCash == 0) return false;
                        else
                            return true;
                    }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
                public long TotalDonationAmtCash80GGA { get; set; }
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                public long TotalDonationsUs80GGA { get; set; }
                public long TotalEligibleDonationAmt80GGA { get; set; }
            }

            /// <summary>
            /// Section 80GGC contributions: an optional list and four totals with no gate.
            /// </summary>
            public class Schedule80GGCJSon
            {
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Schedule80GGCDetailsJson> Schedule80GGCDetails { get; set; }
                public class Schedule80GGCDetailsJson
                {
                    /// <summary>
                    /// Dates and the transaction reference are plain strings, and all amounts are
                    /// written as set.
                    /// </summary>
                    public string DonationDate { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public string TransactionRefNum { get; set; }
                    public string IFSCCode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
                public long TotalDonationAmtCash80GGC { get; set; }
                public long TotalDonationAmtOtherMode80GGC { get; set; }
                public long TotalDonationsUs80GGC { get; set; }
                public long TotalEligibleDonationAmt80GGC { get; set; }
            }

            /// <summary>
            /// Section 80D health amounts. No member has a gate, so every flag and amount is
            /// written, with 0 or null when unset.
            /// </summary>
            public class Schedule80dJSon
            {
                public Sec80dselffamsrctznhealthJSon Sec80DSelfFamSrCtznHealth { get; set; }
                public class Sec80dselffamsrctznhealthJSon
                {
                    public string SeniorCitizenFlag { get; set; }
                    public long SelfAndFamily { get; set; }
                    public long HealthInsPremSlfFam { get; set; }
                    public long PrevHlthChckUpSlfFam { get; set; }
                    public long SelfAndFamilySeniorCitizen { get; set; }
                    public long HlthInsPremSlfFamSrCtzn { get; set; }
                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    public long MedicalExpSlfFamSrCtzn { get; set; }
                    public string ParentsSeniorCitizenFlag { get; set; }
                    public long Parents { get; set; }
                    public long HlthInsPremParents { get; set; }
                    public long PrevHlthChckUpParents { get; set; }
                    public long ParentsSeniorCitizen { get; set; }
                    public long HlthInsPremParentsSrCtzn { get; set; }
                    public long PrevHlthChckUpParentsSrCtzn { get; set; }
                    public long MedicalExpParentsSrCtzn { get; set; }
                    /// <summary>
                    /// EligibleAmountOfDedn is set by the caller.
                    /// </summary>
                    public long EligibleAmountOfDedn { get; set; }
                }
            }

            /// <summary>
            /// Section 80DD. The dependent and Form 10IA fields are each omitted when null or
            /// empty.
            /// </summary>
            public class Schedule80DDJSon
            {
                /// <summary>
                /// NatureOfDisability is dropped only when null; an empty string is still written.
                /// </summary>
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                /// <summary>
                /// DeductionAmount has no gate.
                /// </summary>
                public long DeductionAmount { get; set; }
                public string DependentType { get; set; }
                public bool ShouldSerializeDependentType()
                {
                    if (string.IsNullOrEmpty(DependentType)) return false;
                    else
                        return true;
                }
                public string DependentPan { get; set; }
                public bool ShouldSerializeDependentPan()
                {
                    if (string.IsNullOrEmpty(DependentPan)) return false;
                    else
                        return true;
                }
                public string DependentAadhaar { get; set; }
                public bool ShouldSerializeDependentAadhaar()
                {
                    if (string.IsNullOrEmpty(DependentAadhaar)) return false;
                    else
                        return true;
                }
                public string Form10IAFilingDate { get; set; }
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (string.IsNullOrEmpty(Form10IAFilingDate)) return false;
                    else
                        return true;
                }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (string.IsNullOrEmpty(Form10IAAckNum)) return false;
                    else
                        return true;
                }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {
                    if (string.IsNullOrEmpty(UDIDNum)) return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// Section 80U: the same layout as Schedule80DDJSon without the dependent fields, and
            /// its copy of the rules is independent of that class.
            /// </summary>
            public class Schedule80UJSon
            {
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                public long DeductionAmount { get; set; }
                public string Form10IAFilingDate { get; set; }
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (string.IsNullOrEmpty(Form10IAFilingDate)) return false;
                    else
                        return true;
                }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (string.IsNullOrEmpty(Form10IAAckNum)) return false;
                    else
                        return true;
                }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {
                    if (string.IsNullOrEmpty(UDIDNum)) return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// TDS on salary rows. Each row names the employer through the shared TAN-and-name
            /// type, and the total is not summed from the rows.
            /// </summary>
            public class TdsonsalariesJSon
            {
                public List<TdsonsalaryJson> TDSonSalary { get; set; }
                public class TdsonsalaryJson
                {


                    /// <summary>
                    /// EmployerordeductororcollectdetlJson is also used by the
                    /// TDS-other-than-salary and TCS rows.
                    /// </summary>
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }

                    public long IncChrgSal { get; set; }

                    public long TotalTDSSal { get; set; }
                }

                public long TotalTDSonSalaries { get; set; }
            }

            /// <summary>
            /// TDS on income other than salary; the total is set by the caller.
            /// </summary>
            public class TdsonoththansalsJSon
            {
                public List<TdsonoththansalJson> TDSonOthThanSal { get; set; }

                public class TdsonoththansalJson
                {


                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }

                    public long AmtForTaxDeduct { get; set; }
                    /// <summary>
                    /// DeductedYr is a string, and nothing here checks its format.
                    /// </summary>
                    public string DeductedYr { get; set; }
                    public long TotTDSOnAmtPaid { get; set; }
                    public long ClaimOutOfTotTDSOnAmtPaid { get; set; }
                }

                public long TotalTDSonOthThanSals { get; set; }
            }

            /// <summary>
            /// TDS3 details on rent from tenants. The total is independent of the list.
            /// </summary>
            public class Scheduletds3dtlsJSon
            {
                public long TotalTDS3Details { get; set; }

                public List<Tds3detailsJson> TDS3Details { get; set; }
                public class Tds3detailsJson
                {
                    public string PANofTenant { get; set; }
                    /// <summary>
                    /// The tenant's Aadhaar is omitted when null or empty; PANofTenant and
                    /// NameOfTenant have no gate.
                    /// </summary>
                    public string AadhaarofTenant { get; set; }
                    public bool ShouldSerializeAadhaarofTenant()
                    {
                        if (string.IsNullOrEmpty(AadhaarofTenant)) return false;
                        else
                            return true;
                    }

                    public string NameOfTenant { get; set; }
                    public long GrsRcptToTaxDeduct { get; set; }

                    public string DeductedYr { get; set; }
                    public long TDSDeducted { get; set; }
                    public long TDSClaimed { get; set; }
                }
            }

            /// <summary>
            /// Tax collected at source: a total and a list of rows that name the collector through
            /// the shared type.
            /// </summary>
            public class ScheduletcsJSon
            {

                public long TotalSchTCS { get; set; }

                public List<TCSJson> TCS { get; set; }

                public class TCSJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long AmtTaxCollected { get; set; }
                    /// <summary>
                    /// CollectedYr is a string with no format check.
                    /// </summary>
                    public string CollectedYr { get; set; }
                    public long TotalTCS { get; set; }
                    public long AmtTCSClaimedThisYear { get; set; }
                }
            }

            /// <summary>
            /// Tax payment challans. PaymentType is optional per row, and the total is set by the
            /// caller.
            /// </summary>
            public class TaxpaymentsJSon
            {
                public List<TaxpaymentJson> TaxPayment { get; set; }
                public class TaxpaymentJson
                {
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// PaymentType is omitted when null or empty; the BSR code, date, challan
                    /// number and amount have no gate.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        if (string.IsNullOrEmpty(PaymentType)) return false;
                        else
                            return true;
                    }

                    public string BSRCode { get; set; }

                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }

                    public long Amt { get; set; }
                }

                public long TotalTaxPayments { get; set; }
            }

            /// <summary>
            /// Verification: the signer's name, father's name and PAN, plus capacity and place, all
            /// strings with no gate.
            /// </summary>
            public class VerificationJSon
            {


                public DeclarationJson Declaration { get; set; }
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
            /// Tax return preparer details, written only when the parent property is non-null.
            /// </summary>
            public class TaxreturnpreparerJSon
            {
                public string IdentificationNoOfTRP { get; set; }

                public string NameOfTRP { get; set; }
                public long ReImbFrmGov { get; set; }
            }

            /// <summary>
            /// Address used for donees. PinCode here is a long, while AddressJon uses an int, so
            /// copying between them needs a conversion.
            /// </summary>
            public class AddressdetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }

            /// <summary>
            /// TAN and name of an employer, deductor or collector, shared by the TDS and TCS row
            /// types.
            /// </summary>
            public class EmployerordeductororcollectdetlJson
            {
                public string TAN { get; set; }

                public string EmployerOrDeductorOrCollecterName { get; set; }
            }
        }
    }
}
